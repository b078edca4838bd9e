' Shows and applies the attributes of one file or folder whose path and kind are held on MainForm.
' OK writes the four checkboxes back as attributes, clears MainForm's selection, then hides the
' panel through the cancel handler, which also blanks every label and checkbox. Dragging the
' header image moves the form: the press stores the grab point, and each left-button move shifts
' the form by the pointer's offset from it.
Imports System.IO

Public Class Properties
    ''' <summary>
    ''' Pointer position within PropertiesImage at the last press, used as the anchor while
    ''' dragging.
    ''' </summary>
    Dim MouseX As Integer
    Dim MouseY As Integer

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Only the exact string "Folder" takes the directory branch; any other value, including an
        ' empty one, is treated as a file path.
        If MainForm.FileToBeOperated = "Folder" Then
            Try
                Dim TargetFolder As New DirectoryInfo(MainForm.FileAddressToBeOperated)
                ' Clearing first means unchecked boxes remove their attributes; each flag is then
                ' added at most once onto that base, so + gives the same result as Or.
                TargetFolder.Attributes = CType(0, FileAttributes)
                If chbArchive.Checked = True Then TargetFolder.Attributes = TargetFolder.Attributes + FileAttributes.Archive
                If chbHidden.Checked = True Then TargetFolder.Attributes = TargetFolder.Attributes + FileAttributes.Hidden
                If chbReadOnly.Checked = True Then TargetFolder.Attributes = TargetFolder.Attributes + FileAttributes.ReadOnly
                If chbSystem.Checked = True Then TargetFolder.Attributes = TargetFolder.Attributes + FileAttributes.System
                TargetFolder = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
            End Try
        Else
            Try
                Dim TargetFile As New FileInfo(MainForm.FileAddressToBeOperated)
                TargetFile.Attributes = CType(0, FileAttributes)
                If chbArchive.Checked = True Then TargetFile.Attributes = TargetFile.Attributes + FileAttributes.Archive
                If chbHidden.Checked = True Then TargetFile.Attributes = TargetFile.Attributes + FileAttributes.Hidden
                If chbReadOnly.Checked = True Then TargetFile.Attributes = TargetFile.Attributes + FileAttributes.ReadOnly
                If chbSystem.Checked = True Then TargetFile.Attributes = TargetFile.Attributes + FileAttributes.System
                TargetFile = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error")
            End Try
        End If

        ' Any failure above is shown and still reaches here, so the selection is always cleared
        ' and the panel hidden.
        MainForm.FileToBeOperated = ""
        MainForm.FileAddressToBeOperated = ""
        CancelButton_Click(Nothing, Nothing)
    End Sub

    Private Sub PropertiesImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PropertiesImage.MouseDown
        MouseX = e.X
        MouseY = e.Y
    End Sub

    Private Sub PropertiesImage_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PropertiesImage.MouseMove
        ' Only a pressed pointer drags: unlike the device's stylus, a mouse also moves unpressed.
        If e.Button <> MouseButtons.Left Then Return
        ' e is relative to the image, which moves with the form, so the offset from the grab point
        ' is the distance left to travel: pressed at X=10 and now at X=15 gives difx=-5, and Left
        ' grows by 5.
        Dim difx As Integer = MouseX - e.X
        Dim dify As Integer = MouseY - e.Y

        Me.Left = Me.Left - difx
        Me.Top = Me.Top - dify
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Hides rather than disposes the form, then blanks every field so the next display starts
        ' empty.
        Me.Visible = False
        lblContains.Text = ""
        lblCreatedDate.Text = ""
        lblFileName.Text = ""
        lblLocation.Text = ""
        lblSize.Text = ""
        lblSizeOnDisk.Text = ""
        lblType.Text = ""
        chbArchive.Checked = False
        chbHidden.Checked = False
        chbReadOnly.Checked = False
        chbSystem.Checked = False
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Close behaves exactly like Cancel, so nothing is applied.
        CancelButton_Click(Nothing, Nothing)
    End Sub
End Class
