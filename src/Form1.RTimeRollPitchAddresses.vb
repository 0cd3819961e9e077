' Lets the user pick a bus address for rTime, Roll and Pitch from three combo boxes and stores
' each choice in the shared msbA table at slots 13, 14 and 15, where 16 means no address. Each
' handler rejects an address that another slot of msbA already holds. On a rejection it writes the
' stored value back into its own combo box. It first sets its C13, C14 or C15 flag so the next
' call to that handler only clears the flag.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Disable In_ SelectedIndex changes

    Private Sub S_rTime_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_rTime.SelectedIndexChanged
        ' C13 is set only just before the revert below, so this call clears it and skips the
        ' validation.
        If C13 = True Then
            C13 = False
        Else
            Dim ad As Integer = Val(S_rTime.Text)
            ' Val("-") returns 0, so without this line "-" would be read as address 0 rather than
            ' as unassigned slot 16.
            If S_rTime.Text = "-" Then ad = 16
            Dim alreadydefined As Boolean = False
            ' This is only a warning: address 0 is still stored unless another slot already holds
            ' it.
            If ad = 0 Then
                Beep()
                MsgBox("rTime: Most receivers use address 0 by itself to put LQI on the bus.")
            End If
            For x As Integer = 0 To 15
                ' The own slot is skipped, and so is 16, so any number of items can stay
                ' unassigned; each clashing slot raises its own message.
                If ad <> 16 And x <> 13 Then ' no need
                    If msbA(x) = ad Then ' Address is already assigned!
                        Beep()
                        MsgBox("rTime: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!")
                        alreadydefined = True
                    End If
                End If
            Next
            If alreadydefined = False Then
                msbA(13) = ad
            Else
                ' Setting the flag before changing Text means the handler's next call is taken as
                ' the revert and not checked again.
                C13 = True
                Dim abx As String = msbA(13).ToString()
                ' Stored 16 is shown back as "-", the reverse of the mapping above.
                If abx = "16" Then abx = "-"
                S_rTime.Text = abx
            End If
        End If
    End Sub

    Private Sub S_Roll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Roll.SelectedIndexChanged
        If C14 = True Then
            C14 = False
        Else
            Dim ad As Integer = Val(S_Roll.Text)
            If S_Roll.Text = "-" Then ad = 16
            Dim alreadydefined As Boolean = False
            If ad = 0 Then
                Beep()
                MsgBox("Roll: Most receivers use address 0 by itself to put LQI on the bus.")
            End If
            For x As Integer = 0 To 15
                ' Same check as rTime, but for slot 14.
                If ad <> 16 And x <> 14 Then ' no need
                    If msbA(x) = ad Then ' Address is already assigned!
                        Beep()
                        MsgBox("Roll: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!")
                        alreadydefined = True
                    End If
                End If
            Next
            If alreadydefined = False Then
                msbA(14) = ad
            Else
                ' Reverts Roll to its stored msbA(14) value, guarded by C14.
                C14 = True
                Dim abx As String = msbA(14).ToString()
                If abx = "16" Then abx = "-"
                S_Roll.Text = abx
            End If
        End If
    End Sub

    Private Sub S_Pitch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S_Pitch.SelectedIndexChanged
        If C15 = True Then
            C15 = False
        Else
            Dim ad As Integer = Val(S_Pitch.Text)
            If S_Pitch.Text = "-" Then ad = 16
            Dim alreadydefined As Boolean = False
            If ad = 0 Then
                Beep()
                MsgBox("Pitch: Most receivers use address 0 by itself to put LQI on the bus.")
            End If
            For x As Integer = 0 To 15
                ' Pitch owns slot 15, so that slot is excluded from the clash test.
                If ad <> 16 And x <> 15 Then ' no need
                    If msbA(x) = ad Then ' Address is already assigned!
                        Beep()
                        MsgBox("Pitch: MSB address already assigned, use a different address or reconfigure the address assignment of the item which occupies this address currently!")
                        alreadydefined = True
                    End If
                End If
            Next
            If alreadydefined = False Then
                msbA(15) = ad
            Else
                ' Guards the write-back of msbA(15) into S_Pitch.
                C15 = True
                Dim abx As String = msbA(15).ToString()
                If abx = "16" Then abx = "-"
                S_Pitch.Text = abx
            End If
        End If
    End Sub

End Class
