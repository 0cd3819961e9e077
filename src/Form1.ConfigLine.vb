' Loads, shows, edits and rebuilds one comma-separated configuration line for a telemetry logger.
' Loadx_Click calls readline, which calls readconfig to pick a file and read its first line, then
' splits that line into the shared array v. If a line was read, evaluate then turns v into control
' states. The click and ValueChanged handlers keep the alarm controls to their allowed steps, and
' checkalarms decides whether ClearAlarms is active. constructline works the other way: it writes
' the controls and the shared fields FWnumber, ENAnumber, lastSBreg and msbA back into confline,
' in the field order readline expects.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the form into its empty state before any file is loaded: the narrow width, placeholder
    ''' text, and every editing control disabled or greyed until evaluate enables it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        JLCversion.Text = "1.6.4"

        Me.Width = 241

        Firmware.Text = "Load C2Tconfig.txt!"
        TZselect.Text = "GMT"
        TZselect.Enabled = False
        DST.BackColor = Color.LightGray
        DST.Enabled = False
        after4.BackColor = Color.LightGray
        after4.Enabled = False
        Ubat0.Enabled = False
        Ubat00.Enabled = False
        Ubec0.Enabled = False
        Ubec00.Enabled = False
        Distance.Enabled = False
        Altitude.Enabled = False
        NMEAena.BackColor = Color.LightGray
        NMEAena.Enabled = False
        NMEAlog.Text = "none"
        NMEAlog.Enabled = False
        NoLogging.Visible = False
        Reset.Checked = False
        Reset.Enabled = False
        SBreg.BackColor = Color.LightGray
        SBreg.Visible = False
        Save.Enabled = False
        ClearAlarms.BackColor = Color.LightGray
        ClearAlarms.Enabled = False
        MD0.Enabled = False
        MD00.Enabled = False
        MD000.Enabled = False
        WebBrowser1.Visible = False
        Label97.Visible = False
        Hours.Enabled = False
        Minutes.Enabled = False
        Seconds.Enabled = False

        ' All sixteen msbA slots start at 16, the value that evaluate shows as "-" for an
        ' unassigned box.
        msbA = {16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16}

        MsgBox("Please confirm/ignore (two times, no matter if Yes or No) the initial Java script error from NOAA website!")

    End Sub

    ''' <summary>
    ''' Lets the user pick the config file and keeps only its first line in conflineRead. didread
    ''' tells callers whether that line is fresh.
    ''' </summary>
    Private Sub readconfig()

        ' popup stays 1 after the first call, so the SD card reminder appears only once per run.
        If popup = 0 Then
            MsgBox("Insert SD card")
            popup = 1
        End If

        ' Cleared first so that a cancelled dialog or a read error leaves didread False and
        ' readline stops.
        didread = False

        Dim driveName As String = ""
        Dim d As DriveInfo
        ' If several removable drives are ready, the last one enumerated wins. If none is ready,
        ' the current directory is left as it was.
        For Each d In DriveInfo.GetDrives
            If d.DriveType = DriveType.Removable Then
                If d.IsReady Then
                    driveName = d.Name
                End If
            End If
        Next

        If driveName <> "" Then
            ' Both the VB current drive and the process directory are switched so the open dialog
            ' starts at the card's root.
            ChDrive(driveName)
            System.IO.Directory.SetCurrentDirectory(driveName)
        End If

        ReadCFG.Filter = "JLog [<SD>:\]C2Tconfig.txt|C2Tconfig.txt|Textdateien (text files)|*.txt"

        ' Show the OpenFileDialog and read
        If ReadCFG.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            Dim theFileName As String = ReadCFG.FileName

            Try
                Using theFileStream As FileStream = New _
                    FileStream(theFileName, _
                        FileMode.Open, _
                        FileAccess.Read)
                    Dim theStreamReader As StreamReader = _
                        New StreamReader(theFileStream)
                    ' Only the first line is read; the whole configuration is expected on that
                    ' single line.
                    conflineRead = theStreamReader.ReadLine
                    theStreamReader.Close()
                    theFileStream.Close()
                End Using
            Catch ex As IOException
                MsgBox("Cannot read from " & theFileName)
                Exit Sub
            End Try

            didread = True

        End If

    End Sub

    ''' <summary>
    ''' Resets the seven tempstr slots to spaces between fields, so a short field does not inherit
    ''' characters left over from a longer one.
    ''' </summary>
    Private Sub cleartempstr()
        Dim i As Integer

        For i = 0 To 6
            tempstr(i) = " "
        Next

    End Sub

    ''' <summary>
    ''' Splits conflineRead at commas into v. Each field's characters collect in tempstr, and the
    ''' field is converted with Val when its closing comma is seen.
    ''' </summary>
    Private Sub readline()
        Dim l As Integer
        Dim ln As Integer = 0
        Dim n As Integer = 0

        readconfig()

        If didread = False Then
            Exit Sub
        End If

        ' The appended comma makes the last field end like the others, so it is converted too.
        conflineRead = conflineRead + ","
        l = Len(conflineRead) - 1

        For i As Integer = 0 To l
            If conflineRead(i) <> "," Then
                tempstr(n) = conflineRead(i)
                n += 1
            Else
                ' n restarts for the next field's characters, while ln counts the fields finished
                ' so far.
                n = 0
                Select Case ln
                    Case 0
                        v(0) = Val(tempstr)
                    Case 1
                        v(1) = Val(tempstr)
                    Case 2
                        v(2) = Val(tempstr)
                    Case 3
                        v(3) = Val(tempstr)
                    Case 4
                        v(4) = Val(tempstr)
                    Case 5
                        v(5) = Val(tempstr)
                    Case 6
                        v(6) = Val(tempstr)
                    Case 7
                        v(7) = Val(tempstr)
                    Case 8
                        v(8) = Val(tempstr)
                    Case 9
                        ' Field positions and v slots diverge here. Field 9, the alarm time in
                        ' seconds, goes to v(13), and fields 10 to 13 shift down into v(9) to
                        ' v(12), mirroring the order constructline writes.
                        v(13) = Val(tempstr)
                    Case 10
                        v(9) = Val(tempstr)
                    Case 11
                        v(10) = Val(tempstr)
                    Case 12
                        v(11) = Val(tempstr)
                    Case 13
                        v(12) = Val(tempstr)
                    Case 14
                        v(14) = Val(tempstr)
                    Case 15
                        v(15) = Val(tempstr)
                    Case 16
                        v(16) = Val(tempstr)
                    Case 17
                        v(17) = Val(tempstr)
                    Case 18
                        v(18) = Val(tempstr)
                    Case 19
                        v(19) = Val(tempstr)
                    Case 20
                        v(20) = Val(tempstr)
                    Case 21
                        v(21) = Val(tempstr)
                    Case 22
                        v(22) = Val(tempstr)
                    Case 23
                        v(23) = Val(tempstr)
                    Case 24
                        v(24) = Val(tempstr)
                    Case 25
                        v(25) = Val(tempstr)
                    Case 26
                        v(26) = Val(tempstr)
                    Case 27
                        v(27) = Val(tempstr)
                    Case 28
                        v(28) = Val(tempstr)
                    Case 29
                        v(29) = Val(tempstr)

                End Select
                ' Fields past index 29 match no Case and are dropped, though ln still counts them.
                ln += 1
                cleartempstr()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs read, split and display in that order. A cancelled or failed read skips evaluate, so
    ''' the current display stays as it was.
    ''' </summary>
    Private Sub Loadx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Loadx.Click

        readline()

        If didread = False Then Exit Sub

        evaluate()

    End Sub

    ''' <summary>
    ''' Maps v onto the controls. It first repeats the reset from Form1_Load so nothing from an
    ''' earlier file survives, then enables each group as it fills it.
    ''' </summary>
    Private Sub evaluate()

        TZselect.Text = "GMT"
        TZselect.Enabled = False
        DST.BackColor = Color.LightGray
        DST.Enabled = False
        after4.BackColor = Color.LightGray
        after4.Enabled = False
        Ubat0.Enabled = False
        Ubat00.Enabled = False
        Ubec0.Enabled = False
        Ubec00.Enabled = False
        Distance.Enabled = False
        Altitude.Enabled = False
        NMEAena.BackColor = Color.LightGray
        NMEAena.Enabled = False
        NMEAlog.Text = "none"
        NMEAlog.Enabled = False
        NoLogging.Visible = False
        Reset.Checked = False
        Reset.Enabled = False
        SBreg.BackColor = Color.LightGray
        SBreg.Visible = False
        Save.Enabled = False
        MD0.Enabled = False
        MD00.Enabled = False
        MD000.Enabled = False
        Hours.Enabled = False
        Minutes.Enabled = False
        Seconds.Enabled = False
        ' Each MSB box goes back to "-", and its own handler puts 16 back in its msbA slot.
        For Each msb As ComboBox In {S_SatFix, S_FMCM, S_Hdg, S_HdgH, S_Speed, S_Ubat, S_Ubec, S_altD, S_altP, S_Dist, S_Vario, S_LON, S_LAT, S_rTime, S_Roll, S_Pitch}
            msb.Text = "-"
        Next

        ' FWnumber and ENAnumber have no control of their own; they are kept so constructline can
        ' write them back unchanged.
        FWnumber = v(11)

        Me.Width = 241

        Select Case v(11)
            Case 1
                Firmware.Text = "NAZA->C2T->JLog-> JETI EX"
            Case 2
                Firmware.Text = "NAZA->C2T->JLog-> HoTTv4"
            Case 3
                Firmware.Text = "NAZA->C2T->JLog-> S.Bus2"
            Case 4
                Firmware.Text = "NAZA->C2T->JLog-> HiTec"
            Case 5
                Firmware.Text = "NAZA->C2T->JLog-> SPEKTRUM"
            Case 6
                Firmware.Text = "NAZA->C2T->JLog-> Multiplex"
                ' Only type 6 widens the form, to 338; every other case keeps the 241 set just
                ' above.
                Me.Width = 338
            Case 7
                Firmware.Text = "NAZA->C2T->JLog-> JR"
            Case 8
                Firmware.Text = "NAZA->C2T->JLog-> FrSky/S.P"
            Case Else
                Firmware.Text = "Unrecognized JLog fw type!"
        End Select

        ENAnumber = v(12)

        ' Enabler value 2 replaces whatever firmware text was chosen above.
        If v(12) = 2 Then
            Firmware.Text = "JLog Enabler: No Telemetry!"
        End If

        ' Enabler 1 hides the NMEA choice. Otherwise v(9) picks it, capped by firmware type: type
        ' 3 allows only GPRMC and type 2 at most GPRMC+GPGGA, so v(9)=3 with type 2 shows
        ' GPRMC+GPGGA.
        If v(12) = 1 Then
            NMEAlog.Visible = False
            NoLogging.Visible = True
        Else
            NMEAlog.Visible = True
            NMEAlog.Enabled = True
            NoLogging.Visible = False
            If v(9) > 0 Then
                NMEAena.BackColor = Color.LawnGreen
                If v(11) = 3 Then
                    NMEAlog.Text = "GPRMC"
                Else
                    Select Case v(9)
                        Case 1
                            NMEAlog.Text = "GPRMC"
                        Case 2
                            NMEAlog.Text = "GPRMC+GPGGA"
                        Case 3
                            If v(11) = 2 Then
                                NMEAlog.Text = "GPRMC+GPGGA"
                            Else
                                NMEAlog.Text = "GPRMC+GPGGA+GPVTG"
                            End If
                    End Select
                End If
            Else
                NMEAena.BackColor = Color.LightGray
                NMEAlog.Text = "none"
            End If
        End If

        If v(0) > 0 Then
            Reset.Checked = True
        End If

        Reset.Enabled = True
        DST.Enabled = True
        TZselect.Enabled = True

        ' Positive offsets get an explicit sign, so v(1)=2 shows "+2" and v(1)=-5 shows "-5". Zero
        ' shows "GMT", which constructline writes back as 0.
        If v(1) <> 0 Then
            Dim s As String
            s = ""
            If v(1) > 0 Then
                s = s + "+"
                s = s + v(1).ToString
            End If
            If v(1) < 0 Then
                s = s + "-"
                s = s + (v(1) * -1).ToString
            End If
            TZselect.Text = s
        Else
            TZselect.Text = "GMT"
        End If

        after4.Enabled = True

        If v(2) > 0 Then
            DST.BackColor = Color.LawnGreen
        Else
            DST.BackColor = Color.LightGray
        End If

        If v(3) > 0 Then
            after4.BackColor = Color.LawnGreen
        Else
            after4.BackColor = Color.LightGray
        End If

        MD0.Enabled = True
        MD00.Enabled = True
        MD000.Enabled = True

        Dim flagn As Boolean

        flagn = False

        If v(4) < 0 Then
            flagn = True
            ' A negative value is split as its magnitude, and the hundreds digit gets the sign
            ' back. For example, -157 shows as -1, 5, 7.
            v(4) *= -1
        End If

        ' Assigning the quotient to an Integer rounds it to nearest, so this check steps it down
        ' to the floor. For 157, 1.57 rounds to 2, and 200 > 157 gives 1.
        Dim mdi2 As Integer
        mdi2 = v(4) / 100
        If mdi2 * 100 > v(4) Then
            mdi2 -= 1
        End If
        MD0.Value = mdi2

        Dim mdi1 As Integer
        ' Same floor step for tens: (157 - 100) / 10 = 5.7 rounds to 6, and 160 > 157 gives 5. The
        ' units are then 157 - 100 - 50 = 7.
        mdi1 = (v(4) - mdi2 * 100) / 10
        If mdi2 * 100 + mdi1 * 10 > v(4) Then
            mdi1 -= 1
        End If
        MD00.Value = mdi1

        MD000.Value = v(4) - MD0.Value * 100 - MD00.Value * 10

        If flagn = True Then
            mdi2 *= -1
            MD0.Value = mdi2
            ' From -1 to -99 the hundreds digit is 0 and cannot hold the sign, so tens and units
            ' take it instead: -57 shows as 0, -5, -7.
            If mdi2 = 0 Then
                MD00.Value *= -1
                MD000.Value *= -1
            End If
        End If

        Dim ubat0i, ubat0r As Integer

        ' Splits v(5) into tens and units controls with the same floor step, so 37 gives 3 and 7.
        ' constructline joins them back as Ubat0*10+Ubat00.
        ubat0i = v(5) / 10
        If ubat0i * 10 > v(5) Then
            ubat0i -= 1
        End If
        ubat0r = v(5) - ubat0i * 10
        Ubat0.Value = ubat0i
        Ubat00.Value = ubat0r
        Ubat0.Enabled = True
        Ubat00.Enabled = True

        Dim ubec0i, ubec0r As Integer

        ' Same split of v(6) into the Ubec pair.
        ubec0i = v(6) / 10
        If ubec0i * 10 > v(6) Then
            ubec0i -= 1
        End If
        ubec0r = v(6) - ubec0i * 10
        Ubec0.Value = ubec0i
        Ubec00.Value = ubec0r
        Ubec0.Enabled = True
        Ubec00.Enabled = True

        Distance.Value = v(7)
        Distance.Enabled = True
        Altitude.Value = v(8)
        Altitude.Enabled = True

        Hours.Enabled = True
        Minutes.Enabled = True
        Seconds.Enabled = True

        Dim th, tm, ts As Integer

        ' v(13) holds seconds. For 3725, 3725/3600 ≈ 1.03 gives 1 hour, 125/60 ≈ 2.08 gives 2
        ' minutes, and 5 seconds remain. constructline rebuilds h*3600+m*60+s.
        th = v(13) / 3600
        If th * 3600 > v(13) Then
            th -= 1
        End If
        Hours.Value = th

        tm = (v(13) - th * 3600) / 60
        If th * 3600 + tm * 60 > v(13) Then
            tm -= 1
        End If
        Minutes.Value = tm

        ts = v(13) - th * 3600 - tm * 60
        Seconds.Value = ts

        ' Runs after every alarm control is filled, so a loaded distance or altitude of 1 to 9 is
        ' snapped and ClearAlarms matches the loaded values.
        checkalarms()

        ' SBreg appears only for firmware type 3. lastSBreg holds its state for constructline and
        ' is forced False otherwise, so that field is written as 0.
        If v(11) = 3 Then
            SBreg.Visible = True
            If v(10) > 0 Then
                SBreg.BackColor = Color.Red
                lastSBreg = True
            Else
                SBreg.BackColor = Color.LightGray
                lastSBreg = False
            End If
        Else
            SBreg.Visible = False
            lastSBreg = False
        End If

        ' 16 marks an unassigned slot and shows as "-"; any other value shows as its number.
        If v(14) = 16 Then
            S_SatFix.Text = "-"
        Else
            S_SatFix.Text = v(14).ToString
        End If

        If v(15) = 16 Then
            S_FMCM.Text = "-"
        Else
            S_FMCM.Text = v(15).ToString
        End If

        If v(16) = 16 Then
            S_Hdg.Text = "-"
        Else
            S_Hdg.Text = v(16).ToString
        End If

        If v(17) = 16 Then
            S_HdgH.Text = "-"
        Else
            S_HdgH.Text = v(17).ToString
        End If

        If v(18) = 16 Then
            S_Speed.Text = "-"
        Else
            S_Speed.Text = v(18).ToString
        End If

        If v(19) = 16 Then
            S_Ubat.Text = "-"
        Else
            S_Ubat.Text = v(19).ToString
        End If

        If v(20) = 16 Then
            S_Ubec.Text = "-"
        Else
            S_Ubec.Text = v(20).ToString
        End If

        If v(21) = 16 Then
            S_altD.Text = "-"
        Else
            S_altD.Text = v(21).ToString
        End If

        If v(22) = 16 Then
            S_altP.Text = "-"
        Else
            S_altP.Text = v(22).ToString
        End If

        If v(23) = 16 Then
            S_Dist.Text = "-"
        Else
            S_Dist.Text = v(23).ToString
        End If

        If v(24) = 16 Then
            S_Vario.Text = "-"
        Else
            S_Vario.Text = v(24).ToString
        End If

        If v(25) = 16 Then
            S_LON.Text = "-"
        Else
            S_LON.Text = v(25).ToString
        End If

        If v(26) = 16 Then
            S_LAT.Text = "-"
        Else
            S_LAT.Text = v(26).ToString
        End If

        If v(27) = 16 Then
            S_rTime.Text = "-"
        Else
            S_rTime.Text = v(27).ToString
        End If

        If v(28) = 16 Then
            S_Roll.Text = "-"
        Else
            S_Roll.Text = v(28).ToString
        End If

        If v(29) = 16 Then
            S_Pitch.Text = "-"
        Else
            S_Pitch.Text = v(29).ToString
        End If

        ' Save becomes available only after a file has been evaluated.
        Save.Enabled = True

    End Sub

    ''' <summary>
    ''' Keeps Distance and Altitude off the values 1 to 9 and lights ClearAlarms while any alarm
    ''' control is non-zero. Changing Distance or Altitude here raises their ValueChanged, which
    ''' calls back into checkalarms.
    ''' </summary>
    Private Sub checkalarms()

        ' Stepping up from 0 jumps straight to 10, and going below 10 from the 10 state drops to
        ' 0, so distance is 0 or at least 10. lastdist changes only in these two branches.
        If lastdist = 0 And Distance.Value > 0 And Distance.Value < 10 Then
            lastdist = 10
            Distance.Value = 10
        End If
        If lastdist = 10 And Distance.Value < 10 Then
            lastdist = 0
            Distance.Value = 0
        End If

        ' Altitude follows the same rule, but lastalt is refreshed from the control on every call
        ' rather than only in the branches.
        If lastalt = 0 And Altitude.Value > 0 And Altitude.Value < 10 Then
            Altitude.Value = 10
        End If
        If lastalt = 10 And Altitude.Value < 10 Then
            Altitude.Value = 0
        End If

        lastalt = Altitude.Value

        ' The alarm time controls are not checked, so a non-zero time alone leaves ClearAlarms
        ' grey.
        If Ubat0.Value > 0 Or Ubat00.Value > 0 Or Ubec0.Value > 0 Or Ubec00.Value > 0 Or Distance.Value > 0 Or Altitude.Value > 0 Then
            ClearAlarms.BackColor = Color.Red
            ClearAlarms.Enabled = True
        Else
            ClearAlarms.BackColor = Color.LightGray
            ClearAlarms.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The colour is the state itself: LawnGreen means on, and constructline writes it as 1.
    ''' </summary>
    Private Sub DST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DST.Click

        If DST.BackColor = Color.LightGray Then
            DST.BackColor = Color.LawnGreen
        Else
            DST.BackColor = Color.LightGray
        End If

    End Sub

    Private Sub after4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles after4.Click

        If after4.BackColor = Color.LightGray Then
            after4.BackColor = Color.LawnGreen
        Else
            after4.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Any log mode turns the indicator green, then the choice is capped to what firmware v(11)
    ''' supports: only GPRMC for type 3, and at most GPRMC+GPGGA for type 2.
    ''' </summary>
    Private Sub NMEAlog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NMEAlog.SelectedIndexChanged

        If NMEAlog.Text <> "none" Then
            NMEAena.BackColor = Color.LawnGreen
            If v(11) = 3 Then
                NMEAlog.Text = "GPRMC"
            End If
            If v(11) = 2 And NMEAlog.Text = "GPRMC+GPGGA+GPVTG" Then
                NMEAlog.Text = "GPRMC+GPGGA"
            End If
        Else
            NMEAena.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' lastSBreg mirrors the red colour, and constructline reads that flag.
    ''' </summary>
    Private Sub SBreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SBreg.Click

        If SBreg.BackColor = Color.LightGray Then
            SBreg.BackColor = Color.Red
            lastSBreg = True
        Else
            SBreg.BackColor = Color.LightGray
            lastSBreg = False
        End If

    End Sub

    ''' <summary>
    ''' The first checkalarms refreshes Enabled, so values are reset only when some alarm is set.
    ''' The second greys the button once all are zero. The time controls are cleared as well.
    ''' </summary>
    Private Sub ClearAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAlarms.Click

        checkalarms()

        If ClearAlarms.Enabled Then
            Ubat0.Value = 0
            Ubat00.Value = 0
            Ubec0.Value = 0
            Ubec00.Value = 0
            Distance.Value = 0
            Altitude.Value = 0
            Hours.Value = 0
            Minutes.Value = 0
            Seconds.Value = 0
        End If

        checkalarms()

    End Sub

    ''' <summary>
    ''' The tens digit skips 1 and 2. Rising from 0 jumps to 3 with units 0, and falling below 3
    ''' from 3 or more drops to 0, so the combined value is 0 or at least 30. lastubat0 keeps the
    ''' previous tens value to tell the direction.
    ''' </summary>
    Private Sub Ubat0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ubat0.ValueChanged

        If lastubat0 = 0 And Ubat0.Value > 0 And Ubat0.Value < 3 Then
            Ubat0.Value = 3
            Ubat00.Value = 0
        End If
        If lastubat0 >= 3 And Ubat0.Value < 3 Then
            Ubat0.Value = 0
            Ubat00.Value = 0
        End If

        lastubat0 = Ubat0.Value

        checkalarms()

    End Sub

    ''' <summary>
    ''' Units stay 0 while the tens are below 3, so values such as 5 or 25 cannot be set.
    ''' </summary>
    Private Sub Ubat00_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ubat00.ValueChanged

        If Ubat0.Value < 3 Then
            Ubat00.Value = 0
        End If

        checkalarms()

    End Sub

    ''' <summary>
    ''' Same rule as the battery tens: 1 and 2 are skipped, going up to 3 or down to 0, and
    ''' lastubec0 keeps the direction.
    ''' </summary>
    Private Sub Ubec0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ubec0.ValueChanged

        If lastubec0 = 0 And Ubec0.Value > 0 And Ubec0.Value < 3 Then
            Ubec0.Value = 3
            Ubec00.Value = 0
        End If
        If lastubec0 >= 3 And Ubec0.Value < 3 Then
            Ubec0.Value = 0
            Ubec00.Value = 0
        End If

        lastubec0 = Ubec0.Value

        checkalarms()

    End Sub

    ''' <summary>
    ''' Units stay 0 while the Ubec tens are below 3.
    ''' </summary>
    Private Sub Ubec00_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ubec00.ValueChanged

        If Ubec0.Value < 3 Then
            Ubec00.Value = 0
        End If

        checkalarms()

    End Sub

    ''' <summary>
    ''' Each distance change reruns the alarm rules, which may snap the value to 0 or 10.
    ''' </summary>
    Private Sub Distance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distance.ValueChanged

        checkalarms()

    End Sub

    Private Sub Altitude_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Altitude.ValueChanged

        checkalarms()

    End Sub

    ''' <summary>
    ''' Writes the controls into confline as 30 fields: reset, time zone, DST, after4, MD, battery,
    ''' BEC, distance, altitude, alarm seconds, NMEA mode, SBreg, firmware, enabler, then the 16
    ''' msbA values.
    ''' </summary>
    Private Sub constructline()

        confline = ""

        Dim j As Integer
        Dim i As Decimal
        Dim s As String

        If Reset.Checked = True Then
            confline += "1,"
        Else
            confline += "0,"
        End If

        If TZselect.Text = "GMT" Then
            confline += "0,"
        Else
            ' The implicit conversion turns text such as "+2" or "-5" into an Integer; "GMT" is
            ' handled above.
            j = TZselect.Text
            confline += j.ToString
            confline += ","
        End If

        If DST.BackColor = Color.LawnGreen Then
            confline += "1,"
        Else
            confline += "0,"
        End If

        If after4.BackColor = Color.LawnGreen Then
            confline += "1,"
        Else
            confline += "0,"
        End If

        ' MD is written as held; this method does not rebuild it from the MD0, MD00 and MD000
        ' controls.
        confline += MD.ToString
        confline += ","

        ' NumericUpDown values are Decimal, hence i. For example, 3 and 7 give 37, the inverse of
        ' evaluate's split.
        i = Ubat0.Value * 10 + Ubat00.Value
        confline += i.ToString
        confline += ","

        i = Ubec0.Value * 10 + Ubec00.Value
        confline += i.ToString
        confline += ","

        i = Distance.Value
        confline += i.ToString
        confline += ","

        i = Altitude.Value
        confline += i.ToString
        confline += ","

        i = Hours.Value * 3600 + Minutes.Value * 60 + Seconds.Value
        confline += i.ToString
        confline += ","

        s = NMEAlog.Text

        If s = "none" Then
            confline += "0,"
        ElseIf s = "GPRMC" Then
            confline += "1,"
        ElseIf s = "GPRMC+GPGGA" Then
            confline += "2,"
        ElseIf s = "GPRMC+GPGGA+GPVTG" Then
            confline += "3,"
        End If

        If lastSBreg = True Then
            confline += "1,"
        Else
            confline += "0,"
        End If

        confline += FWnumber.ToString
        confline += ","

        confline += ENAnumber.ToString
        confline += ","

        Dim n As Integer
        ' The last value gets no trailing comma; readline appends its own before splitting.
        For n = 0 To 15
            confline += msbA(n).ToString
            If n < 15 Then
                confline += ","
            End If
        Next

    End Sub

End Class
