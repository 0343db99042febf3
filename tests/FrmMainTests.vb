''' <summary>
''' Drives frmMain through its buttons and list boxes and checks the lists, files, dialog text and
''' Excel sheets that result. Tests build a temporary folder with MakeFolder and open a shown form
''' with NewForm. Most tests give a Dialogs object one answer per modal dialog, in the order the
''' dialogs appear, and read what each dialog said from Said by that same order. ReadIn prepares a
''' folder, its files and search terms, and ReadInExcel captures the sheets printed when Excel
''' becomes visible. Reflection reaches protected members such as OnMouseDoubleClick and the
''' main-form creation.
''' </summary>
Public Class FrmMainTests
    ''' <summary>A new folder holding the files given as name, content pairs; "/" in a content starts a new line.</summary>
    Private Shared Function MakeFolder(ParamArray strFiles() As String) As String
        ' The GUID in "N" format gives each call its own folder under the temp path, so tests do
        ' not see each other's files.
        Dim strDir = IO.Path.Combine(IO.Path.GetTempPath(), "ExcelRead" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        ' Arguments come as name, content pairs, so i steps by 2 and the count must be even.
        For i = 0 To strFiles.Length - 1 Step 2
            ' Example: "head/x foo" is written as the two lines head and x foo, so a content
            ' cannot hold a literal "/".
            IO.File.WriteAllText(IO.Path.Combine(strDir, strFiles(i)), strFiles(i + 1).Replace("/", vbCrLf))
        Next
        Return strDir
    End Function

    Private Shared Function NewForm() As frmMain
        Dim frm As New frmMain
        ' Show creates the window and its controls before any click is simulated.
        frm.Show()
        Return frm
    End Function

    Private Shared Function Items(lst As ListBox) As String()
        ' Cast(Of String) throws InvalidCastException if an item is not a String.
        Return lst.Items.Cast(Of String).ToArray()
    End Function

    Private Shared Sub DoubleClick(lst As ListBox)
        ' OnMouseDoubleClick is protected on Control, so reflection raises it with a left-button,
        ' two-click event, as a real double-click would; the tests set SelectedIndex first.
        GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(lst, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
    End Sub

    ''' <summary>Answers the folder dialog with strDir, moves all its files to the right and adds the terms.</summary>
    Private Shared Sub ReadIn(frm As frmMain, strDir As String, ParamArray strTerms() As String)
        ' With SelectedPath preset, the first answer in the caller's Dialogs queue accepts the
        ' folder dialog, so that answer must come first.
        frm.FolderBrowserDialog1.SelectedPath = strDir
        frm.btnReadInPath.PerformClick()
        ' Moving every listed file to the right puts all of the folder's files into the search.
        frm.btnAllToRight.PerformClick()
        frm.lstForSearch.Items.AddRange(strTerms)
    End Sub

    ''' <summary>Clicks 开始导入 and returns what Excel's stand-in printed.</summary>
    Private Shared Function ReadInExcel(frm As frmMain) As String
        ' Console.Out goes to a StringWriter so that the sheets Excel prints on becoming visible
        ' land in objOut; Finally restores the old writer even if the click throws.
        Dim objOut As New IO.StringWriter, objOld = Console.Out
        Console.SetOut(objOut)
        Try
            frm.btnReadInExcel.PerformClick()
        Finally
            Console.SetOut(objOld)
        End Try
        ' Line endings become vbLf so the expected strings can be written with vbLf alone.
        Return objOut.ToString().Replace(vbCrLf, vbLf)
    End Function

    <Fact>
    Public Sub Start_OpensMainWindowWithItsIcon()
        ' OnCreateMainForm and MainForm are protected members of WindowsFormsApplicationBase, so
        ' reflection builds the main form as starting the application would, without running a
        ' message loop.
        Dim objApp As New ExcelRead.My.MyApplication
        Dim objType = GetType(ApplicationServices.WindowsFormsApplicationBase), lngFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        objType.GetMethod("OnCreateMainForm", lngFlags).Invoke(objApp, Nothing)
        Using frm As frmMain = objType.GetProperty("MainForm", lngFlags).GetValue(objApp)
            frm.Show()
            Assert.Equal(16, frm.Icon.Width)
            Assert.Equal("读入位置", frm.btnReadInPath.Text)
            ' "|" as the starting separator is what SearchResultsToExcel's data depends on.
            Assert.Equal("|", frm.txtSplit.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadInFolder_ListsItsFilesAndSetsSavePath()
        Dim strDir = MakeFolder("b.txt", "1", "a.txt", "2")
        ' OK accepts strDir; Cancel answers the second folder dialog.
        Using frm = NewForm(), dlg As New Dialogs("OK", "Cancel")
            frm.FolderBrowserDialog1.SelectedPath = strDir
            frm.btnReadInPath.PerformClick()
            Assert.Equal(strDir, frm.txtReadInPath.Text)
            Assert.Equal(strDir & "\output", frm.txtSavePath.Text)
            ' b.txt was written first, but the list is expected in name order.
            Assert.Equal({"a.txt", "b.txt"}, Items(frm.lstReadinFiles))

            ' With an empty path and Cancel, the save path and the file list are expected to be
            ' cleared.
            frm.FolderBrowserDialog1.SelectedPath = ""
            frm.btnReadInPath.PerformClick()
            Assert.Equal("", frm.txtSavePath.Text)
            Assert.Empty(frm.lstReadinFiles.Items)
        End Using
    End Sub

    <Fact>
    Public Sub FileLists_MoveAllOrSelectedBothWays()
        Using frm = NewForm()
            frm.lstReadinFiles.Items.AddRange({"a", "b", "c"})
            frm.btnAllToRight.PerformClick()
            Assert.Empty(frm.lstReadinFiles.Items)
            ' b (index 1) moves left by button, then a (index 0) by double-click, so the left list
            ' reads b, a in the order moved and c stays right.
            frm.lstFilesToSearch.SelectedIndex = 1
            frm.btnSelectedToLeft.PerformClick()
            frm.lstFilesToSearch.SelectedIndex = 0
            DoubleClick(frm.lstFilesToSearch)
            Assert.Equal({"b", "a"}, Items(frm.lstReadinFiles))
            Assert.Equal({"c"}, Items(frm.lstFilesToSearch))
            ' a (index 1) moves right by button, then b (index 0) by double-click, each appended
            ' after c.
            frm.lstReadinFiles.SelectedIndex = 1
            frm.btnSelectedToRight.PerformClick()
            frm.lstReadinFiles.SelectedIndex = 0
            DoubleClick(frm.lstReadinFiles)
            Assert.Equal({"c", "a", "b"}, Items(frm.lstFilesToSearch))
            ' Moving all left keeps the right list's order.
            frm.btnAllToLeft.PerformClick()
            Assert.Equal({"c", "a", "b"}, Items(frm.lstReadinFiles))
            Assert.Empty(frm.lstFilesToSearch.Items)
        End Using
    End Sub

    <Fact>
    Public Sub SearchTerms_AddUnlessEmptyAndDelete()
        ' Each click opens an input box answered with OK and the text after "="; the empty second
        ' answer is expected to add nothing.
        Using frm = NewForm(), dlg As New Dialogs("OK=foo", "OK=", "OK=bar")
            frm.btnAddSearchItem.PerformClick()
            frm.btnAddSearchItem.PerformClick()
            frm.btnAddSearchItem.PerformClick()
            Assert.Equal({"foo", "bar"}, Items(frm.lstForSearch))
            frm.lstForSearch.SelectedIndex = 0
            frm.btnDeleteSearchItem.PerformClick()
            Assert.Equal({"bar"}, Items(frm.lstForSearch))
            frm.lstForSearch.SelectedIndex = 0
            ' A double-click deletes the term, like the delete button.
            DoubleClick(frm.lstForSearch)
            Assert.Empty(frm.lstForSearch.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Search_WritesMatchingLinesAndOpensFolder()
        ' Of head, x foo, no and y foo, only the two lines holding foo are expected in
        ' output\outputa.txt, named by putting "output" before the source name.
        Dim strDir = MakeFolder("a.txt", "head/x foo/no/y foo")
        ' The first OK answers the folder dialog, the second the finished message, Said(1).
        Using frm = NewForm(), dlg As New Dialogs("OK", "OK")
            ReadIn(frm, strDir, "foo")
            frm.btnStartSearch.PerformClick()
            Assert.Equal({"x foo", "y foo"}, IO.File.ReadAllLines(strDir & "/output/outputa.txt"))
            Assert.Contains("查找完毕", dlg.Said(1))
            IO.File.Delete(strDir & "/output/outputa.txt")
            ' A directory under the output file's name makes the write fail; the exception is
            ' expected to escape while the button is re-enabled and the cursor reset.
            IO.Directory.CreateDirectory(strDir & "/output/outputa.txt")
            Assert.Throws(Of UnauthorizedAccessException)(Sub() frm.btnStartSearch.PerformClick())
            Assert.True(frm.btnStartSearch.Enabled)
            Assert.Equal(Cursors.Default, frm.Cursor)
        End Using
    End Sub

    <Fact>
    Public Sub Search_FirstLineOnceMatchOnceReadPastBlankAndAppend()
        ' Lines are head, foo bar, no, an empty line and bar after blank; foo bar matches both
        ' terms but is expected once, and reading continues past the blank line.
        Dim strDir = MakeFolder("a.txt", "head/foo bar/no//bar after blank")
        ' Each search ends with one dialog, answered Cancel here; the second search is expected to
        ' append rather than overwrite.
        Using frm = NewForm(), dlg As New Dialogs("OK", "Cancel", "Cancel")
            ReadIn(frm, strDir, "foo", "bar")
            frm.chkSaveFirstLine.Checked = True
            frm.btnStartSearch.PerformClick()
            Assert.Equal({"head", "foo bar", "bar after blank"}, IO.File.ReadAllLines(strDir & "/output/outputa.txt"))
            frm.btnStartSearch.PerformClick()
            Assert.Equal({"head", "foo bar", "bar after blank", "head", "foo bar", "bar after blank"}, IO.File.ReadAllLines(strDir & "/output/outputa.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Search_WithoutTermOrFile_RemindsAndWritesNothing()
        Dim strDir = MakeFolder("a.txt", "foo")
        ' Answers: the folder dialog, a reminder for the search without terms, and a reminder for
        ' the search after all files are moved back left.
        Using frm = NewForm(), dlg As New Dialogs("OK", "OK", "OK")
            ReadIn(frm, strDir)
            frm.btnStartSearch.PerformClick()
            frm.lstForSearch.Items.Add("foo")
            frm.btnAllToLeft.PerformClick()
            frm.btnStartSearch.PerformClick()
            Assert.All(dlg.Said.Skip(1), Sub(strSaid) Assert.Contains("提醒", strSaid))
            Assert.Equal(3, dlg.Said.Count)
            Assert.False(IO.Directory.Exists(strDir & "/output"))
        End Using
    End Sub

    <Fact>
    Public Sub SearchResultsToExcel_OneSheetPerResultFile()
        ' a.txt yields outputa.txt holding 1|foo|x, and b.txt yields outputb.txt holding 3|foo.
        Dim strDir = MakeFolder("a.txt", "1|foo|x/2|bar", "b.txt", "3|foo")
        Using frm = NewForm(), dlg As New Dialogs("OK", "Cancel")
            ReadIn(frm, strDir, "foo")
            frm.btnStartSearch.PerformClick()
            ' Each added sheet goes before the active one, so outputb.txt, added last, prints
            ' first and the workbook's own Sheet1 prints last; 1|foo|x splits into three cells.
            Assert.Equal("outputb.txt" & vbLf & "3" & vbTab & "foo" & vbLf &
                         "outputa.txt" & vbLf & "1" & vbTab & "foo" & vbTab & "x" & vbLf & "Sheet1" & vbLf, ReadInExcel(frm))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenFilesToExcel_SplitOnSeparatorIntoWidestRows()
        Dim strDir = MakeFolder("one[1].txt", "a;b;c//d", "two.txt", "e;f")
        ' The one answer types both quoted paths into the open-file dialog's empty name box and
        ' clicks Open.
        Using frm = NewForm(), dlg As New Dialogs("Open=""" & strDir & "/one[1].txt"" """ & strDir & "/two.txt""")
            frm.rdoNewFilesReadIn.Checked = True
            frm.txtSplit.Text = ";"
            ' ConvertToExcelSheetName turns one[1].txt into one_1_.txt; Print fills every row out
            ' to the sheet's widest, so the blank line shows as two tabs and d as d plus two tabs.
            Assert.Equal("two.txt" & vbLf & "e" & vbTab & "f" & vbLf &
                         "one_1_.txt" & vbLf & "a" & vbTab & "b" & vbTab & "c" & vbLf & vbTab & vbTab & vbLf & "d" & vbTab & vbTab & vbLf &
                         "Sheet1" & vbLf, ReadInExcel(frm))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenFilesToExcel_SameSheetName_FailsWithMessage()
        ' Each name is 36 characters, and cut to 31 both become 31 n's, so the second sheet name
        ' is refused with COMException; nothing is printed and Said(1) is expected to report 导出失败.
        Dim strName = New String("n"c, 31)
        Dim strDir = MakeFolder(strName & "1.txt", "x", strName & "2.txt", "y")
        Using frm = NewForm(), dlg As New Dialogs("Open=""" & strDir & "/" & strName & "1.txt"" """ & strDir & "/" & strName & "2.txt""", "OK")
            frm.rdoNewFilesReadIn.Checked = True
            Assert.Equal("", ReadInExcel(frm))
            Assert.Contains("导出失败", dlg.Said(1))
        End Using
    End Sub

    <Fact>
    Public Sub ReadInExcel_NothingToLoad_ShowsMessages()
        ' Answers: the same message before and after the save path points at a folder that does
        ' not exist, Cancel for the open-file dialog, then the no-file message, Said(3).
        Using frm = NewForm(), dlg As New Dialogs("OK", "OK", "Cancel", "OK")
            frm.btnReadInExcel.PerformClick()
            frm.txtSavePath.Text = MakeFolder() & "\output"
            frm.btnReadInExcel.PerformClick()
            frm.rdoNewFilesReadIn.Checked = True
            frm.btnReadInExcel.PerformClick()
            Assert.Contains("好像还没有执行查询操作呀！", dlg.Said(0))
            Assert.Contains("好像还没有执行查询操作呀！", dlg.Said(1))
            Assert.Contains("没有选择人行文件！", dlg.Said(3))
        End Using
    End Sub

    <Fact>
    Public Sub ClearFiles_DeletesOutputFolderAfterConfirming()
        Dim strDir = MakeFolder("a.txt", "foo")
        ' Answers: folder dialog, finished message, Cancel on the first delete confirmation
        ' (folder kept), OK on the second, and OK on the success message, Said(4).
        Using frm = NewForm(), dlg As New Dialogs("OK", "OK", "Cancel", "OK", "OK")
            ReadIn(frm, strDir, "foo")
            frm.btnStartSearch.PerformClick()
            frm.btnDeleteSavePath.PerformClick()
            Assert.True(IO.Directory.Exists(strDir & "/output"))
            frm.btnDeleteSavePath.PerformClick()
            Assert.False(IO.Directory.Exists(strDir & "/output"))
            Assert.Contains("删除成功！", dlg.Said(4))
        End Using
    End Sub

    <Fact>
    Public Sub ClearFiles_SavePathNotOutput_DeletesNothing()
        ' Dialogs gets no answers; with a save path that is not an output folder, no dialog is
        ' expected and a.txt stays.
        Dim strDir = MakeFolder("a.txt", "foo")
        Using frm = NewForm(), dlg As New Dialogs()
            frm.txtSavePath.Text = strDir
            frm.btnDeleteSavePath.PerformClick()
            Assert.Empty(dlg.Said)
            Assert.True(IO.File.Exists(strDir & "/a.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Help_ShowsAboutBoxWithTitle()
        ' 确定(O) is the About box's button text with "&" removed; Said(0) holds its caption and
        ' labels, filled from the assembly info at load.
        Using frm = NewForm(), dlg As New Dialogs("确定(O)")
            frm.Button1.PerformClick()
            Assert.Contains("通用文件筛选器", dlg.Said(0))
            Assert.Contains("版本 1.0.0.0", dlg.Said(0))
        End Using
    End Sub
End Class
