''' <summary>
''' Folder helpers and the sheet-name rule that frmMain calls.
''' </summary>
Module modFunction
    ''' <summary>
    ''' The path with a trailing "\" added when it has none, so file names can be appended.
    ''' </summary>
    Public Function ValidateDir(strPath As String) As String
        If Right(strPath, 1) <> "\" Then
            strPath = strPath & "\"
        End If
        Return strPath
    End Function

    ''' <summary>
    ''' Makes the folder when it is missing; True when the folder is there afterwards.
    ''' </summary>
    Public Function bolMadeDir(strPath As String) As Boolean
        If Not isDirExist(strPath) Then
            System.IO.Directory.CreateDirectory(strPath)
        End If
        Return isDirExist(strPath)
    End Function

    Public Function isDirExist(strPath As String) As Boolean
        Return System.IO.Directory.Exists(strPath)
    End Function

    ''' <summary>
    ''' A name that Excel takes for a sheet: the characters it forbids (\ / ? * [ ] :) become "_"
    ''' and the name is cut to 31 characters.
    ''' </summary>
    Public Function ConvertToExcelSheetName(strName As String) As String
        Dim strChar As String
        For Each strChar In New String() {"\", "/", "?", "*", "[", "]", ":"}
            strName = strName.Replace(strChar, "_")
        Next
        Return Left(strName, 31)
    End Function
End Module
