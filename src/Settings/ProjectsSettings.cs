using System;
using System.Linq;
using System.Windows.Forms;
using Meteo.Properties;
using System.IO;

namespace Meteo.Settings
{
    public partial class ProjectsSettings : OptionsPanel
    {
        /// <summary>
        /// The list is filled as soon as the panel is built, so a Default project exists and is
        /// selected before the panel is shown.
        /// </summary>
        public ProjectsSettings()
        {
            InitializeComponent();
            updateLBox();
        }

        public void updateLBox()
        {
            // LogLoc is expected to end with the separator, which LogSettings appends when the
            // folder is chosen; without it "Projects" would be joined onto the folder name.
            String loc = Log.Default.LogLoc + "Projects" + Path.DirectorySeparatorChar;
            DirectoryInfo dInfo = new DirectoryInfo(loc);
            //adds all directories in the project folder as items in the listbox
            if (dInfo.Exists)
            {
                DirectoryInfo[] projInfo = dInfo.GetDirectories();
                // Items are DirectoryInfo objects; their Name is shown and builds the project path.
                projLBox.DisplayMember = "Name";
                projLBox.DataSource = projInfo;
                try
                {
                    // First throws when no "Default" folder exists; the catch creates it and
                    // rebuilds the list, and that second pass finds it. The match ignores case, as
                    // Windows does, so an existing "default" is taken instead of created again.
                    projLBox.SelectedItem = projInfo.First(x => x.Name.Equals("Default", StringComparison.OrdinalIgnoreCase));
                }
                catch (Exception)
                {
                    //creates the default project folder if it does not exist
                    System.IO.Directory.CreateDirectory(loc + "Default");
                    updateLBox();
                }
            }
            else
                this.Enabled = false;
        }
        private void projLBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            //for each project, there is also a folder designating the folder to save logs to
            Log.Default.currentProjectFolder = Log.Default.LogLoc + "Projects" + Path.DirectorySeparatorChar + ((DirectoryInfo)projLBox.SelectedItem).Name + Path.DirectorySeparatorChar;
        }

        private void addProjBtn_Click(object sender, EventArgs e)
        {
            //creates the new project folders
            System.IO.Directory.CreateDirectory(Log.Default.LogLoc + "Projects" + Path.DirectorySeparatorChar + projNameTBox.Text);
            // The name box is cleared before the refresh so the next project starts empty.
            projNameTBox.Text = "";
            updateLBox();
        }

    }
}
