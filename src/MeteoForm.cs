/*
 * Builds the options window and owns one PostgreSQL connection for it. The constructor ensures the
 * Projects folder exists under the log location, puts each option panel on its own tab, and
 * resizes the window to the shown panel on Load and on every tab change. connectDB first discards
 * any earlier connection, then either returns the opened state or cleans up and reports the error
 * in a message box.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Meteo.Properties;
using Meteo.Settings;
using Npgsql;

namespace Meteo
{
    /// <summary>
    /// The options window: a tab for each option panel, sized to the panel shown. It holds the
    /// database connection that the Log Settings panel opens and closes.
    /// </summary>
    public class MeteoForm : Form
    {
        private readonly TabControl tabs = new() { Dock = DockStyle.Fill };
        private NpgsqlConnection connection;

        public MeteoForm()
        {
            Text = "Meteo";
            // ProjectsSettings lists the project folders under this one.
            Directory.CreateDirectory(Log.Default.LogLoc + "Projects");
            Controls.Add(tabs);
            foreach (OptionsPanel panel in new OptionsPanel[] { new LogSettings(this), new ProjectsSettings() })
            {
                var page = new TabPage(panel.DisplayName);
                page.Controls.Add(panel);
                tabs.TabPages.Add(page);
            }
            tabs.SelectedIndexChanged += (sender, e) => FitPanel();
            Load += (sender, e) => FitPanel();
        }

        private void FitPanel()
        {
            var panel = (OptionsPanel)tabs.SelectedTab.Controls[0];
            Rectangle page = tabs.DisplayRectangle;
            // Docked to fill, the tab control is the whole client area, so its size minus its
            // display rectangle is the tab strip and border; e.g. panel width 500 with tabs 400
            // and display 392 gives a client width of 508.
            ClientSize = new Size(panel.WidthChange + tabs.Width - page.Width, panel.HeightChange + tabs.Height - page.Height);
        }

        public ConnectionState connectDB(string ip, string user, string database, string port, string password)
        {
            dbClose();
            try
            {
                connection = new NpgsqlConnection(new NpgsqlConnectionStringBuilder
                {
                    Host = ip, Username = user, Database = database, Port = int.Parse(port), Password = password
                }.ConnectionString);
                connection.Open();
                return connection.State;
            }
            catch (Exception ex)
            {
                // A bad port (int.Parse) or a refused login both land here; closing again drops
                // the failed connection so only a working one is ever kept.
                dbClose();
                MessageBox.Show(ex.Message, "Database connection error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return ConnectionState.Closed;
            }
        }

        public void dbClose()
        {
            connection?.Dispose();
            connection = null;
        }
    }
}
