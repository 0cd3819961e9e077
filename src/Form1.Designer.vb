Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JLCversion = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Firmware = New System.Windows.Forms.TextBox()
        Me.Loadx = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Reset = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TZselect = New System.Windows.Forms.ComboBox()
        Me.DST = New System.Windows.Forms.Button()
        Me.after4 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MD0 = New System.Windows.Forms.NumericUpDown()
        Me.MD00 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MD000 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Ubat0 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Ubat00 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Ubec0 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Ubec00 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Distance = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Altitude = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Hours = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Minutes = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClearAlarms = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NMEAlog = New System.Windows.Forms.ComboBox()
        Me.NoLogging = New System.Windows.Forms.Button()
        Me.NMEAena = New System.Windows.Forms.Button()
        Me.SBreg = New System.Windows.Forms.Button()
        Me.L_MSB = New System.Windows.Forms.Label()
        Me.L_SatFix = New System.Windows.Forms.Label()
        Me.S_SatFix = New System.Windows.Forms.ComboBox()
        Me.L_FMCM = New System.Windows.Forms.Label()
        Me.S_FMCM = New System.Windows.Forms.ComboBox()
        Me.L_Hdg = New System.Windows.Forms.Label()
        Me.S_Hdg = New System.Windows.Forms.ComboBox()
        Me.L_HdgH = New System.Windows.Forms.Label()
        Me.S_HdgH = New System.Windows.Forms.ComboBox()
        Me.L_Speed = New System.Windows.Forms.Label()
        Me.S_Speed = New System.Windows.Forms.ComboBox()
        Me.L_Ubat = New System.Windows.Forms.Label()
        Me.S_Ubat = New System.Windows.Forms.ComboBox()
        Me.L_Ubec = New System.Windows.Forms.Label()
        Me.S_Ubec = New System.Windows.Forms.ComboBox()
        Me.L_altD = New System.Windows.Forms.Label()
        Me.S_altD = New System.Windows.Forms.ComboBox()
        Me.L_altP = New System.Windows.Forms.Label()
        Me.S_altP = New System.Windows.Forms.ComboBox()
        Me.L_Dist = New System.Windows.Forms.Label()
        Me.S_Dist = New System.Windows.Forms.ComboBox()
        Me.L_Vario = New System.Windows.Forms.Label()
        Me.S_Vario = New System.Windows.Forms.ComboBox()
        Me.L_LON = New System.Windows.Forms.Label()
        Me.S_LON = New System.Windows.Forms.ComboBox()
        Me.L_LAT = New System.Windows.Forms.Label()
        Me.S_LAT = New System.Windows.Forms.ComboBox()
        Me.L_rTime = New System.Windows.Forms.Label()
        Me.S_rTime = New System.Windows.Forms.ComboBox()
        Me.L_ROLL = New System.Windows.Forms.Label()
        Me.S_Roll = New System.Windows.Forms.ComboBox()
        Me.L_PITCH = New System.Windows.Forms.Label()
        Me.S_Pitch = New System.Windows.Forms.ComboBox()
        Me.ReadCFG = New System.Windows.Forms.OpenFileDialog()
        Me.SaveCFG = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Size = New System.Drawing.Size(322, 500)
        Me.WebBrowser1.Url = New System.Uri("https://www.ngdc.noaa.gov/geomag/calculators/magcalc.shtml#declination", System.UriKind.Absolute)
        Me.WebBrowser1.Visible = False
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Yellow
        Me.Label97.Location = New System.Drawing.Point(0, 0)
        Me.Label97.Text = "Close help page"
        Me.Label97.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 11)
        Me.Label2.Text = "Version"
        '
        'JLCversion
        '
        Me.JLCversion.Location = New System.Drawing.Point(116, 8)
        Me.JLCversion.ReadOnly = True
        Me.JLCversion.Size = New System.Drawing.Size(100, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 36)
        Me.Label11.Text = "Firmware"
        '
        'Firmware
        '
        Me.Firmware.Location = New System.Drawing.Point(8, 52)
        Me.Firmware.ReadOnly = True
        Me.Firmware.Size = New System.Drawing.Size(208, 20)
        '
        'Loadx
        '
        Me.Loadx.Location = New System.Drawing.Point(8, 80)
        Me.Loadx.Size = New System.Drawing.Size(100, 23)
        Me.Loadx.Text = "Load"
        '
        'Save
        '
        Me.Save.Location = New System.Drawing.Point(116, 80)
        Me.Save.Size = New System.Drawing.Size(100, 23)
        Me.Save.Text = "Save"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 112)
        Me.Label15.Text = "Reset logger"
        '
        'Reset
        '
        Me.Reset.AutoSize = True
        Me.Reset.Location = New System.Drawing.Point(116, 110)
        Me.Reset.Text = "Reset"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 139)
        Me.Label3.Text = "Time zone"
        '
        'TZselect
        '
        Me.TZselect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TZselect.Items.AddRange(New Object() {"GMT", "+1", "+2", "+3", "+4", "+5", "+6", "+7", "+8", "+9", "+10", "+11", "+12", "-1", "-2", "-3", "-4", "-5", "-6", "-7", "-8", "-9", "-10", "-11", "-12"})
        Me.TZselect.Location = New System.Drawing.Point(116, 136)
        Me.TZselect.Size = New System.Drawing.Size(100, 21)
        '
        'DST
        '
        Me.DST.Location = New System.Drawing.Point(8, 163)
        Me.DST.Size = New System.Drawing.Size(100, 23)
        Me.DST.Text = "DST"
        '
        'after4
        '
        Me.after4.Location = New System.Drawing.Point(116, 163)
        Me.after4.Size = New System.Drawing.Size(100, 23)
        Me.after4.Text = "after4"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 195)
        Me.Label12.Text = "Declination"
        '
        'MD0
        '
        Me.MD0.Location = New System.Drawing.Point(80, 192)
        Me.MD0.Minimum = New Decimal(New Integer() {9, 0, 0, -2147483648})
        Me.MD0.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.MD0.Size = New System.Drawing.Size(40, 20)
        '
        'MD00
        '
        Me.MD00.Location = New System.Drawing.Point(124, 192)
        Me.MD00.Minimum = New Decimal(New Integer() {9, 0, 0, -2147483648})
        Me.MD00.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.MD00.Size = New System.Drawing.Size(36, 20)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(161, 195)
        Me.Label13.Text = "."
        '
        'MD000
        '
        Me.MD000.Location = New System.Drawing.Point(170, 192)
        Me.MD000.Minimum = New Decimal(New Integer() {9, 0, 0, -2147483648})
        Me.MD000.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.MD000.Size = New System.Drawing.Size(36, 20)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(208, 195)
        Me.Label14.Text = "°"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(8, 218)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 16)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 219)
        Me.Label10.Text = "Declination calculator"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 247)
        Me.Label4.Text = "Ubat alarm"
        '
        'Ubat0
        '
        Me.Ubat0.Location = New System.Drawing.Point(116, 244)
        Me.Ubat0.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Ubat0.Size = New System.Drawing.Size(44, 20)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(161, 247)
        Me.Label23.Text = "."
        '
        'Ubat00
        '
        Me.Ubat00.Location = New System.Drawing.Point(170, 244)
        Me.Ubat00.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Ubat00.Size = New System.Drawing.Size(46, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 273)
        Me.Label5.Text = "Ubec alarm"
        '
        'Ubec0
        '
        Me.Ubec0.Location = New System.Drawing.Point(116, 270)
        Me.Ubec0.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Ubec0.Size = New System.Drawing.Size(44, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(161, 273)
        Me.Label6.Text = "."
        '
        'Ubec00
        '
        Me.Ubec00.Location = New System.Drawing.Point(170, 270)
        Me.Ubec00.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Ubec00.Size = New System.Drawing.Size(46, 20)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 299)
        Me.Label7.Text = "Distance alarm"
        '
        'Distance
        '
        Me.Distance.Location = New System.Drawing.Point(116, 296)
        Me.Distance.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Distance.Size = New System.Drawing.Size(100, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 325)
        Me.Label8.Text = "Altitude alarm"
        '
        'Altitude
        '
        Me.Altitude.Location = New System.Drawing.Point(116, 322)
        Me.Altitude.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Altitude.Size = New System.Drawing.Size(100, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 351)
        Me.Label16.Text = "Time alarm"
        '
        'Hours
        '
        Me.Hours.Location = New System.Drawing.Point(8, 368)
        Me.Hours.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Hours.Size = New System.Drawing.Size(40, 20)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(50, 371)
        Me.Label17.Text = "h"
        '
        'Minutes
        '
        Me.Minutes.Location = New System.Drawing.Point(76, 368)
        Me.Minutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Minutes.Size = New System.Drawing.Size(44, 20)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(122, 371)
        Me.Label18.Text = "min"
        '
        'Seconds
        '
        Me.Seconds.Location = New System.Drawing.Point(152, 368)
        Me.Seconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Seconds.Size = New System.Drawing.Size(44, 20)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(198, 371)
        Me.Label19.Text = "s"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 401)
        Me.Label1.Text = "Alarms"
        '
        'ClearAlarms
        '
        Me.ClearAlarms.Location = New System.Drawing.Point(116, 396)
        Me.ClearAlarms.Size = New System.Drawing.Size(100, 23)
        Me.ClearAlarms.Text = "ClearAlarms"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 431)
        Me.Label9.Text = "NMEA log"
        '
        'NMEAlog
        '
        Me.NMEAlog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NMEAlog.Items.AddRange(New Object() {"none", "GPRMC", "GPRMC+GPGGA", "GPRMC+GPGGA+GPVTG"})
        Me.NMEAlog.Location = New System.Drawing.Point(72, 428)
        Me.NMEAlog.Size = New System.Drawing.Size(144, 21)
        '
        'NoLogging
        '
        Me.NoLogging.Location = New System.Drawing.Point(116, 427)
        Me.NoLogging.Size = New System.Drawing.Size(100, 23)
        Me.NoLogging.Text = "NoLogging"
        '
        'NMEAena
        '
        Me.NMEAena.Location = New System.Drawing.Point(8, 455)
        Me.NMEAena.Size = New System.Drawing.Size(100, 23)
        Me.NMEAena.Text = "NMEAena"
        '
        'SBreg
        '
        Me.SBreg.Location = New System.Drawing.Point(116, 455)
        Me.SBreg.Size = New System.Drawing.Size(100, 23)
        Me.SBreg.Text = "SBreg"
        '
        'L_MSB
        '
        Me.L_MSB.AutoSize = True
        Me.L_MSB.Location = New System.Drawing.Point(236, 11)
        Me.L_MSB.Text = "MSB"
        '
        'L_SatFix
        '
        Me.L_SatFix.AutoSize = True
        Me.L_SatFix.Location = New System.Drawing.Point(236, 37)
        Me.L_SatFix.Text = "SatFix"
        '
        'S_SatFix
        '
        Me.S_SatFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_SatFix.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_SatFix.Location = New System.Drawing.Point(280, 34)
        Me.S_SatFix.Size = New System.Drawing.Size(40, 21)
        '
        'L_FMCM
        '
        Me.L_FMCM.AutoSize = True
        Me.L_FMCM.Location = New System.Drawing.Point(236, 63)
        Me.L_FMCM.Text = "FMCM"
        '
        'S_FMCM
        '
        Me.S_FMCM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_FMCM.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_FMCM.Location = New System.Drawing.Point(280, 60)
        Me.S_FMCM.Size = New System.Drawing.Size(40, 21)
        '
        'L_Hdg
        '
        Me.L_Hdg.AutoSize = True
        Me.L_Hdg.Location = New System.Drawing.Point(236, 89)
        Me.L_Hdg.Text = "Hdg"
        '
        'S_Hdg
        '
        Me.S_Hdg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Hdg.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Hdg.Location = New System.Drawing.Point(280, 86)
        Me.S_Hdg.Size = New System.Drawing.Size(40, 21)
        '
        'L_HdgH
        '
        Me.L_HdgH.AutoSize = True
        Me.L_HdgH.Location = New System.Drawing.Point(236, 115)
        Me.L_HdgH.Text = "HdgH"
        '
        'S_HdgH
        '
        Me.S_HdgH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_HdgH.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_HdgH.Location = New System.Drawing.Point(280, 112)
        Me.S_HdgH.Size = New System.Drawing.Size(40, 21)
        '
        'L_Speed
        '
        Me.L_Speed.AutoSize = True
        Me.L_Speed.Location = New System.Drawing.Point(236, 141)
        Me.L_Speed.Text = "Speed"
        '
        'S_Speed
        '
        Me.S_Speed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Speed.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Speed.Location = New System.Drawing.Point(280, 138)
        Me.S_Speed.Size = New System.Drawing.Size(40, 21)
        '
        'L_Ubat
        '
        Me.L_Ubat.AutoSize = True
        Me.L_Ubat.Location = New System.Drawing.Point(236, 167)
        Me.L_Ubat.Text = "Ubat"
        '
        'S_Ubat
        '
        Me.S_Ubat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Ubat.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Ubat.Location = New System.Drawing.Point(280, 164)
        Me.S_Ubat.Size = New System.Drawing.Size(40, 21)
        '
        'L_Ubec
        '
        Me.L_Ubec.AutoSize = True
        Me.L_Ubec.Location = New System.Drawing.Point(236, 193)
        Me.L_Ubec.Text = "Ubec"
        '
        'S_Ubec
        '
        Me.S_Ubec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Ubec.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Ubec.Location = New System.Drawing.Point(280, 190)
        Me.S_Ubec.Size = New System.Drawing.Size(40, 21)
        '
        'L_altD
        '
        Me.L_altD.AutoSize = True
        Me.L_altD.Location = New System.Drawing.Point(236, 219)
        Me.L_altD.Text = "altD"
        '
        'S_altD
        '
        Me.S_altD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_altD.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_altD.Location = New System.Drawing.Point(280, 216)
        Me.S_altD.Size = New System.Drawing.Size(40, 21)
        '
        'L_altP
        '
        Me.L_altP.AutoSize = True
        Me.L_altP.Location = New System.Drawing.Point(236, 245)
        Me.L_altP.Text = "altP"
        '
        'S_altP
        '
        Me.S_altP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_altP.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_altP.Location = New System.Drawing.Point(280, 242)
        Me.S_altP.Size = New System.Drawing.Size(40, 21)
        '
        'L_Dist
        '
        Me.L_Dist.AutoSize = True
        Me.L_Dist.Location = New System.Drawing.Point(236, 271)
        Me.L_Dist.Text = "Dist"
        '
        'S_Dist
        '
        Me.S_Dist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Dist.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Dist.Location = New System.Drawing.Point(280, 268)
        Me.S_Dist.Size = New System.Drawing.Size(40, 21)
        '
        'L_Vario
        '
        Me.L_Vario.AutoSize = True
        Me.L_Vario.Location = New System.Drawing.Point(236, 297)
        Me.L_Vario.Text = "Vario"
        '
        'S_Vario
        '
        Me.S_Vario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Vario.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Vario.Location = New System.Drawing.Point(280, 294)
        Me.S_Vario.Size = New System.Drawing.Size(40, 21)
        '
        'L_LON
        '
        Me.L_LON.AutoSize = True
        Me.L_LON.Location = New System.Drawing.Point(236, 323)
        Me.L_LON.Text = "LON"
        '
        'S_LON
        '
        Me.S_LON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_LON.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_LON.Location = New System.Drawing.Point(280, 320)
        Me.S_LON.Size = New System.Drawing.Size(40, 21)
        '
        'L_LAT
        '
        Me.L_LAT.AutoSize = True
        Me.L_LAT.Location = New System.Drawing.Point(236, 349)
        Me.L_LAT.Text = "LAT"
        '
        'S_LAT
        '
        Me.S_LAT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_LAT.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_LAT.Location = New System.Drawing.Point(280, 346)
        Me.S_LAT.Size = New System.Drawing.Size(40, 21)
        '
        'L_rTime
        '
        Me.L_rTime.AutoSize = True
        Me.L_rTime.Location = New System.Drawing.Point(236, 375)
        Me.L_rTime.Text = "rTime"
        '
        'S_rTime
        '
        Me.S_rTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_rTime.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_rTime.Location = New System.Drawing.Point(280, 372)
        Me.S_rTime.Size = New System.Drawing.Size(40, 21)
        '
        'L_ROLL
        '
        Me.L_ROLL.AutoSize = True
        Me.L_ROLL.Location = New System.Drawing.Point(236, 401)
        Me.L_ROLL.Text = "Roll"
        '
        'S_Roll
        '
        Me.S_Roll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Roll.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Roll.Location = New System.Drawing.Point(280, 398)
        Me.S_Roll.Size = New System.Drawing.Size(40, 21)
        '
        'L_PITCH
        '
        Me.L_PITCH.AutoSize = True
        Me.L_PITCH.Location = New System.Drawing.Point(236, 427)
        Me.L_PITCH.Text = "Pitch"
        '
        'S_Pitch
        '
        Me.S_Pitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Pitch.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.S_Pitch.Location = New System.Drawing.Point(280, 424)
        Me.S_Pitch.Size = New System.Drawing.Size(40, 21)
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(322, 488)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.JLCversion)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Firmware)
        Me.Controls.Add(Me.Loadx)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Reset)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TZselect)
        Me.Controls.Add(Me.DST)
        Me.Controls.Add(Me.after4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.MD0)
        Me.Controls.Add(Me.MD00)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.MD000)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Ubat0)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Ubat00)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Ubec0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Ubec00)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Distance)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Altitude)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Hours)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Minutes)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Seconds)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ClearAlarms)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NMEAlog)
        Me.Controls.Add(Me.NoLogging)
        Me.Controls.Add(Me.NMEAena)
        Me.Controls.Add(Me.SBreg)
        Me.Controls.Add(Me.L_MSB)
        Me.Controls.Add(Me.L_SatFix)
        Me.Controls.Add(Me.S_SatFix)
        Me.Controls.Add(Me.L_FMCM)
        Me.Controls.Add(Me.S_FMCM)
        Me.Controls.Add(Me.L_Hdg)
        Me.Controls.Add(Me.S_Hdg)
        Me.Controls.Add(Me.L_HdgH)
        Me.Controls.Add(Me.S_HdgH)
        Me.Controls.Add(Me.L_Speed)
        Me.Controls.Add(Me.S_Speed)
        Me.Controls.Add(Me.L_Ubat)
        Me.Controls.Add(Me.S_Ubat)
        Me.Controls.Add(Me.L_Ubec)
        Me.Controls.Add(Me.S_Ubec)
        Me.Controls.Add(Me.L_altD)
        Me.Controls.Add(Me.S_altD)
        Me.Controls.Add(Me.L_altP)
        Me.Controls.Add(Me.S_altP)
        Me.Controls.Add(Me.L_Dist)
        Me.Controls.Add(Me.S_Dist)
        Me.Controls.Add(Me.L_Vario)
        Me.Controls.Add(Me.S_Vario)
        Me.Controls.Add(Me.L_LON)
        Me.Controls.Add(Me.S_LON)
        Me.Controls.Add(Me.L_LAT)
        Me.Controls.Add(Me.S_LAT)
        Me.Controls.Add(Me.L_rTime)
        Me.Controls.Add(Me.S_rTime)
        Me.Controls.Add(Me.L_ROLL)
        Me.Controls.Add(Me.S_Roll)
        Me.Controls.Add(Me.L_PITCH)
        Me.Controls.Add(Me.S_Pitch)
        Me.Text = "C2Tconfig"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel49 As System.Windows.Forms.Panel
    Friend WithEvents Panel50 As System.Windows.Forms.Panel
    Friend WithEvents Panel51 As System.Windows.Forms.Panel
    Friend WithEvents Panel52 As System.Windows.Forms.Panel
    Friend WithEvents Panel53 As System.Windows.Forms.Panel
    Friend WithEvents Panel54 As System.Windows.Forms.Panel
    Friend WithEvents Panel55 As System.Windows.Forms.Panel
    Friend WithEvents Panel56 As System.Windows.Forms.Panel
    Friend WithEvents Panel57 As System.Windows.Forms.Panel
    Friend WithEvents Panel58 As System.Windows.Forms.Panel
    Friend WithEvents Panel59 As System.Windows.Forms.Panel
    Friend WithEvents Panel60 As System.Windows.Forms.Panel
    Friend WithEvents Panel61 As System.Windows.Forms.Panel
    Friend WithEvents Panel62 As System.Windows.Forms.Panel
    Friend WithEvents Panel63 As System.Windows.Forms.Panel
    Friend WithEvents Panel64 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MD00 As System.Windows.Forms.NumericUpDown
    Friend WithEvents MD0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MD000 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Minutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hours As System.Windows.Forms.NumericUpDown
    Friend WithEvents Seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents L_SatFix As System.Windows.Forms.Label
    Friend WithEvents L_FMCM As System.Windows.Forms.Label
    Friend WithEvents L_HdgH As System.Windows.Forms.Label
    Friend WithEvents L_Hdg As System.Windows.Forms.Label
    Friend WithEvents L_altP As System.Windows.Forms.Label
    Friend WithEvents L_altD As System.Windows.Forms.Label
    Friend WithEvents L_Ubec As System.Windows.Forms.Label
    Friend WithEvents L_Ubat As System.Windows.Forms.Label
    Friend WithEvents L_PITCH As System.Windows.Forms.Label
    Friend WithEvents L_ROLL As System.Windows.Forms.Label
    Friend WithEvents L_rTime As System.Windows.Forms.Label
    Friend WithEvents L_LAT As System.Windows.Forms.Label
    Friend WithEvents L_LON As System.Windows.Forms.Label
    Friend WithEvents L_Vario As System.Windows.Forms.Label
    Friend WithEvents L_Dist As System.Windows.Forms.Label
    Friend WithEvents L_MSB As System.Windows.Forms.Label
    Friend WithEvents L_Speed As System.Windows.Forms.Label
    Friend WithEvents S_SatFix As System.Windows.Forms.ComboBox
    Friend WithEvents Panel65 As System.Windows.Forms.Panel
    Friend WithEvents S_Pitch As System.Windows.Forms.ComboBox
    Friend WithEvents S_FMCM As System.Windows.Forms.ComboBox
    Friend WithEvents S_Hdg As System.Windows.Forms.ComboBox
    Friend WithEvents S_HdgH As System.Windows.Forms.ComboBox
    Friend WithEvents S_Speed As System.Windows.Forms.ComboBox
    Friend WithEvents S_Ubat As System.Windows.Forms.ComboBox
    Friend WithEvents S_Ubec As System.Windows.Forms.ComboBox
    Friend WithEvents S_altD As System.Windows.Forms.ComboBox
    Friend WithEvents S_altP As System.Windows.Forms.ComboBox
    Friend WithEvents S_Dist As System.Windows.Forms.ComboBox
    Friend WithEvents S_Vario As System.Windows.Forms.ComboBox
End Class
