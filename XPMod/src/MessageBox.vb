''' <summary>
''' Records the user's choice in MainForm.myFolder1.MsgBoxOK: True only for OK, False for Close or
''' Cancel.
''' </summary>
Public Class MessageBox
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Dismissing through the Close button counts as a refusal, exactly like Cancel.
        MainForm.myFolder1.MsgBoxOK = False
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        MainForm.myFolder1.MsgBoxOK = True
    End Sub
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        MainForm.myFolder1.MsgBoxOK = False
    End Sub
End Class
