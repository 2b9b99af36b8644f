/*
 * Loads the log-splitting choice, the log folder and the database connection fields from the Log
 * and DB settings into this panel's controls, and writes them back as the user acts. The
 * constructor fills the controls and enables only the input that belongs to the stored splitting
 * mode. The three radio-button handlers keep that enable state in step, and ApplyButton_Click
 * validates the chosen mode and saves it. dbBtn_Click connects or disconnects through the owning
 * form and locks the connection fields while connected. The radio buttons share one OnPaint that
 * redraws them with icons.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Meteo;
using Meteo.Properties;
using System.Data.SqlClient;
namespace Meteo.Settings
{
    public partial class LogSettings : OptionsPanel
    {
        /// <summary>
        /// The owning form; dbBtn_Click calls its connectDB and dbClose.
        /// </summary>
        MeteoForm owner;
        public LogSettings(MeteoForm owner)
        {
            InitializeComponent();

            this.owner = owner;

            //sees if user chose to split log file and in what way
            FileLoc.Text = Log.Default.LogLoc;
            fileSize.Text = Log.Default.FileSize.ToString();
            manualTime.Text = Log.Default.FileTime.ToString();

            //selects the corresponding radio button
            if (Log.Default.SizeTime.Equals('T'))
            {
                // ByTime is already checked by the designer, so setting it again raises no
                // CheckedChanged, and the Enabled lines here set the boxes directly.
                ByTime.Checked = true;
                manualTime.Enabled = true;
                fileSize.Enabled = false;
            }
            else if (Log.Default.SizeTime.Equals('S'))
            {
                ByFileSize.Checked = true;
                manualTime.Enabled = false;
                fileSize.Enabled = true;
            }
            else
            {
                // Any SizeTime other than 'T' or 'S' lands here, including the 'D' that
                // ApplyButton_Click stores.
                Disable.Checked = true;
                manualTime.Enabled = false;
                fileSize.Enabled = false;
            }

            //checks for database logging
            if (Log.Default.logType.Equals("Both"))
            {
                // "Both" is written only by dbBtn_Click after a connection opens; any other value
                // leaves the checkbox clear.
                dbGBox.CheckBoxChecked = true;
            }
            else
            {
                dbGBox.CheckBoxChecked = false;
            }

            // The stored connection fields are prefilled, but the button still reads "Connect"
            // until the user connects.
            ipBox.Text = DB.Default.IPadress;
            pwBox.Text = DB.Default.password;
            portBox.Text = DB.Default.port;
            dbBox.Text = DB.Default.database;
            userBox.Text = DB.Default.login;
        }

        private void checkKeyPress(object sender, KeyPressEventArgs e)
        {
            // Letters, symbols, whitespace and punctuation are swallowed, so digits and control
            // keys such as backspace still reach the box.
            if (Char.IsLetter(e.KeyChar) || Char.IsSymbol(e.KeyChar) || Char.IsWhiteSpace(e.KeyChar) || Char.IsPunctuation(e.KeyChar)) e.Handled = true;
        }

        private void ChangeButton_Click(object sender, EventArgs e)
        {
            FolderBrowserDialog logPath = new FolderBrowserDialog();
            if (logPath.ShowDialog() == DialogResult.OK)
            {
                FileLoc.Text = logPath.SelectedPath;
                // The separator is appended because the project code joins "Projects" straight
                // onto LogLoc.
                Log.Default.LogLoc = FileLoc.Text + System.IO.Path.DirectorySeparatorChar;
                // Saved at once, independently of the Apply button.
                Log.Default.Save();
            }
        }

        private void ApplyButton_Click(object sender, EventArgs e)
        {
            // Only the checked mode is validated; every failure returns before Log.Default.Save,
            // so nothing is written to disk.
            if (ByTime.Checked)
            {
                // With the "00:00" mask, a blank box reads as "  :".
                if (!manualTime.Text.Trim(' ', ':').Equals(""))
                {
                    TimeSpan time;
                    // A box reading "08:30" parses to 8 hours 30 minutes and is stored as
                    // FileTime.
                    if (TimeSpan.TryParse(manualTime.Text, out time))
                    {
                        Log.Default.FileTime = time;
                        Log.Default.SizeTime = 'T';
                    }
                    else
                    {
                        MessageBox.Show("Please enter a valid time", "Missing Time Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                        return;
                    }
                }
                else
                {
                    MessageBox.Show("Please enter a time", "Missing Time Error",
                                        MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (ByFileSize.Checked)
            {
                // With the "0000 kbytes" mask the text includes the 7-character literal " kbytes",
                // so "1024 kbytes" becomes "1024" and a blank box "".
                String size = fileSize.Text.Substring(0, fileSize.Text.Length - 7).Trim();
                if (!size.Equals(""))
                {
                    // The mask allows only digits, so "0512" parses to 512.
                    Log.Default.FileSize = double.Parse(size);
                    Log.Default.SizeTime = 'S';
                }
                else
                {
                    MessageBox.Show("Please enter a size", "Missing Size Error", 
                                                MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }
            }
            else if (Disable.Checked)
            {
                // 'D' matches neither 'T' nor 'S', so the constructor later selects Disable.
                Log.Default.SizeTime = 'D';
            }
            Log.Default.Save();
        }
        private void ByTime_CheckedChanged(object sender, EventArgs e)
        {
            // These handlers don't test Checked, so they run the same way whether their button was
            // checked or unchecked.
            manualTime.Enabled = true;
            fileSize.Enabled = false;
        }

        private void ByFileSize_CheckedChanged(object sender, EventArgs e)
        {
            manualTime.Enabled = false;
            fileSize.Enabled = true;
        }

        private void Disable_CheckedChanged(object sender, EventArgs e)
        {
            manualTime.Enabled = false;
            fileSize.Enabled = false;
        }

        private void dbBtn_Click(object sender, EventArgs e)
        {
            // Reset first, so a failed connection or a disconnect leaves "GVL"; only an open
            // connection sets "Both". This method doesn't call Log.Default.Save, so the value
            // persists only when Apply or Change saves.
            Log.Default.logType = "GVL";
            if (dbBtn.Text.Equals("Connect"))
            {
                // The typed credentials are stored only after connectDB reports the connection
                // Open.
                if (owner.connectDB(ipBox.Text, userBox.Text, dbBox.Text, portBox.Text, pwBox.Text) == ConnectionState.Open)
                {
                    
                    DB.Default.IPadress = ipBox.Text;
                    DB.Default.password = pwBox.Text;
                    DB.Default.port = portBox.Text;
                    DB.Default.database = dbBox.Text; 
                    DB.Default.login = userBox.Text;
                    DB.Default.Save();
                    
                    // The fields are locked while connected, so they keep showing the values used
                    // for the open connection.
                    switchEnable(false);
                    dbBtn.Text = "Disconnect";
                    Log.Default.logType = "Both";
                }
            }
            else {
                owner.dbClose();
                dbBtn.Text = "Connect";
                switchEnable(true);
            }
        }

        /// <summary>
        /// Passing false locks all five connection fields and true unlocks them.
        /// </summary>
        public void switchEnable(bool enable)
        {
            ipBox.Enabled = enable;
            pwBox.Enabled = enable;
            portBox.Enabled = enable;
            dbBox.Enabled = enable;
            userBox.Enabled = enable;
        }

        /// <summary>
        ///  Draw images on radio buttons and remove the original dot.
        ///  We can only changes text format with OnPaint.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void OnPaint(Object sender, PaintEventArgs e)
        {
            // Attached only to the three radio buttons' Paint events, so this cast holds.
            RadioButton button = (RadioButton)sender;

            // Get the size of the radio button text and font.
            // Note: setting the textbox to false makes radio button 
            // overlap with text. Good in this case.

            Size size = TextRenderer.MeasureText(button.Text, button.Font);

            // Create the area that text will fit.
            Rectangle area = button.ClientRectangle;
            // The text is moved 30 pixels right to leave room for the icon drawn at the left edge.
            area.X += 30;
            area.Width = size.Width;
            area.Height = size.Height;

            // Background color of the radio button. Used to erase the original dot.
            using (SolidBrush back = new SolidBrush(button.BackColor))
                e.Graphics.FillRectangle(back, button.DisplayRectangle);

            // Draw the text on the new area.
            using (SolidBrush fore = new SolidBrush(button.ForeColor))
                e.Graphics.DrawString(button.Text, button.Font, fore, area);
            // The icon is drawn after the background fill, so it stays on top; the checked icon
            // sits one pixel further left than the unchecked one.
            if (button.Checked)
                e.Graphics.DrawIcon(Resources.CheckedCBox, -3, 2);
            else
                e.Graphics.DrawIcon(Resources.UncheckedCBox, -2, 2);
        }

    }
}
