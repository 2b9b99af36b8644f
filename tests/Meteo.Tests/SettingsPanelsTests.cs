/*
 * Tests the Log Settings and Projects panels through their controls. Each test sets controls,
 * clicks buttons while AnswerDialog handles any dialog, then reloads the settings or shows a new
 * form to check what was kept.
 */
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Meteo.Properties;
using Xunit;

namespace Meteo.Tests;

/// <summary>The Log Settings and Project panels as MeteoForm shows them.</summary>
public class SettingsPanelsTests : Ui
{
    private static readonly char sep = Path.DirectorySeparatorChar;

    /// <summary>
    /// Selects a splitting mode and, if given, types into its masked box.
    /// </summary>
    private void Choose(string mode, string box = null, string text = null)
    {
        Find<RadioButton>(mode).Checked = true;
        if (box != null) Find<MaskedTextBox>(box).Text = text;
    }

    /// <summary>
    /// Returns the title of the warning dialog Apply opens, or null when none opens.
    /// </summary>
    private string Apply() => AnswerDialog(Find<Button>("ApplyButton").PerformClick);

    [Fact]
    public void EachSplittingModeIsSavedAndShownAtTheNextStart()
    {
        Show();
        Choose("ByTime", "manualTime", "01:30");
        Assert.Null(Apply());
        // Reload reads the stored settings, so only saved values pass.
        Log.Default.Reload();
        Assert.Equal((new TimeSpan(1, 30, 0), 'T'), (Log.Default.FileTime, Log.Default.SizeTime));
        // A new form stands for the next start, reading the saved values back.
        Show();
        Assert.True(Find<RadioButton>("ByTime").Checked);
        Assert.Equal("01:30", Find<MaskedTextBox>("manualTime").Text);

        Choose("ByFileSize", "fileSize", "2048");
        Assert.Null(Apply());
        Log.Default.Reload();
        Assert.Equal((2048.0, 'S'), (Log.Default.FileSize, Log.Default.SizeTime));
        Show();
        Assert.True(Find<RadioButton>("ByFileSize").Checked);
        // The size box shows its unit suffix after the number.
        Assert.Equal("2048 kbytes", Find<MaskedTextBox>("fileSize").Text);

        Choose("Disable");
        Assert.Null(Apply());
        Log.Default.Reload();
        Assert.Equal('D', Log.Default.SizeTime);
        Show();
        Assert.True(Find<RadioButton>("Disable").Checked);
    }

    [Fact]
    public void EmptyTimeOrSizeShowsItsWarningAndSavesNothing()
    {
        // Saving 'D' first means an unchanged 'D' at the end proves neither failed Apply saved.
        Log.Default.SizeTime = 'D';
        Log.Default.Save();
        Show();

        Choose("ByTime", "manualTime", "");
        Assert.Equal("Missing Time Error", Apply());
        Choose("ByFileSize", "fileSize", "");
        Assert.Equal("Missing Size Error", Apply());

        Log.Default.Reload();
        Assert.Equal('D', Log.Default.SizeTime);
    }

    [Fact]
    public void TimeBoxRefusesLettersSpacesAndPunctuation()
    {
        Show();
        var box = Find<MaskedTextBox>("manualTime");
        box.Text = "";
        // OnKeyPress is protected, so reflection feeds keys one at a time as typing would.
        var onKeyPress = typeof(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance);
        foreach (char key in "a:1 .2+3x0")
            onKeyPress.Invoke(box, new object[] { new KeyPressEventArgs(key) });

        // Only the digits 1, 2, 3 and 0 are taken, filling the mask as 12:30.
        Assert.Equal("12:30", box.Text);
    }

    [Fact]
    public void RadioButtonsArePaintedWithTheCheckBoxIcons()
    {
        Show();
        // OnPaint is called on a bitmap so the drawn pixels can be read.
        var onPaint = typeof(Control).GetMethod("OnPaint", BindingFlags.NonPublic | BindingFlags.Instance);
        Color Painted(string name)
        {
            var button = Find<RadioButton>(name);
            using var bitmap = new Bitmap(button.Width, button.Height);
            using (var graphics = Graphics.FromImage(bitmap))
                onPaint.Invoke(button, new object[] { new PaintEventArgs(graphics, new Rectangle(Point.Empty, button.Size)) });
            // Where the check mark of CheckedCBox falls; inside the empty box of UncheckedCBox.
            return bitmap.GetPixel(4, 13);
        }

        Choose("Disable");
        // A dark pixel there means the checked icon; pure white means the unchecked one.
        Assert.True(Painted("Disable").GetBrightness() < 0.3);
        Assert.Equal(Color.White.ToArgb(), Painted("ByTime").ToArgb());
    }

    [Fact]
    public void ChangeSavesTheChosenFolderAsLogLocation()
    {
        Show();
        Assert.Equal("Change", Find<Button>("ChangeButton").Text);

        // The folder dialog's tree is answered by choosing the Personal node under its first root.
        AnswerDialog(Find<Button>("ChangeButton").PerformClick, dialog =>
        {
            var folders = dialog.Controls.OfType<TreeView>().Single();
            folders.SelectedNode = folders.Nodes[0].Nodes.Cast<TreeNode>().Single(node => node.Text == "Personal");
        });

        string home = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
        // The box shows the folder without a trailing separator; the saved location adds one.
        Assert.Equal(home, Find<TextBox>("FileLoc").Text);
        Log.Default.Reload();
        Assert.Equal(home + sep, Log.Default.LogLoc);
    }

    [Fact]
    public void ProjectsListsTheFoldersByNameWithDefaultSelectedAndAddsNewOnes()
    {
        string projects = logLoc + "Projects" + sep;
        Directory.CreateDirectory(projects + "Alpha");
        Show(tab: 1);
        var list = Find<ListBox>("projLBox");
        string[] Names() => list.Items.Cast<object>().Select(list.GetItemText).OrderBy(name => name).ToArray();

        // Only Alpha was created; the panel adds Default itself.
        Assert.Equal(new[] { "Alpha", "Default" }, Names());
        Assert.Equal("Default", list.GetItemText(list.SelectedItem));
        // Selecting Default also saves its path, with a trailing separator, as the current
        // project.
        Assert.Equal(projects + "Default" + sep, Log.Default.currentProjectFolder);

        Find<TextBox>("projNameTBox").Text = "Beta";
        Find<Button>("addProjBtn").PerformClick();
        Assert.True(Directory.Exists(projects + "Beta"));
        // The name box is cleared after a project is added.
        Assert.Equal("", Find<TextBox>("projNameTBox").Text);
        Assert.Equal(new[] { "Alpha", "Beta", "Default" }, Names());

        list.SelectedItem = list.Items.Cast<object>().Single(item => list.GetItemText(item) == "Beta");
        // Changing the list selection saves the chosen project folder.
        Assert.Equal(projects + "Beta" + sep, Log.Default.currentProjectFolder);
    }

    [Fact]
    public void ProjectsTakesAFolderNamedDefaultInOtherLetterCase()
    {
        // With only a lower-case folder present, the panel uses it as the default project.
        Directory.CreateDirectory(logLoc + "Projects" + sep + "default");
        Show(tab: 1);
        var list = Find<ListBox>("projLBox");

        // A single item shows that no separate Default folder was added.
        Assert.Equal(new[] { "default" }, list.Items.Cast<object>().Select(list.GetItemText));
        Assert.Equal("default", list.GetItemText(list.SelectedItem));
    }
}
