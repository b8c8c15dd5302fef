' Writes a text report of the folder typed in txtSelectedDir and lets the user browse folders
' through the dirSelect list. The enlist handler writes filelist.txt inside that folder, listing
' each subfolder and then each file with its times and four attribute flags, and opens frmList
' after the file is closed. Browsing keeps txtSelectedDir as the current path, with LastPath as
' its parent. Each handler that changes the path clears dirSelect and then calls RefDir to refill
' it.
Imports System.IO

Public Class MainForm
    ''' <summary>
    ''' Parent of the current path, worked out again on every list selection, so it is only up to
    ''' date right after dirSelect_SelectedIndexChanged runs.
    ''' </summary>
    Public LastPath As String

    Public Shared Sub Main()
        ' Runs the project's default MainForm instance as the application's main window.
        Application.Run(My.Forms.MainForm)

    End Sub


    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        MsgBox("Use this application to create the list of all the files within a folder/directory, and find the list in a text file at the scanned location.", MsgBoxStyle.OkOnly, "Help")
    End Sub


    ''' <summary>
    ''' Builds the report in two passes over the same DirectoryInfo: subfolders first, then files,
    ''' each entry followed by a dashed separator.
    ''' </summary>
    Private Sub mnuEnlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnlist.Click
        Const LabelStatus = "Status: "

        lblStatus.Text = LabelStatus & "Wait"


        Dim fls As FileInfo
        Dim Dir As DirectoryInfo
        Dim flsArchive As Boolean
        Dim flsHidden As Boolean
        Dim flsReadOnly As Boolean
        Dim flsSystem As Boolean
        Dim intTemp As Integer

        Dim frm As frmList
        Dim sw2 As StreamWriter


        ' The root path "\" already ends in a separator, so only other paths get one added; for
        ' "\a" the report goes to "\a\filelist.txt". The False argument overwrites any earlier
        ' report.
        If txtSelectedDir.Text <> "\" Then
            sw2 = New StreamWriter(txtSelectedDir.Text & "\" & "filelist.txt", False)
        Else
            sw2 = New StreamWriter(txtSelectedDir.Text & "filelist.txt", False)
        End If


        Try
            sw2.WriteLine("*********************************")
            sw2.WriteLine("*********************************")
            sw2.WriteLine("DETAILS FOR THE SUB-FOLDERS:")
            sw2.WriteLine("*********************************")
            sw2.WriteLine("*********************************")
            sw2.WriteLine(" ")
            Dim dirs() As DirectoryInfo
            Dim di As New DirectoryInfo(txtSelectedDir.Text)
            dirs = di.GetDirectories
            For Each Dir In dirs

                ' Keeps only the four attribute bits of interest, so the Directory bit (16) is
                ' dropped. The checks then peel them off from the highest value down: Archive 32,
                ' System 4, Hidden 2, ReadOnly 1. That works because each value is larger than the
                ' sum of all smaller ones. For example, Archive plus Hidden gives 34: Archive is
                ' set and leaves 2, which is below 4, so System is false. Hidden then takes the 2
                ' and ReadOnly is false. Reordering the checks would break this.
                intTemp = Dir.Attributes And (FileAttributes.Archive Or FileAttributes.System Or FileAttributes.Hidden Or FileAttributes.ReadOnly)
                If intTemp >= FileAttributes.Archive Then
                    intTemp = intTemp - FileAttributes.Archive
                    flsArchive = True
                Else
                    flsArchive = False
                End If

                If intTemp >= FileAttributes.System Then
                    intTemp = intTemp - FileAttributes.System
                    flsSystem = True
                Else
                    flsSystem = False
                End If

                If intTemp >= FileAttributes.Hidden Then
                    intTemp = intTemp - FileAttributes.Hidden
                    flsHidden = True
                Else
                    flsHidden = False
                End If

                If intTemp >= FileAttributes.ReadOnly Then
                    intTemp = intTemp - FileAttributes.ReadOnly
                    flsReadOnly = True
                Else
                    flsReadOnly = False
                End If

                sw2.WriteLine("Folder Name : " & Dir.Name)
                sw2.WriteLine("Created : " & Dir.CreationTime)
                sw2.WriteLine("Last Accessed : " & Dir.LastAccessTime)
                sw2.WriteLine("Last Modified : " & Dir.LastWriteTime)
                sw2.WriteLine("Archive     : " & flsArchive)
                sw2.WriteLine("Read-only : " & flsReadOnly)
                sw2.WriteLine("Hidden     : " & flsHidden)
                sw2.WriteLine("System     : " & flsSystem)
                sw2.WriteLine(" ")
                sw2.WriteLine("-------")
                sw2.WriteLine(" ")
            Next Dir
            sw2.WriteLine(" ")
            sw2.WriteLine(" ")
            sw2.WriteLine("*********************************")
            sw2.WriteLine("*********************************")
            sw2.WriteLine("DETAILS FOR THE FILES:")
            sw2.WriteLine("*********************************")
            sw2.WriteLine("*********************************")
            sw2.WriteLine(" ")

            Dim fi() As FileInfo
            fi = di.GetFiles
            For Each fls In fi
                ' The report file was created before GetFiles ran, so it shows up in this listing
                ' and is skipped by name.
                If fls.Name <> "filelist.txt" Then
                    ' Same highest-to-lowest decomposition as in the folder loop; the four flags
                    ' are recomputed for each file.
                    intTemp = fls.Attributes And (FileAttributes.Archive Or FileAttributes.System Or FileAttributes.Hidden Or FileAttributes.ReadOnly)
                    If intTemp >= FileAttributes.Archive Then
                        intTemp = intTemp - FileAttributes.Archive
                        flsArchive = True
                    Else
                        flsArchive = False
                    End If

                    If intTemp >= FileAttributes.System Then
                        intTemp = intTemp - FileAttributes.System
                        flsSystem = True
                    Else
                        flsSystem = False
                    End If

                    If intTemp >= FileAttributes.Hidden Then
                        intTemp = intTemp - FileAttributes.Hidden
                        flsHidden = True
                    Else
                        flsHidden = False
                    End If

                    If intTemp >= FileAttributes.ReadOnly Then
                        intTemp = intTemp - FileAttributes.ReadOnly
                        flsReadOnly = True
                    Else
                        flsReadOnly = False
                    End If

                    sw2.WriteLine("File Name : " & fls.Name)
                    sw2.WriteLine("File Size :" & fls.Length & "byte(s)")
                    sw2.WriteLine("Created : " & fls.CreationTime)
                    sw2.WriteLine("Last Accessed : " & fls.LastAccessTime)
                    sw2.WriteLine("Last Modified : " & fls.LastWriteTime)
                    sw2.WriteLine("Archive     : " & flsArchive)
                    sw2.WriteLine("Read-only : " & flsReadOnly)
                    sw2.WriteLine("Hidden     : " & flsHidden)
                    sw2.WriteLine("System     : " & flsSystem)
                    sw2.WriteLine(" ")
                    sw2.WriteLine("-------")
                    sw2.WriteLine(" ")
                End If
            Next fls
            sw2.WriteLine("*********************************")
            sw2.WriteLine("*********************************")


            ' The writer is closed before the dialog opens, so all buffered lines reach the file
            ' first. Finally also closes it when a read fails, so the file is not left open.
            lblStatus.Text = LabelStatus & "Ready"
        Finally
            sw2.Close()
        End Try
        ' Opened only after the Finally block has closed the writer.
        frm = New frmList
        frm.ShowDialog()

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Disposing the main form closes it, which ends the message loop started in Main.
        Me.Dispose()

    End Sub

    Private Sub DirTree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    Private Sub cmdSelectedDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Appends ".." and then the current folder's subfolder names in sorted order. It does not
    ''' clear dirSelect itself, so every caller clears it first to avoid duplicate entries.
    ''' </summary>
    Sub RefDir()

        Dim subDir As DirectoryInfo
        Dim subDirs() As DirectoryInfo
        subDirs = New DirectoryInfo(txtSelectedDir.Text).GetDirectories

        dirSelect.Items.Add("..")

        Dim al As ArrayList
        al = New ArrayList
        For Each subDir In subDirs
            al.Add(subDir.Name)
        Next subDir
        ' Sorting the names before adding them keeps ".." as the first item.
        al.Sort()
        For Each obj As Object In al
            dirSelect.Items.Add(obj)
        Next obj

    End Sub


    Private Sub dirSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dirSelect.SelectedIndexChanged
        ' Clearing the list can raise this handler again with nothing selected, which is skipped.
        If dirSelect.SelectedIndex = -1 Then Exit Sub
        ' Works out the parent by trimming characters until the path ends in "\", then dropping
        ' that "\" unless it is the root. "\a\b" becomes "\a", "\a" becomes "\", and "\" stays
        ' "\".
        LastPath = txtSelectedDir.Text
        While LastPath.Last <> "\"
            LastPath = LastPath.Substring(0, LastPath.Length - 1)
        End While
        If LastPath <> "\" Then
            LastPath = LastPath.Substring(0, LastPath.Length - 1)
        End If

        ' Descends into the selected folder, avoiding a doubled separator at the root. The parent
        ' must be computed before this, because the text changes here.
        If txtSelectedDir.Text = "\" Then
            txtSelectedDir.Text = txtSelectedDir.Text & dirSelect.SelectedItem
        Else
            txtSelectedDir.Text = txtSelectedDir.Text & "\" & dirSelect.SelectedItem
        End If

        ' For "..", the appended path is replaced by the parent saved above, so moving up from
        ' "\a" gives "\".
        If dirSelect.SelectedItem = ".." Then
            txtSelectedDir.Text = LastPath
        End If

        dirSelect.Items.Clear()

        RefDir()

    End Sub

    Private Sub txtSelectedDir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSelectedDir.TextChanged
    End Sub

    ''' <summary>
    ''' Refills the list once the user leaves a hand-edited path, so the list matches the typed
    ''' folder.
    ''' </summary>
    Private Sub txtSelectedDir_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSelectedDir.Validated


        dirSelect.Items.Clear()
        RefDir()

    End Sub


    ''' <summary>
    ''' Returns to the root "\" and rebuilds the list from there.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        dirSelect.Items.Clear()
        txtSelectedDir.Text = "\"
        RefDir()

    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click

        Dim frm As New frmAbout()
        frm.ShowDialog()

    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts browsing at the root of the current drive.
        txtSelectedDir.Text = "\"
        RefDir()

    End Sub
End Class
