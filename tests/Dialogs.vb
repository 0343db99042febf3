<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that frmMain opens, in turn: a Windows Forms timer finds the open
''' dialog, notes what it says, types the answer's text (after "=") into its empty text or combo
''' box, and clicks the answer's button.
''' </summary>
Friend Class Dialogs
    Implements IDisposable
    Private ReadOnly objAnswers As Queue(Of String)
    Private WithEvents objTimer As New Timer With {.Interval = 100}
    Public ReadOnly Said As New List(Of String)

    Public Sub New(ParamArray strAnswers() As String)
        objAnswers = New Queue(Of String)(strAnswers)
        objTimer.Start()
    End Sub

    Private Sub objTimer_Tick(sender As Object, e As EventArgs) Handles objTimer.Tick
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not (objForm.Modal And objForm.Visible) OrElse objAnswers.Count = 0 Then Continue For
            Dim objMessage = objForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Said.Add(objForm.Text & " " & objMessage?.GetValue(objForm) & " " &
                     String.Join(" ", objForm.Controls.OfType(Of Label).Select(Function(objLabel) objLabel.Text)))
            Dim strAnswer() As String = objAnswers.Dequeue().Split({"="c}, 2)
            If strAnswer.Length > 1 Then
                objForm.Controls.Cast(Of Control).First(Function(objBox) (TypeOf objBox Is TextBox OrElse TypeOf objBox Is ComboBox) AndAlso objBox.Text = "").Text = strAnswer(1)
            End If
            objForm.Controls.OfType(Of Button).First(Function(objButton) objButton.Text.Replace("&", "") = strAnswer(0)).PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        objTimer.Dispose()
    End Sub
End Class
