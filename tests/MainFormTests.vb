' Each job of the program, driven through My.Forms.MainForm and the windows it opens.
' The tests share one main window, so they stay in one class and run one at a time.
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds this class anew for each test, so each test reads the default instance again;
    ''' once an earlier test has disposed it, My.Forms hands out a fresh main window.
    ''' </summary>
    Private ReadOnly Main As team.landerio.MainForm = team.landerio.My.MyProject.Forms.MainForm
    ''' <summary>
    ''' A random name under the temp folder gives each test its own empty tree, which Dispose
    ''' removes.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The report is expected inside the listed folder itself, which is why the enlist test checks
    ''' that the report does not list itself.
    ''' </summary>
    Private ReadOnly Report As String = Path.Combine(Folder, "filelist.txt")

    Public Sub New()
        ' b is made before a, so the sorted list asserted later does not just follow creation
        ' order.
        Directory.CreateDirectory(Path.Combine(Folder, "b"))
        Directory.CreateDirectory(Path.Combine(Folder, "a"))
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ' Chooses each name of a full path in the list, from the root down.
    Private Sub Browse(full As String)
        ' Folder uses "/" separators, so "/tmp/xyz" yields "tmp" then "xyz", and each selection
        ' steps the list one level deeper.
        For Each name In full.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
            ' Setting SelectedItem raises SelectedIndexChanged, which is what moves the form into
            ' that folder.
            Main.dirSelect.SelectedItem = name
        Next
    End Sub

    ' Once a modal loop shows the window with this title, hands it to the action.
    Private Sub WhenOpen(title As String, action As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the message loop
        ' of a modal window that blocks the calling code.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Only an exact title match counts, and the first such open form is taken.
                Dim found = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = title)
                If found IsNot Nothing Then
                    ' The timer is disposed before the action runs, so it fires once and does not
                    ' find the same window again while the action opens its own dialogs.
                    timer.Dispose()
                    action(found)
                End If
            End Sub
        ' The timer must start before the click that opens the window, because that click does not
        ' return until the window closes.
        timer.Start()
    End Sub

    ' Enlists the folder and returns the text that the Content List window showed.
    Private Function Enlist(Optional whileOpen As Action(Of team.landerio.frmList) = Nothing) As String
        ' Stays Nothing if no Content List window ever opens.
        Dim shown As String = Nothing
        Browse(Folder)
        WhenOpen("Content List",
            Sub(list)
                shown = DirectCast(list, team.landerio.frmList).txtList.Text
                ' whileOpen runs before the window closes, while the report file still exists.
                whileOpen?.Invoke(DirectCast(list, team.landerio.frmList))
                ' Closing the window ends its modal loop and lets PerformClick below return.
                list.Close()
            End Sub)
        Main.mnuEnlist.PerformClick()
        Return shown
    End Function

    ' The report's lines for one entry, from its name line to the next separator.
    Private Shared Function Entry(report As String, nameLine As String) As String
        ' The trailing newline keeps "Folder Name : a" from matching a longer name such as "Folder
        ' Name : ab".
        Dim start = report.IndexOf(nameLine & Environment.NewLine)
        Assert.True(start >= 0, nameLine & " is not in the report")
        ' If no separator follows, IndexOf gives -1, the length turns negative and Substring
        ' throws.
        Return report.Substring(start, report.IndexOf("-------", start) - start)
    End Function

    <Fact>
    Public Sub BrowseMovesIntoFoldersAndBackUp()
        ' Going up from the starting folder reaches the root, which the text box shows as a single
        ' backslash.
        Main.dirSelect.SelectedItem = ".."
        Assert.Equal("\", Main.txtSelectedDir.Text)
        ' For "/tmp/xyz" this is "tmp", the first level below the root.
        Dim top = Folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)(0)
        Main.dirSelect.SelectedItem = top
        Assert.Equal("\" & top, Main.txtSelectedDir.Text)
        Main.dirSelect.SelectedItem = ".."
        Assert.Equal("\", Main.txtSelectedDir.Text)
        Browse(Folder)
        ' The event that clearing the list raises with nothing selected changes nothing.
        Main.dirSelect.GetType().GetMethod("OnSelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main.dirSelect, {EventArgs.Empty})
        ' The list shows paths with backslashes, so Folder is converted before comparing.
        Assert.Equal(Folder.Replace("/", "\"), Main.txtSelectedDir.Text)
        ' Only directories are listed, after the ".." entry.
        Assert.Equal({"..", "a", "b"}, Main.dirSelect.Items.Cast(Of String))
        Main.dirSelect.SelectedItem = "a"
        Assert.Equal(Folder.Replace("/", "\") & "\a", Main.txtSelectedDir.Text)
        Main.dirSelect.SelectedItem = ".."
        Assert.Equal(Folder.Replace("/", "\"), Main.txtSelectedDir.Text)
    End Sub

    <Fact>
    Public Sub EnlistWritesTheReportAndShowsIt()
        ' Five characters give the expected "5byte(s)".
        File.WriteAllText(Path.Combine(Folder, "plain.txt"), "12345")
        File.WriteAllText(Path.Combine(Folder, "locked.txt"), "")
        File.SetAttributes(Path.Combine(Folder, "locked.txt"), FileAttributes.ReadOnly)
        ' On Unix, .NET reports dot-prefixed names as Hidden.
        File.WriteAllText(Path.Combine(Folder, ".hidden"), "")
        Dim written As String = Nothing
        ' The report is read while the list is open, because closing the list deletes it.
        Dim shown = Enlist(Sub(list) written = File.ReadAllText(Report))
        Assert.Equal(written, shown)
        Assert.Contains("DETAILS FOR THE SUB-FOLDERS:", shown)
        Assert.Contains("Folder Name : a" & Environment.NewLine, shown)
        ' Folder entries must all come before the files section.
        Assert.True(shown.IndexOf("Folder Name : b") < shown.IndexOf("DETAILS FOR THE FILES:"))
        Assert.Contains("File Size :5byte(s)", Entry(shown, "File Name : plain.txt"))
        Assert.Contains("Read-only : False", Entry(shown, "File Name : plain.txt"))
        Assert.Contains("Read-only : True", Entry(shown, "File Name : locked.txt"))
        Assert.Contains("Hidden     : True", Entry(shown, "File Name : .hidden"))
        Assert.DoesNotContain("File Name : filelist.txt", shown)
    End Sub

    <Fact>
    Public Sub AttributeDecodeKeepsEachFlagInFoldersAndFiles()
        Directory.CreateDirectory(Path.Combine(Folder, ".dir"))
        File.WriteAllText(Path.Combine(Folder, ".both"), "")
        ' Two flags on one file check that each is decoded separately and that System stays unset.
        File.SetAttributes(Path.Combine(Folder, ".both"), FileAttributes.ReadOnly Or FileAttributes.Hidden)
        Dim shown = Enlist()
        Assert.Contains("Hidden     : True", Entry(shown, "Folder Name : .dir"))
        Assert.Contains("Read-only : False", Entry(shown, "Folder Name : .dir"))
        Assert.Contains("Hidden     : False", Entry(shown, "Folder Name : a"))
        Assert.Contains("Read-only : True", Entry(shown, "File Name : .both"))
        Assert.Contains("Hidden     : True", Entry(shown, "File Name : .both"))
        Assert.Contains("System     : False", Entry(shown, "File Name : .both"))
    End Sub

    <Fact>
    Public Sub SaveToFileCopiesTheReportAndCancelCopiesNothing()
        Dim copy = Path.Combine(Folder, "copy.txt")
        Dim written As String = Nothing
        ' Starting at True makes the test fail if the Cancel pass never records a result.
        Dim copiedOnCancel = True
        Enlist(
            Sub(list)
                written = File.ReadAllText(Report)
                ' Cancel runs first, so the copy's absence is checked before Save can create it.
                For Each button In {"Cancel", "Save"}
                    ' Each pass arms a new watcher, since WhenOpen fires only once.
                    WhenOpen("Save As",
                        Sub(dialog)
                            Dim controls = dialog.Controls.Cast(Of Control)
                            ' The empty combo box takes the target path.
                            controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = copy
                            controls.OfType(Of Button).First(Function(c) c.Text = button).PerformClick()
                        End Sub)
                    ' Blocks until the Save As window is closed by the button click above.
                    list.cmdSave.PerformClick()
                    If button = "Cancel" Then copiedOnCancel = File.Exists(copy)
                Next
            End Sub)
        Assert.False(copiedOnCancel)
        Assert.Equal(written, File.ReadAllText(copy))
    End Sub

    <Fact>
    Public Sub ClosingTheContentListDeletesTheReport()
        Dim existed = False
        Enlist(Sub(list) existed = File.Exists(Report))
        Assert.True(existed)
        ' By now Enlist has closed the list window.
        Assert.False(File.Exists(Report))
    End Sub

    <Fact>
    Public Sub HelpShowsTheUsage()
        Dim usage As String = Nothing
        WhenOpen("Help",
            Sub(message)
                ' The usage text is read through reflection from the window's non-public
                ' msgbox_text field.
                usage = message.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(message)
                message.Close()
            End Sub)
        Main.cmdHelp.PerformClick()
        Assert.StartsWith("Use this application to create the list of all the files", usage)
    End Sub

    <Fact>
    Public Sub AboutOpensTheWebsiteWindow()
        Dim website As Form = Nothing
        WhenOpen("About",
            Sub(about)
                ' Armed before the link is clicked, so it is already polling when the website
                ' window appears.
                WhenOpen("Our Official Website",
                    Sub(window)
                        website = window
                        window.Close()
                    End Sub)
                Dim link = DirectCast(about, team.landerio.frmAbout).lblWebAdd
                ' OnClick is protected, so reflection raises the label's Click without a real
                ' mouse click.
                link.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {EventArgs.Empty})
                about.Close()
            End Sub)
        Main.cmdAbout.PerformClick()
        Assert.IsType(Of team.landerio.frmWebSite)(website)
    End Sub

    <Fact>
    Public Sub ExitDisposesTheMainWindow()
        Main.mnuExit.PerformClick()
        ' Dispose later disposes the form a second time.
        Assert.True(Main.IsDisposed)
    End Sub
End Class
