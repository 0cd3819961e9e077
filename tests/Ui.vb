''' <summary>
''' Drives a Form1 the way a person does: shows it, answers its Open and Save dialogs with the
''' file name preset in them (or cancels them), and closes its message boxes, keeping their texts.
''' </summary>
Public Class Ui
    Implements IDisposable

    Public Const Example As String = "1,2,1,0,-157,37,52,50,120,3725,2,0,6,0,3,16,5,16,16,16,16,16,16,16,16,16,16,16,16,1"
    Public ReadOnly Form As New Form1()
    Public ReadOnly Boxes As New List(Of String)
    Public CancelDialogs As Boolean
    Private ReadOnly Ticker As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler Ticker.Tick, AddressOf Answer
        Ticker.Start()
        Form.Show()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f Is Form Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Boxes.Add(CStr(text.GetValue(f)))
                f.Close()
            ElseIf CancelDialogs Then
                f.DialogResult = DialogResult.Cancel
            Else
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Clicks Load and picks a file holding the line.</summary>
    Public Sub Load(line As String)
        Form.ReadCFG.FileName = Path.GetTempFileName()
        File.WriteAllText(Form.ReadCFG.FileName, line & vbCrLf)
        Form.Loadx.PerformClick()
    End Sub

    ''' <summary>Clicks Save, picks the path and returns the fields of the line written there.</summary>
    Public Function Saved(Optional target As String = Nothing) As String()
        Form.SaveCFG.FileName = If(target, Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt"))
        Form.Save.PerformClick()
        Return File.ReadAllLines(Form.SaveCFG.FileName).Single().Split(","c)
    End Function

    ''' <summary>A mouse click on a control that has no PerformClick.</summary>
    Public Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        Form.Dispose()
    End Sub
End Class
