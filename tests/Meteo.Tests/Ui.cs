using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Meteo;
using Meteo.Properties;
using Xunit;

// The tests share the user settings and the display: one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Meteo.Tests;

/// <summary>
/// MeteoForm shown as the program shows it, on a log location of its own under the temp folder,
/// with the database settings pointed at the test database.
/// </summary>
public class Ui : IDisposable
{
    protected readonly string logLoc = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + Path.DirectorySeparatorChar;
    private MeteoForm form;

    public Ui()
    {
        Log.Default.LogLoc = logLoc;
        DB.Default.database = "meteo_test";
    }

    protected MeteoForm Show(int tab = 0)
    {
        form?.Dispose();
        form = new MeteoForm();
        form.Show();
        form.Controls.OfType<TabControl>().Single().SelectedIndex = tab;
        Application.DoEvents();
        return form;
    }

    protected T Find<T>(string name) where T : Control => (T)form.Controls.Find(name, true).Single();

    /// <summary>
    /// Runs the action and answers the dialog it opens: fills it in with answer, then takes its
    /// default button. Returns the dialog's title.
    /// </summary>
    protected static string AnswerDialog(Action action, Action<Form> answer = null)
    {
        string title = null;
        using var timer = new Timer { Interval = 50 };
        timer.Tick += (sender, e) =>
        {
            foreach (Form dialog in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
            {
                title = dialog.Text;
                answer?.Invoke(dialog);
                if (dialog.AcceptButton != null) dialog.AcceptButton.PerformClick(); else dialog.Close();
            }
        };
        timer.Start();
        action();
        return title;
    }

    public void Dispose()
    {
        form?.Dispose();
        if (Directory.Exists(logLoc)) Directory.Delete(logLoc, true);
    }
}
