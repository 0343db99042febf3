' Stand-in for Windows' Scripting runtime (the COM server behind
' CreateObject("scripting.filesystemobject")), which is not to be had here. It does the real
' file-system work for the members that ExcelRead calls: GetFolder, Folder.Files (each with its
' Name) and Folder.Delete.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject
    Public Function GetFolder(strPath As String) As Folder
        Return New Folder(strPath)
    End Function
End Class

Public Class Folder
    Private ReadOnly objDir As System.IO.DirectoryInfo

    Public Sub New(strPath As String)
        objDir = New System.IO.DirectoryInfo(strPath)
    End Sub

    ''' <summary>The files of the folder, by name.</summary>
    Public ReadOnly Property Files As IEnumerable(Of System.IO.FileInfo)
        Get
            Return objDir.GetFiles().OrderBy(Function(objFile) objFile.Name, StringComparer.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>Removes the folder with its files.</summary>
    Public Sub Delete()
        objDir.Delete(True)
    End Sub
End Class
