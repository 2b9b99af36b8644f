' Each test shows Form1 as the program does, in a temporary working folder of its own,
' so that meteo.dat never lands in the repository.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Captured before the constructor changes the current directory, so Dispose can return there
    ''' before deleting work.
    ''' </summary>
    Private ReadOnly home As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' A random name under the temp path gives each test its own folder, as xUnit builds a new
    ''' instance per test.
    ''' </summary>
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As Meteo.Form1

    Public Sub New()
        Directory.CreateDirectory(work)
        Directory.SetCurrentDirectory(work)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' form stays Nothing in a test that never calls Show.
        If form IsNot Nothing Then form.Dispose()
        Directory.SetCurrentDirectory(home)
        Directory.Delete(work, True)
    End Sub

    Private Function Show() As Meteo.Form1
        form = New Meteo.Form1()
        form.Show()
        ' Pumps pending window messages once so the shown form has handled them before the asserts
        ' run.
        Application.DoEvents()
        Return form
    End Function

    Private Function Input(name As String) As NumericUpDown
        ' A missing name yields Nothing; a control of another type throws on the cast.
        Return CType(form.Controls(name), NumericUpDown)
    End Function

    <Fact>
    Public Sub SeaLevelPressureFollowsTheInputsWithinASecond()
        Show()
        Assert.Equal("p0 = 1006.1 hPa", form.Controls("Tlak").Text)
        Assert.Equal("T = 20 °C", form.Controls("Teplota").Text)
        Assert.Equal("RH = 55 %", form.Controls("RHum").Text)

        ' Expected p0 then equals the 960 held in NumericUpDown3, as 0 and 990 give 990 in the
        ' restore test.
        Input("NumericUpDown1").Value = 0
        ' The label does not update at once, so poll up to 1.5 seconds, pumping messages every 20
        ' ms.
        Dim until As Date = Date.Now.AddSeconds(1.5)
        Do While Date.Now < until AndAlso form.Controls("Tlak").Text <> "p0 = 960 hPa"
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.Equal("p0 = 960 hPa", form.Controls("Tlak").Text)
    End Sub

    <Fact>
    Public Sub DewPointOfTheDefaultInputs()
        Show()
        Assert.Equal("TDew = 10.6 °C", form.Controls("Tros").Text)
    End Sub

    <Fact>
    Public Sub EntSavesTheInputsAndShowsTheirTime()
        Show()
        Input("NumericUpDown4").Value = 70
        CType(form.Controls("Button1"), Button).PerformClick()

        Dim lines As String() = File.ReadAllLines("meteo.dat")
        ' The four inputs in order: three defaults, then the changed 70.
        Assert.Equal({"401", "20", "960", "70"}, lines.Take(4).ToArray())
        ' The fifth line is the saved time, repeated at the caption's end.
        Assert.Equal("Meteo data pelvelin " & lines(4), form.Text)
    End Sub

    <Fact>
    Public Sub StartRestoresTheInputsFromMeteoDat()
        ' Written before Show, so the form finds it when it starts.
        File.WriteAllLines("meteo.dat", {"0", "10", "990", "80", "01.02.2026 03:04"})
        Show()
        Assert.Equal(0D, Input("NumericUpDown1").Value)
        Assert.Equal(10D, Input("NumericUpDown2").Value)
        Assert.Equal(990D, Input("NumericUpDown3").Value)
        Assert.Equal(80D, Input("NumericUpDown4").Value)
        Assert.Equal("p0 = 990 hPa", form.Controls("Tlak").Text)
        Assert.Equal("Meteo data pelvelin 01.02.2026 03:04", form.Text)
    End Sub
End Class
