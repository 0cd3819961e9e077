' Writes the shared string confline to a file the user picks, after pointing the current directory
' at a ready removable drive, and keeps form fields in step with their input controls. The three
' MD digit controls are recombined into the signed value MD on every change. Hours, Minutes and
' Seconds clamp one another once Hours is above zero. Clicking PictureBox1 or Label10 stretches
' the form and WebBrowser1 over the primary screen after storing the old bounds in MeW, MeH, MeX
' and MeY, which Label97_Click puts back. The S_ combo box handlers share the array msbA, one slot
' per item, refuse an address another slot already holds, use 16 for no address, and use the flags
' C0 to C12 to skip the next change event after restoring a rejected box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Saving Config"

    ''' <summary>
    ''' Shows the card prompt, moves the process's current drive and directory to a ready removable
    ''' drive if there is one, then lets the user pick a file and writes confline to it as one line.
    ''' Write failures are reported in a message box and not rethrown.
    ''' </summary>
    Private Sub saveconfig()

        ' popup becomes 1 after the first prompt, so later saves skip the message unless something
        ' sets popup back to 0.
        If popup = 0 Then MsgBox("Insert SD card") : popup = 1

        Dim Laufwerk As String = ""
        'test all drives and provide name of removable drive with card inserted
        Dim DRIVES As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        Dim drive As IO.DriveInfo

        ' If several removable drives are ready, each one overwrites Laufwerk, so the last in
        ' GetDrives order wins. With none, Laufwerk is never assigned and the current directory is
        ' left unchanged.
        For Each drive In DRIVES
            If drive.DriveType = IO.DriveType.Removable Then
                ' IsReady is false for a removable slot with no medium, so an empty card reader is
                ' skipped.
                If drive.IsReady Then
                    Laufwerk = drive.Name
                End If
            End If
        Next

        If Laufwerk <> "" Then
            ' Both calls point the process at the card's root, so relative paths resolve on the
            ' card.
            ChDrive(Laufwerk)
            IO.Directory.SetCurrentDirectory(Laufwerk)
        End If

        ' Two filter entries: the first matches only the exact name C2Tconfig.txt, the second any
        ' .txt file.
        SaveCFG.Filter = "JLog [<SD>:\\]C2Tconfig.txt|C2Tconfig.txt|Textdateien (text files)|*.txt"
        ' If the dialog is cancelled, nothing is written.
        If SaveCFG.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim tmpname As String = SaveCFG.FileName

        Try

            ' FileMode.Create makes a new file or truncates an existing one, so afterwards the
            ' file holds only confline and its line break.
            Using mystream As New IO.FileStream(tmpname, IO.FileMode.Create, IO.FileAccess.Write)
                ' Closing the writer flushes it and closes the underlying stream as well; the
                ' later Close and the end of Using then act on a stream that is already closed,
                ' which does not throw.
                Dim sw As New System.IO.StreamWriter(mystream)
                sw.WriteLine(confline)
                sw.Close()
                mystream.Close()
            End Using

        Catch ex As System.Exception
            ' Any failure to open or write the file lands here. The user sees the path, and the
            ' method returns normally.
            MsgBox("Cannot write to " & tmpname)
        End Try

    End Sub

    'these patched comboboxes of address allocation will determine a continuous line of strings to save as the configfile
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click  'gather the configure line in file confline
        ' saveconfig writes whatever confline holds when it runs, so constructline has to run
        ' first.
        constructline()
        saveconfig()
    End Sub

    Private Sub MD0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MD0.ValueChanged
        ' MD0 carries the hundreds and the sign. When it is negative, tens and units are
        ' subtracted so they add to the magnitude. Example: MD0 = -1, MD00 = 2, MD000 = 5 gives
        ' -100 - 20 - 5 = -125. With MD0 = 1 it gives 125.
        ' From -1 to -99 MD0 is 0 and tens and units carry the sign, so adding them gives the
        ' value: 0, -5, -7 gives -57.
        If MD0.Value >= 0 Then
            MD = MD0.Value * 100 + MD00.Value * 10 + MD000.Value
        Else
            MD = MD0.Value * 100 - MD00.Value * 10 - MD000.Value
        End If
    End Sub

    ''' <summary>
    ''' Same formula as the MD0 handler, repeated so MD follows a change to the tens digit alone.
    ''' All three copies must stay identical, or MD would depend on which control changed last.
    ''' </summary>
    Private Sub MD00_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MD00.ValueChanged
        If MD0.Value >= 0 Then
            MD = MD0.Value * 100 + MD00.Value * 10 + MD000.Value
        Else
            MD = MD0.Value * 100 - MD00.Value * 10 - MD000.Value
        End If
    End Sub

    ''' <summary>
    ''' Units counterpart. With MD0 = 2 and MD00 = 0, changing MD000 to 7 gives MD = 200 + 0 + 7 =
    ''' 207.
    ''' </summary>
    Private Sub MD000_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MD000.ValueChanged
        If MD0.Value >= 0 Then
            MD = MD0.Value * 100 + MD00.Value * 10 + MD000.Value
        Else
            MD = MD0.Value * 100 - MD00.Value * 10 - MD000.Value
        End If
    End Sub

#End Region

#Region "Webbrowser"
    ''' <summary>
    ''' Opens the browser view over the primary screen. The current bounds are saved first because
    ''' Label97_Click restores them. The form and the browser both get the full screen width and the
    ''' screen height less 30 pixels.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        WebBrowser1.Visible = True
        Label97.Visible = True

        MeW = Me.Width
        MeH = Me.Height
        MeX = Me.Location.X
        MeY = Me.Location.Y

        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30
        ' Top and Left at 0 put the form at the primary screen's top-left corner, so the enlarged
        ' form covers it.
        Me.Top = 0
        Me.Left = 0
        WebBrowser1.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)

        ' The browser is raised first and Label97 second, so the label sits above the browser and
        ' stays visible and clickable as the control that restores the form.
        WebBrowser1.BringToFront()
        Label97.BringToFront()
    End Sub

    ''' <summary>
    ''' Repeats PictureBox1_Click to give a second way into the browser view; a change to one should
    ''' be made to the other.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        WebBrowser1.Visible = True
        Label97.Visible = True

        MeW = Me.Width
        MeH = Me.Height
        MeX = Me.Location.X
        MeY = Me.Location.Y

        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30
        Me.Top = 0
        Me.Left = 0
        WebBrowser1.Size = New System.Drawing.Size(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - 30)

        WebBrowser1.BringToFront()
        Label97.BringToFront()

    End Sub

    ''' <summary>
    ''' Puts back the bounds saved by the opening handlers and hides the browser and this label,
    ''' returning the form to the size and place it had before.
    ''' </summary>
    Private Sub Label97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label97.Click
        Me.Width = MeW
        Me.Height = MeH
        Me.Left = MeX
        Me.Top = MeY
        WebBrowser1.Visible = False
        Label97.Visible = False
    End Sub

#End Region

    ''' <summary>
    ''' With any nonzero hour, minutes are capped at 48, and once minutes are 48, seconds are capped
    ''' at 20. Hours at 0 caps nothing. Example: setting Hours to 1 while the time is 0:55:40 gives
    ''' 1:48:20.
    ''' </summary>
    Private Sub Hours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hours.ValueChanged
        If Hours.Value > 0 Then
            If Minutes.Value > 48 Then Minutes.Value = 48
        End If
        ' This runs after the minute cap, so minutes just lowered to 48 also bring seconds down.
        If Hours.Value > 0 And Minutes.Value > 47 Then
            If Seconds.Value > 20 Then Seconds.Value = 20
        End If
    End Sub

    ''' <summary>
    ''' Same checks as Hours_ValueChanged, so with a nonzero hour a minute value above 48 snaps back
    ''' to 48. Lowering minutes below 48 lifts the seconds cap but does not restore seconds already
    ''' cut to 20.
    ''' </summary>
    Private Sub Minutes_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Minutes.ValueChanged
        If Hours.Value > 0 Then
            If Minutes.Value > 48 Then Minutes.Value = 48
        End If
        If Hours.Value > 0 And Minutes.Value > 47 Then
            If Seconds.Value > 20 Then Seconds.Value = 20
        End If
    End Sub

    ''' <summary>
    ''' Only the seconds cap applies here. With Hours 2 and Minutes 48, entering 35 seconds gives
    ''' 20; with Minutes 47 any seconds value stands.
    ''' </summary>
    Private Sub Seconds_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Seconds.ValueChanged
        If Hours.Value > 0 And Minutes.Value > 47 Then
            If Seconds.Value > 20 Then Seconds.Value = 20
        End If
    End Sub
#Region "S_xxx addressing checks"
    ''' <summary>
    ''' Handles slot 0 of msbA. It warns on address 0 but still allows it, then checks every other
    ''' slot. On a clash it refuses the address and sets the box back to the slot's previous
    ''' address.
    ''' </summary>
    Private Sub S_SatFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_SatFix.SelectedIndexChanged
        ' C0 is set just before the box text is restored below. The next change event from that
        ' restore clears it and exits, so the restored value is not checked or stored a second
        ' time.
        If C0 = True Then C0 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_SatFix.Text)
        ' Val("-") yields 0, which would collide with address 0, so the "-" choice is forced to 16
        ' after Val. 16 is the marker for "no address".
        If S_SatFix.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        ' Only a warning: 0 is still stored if no other slot holds it.
        If ab16 = 0 Then
            Beep() : MsgBox("SatFix: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        ' All 16 slots of msbA but this item's own slot 0 are searched, so msbA must hold at least
        ' 16 entries, and picking the address the box already holds is no clash.
        For i = 0 To 15
            ' Choosing "-" (16) skips every comparison, so any number of items can be without an
            ' address at the same time.
            If ab16 <> 16 And i <> 0 Then
                ' One message appears for each matching slot. Example: with msbA(4) = 3, choosing
                ' 3 here clashes at i = 4.
                If msbA(i) = ab16 Then Beep() : MsgBox("SatFix: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        ' On success only slot 0 changes, and its old address becomes free for the other items.
        If alreadydefined = False Then
            msbA(0) = ab16
        Else
            ' The previous value is shown again, with 16 turned back into the "-" entry so the
            ' text matches the list.
            C0 = True
            Dim abx As String
            abx = msbA(0).ToString
            If abx = "16" Then abx = "-"
            S_SatFix.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check as S_SatFix for slot 1, guarded by C1. Example: if msbA(0) = 0, choosing 0 here
    ''' gives the warning, then the clash, and slot 1 keeps its old value.
    ''' </summary>
    Private Sub S_FMCM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_FMCM.SelectedIndexChanged
        If C1 = True Then C1 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_FMCM.Text)
        If S_FMCM.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("FMCM: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 1 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("FMCM: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(1) = ab16
        Else
            C1 = True
            Dim abx As String
            abx = msbA(1).ToString
            If abx = "16" Then abx = "-"
            S_FMCM.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 2, guarded by C2.
    ''' </summary>
    Private Sub S_Hdg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Hdg.SelectedIndexChanged
        If C2 = True Then C2 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Hdg.Text)
        If S_Hdg.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Hdg: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 2 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Hdg: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(2) = ab16
        Else
            C2 = True
            Dim abx As String
            abx = msbA(2).ToString
            If abx = "16" Then abx = "-"
            S_Hdg.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 3, guarded by C3.
    ''' </summary>
    Private Sub S_HdgH_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_HdgH.SelectedIndexChanged
        If C3 = True Then C3 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_HdgH.Text)
        If S_HdgH.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("HdgH: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 3 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("HdgH: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(3) = ab16
        Else
            C3 = True
            Dim abx As String
            abx = msbA(3).ToString
            If abx = "16" Then abx = "-"
            S_HdgH.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 4, guarded by C4. Choosing "-" always succeeds and stores 16.
    ''' </summary>
    Private Sub S_Speed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Speed.SelectedIndexChanged
        If C4 = True Then C4 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Speed.Text)
        If S_Speed.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Speed: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 4 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Speed: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(4) = ab16
        Else
            C4 = True
            Dim abx As String
            abx = msbA(4).ToString
            If abx = "16" Then abx = "-"
            S_Speed.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 5, guarded by C5.
    ''' </summary>
    Private Sub S_Ubat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Ubat.SelectedIndexChanged
        If C5 = True Then C5 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Ubat.Text)
        If S_Ubat.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Ubat: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 5 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Ubat: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(5) = ab16
        Else
            C5 = True
            Dim abx As String
            abx = msbA(5).ToString
            If abx = "16" Then abx = "-"
            S_Ubat.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 6, guarded by C6.
    ''' </summary>
    Private Sub S_Ubec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Ubec.SelectedIndexChanged
        If C6 = True Then C6 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Ubec.Text)
        If S_Ubec.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Ubec: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 6 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Ubec: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(6) = ab16
        Else
            C6 = True
            Dim abx As String
            abx = msbA(6).ToString
            If abx = "16" Then abx = "-"
            S_Ubec.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 7, guarded by C7.
    ''' </summary>
    Private Sub S_altD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_altD.SelectedIndexChanged
        If C7 = True Then C7 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_altD.Text)
        If S_altD.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("altD: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 7 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("altD: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(7) = ab16
        Else
            C7 = True
            Dim abx As String
            abx = msbA(7).ToString
            If abx = "16" Then abx = "-"
            S_altD.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 8, guarded by C8.
    ''' </summary>
    Private Sub S_altP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_altP.SelectedIndexChanged
        If C8 = True Then C8 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_altP.Text)
        If S_altP.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("altP: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 8 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("altP: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(8) = ab16
        Else
            C8 = True
            Dim abx As String
            abx = msbA(8).ToString
            If abx = "16" Then abx = "-"
            S_altP.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 9, guarded by C9.
    ''' </summary>
    Private Sub S_Dist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Dist.SelectedIndexChanged
        If C9 = True Then C9 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Dist.Text)
        If S_Dist.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Dist: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 9 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Dist: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(9) = ab16
        Else
            C9 = True
            Dim abx As String
            abx = msbA(9).ToString
            If abx = "16" Then abx = "-"
            S_Dist.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 10, guarded by C10.
    ''' </summary>
    Private Sub S_Vario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Vario.SelectedIndexChanged
        If C10 = True Then C10 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_Vario.Text)
        If S_Vario.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("Vario: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 10 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("Vario: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(10) = ab16
        Else
            C10 = True
            Dim abx As String
            abx = msbA(10).ToString
            If abx = "16" Then abx = "-"
            S_Vario.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 11, guarded by C11.
    ''' </summary>
    Private Sub S_LON_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_LON.SelectedIndexChanged
        If C11 = True Then C11 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_LON.Text)
        If S_LON.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("LON: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 11 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("LON: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(11) = ab16
        Else
            C11 = True
            Dim abx As String
            abx = msbA(11).ToString
            If abx = "16" Then abx = "-"
            S_LON.Text = abx
        End If
    End Sub

    ''' <summary>
    ''' Same check for slot 12, guarded by C12. Slots 13 to 15 are still compared in the loop, so a
    ''' value stored there also blocks that address here.
    ''' </summary>
    Private Sub S_LAT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_LAT.SelectedIndexChanged
        If C12 = True Then C12 = False : Exit Sub
        Dim ab16 As Integer
        ab16 = Val(S_LAT.Text)
        If S_LAT.Text = "-" Then ab16 = 16
        Dim alreadydefined As Boolean
        alreadydefined = False

        If ab16 = 0 Then
            Beep() : MsgBox("LAT: Most receivers use address 0 by itself to put LQI on the bus.")
        End If
        For i = 0 To 15
            If ab16 <> 16 And i <> 12 Then
                If msbA(i) = ab16 Then Beep() : MsgBox("LAT: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!") : alreadydefined = True
            End If
        Next i
        If alreadydefined = False Then
            msbA(12) = ab16
        Else
            C12 = True
            Dim abx As String
            abx = msbA(12).ToString
            If abx = "16" Then abx = "-"
            S_LAT.Text = abx
        End If
    End Sub

#End Region

End Class
