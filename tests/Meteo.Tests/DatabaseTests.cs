/*
 * Tests the reading view model and the Connect button against the test database. Rows are written
 * directly with SQL, then the model's lists, daily averages and commands are checked; the UI tests
 * drive the Log Settings panel and read back the saved settings.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Meteo.Properties;
using Npgsql;
using Xunit;

namespace Meteo.Tests;

/// <summary>The readings and the Connect button, against PostgreSQL with src/schema.sql loaded.</summary>
public class DatabaseTests : Ui
{
    /// <summary>
    /// Opens its own connection from the DB settings, which the Ui base points at meteo_test; tuple
    /// names are the SQL parameter names without @.
    /// </summary>
    private static void Execute(string sql, params (string, object)[] values)
    {
        var d = DB.Default;
        using var connection = new NpgsqlConnection($"Host={d.IPadress};Port={d.port};Database={d.database};Username={d.login};Password={d.password}");
        connection.Open();
        using var command = new NpgsqlCommand(sql, connection);
        foreach (var (name, value) in values) command.Parameters.AddWithValue(name, value);
        command.ExecuteNonQuery();
    }

    private static void Insert(DateTime when, double humidity, double temperature, double pressure) =>
        Execute("INSERT INTO temps (dataora, umidita, temperatura, pressione) VALUES (@d, @u, @t, @p)",
                ("d", when), ("u", humidity), ("t", temperature), ("p", pressure));

    [Fact]
    public void ReadingsLoadNewestFirstWithDailyAveragesAndFilterByDay()
    {
        // Empties the table so only the three rows below exist.
        Execute("TRUNCATE temps");
        Insert(new DateTime(2026, 3, 1, 8, 0, 0), 50, 10, 1000);
        Insert(new DateTime(2026, 3, 2, 8, 0, 0), 70, 20, 1010);
        Insert(new DateTime(2026, 3, 1, 20, 0, 0), 60, 14, 1004);

        var model = new MainViewModel();

        // Inserted out of order, so this proves the readings are sorted newest first.
        Assert.Equal(new[] { new DateTime(2026, 3, 2, 8, 0, 0), new DateTime(2026, 3, 1, 20, 0, 0), new DateTime(2026, 3, 1, 8, 0, 0) },
                     model.Dati.Select(t => t.Dataora));
        Assert.Equal(3, model.DatiFiltrati.Count);
        var days = model.MediePerGiorno;
        Assert.Equal(new[] { new DateTime(2026, 3, 2), new DateTime(2026, 3, 1) }, days.Select(m => m.Giorno));
        // Days are newest first, so days[1] is 1 March: temperature (10 + 14) / 2 = 12, humidity
        // (50 + 60) / 2 = 55, pressure (1000 + 1004) / 2 = 1002, from 2 readings.
        Assert.Equal((12.0, 55.0, 1002.0, 2), (days[1].MediaTemperatura, days[1].MediaUmidita, days[1].MediaPressione, days[1].Count));

        model.DataFiltro = new DateTime(2026, 3, 1);
        model.FiltraPerDataCommand.Execute(null);
        Assert.Equal(2, model.DatiFiltrati.Count);
        Assert.All(model.DatiFiltrati, t => Assert.Equal(1, t.Dataora.Day));

        // Added after loading, so only a reload can show it.
        Insert(new DateTime(2026, 3, 3, 8, 0, 0), 40, 5, 990);
        model.AggiornaTuttoCommand.Execute(null);
        Assert.Equal(4, model.Dati.Count);
        // Four filtered rows after the refresh show that it also clears the day filter.
        Assert.Equal(4, model.DatiFiltrati.Count);
        Assert.Equal(3, model.MediePerGiorno.Count);
    }

    [Fact]
    public void ConnectSavesTheDetailsAndLocksTheFieldsUntilDisconnect()
    {
        // A saved login that differs from the typed one shows whether Connect saves what was
        // typed.
        DB.Default.login = "nobody";
        DB.Default.Save();
        Show();
        Find<TextBox>("userBox").Text = "meteo";
        var button = Find<Button>("dbBtn");

        button.PerformClick();
        Assert.Equal("Disconnect", button.Text);
        Assert.False(Find<TextBox>("userBox").Enabled);
        // Connecting switches logging to file and database.
        Assert.Equal("Both", Log.Default.logType);
        // Reload reads the stored values, proving they were saved rather than only set in memory.
        DB.Default.Reload();
        Assert.Equal(("meteo", "meteo_test"), (DB.Default.login, DB.Default.database));

        button.PerformClick();
        Assert.Equal("Connect", button.Text);
        Assert.True(Find<TextBox>("userBox").Enabled);
        Assert.Equal("GVL", Log.Default.logType);
    }

    [Fact]
    public void ConnectWithAWrongPasswordShowsTheErrorAndStaysAtConnect()
    {
        Show();
        Find<TextBox>("pwBox").Text = "wrong";
        var button = Find<Button>("dbBtn");

        // The title is the one connectDB uses for its error message box.
        Assert.Equal("Database connection error", AnswerDialog(button.PerformClick));
        Assert.Equal("Connect", button.Text);
        Assert.True(Find<TextBox>("pwBox").Enabled);
        Assert.Equal("GVL", Log.Default.logType);
    }
}
