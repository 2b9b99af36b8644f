Namespace Meteo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Teplota = New System.Windows.Forms.Label()
        Me.Tlak = New System.Windows.Forms.Label()
        Me.Tros = New System.Windows.Forms.Label()
        Me.RHum = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Teplota
        '
        Me.Teplota.AutoSize = True
        Me.Teplota.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Teplota.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Teplota.ForeColor = System.Drawing.Color.Yellow
        Me.Teplota.Location = New System.Drawing.Point(12, 9)
        Me.Teplota.MinimumSize = New System.Drawing.Size(300, 50)
        Me.Teplota.Name = "Teplota"
        Me.Teplota.Size = New System.Drawing.Size(300, 50)
        Me.Teplota.TabIndex = 0
        Me.Teplota.Text = "Teplota °C"
        Me.Teplota.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tlak
        '
        Me.Tlak.AutoSize = True
        Me.Tlak.BackColor = System.Drawing.Color.Blue
        Me.Tlak.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Tlak.ForeColor = System.Drawing.Color.White
        Me.Tlak.Location = New System.Drawing.Point(318, 9)
        Me.Tlak.MinimumSize = New System.Drawing.Size(300, 50)
        Me.Tlak.Name = "Tlak"
        Me.Tlak.Size = New System.Drawing.Size(300, 50)
        Me.Tlak.TabIndex = 1
        Me.Tlak.Text = "Tlak p0 hPA"
        Me.Tlak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tros
        '
        Me.Tros.AutoSize = True
        Me.Tros.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Tros.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Tros.ForeColor = System.Drawing.Color.Yellow
        Me.Tros.Location = New System.Drawing.Point(318, 68)
        Me.Tros.MinimumSize = New System.Drawing.Size(300, 50)
        Me.Tros.Name = "Tros"
        Me.Tros.Size = New System.Drawing.Size(300, 50)
        Me.Tros.TabIndex = 2
        Me.Tros.Text = "Rosný bod °C"
        Me.Tros.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RHum
        '
        Me.RHum.AutoSize = True
        Me.RHum.BackColor = System.Drawing.Color.RoyalBlue
        Me.RHum.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RHum.ForeColor = System.Drawing.Color.White
        Me.RHum.Location = New System.Drawing.Point(12, 68)
        Me.RHum.MinimumSize = New System.Drawing.Size(300, 50)
        Me.RHum.Name = "RHum"
        Me.RHum.Size = New System.Drawing.Size(300, 50)
        Me.RHum.TabIndex = 3
        Me.RHum.Text = "Vlhkost %"
        Me.RHum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.Yellow
        Me.NumericUpDown1.Location = New System.Drawing.Point(208, 142)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(70, 22)
        Me.NumericUpDown1.TabIndex = 4
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {401, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nadmořská výška (m n.m.):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 29)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Data na stanici:"
        Me.Label2.Visible = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.ForeColor = System.Drawing.Color.Yellow
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown2.Location = New System.Drawing.Point(208, 184)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {60, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(70, 22)
        Me.NumericUpDown2.TabIndex = 7
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.BackColor = System.Drawing.Color.Blue
        Me.NumericUpDown3.DecimalPlaces = 1
        Me.NumericUpDown3.ForeColor = System.Drawing.Color.Yellow
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown3.Location = New System.Drawing.Point(489, 142)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {900, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(70, 22)
        Me.NumericUpDown3.TabIndex = 8
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown3.Value = New Decimal(New Integer() {960, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.BackColor = System.Drawing.Color.RoyalBlue
        Me.NumericUpDown4.ForeColor = System.Drawing.Color.Yellow
        Me.NumericUpDown4.Location = New System.Drawing.Point(489, 186)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(70, 22)
        Me.NumericUpDown4.TabIndex = 9
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown4.Value = New Decimal(New Integer() {55, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Teplota vzduchu (°C):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(285, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(183, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Tlak vzduchu na stanici (hPa):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(285, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(182, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Relativní vlhkost vzduchu (%):"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.ForestGreen
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(570, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 91)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 226)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NumericUpDown4)
        Me.Controls.Add(Me.NumericUpDown3)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.RHum)
        Me.Controls.Add(Me.Tros)
        Me.Controls.Add(Me.Tlak)
        Me.Controls.Add(Me.Teplota)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Barometrická rovnice ICAO podle pelvelin (2024)"
        Me.TopMost = True
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Teplota As Label
    Friend WithEvents Tlak As Label
    Friend WithEvents Tros As Label
    Friend WithEvents RHum As Label
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents NumericUpDown3 As NumericUpDown
    Friend WithEvents NumericUpDown4 As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button1 As Button
End Class
End Namespace
