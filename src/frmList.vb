''' <summary>
''' Shows, saves and deletes the filelist.txt in the directory named by the main form's
''' txtSelectedDir box. Loading reads the whole file into txtList, Save copies it to a chosen path,
''' and closing deletes it, so the file must exist when the form opens.
''' </summary>
Public Class frmList
    Private Sub frmList_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' A directory of just \ already ends in a separator, so no backslash is added: \ gives
        ' \filelist.txt, Logs gives Logs\filelist.txt.
        If My.Forms.MainForm.txtSelectedDir.Text <> "\" Then
            IO.File.Delete(My.Forms.MainForm.txtSelectedDir.Text & "\" & "filelist.txt")
        Else
            IO.File.Delete(My.Forms.MainForm.txtSelectedDir.Text & "filelist.txt")
        End If
    End Sub

    Private Sub frmList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sr As IO.StreamReader
        If My.Forms.MainForm.txtSelectedDir.Text <> "\" Then
            sr = New IO.StreamReader(My.Forms.MainForm.txtSelectedDir.Text & "\" & "filelist.txt")
        Else
            sr = New IO.StreamReader(My.Forms.MainForm.txtSelectedDir.Text & "filelist.txt")
        End If
        txtList.Text = sr.ReadToEnd()
        sr.Close()
        sr = Nothing
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        With SaveFileList
            .Filter = "Text File (*.txt)|*.txt"
        End With
        If SaveFileList.ShowDialog = DialogResult.OK Then
            If My.Forms.MainForm.txtSelectedDir.Text <> "\" Then
                ' True overwrites an existing target.
                IO.File.Copy(My.Forms.MainForm.txtSelectedDir.Text & "\" & "filelist.txt", SaveFileList.FileName, True)
            Else
                IO.File.Copy(My.Forms.MainForm.txtSelectedDir.Text & "filelist.txt", SaveFileList.FileName, True)
            End If
        End If
    End Sub
End Class
