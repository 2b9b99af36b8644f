' Shows sea-level pressure and dew point computed from four numeric inputs: altitude, temperature,
' station pressure and relative humidity. Load restores the inputs from a text file and then runs
' both calculations, and the timer reruns them. The button saves the inputs with a timestamp, so
' the file's line order must match in SaveValues and LoadValues.
Imports System.IO

Namespace Meteo
Public Class Form1
    Dim a, b, c, p, h, T, p0 As Object
    Dim Tmpros As String
    Dim datum_z_meteo As String
    Dim aa, bb, H1, Hu, cc As Object
    Dim Tmpros1 As Object
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The reload puts the new timestamp into the label and the window title.
        SaveValues()
        LoadValues()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Tlak_0()
        Tempros()

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadValues()
        Tlak_0()
        Tempros()
    End Sub

    Private Sub Tlak_0()
        a = 273.15 + CDbl(NumericUpDown2.Value)
        h = NumericUpDown1.Value
        b = 0.0065 * h
        ' With temperature in kelvin, 15 °C and 0 m give c = 1, so p0 equals p; larger altitudes
        ' make c smaller and p0 larger.
        c = ((a - b) / a) ^ 5.255
        p = NumericUpDown3.Value
        ' Int(10 * x) / 10 truncates to one decimal.
        Tlak.Text = "p0 = " & Int(10 * (p / c)) / 10 & " hPa"
        Teplota.Text = "T = " & NumericUpDown2.Value & " °C"
        RHum.Text = "RH = " & NumericUpDown4.Value & " %"
    End Sub

    Private Sub Tempros()
        'vypočte a zobrazí teplotu rosného bodu Tmpros v °C na zadané relativní vlhkosti a aktuální teplotě
        'při T >= 0
        aa = 17.27
        'při T >= 0
        bb = 237.7

        H1 = NumericUpDown4.Value / 100

        T = NumericUpDown2.Value

        ' This is the Magnus formula; at RH 100 % the log term is 0, so the dew point equals T.
        cc = Math.Log(H1) + ((aa * T) / (bb + T))

        Tmpros1 = (bb * cc) / (aa - cc)

        Tmpros = CStr(Tmpros1)
        ' The string round trip truncates to one decimal before display.
        Tmpros = CStr(Fix(Tmpros * 10) / 10)

        Tros.Text = "TDew = " & Int(10 * Tmpros) / 10 & " °C"

    End Sub
    Private Sub SaveValues()
        ' This is a relative path, so the file lands in the current working directory.
        Dim fileName As String = "meteo.dat"

        'Save
        Using writer As New StreamWriter(fileName)
            writer.WriteLine(NumericUpDown1.Value)
            writer.WriteLine(NumericUpDown2.Value)
            writer.WriteLine(NumericUpDown3.Value)
            writer.WriteLine(NumericUpDown4.Value)
            writer.WriteLine(DateTime.Now.ToString("dd.MM.yyyy HH:mm"))
        End Using

    End Sub

    Private Sub LoadValues()
        Dim fileName As String = "meteo.dat"

        'Load
        If File.Exists(fileName) Then
            Using reader As New StreamReader(fileName)
                ' The lines are read in the order SaveValues wrote them; a missing line or a value
                ' outside a control's range fails here.
                NumericUpDown1.Value = CDec(reader.ReadLine())
                NumericUpDown2.Value = CDec(reader.ReadLine())
                NumericUpDown3.Value = CDec(reader.ReadLine())
                NumericUpDown4.Value = CDec(reader.ReadLine())
                Label2.Text = reader.ReadLine()
                Me.Text = "Meteo data pelvelin " & Label2.Text

            End Using

        End If

    End Sub
End Class
End Namespace
