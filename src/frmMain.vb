' Lets the user pick a source folder, move file names between a source list and a to-search list,
' collect search terms, and copy every line of each chosen file that contains any term into a
' derived output folder. It can also load text files into a new Excel workbook, one sheet per
' file, splitting each line on the delimiter typed in txtSplit. txtSavePath is filled when the
' read path is chosen and is then used by the search, by the Excel import of results and by the
' folder delete. intRowCnt and intColCnt are shared: InGetTxtRowAndColCount sets them and both
' Excel loaders read them right after to size the sheet range and array.
Imports System.Reflection

Public Class frmMain
    ''' <summary>
    ''' Reset to False on load and at the start of each search, and set True only after every
    ''' selected file has been processed and the completion message shown.
    ''' </summary>
    Public bolSearched As Boolean
    ''' <summary>
    ''' Widest line, in fields, of the last file counted by InGetTxtRowAndColCount; it gives the
    ''' column count of the Excel range and array.
    ''' </summary>
    Public intColCnt As Long
    ''' <summary>
    ''' Line count of the last file counted by InGetTxtRowAndColCount, blank lines included; it
    ''' gives the row count of the Excel range, the array and the progress bar.
    ''' </summary>
    Public intRowCnt As Long
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bolSearched = False
    End Sub

    ''' <summary>
    ''' Both lists are cleared first because they held names from the previous folder. If the dialog
    ''' is cancelled, SelectedPath keeps its earlier value, so the same folder is read again.
    ''' </summary>
    Private Sub btnReadInPath_Click(sender As Object, e As EventArgs) Handles btnReadInPath.Click
        lstReadinFiles.Items.Clear()
        lstFilesToSearch.Items.Clear()
        Me.FolderBrowserDialog1.ShowDialog()
        txtReadInPath.Text = FolderBrowserDialog1.SelectedPath
        Dim objFso As Object, objFolder As Object, objFile
        If Trim(txtReadInPath.Text) <> "" Then
            ' The output folder name must stay "output", the name btnDeleteSavePath_Click checks
            ' before deleting.
            txtSavePath.Text = ValidateDir(txtReadInPath.Text) & "output"
            ' FileSystemObject is created late bound. Folder.Files lists only the files directly
            ' in the folder, so subfolders and their files never appear.
            objFso = CreateObject("scripting.filesystemobject")
            objFolder = objFso.getfolder(ValidateDir(txtReadInPath.Text))
            For Each objFile In objFolder.Files
                lstReadinFiles.Items.Add(objFile.name)
            Next
            objFso = Nothing
            objFolder = Nothing
        Else
            txtSavePath.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Items are copied in order by zero-based index (i - 1), appended after what the target
    ''' already holds. The source is cleared only once all are copied.
    ''' </summary>
    Private Sub btnAllToRight_Click(sender As Object, e As EventArgs) Handles btnAllToRight.Click
        Dim i As Long
        For i = 1 To lstReadinFiles.Items.Count
            lstFilesToSearch.Items.Add(lstReadinFiles.Items(i - 1))
        Next i
        lstReadinFiles.Items.Clear()
    End Sub

    Private Sub btnAllToLeft_Click(sender As Object, e As EventArgs) Handles btnAllToLeft.Click
        Dim i As Long
        For i = 1 To lstFilesToSearch.Items.Count
            lstReadinFiles.Items.Add(lstFilesToSearch.Items(i - 1))
        Next i
        lstFilesToSearch.Items.Clear()
    End Sub

    ''' <summary>
    ''' Only the one selected item moves. Adding to the other list does not change this list's
    ''' SelectedIndex, so RemoveAt still removes the item just copied.
    ''' </summary>
    Private Sub btnSelectedToRight_Click(sender As Object, e As EventArgs) Handles btnSelectedToRight.Click
        On Error Resume Next
        If lstReadinFiles.SelectedIndex >= 0 Then
            lstFilesToSearch.Items.Add(lstReadinFiles.SelectedItem)
            lstReadinFiles.Items.RemoveAt(lstReadinFiles.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' The double-click reuses the button handler, passing the mouse arguments as plain EventArgs.
    ''' </summary>
    Private Sub lstReadinFiles_MouseDoubleClick(sender As Object, e As Windows.Forms.MouseEventArgs) Handles lstReadinFiles.MouseDoubleClick
        btnSelectedToRight_Click(sender, e)
    End Sub

    Private Sub btnSelectedToLeft_Click(sender As Object, e As EventArgs) Handles btnSelectedToLeft.Click
        On Error Resume Next
        If lstFilesToSearch.SelectedIndex >= 0 Then
            lstReadinFiles.Items.Add(lstFilesToSearch.SelectedItem)
            lstFilesToSearch.Items.RemoveAt(lstFilesToSearch.SelectedIndex)
        End If
    End Sub

    Private Sub lstFilesToSearch_MouseDoubleClick(sender As Object, e As Windows.Forms.MouseEventArgs) Handles lstFilesToSearch.MouseDoubleClick
        btnSelectedToLeft_Click(sender, e)
    End Sub


    Private Sub btnAddSearchItem_Click(sender As Object, e As EventArgs) Handles btnAddSearchItem.Click
        On Error Resume Next
        Dim strItem As String
        ' InputBox returns an empty string when cancelled, so a cancel and an empty entry both add
        ' nothing. Duplicate terms are accepted.
        strItem = InputBox("请添加查询项目，每次添加一条。")
        If strItem <> "" Then
            lstForSearch.Items.Add(strItem)
        End If
    End Sub

    Private Sub btnDeleteSearchItem_Click(sender As Object, e As EventArgs) Handles btnDeleteSearchItem.Click
        On Error Resume Next
        If lstForSearch.SelectedIndex >= 0 Then
            lstForSearch.Items.RemoveAt(lstForSearch.SelectedIndex)
        End If
    End Sub

    Private Sub lstForSearch_MouseDoubleClick(sender As Object, e As Windows.Forms.MouseEventArgs) Handles lstForSearch.MouseDoubleClick
        btnDeleteSearchItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' For each file in lstFilesToSearch, reads it line by line and writes the matching lines to a
    ''' file of the same name prefixed with "output" in the save folder. Both reader and writer use
    ''' Encoding.Default, the system ANSI code page. The writer opens in append mode, so running the
    ''' search again adds to any existing output files rather than replacing them.
    ''' </summary>
    Private Sub btnStartSearch_Click(sender As Object, e As EventArgs) Handles btnStartSearch.Click
        Dim i As Long, j As Long, strTemp As String, strSaver As String, strReaded As String, strReadPath As String
        Dim bolIsFirst As Boolean
        Dim objReader As System.IO.StreamReader
        Dim objWriter As System.IO.StreamWriter
        Me.bolSearched = False
        ' Disabling the button and the two groups above blocks a second search, a new read path and
        ' changes to the file list from starting while DoEvents below processes clicks.
        btnStartSearch.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Try
            ' All three conditions must hold: a read path, at least one file to search and at
            ' least one term. Otherwise only the reminder box is shown.
            If txtReadInPath.Text <> "" And lstFilesToSearch.Items.Count <> 0 And lstForSearch.Items.Count <> 0 Then
                strReadPath = txtReadInPath.Text
                strSaver = txtSavePath.Text
                ' bolMadeDir gets the save path as typed, before ValidateDir; its return value is
                ' not used.
                Call bolMadeDir(txtSavePath.Text)
                strReadPath = ValidateDir(strReadPath)
                strSaver = ValidateDir(strSaver)
                For i = 1 To lstFilesToSearch.Items.Count
                    strReaded = strReadPath & lstFilesToSearch.Items(i - 1)
                    ' strTemp holds the output path only until the writer is created; inside the
                    ' loop it is reused for each line read.
                    strTemp = strSaver & "output" & lstFilesToSearch.Items(i - 1)
                    objReader = New System.IO.StreamReader(strReaded, System.Text.Encoding.Default)
                    objWriter = New System.IO.StreamWriter(strTemp, True, System.Text.Encoding.Default)
                    ' Reset for each file, so with chkSaveFirstLine checked each output file keeps
                    ' its own source's first line.
                    bolIsFirst = False
                    Do
                        ' DoEvents keeps the window painting during long files; the disabled
                        ' controls keep the user from changing the inputs meanwhile.
                        Application.DoEvents()
                        strTemp = objReader.ReadLine
                        ' Reading stops at end of file, where ReadLine returns Nothing. A blank line
                        ' matches no term and reading goes on after it.
                        If strTemp Is Nothing Then
                            Exit Do
                        End If
                        ' The first line is written without being matched, and Continue Do skips
                        ' the term loop, so it is never written a second time even if it also
                        ' contains a term.
                        If bolIsFirst = False And chkSaveFirstLine.Checked = True Then
                            objWriter.WriteLine(strTemp)
                            bolIsFirst = True
                            Continue Do
                        End If
                        ' String.Contains is an ordinal, case-sensitive substring test. Exit For
                        ' stops at the first matching term, so a line is written once however many
                        ' terms it holds: with terms "ab" and "b", the line "abc" is written once.
                        For j = 1 To lstForSearch.Items.Count
                            strReaded = lstForSearch.Items(j - 1)
                            If strTemp.Contains(strReaded) Then
                                Application.DoEvents()
                                objWriter.WriteLine(strTemp)
                                Exit For
                            End If
                        Next j
                    Loop Until strTemp Is Nothing
                    ' Closing the writer after each file flushes its buffered lines before the
                    ' next file starts.
                    objReader.Close()
                    objReader = Nothing
                    objWriter.Close()
                    objWriter = Nothing
                Next i

                ' The box reports where the results are; OK opens that folder in Explorer.
                If MsgBox("查找完毕，请到:" & txtSavePath.Text & "查看！" & vbNewLine & _
                          "是否打开目录查看结果？", MsgBoxStyle.OkCancel, "查询并输出完毕") = MsgBoxResult.Ok Then
                    ' The path is wrapped in quotes so a folder name with spaces reaches Explorer
                    ' as one argument.
                    Shell("explorer.exe """ & txtSavePath.Text & """", AppWinStyle.NormalFocus)
                End If
                ' Not reached if reading or writing throws: with no Catch, the exception leaves
                ' this method after the Finally block has run.
                Me.bolSearched = True
            Else
                MsgBox("请指定读入位置并选择查询文件，且查询项目不能为空！", MsgBoxStyle.OkOnly, "提醒")
                Me.bolSearched = False
            End If
        Finally
            ' A failed read or write leaves its files closed and the form usable again.
            If objReader IsNot Nothing Then objReader.Close()
            If objWriter IsNot Nothing Then objWriter.Close()
            Me.Cursor = Cursors.Default
            btnStartSearch.Enabled = True
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Two sources: the first radio button loads every file in the save folder, the second loads
    ''' the files picked in a dialog. Either way, each line is split on txtSplit.
    ''' </summary>
    Private Sub btnReadInExcel_Click(sender As Object, e As EventArgs) Handles btnReadInExcel.Click
        If rdoSearchResultReadIn.Checked = True Then
            If txtSavePath.Text <> "" Then
                ' Both an empty save path and a missing folder give the same "no search yet"
                ' message.
                If isDirExist(txtSavePath.Text) Then
                    Call boolReadToExcel(txtSavePath.Text, txtSplit.Text)
                Else
                    MsgBox("好像还没有执行查询操作呀！")
                End If
            Else
                MsgBox("好像还没有执行查询操作呀！")
            End If
        ElseIf rdoNewFilesReadIn.Checked = True Then
            OpenFileDialog1.Title = "选择需要导入的文件（可以同时选择多个文件）"
            OpenFileDialog1.Filter = "所有文件（*.*）|*.*|文本文件（*.txt）|*.txt|Excel文件（*.csv）|*.csv"
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.Multiselect = True
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            ' FileName is cleared before the dialog opens, so on cancel FileNames holds no usable
            ' entry and the warning is shown instead.
            If OpenFileDialog1.FileNames.Length > 0 AndAlso OpenFileDialog1.FileNames(0) <> "" Then
                Call boolReadToExcel2(OpenFileDialog1.FileNames, txtSplit.Text)
            Else
                MsgBox("没有选择人行文件！请选择文件后再试。")
            End If
        Else
            MsgBox("请选择查找方式！")
        End If

    End Sub

 
    ''' <summary>
    ''' Builds a new workbook with one sheet per file found in strReadPath. Each file is read twice:
    ''' once by InGetTxtRowAndColCount to size the array, then again here to fill it. Returns True
    ''' on success and False after reporting an error; the caller ignores the result.
    ''' </summary>
    Private Function boolReadToExcel(strReadPath As String, strSplit As String) As Boolean
        On Error GoTo L1
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim objExcel As Microsoft.Office.Interop.Excel.Application, objRange As Microsoft.Office.Interop.Excel.Range, _
            objBook As Microsoft.Office.Interop.Excel.Workbook, objSheet As Microsoft.Office.Interop.Excel.Worksheet, _
            objFso As Object, objFolder As Object, objFile As Object, strValue() As String, strFilePath As String, _
            j As Long, strValue2(,) As String, strLine As String, objReader As System.IO.StreamReader
        objExcel = New Microsoft.Office.Interop.Excel.Application
        ' Excel stays hidden while the sheets fill and is shown only at the end.
        If objExcel.Visible = True Then
            objExcel.Visible = False
        End If
        objExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        objBook = objExcel.Workbooks.Add()

        objFso = CreateObject("scripting.filesystemobject")
        objFolder = objFso.getfolder(ValidateDir(strReadPath))
        For Each objFile In objFolder.Files
            strFilePath = ValidateDir(strReadPath) & objFile.name
            objReader = New System.IO.StreamReader(strFilePath, System.Text.Encoding.Default)
            ' Fills intRowCnt and intColCnt for this file; the lines below depend on those values,
            ' so this call must come before the progress bar, range and array are set up.
            Call InGetTxtRowAndColCount(strFilePath, strSplit)

            ' Each line read advances the bar by one, so its maximum equals the counted line
            ' count.
            ProgressBar1.Maximum = CInt(intRowCnt)
            Me.Text = "通用文件筛选器(正在读取" & objFile.name & "中的数据..."
            ProgressBar1.Value = 0

            objSheet = CType(objBook.Sheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value), Microsoft.Office.Interop.Excel.Worksheet)
            objSheet.Name = ConvertToExcelSheetName(objFile.name)
            ' A file with no lines still gets a valid one-cell range, since Cells(0, 0) could not
            ' form a range.
            If intRowCnt > 0 Then
                objRange = objSheet.Range(objSheet.Cells(1, 1), objSheet.Cells(intRowCnt, intColCnt))
            Else
                objRange = objSheet.Range(objSheet.Cells(1, 1), objSheet.Cells(1, 1))
            End If
            ' VB array bounds are upper indexes, so the array has one spare row and column beyond
            ' the range. For 3 lines of at most 4 fields: array 4 by 5, range A1:D3. Lines with
            ' fewer fields leave Nothing in their trailing cells, which Excel shows as empty.
            ReDim strValue2(intRowCnt, intColCnt)
            j = 0
            Do
                Application.DoEvents()
                strLine = objReader.ReadLine
                ' At end of file ReadLine returns Nothing, which VB compares equal to "". A blank
                ' line in the middle is not at end of stream, so it still takes a row.
                If strLine = "" And objReader.EndOfStream = True Then
                    Exit Do
                End If

                ' Split matches the whole delimiter string, not any one of its characters.
                strValue = Split(strLine, strSplit)

                For i = 0 To strValue.Count - 1
                    strValue2(j, i) = strValue(i)
                Next
                ProgressBar1.Value = ProgressBar1.Value + 1
                j = j + 1
            Loop Until strLine = "" And objReader.EndOfStream = True
            ' One bulk assignment per sheet instead of a COM call for every cell.
            objRange.Value = strValue2

            Application.DoEvents()
            objReader.Close()
            objReader = Nothing
        Next
        objFso = Nothing
        objFolder = Nothing
        ' The workbook is handed to the user: Excel is made interactive and visible. The releases
        ' below drop only this method's references and do not close Excel.
        objExcel.Interactive = True
        objExcel.Visible = True
        boolReadToExcel = True
' Shared exit for both success and error: resets the cursor, progress bar and title, and closes
' any reader left open by a failure mid-file.
L0:
        Me.Cursor = Cursors.Default
        If objReader IsNot Nothing Then objReader.Close()
        objRange = Nothing
        objSheet = Nothing
        objBook = Nothing
        objExcel = Nothing
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 0
        Me.Text = "通用文件筛选器（批量处理按行存储的文本文件）"
        Exit Function
L1:
        ' Shows the Err number and description. Resume L0 clears the error and runs the same
        ' cleanup as success.
        MsgBox("导出失败，原因如下：" & vbNewLine & Err.Number & ":" & Err.Description, MsgBoxStyle.Critical, "导出失败")
        objExcel.Interactive = True
        boolReadToExcel = False
        Resume L0
    End Function

    ''' <summary>
    ''' Same process as boolReadToExcel, but over an explicit list of full paths. Each sheet name
    ''' comes from the file name without its folder.
    ''' </summary>
    Private Function boolReadToExcel2(strReadFiles() As String, strSplit As String) As Boolean
        On Error GoTo L1
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        Dim objExcel As Microsoft.Office.Interop.Excel.Application, objRange As Microsoft.Office.Interop.Excel.Range, _
            objBook As Microsoft.Office.Interop.Excel.Workbook, objSheet As Microsoft.Office.Interop.Excel.Worksheet, _
            strValue() As String, strFilePath As String, _
            j As Long, strValue2(,) As String, strLine As String, objReader As System.IO.StreamReader, _
            strFileName As String, n As Integer
        objExcel = New Microsoft.Office.Interop.Excel.Application
        If objExcel.Visible = True Then
            objExcel.Visible = False
        End If
        objExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        objBook = objExcel.Workbooks.Add()

        For n = 0 To strReadFiles.Count - 1
            strFilePath = strReadFiles(n)
            strFileName = IO.Path.GetFileName(strReadFiles(n))
            objReader = New System.IO.StreamReader(strFilePath, System.Text.Encoding.Default)
            Call InGetTxtRowAndColCount(strFilePath, strSplit)

            ProgressBar1.Maximum = CInt(intRowCnt)
            Me.Text = "通用文件筛选器(正在读取" & strFileName & "中的数据..."
            ProgressBar1.Value = 0

            objSheet = CType(objBook.Sheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value), Microsoft.Office.Interop.Excel.Worksheet)
            objSheet.Name = ConvertToExcelSheetName(strFileName)
            If intRowCnt > 0 Then
                objRange = objSheet.Range(objSheet.Cells(1, 1), objSheet.Cells(intRowCnt, intColCnt))
            Else
                objRange = objSheet.Range(objSheet.Cells(1, 1), objSheet.Cells(1, 1))
            End If
            ReDim strValue2(intRowCnt, intColCnt)
            j = 0
            Do
                Application.DoEvents()
                strLine = objReader.ReadLine
                If strLine = "" And objReader.EndOfStream = True Then
                    Exit Do
                End If

                strValue = Split(strLine, strSplit)
                For i = 0 To strValue.Count - 1
                    strValue2(j, i) = strValue(i)
                Next
                ProgressBar1.Value = ProgressBar1.Value + 1
                j = j + 1
            Loop Until strLine = "" And objReader.EndOfStream = True
            objRange.Value = strValue2

            Application.DoEvents()
            objReader.Close()
            objReader = Nothing
        Next
        objExcel.Interactive = True
        objExcel.Visible = True
        boolReadToExcel2 = True
L0:
        Me.Cursor = Cursors.Default
        If objReader IsNot Nothing Then objReader.Close()
        objRange = Nothing
        objSheet = Nothing
        objBook = Nothing
        objExcel = Nothing
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 0
        Me.Text = "通用文件筛选器（批量处理按行存储的文本文件）"
        Exit Function
L1:
        MsgBox("导出失败，原因如下：" & vbNewLine & Err.Number & ":" & Err.Description, MsgBoxStyle.Critical, "导出失败")
        objExcel.Interactive = True
        boolReadToExcel2 = False
        Resume L0
    End Function

    ''' <summary>
    ''' Counts lines and the most fields on any non-blank line, resetting both fields first so
    ''' counts from a previous file do not carry over. Blank lines count as rows but not as columns:
    ''' "a,b", "" and "c,d,e" with "," give 3 rows and 3 columns. Finally closes the reader even if
    ''' reading fails.
    ''' </summary>
    Private Sub InGetTxtRowAndColCount(strFilesPath As String, strSplit As String)
        Dim objReader As System.IO.StreamReader, strReaded As String, strTemp() As String
        intColCnt = 0
        intRowCnt = 0
        objReader = New System.IO.StreamReader(strFilesPath, System.Text.Encoding.Default)
        Try
            Do Until objReader.EndOfStream = True
                strReaded = objReader.ReadLine
                If strReaded = "" Then
                Else
                    strTemp = Split(strReaded, strSplit)
                    If strTemp.Count > intColCnt Then
                        intColCnt = strTemp.Count
                    End If
                End If
                intRowCnt = intRowCnt + 1
                Application.DoEvents()
            Loop
        Finally
            objReader.Close()
        End Try
        objReader = Nothing
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim objExcel As Microsoft.Office.Interop.Excel.Application, objRange As Microsoft.Office.Interop.Excel.Range, _
            objBook As Microsoft.Office.Interop.Excel.Workbook, objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim strR(,) As String
        objExcel = New Microsoft.Office.Interop.Excel.Application
        objExcel.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        objBook = objExcel.Workbooks.Add()
        objSheet = CType(objBook.Sheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value), Microsoft.Office.Interop.Excel.Worksheet)

        objSheet.Name = ConvertToExcelSheetName("outm5m  u,ui,iu,iuiu--my,,yuyu")
        objSheet = CType(objBook.Sheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value), Microsoft.Office.Interop.Excel.Worksheet)
        objSheet.Name = ConvertToExcelSheetName("outm5m  u,ui,iu,iuiu--my,,yuyu")
        objRange = objSheet.Range(objSheet.Cells(1, 1), objSheet.Cells(3, 3))
        ReDim strR(3, 3)
        ReDim strR(200, 200)
        strR.Initialize()
        ReDim strR(1, 1)
        strR(0, 0) = "11111111"
        strR(0, 1) = "22222222"
        strR(1, 0) = "3333333333"
        strR(1, 1) = "4444444444"
        objRange.Value = strR
        objExcel.Interactive = True
        objExcel.Visible = True
        Me.Cursor = Cursors.Default
        objRange = Nothing
        objSheet = Nothing
        objBook = Nothing
        objExcel = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the save folder only if the last backslash-separated part of its path is exactly
    ''' "output", and only after the user confirms. A path ending in a backslash has an empty last
    ''' part and is refused.
    ''' </summary>
    Private Sub btnDeleteSavePath_Click(sender As Object, e As EventArgs) Handles btnDeleteSavePath.Click
        On Error Resume Next
        Dim strPathParts() As String
        If txtSavePath.Text <> "" Then
            ' For a save path ending in \output, the last element of the split is "output"; a path
            ' ending in \output2 fails the check and nothing is deleted.
            strPathParts = Split(txtSavePath.Text, "\")
            If strPathParts(strPathParts.Length - 1) = "output" Then
                If MsgBox("此操作将会永久删除:" & txtSavePath.Text & "文件夹！！" & vbNewLine & _
                          "删除后将无法恢复，确定要这么做吗？", MsgBoxStyle.OkCancel, "删除文件夹（为防止误删除，本操作只删除OUTPUT文件夹）") = MsgBoxResult.Ok Then
                    If isDirExist(txtSavePath.Text) Then
                        If FsoKillPath(txtSavePath.Text) Then
                            MsgBox("删除成功！")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Folder.Delete removes the folder together with its contents. Returns True on success; on an
    ''' error, jumps to L0 to report Err and return False.
    ''' </summary>
    Private Function FsoKillPath(strPath As String) As Boolean
        On Error GoTo L0
        Dim objFso As Object, objFolder As Object
        objFso = CreateObject("scripting.filesystemobject")
        objFolder = objFso.getfolder(ValidateDir(strPath))
        objFolder.Delete()
        objFso = Nothing
        objFolder = Nothing
        ' Returning here keeps a successful delete from falling into the error block below.
        Return True
L0:
        MsgBox("删除失败，原因如下：" & vbNewLine & Err.Number & ":" & Err.Description, MsgBoxStyle.Critical, "删除文件夹失败")
        objFso = Nothing
        objFolder = Nothing
        Return False
    End Function

    ''' <summary>
    ''' Opens the about box modally.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        AboutBox1.ShowDialog()
    End Sub
End Class
