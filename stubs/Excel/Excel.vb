' Stand-in for Microsoft Excel and its interop assembly, which cannot run here. It keeps the
' workbook that ExcelRead builds and, when Excel is made visible, shows it by printing each sheet,
' left to right, its name and then its rows with the cells separated by tabs, to standard output.
' Only the members that frmMain calls are here.
Namespace Microsoft.Office.Interop.Excel
    Public Enum XlWindowState
        xlMaximized = -4137
    End Enum

    Public Class Application
        Private bolVisible As Boolean
        Public Property Interactive As Boolean
        Public Property WindowState As XlWindowState
        Public ReadOnly Property Workbooks As New Workbooks

        Public Property Visible As Boolean
            Get
                Return bolVisible
            End Get
            Set(value As Boolean)
                If value And Not bolVisible Then
                    For Each objBook As Workbook In Workbooks
                        For Each objSheet As Worksheet In objBook.Sheets
                            objSheet.Print()
                        Next
                    Next
                End If
                bolVisible = value
            End Set
        End Property
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        ''' <summary>A new workbook with one sheet.</summary>
        Public Overloads Function Add() As Workbook
            Dim objBook As New Workbook
            objBook.Sheets.Add(Nothing, Nothing, Nothing, Nothing)
            Add(objBook)
            Return objBook
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets
    End Class

    ''' <summary>The sheets of a workbook, left to right.</summary>
    Public Class Sheets
        Inherits List(Of Worksheet)
        Private objActive As Worksheet
        Private intMade As Integer

        ''' <summary>
        ''' Puts a new sheet before the active one and makes it the active one; the positions are
        ''' not used, as ExcelRead gives none.
        ''' </summary>
        Public Overloads Function Add(Before As Object, After As Object, Count As Object, Type As Object) As Object
            intMade = intMade + 1
            Dim objSheet As New Worksheet(Me, "Sheet" & intMade)
            Insert(If(objActive Is Nothing, 0, IndexOf(objActive)), objSheet)
            objActive = objSheet
            Return objSheet
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly objSheets As Sheets
        Private strName As String
        Friend ReadOnly objCells As New Dictionary(Of (Long, Long), Object)

        Friend Sub New(objOwner As Sheets, strFirstName As String)
            objSheets = objOwner
            strName = strFirstName
        End Sub

        ''' <summary>As in Excel, a name that another sheet of the workbook has is refused.</summary>
        Public Property Name As String
            Get
                Return strName
            End Get
            Set(value As String)
                For Each objSheet As Worksheet In objSheets
                    If objSheet IsNot Me AndAlso String.Equals(objSheet.strName, value, StringComparison.OrdinalIgnoreCase) Then
                        Throw New System.Runtime.InteropServices.COMException("Sheet name " & value & " is already taken.")
                    End If
                Next
                strName = value
            End Set
        End Property

        Public ReadOnly Property Cells(lngRow As Long, lngCol As Long) As Range
            Get
                Return New Range(Me, lngRow, lngCol, lngRow, lngCol)
            End Get
        End Property

        Public ReadOnly Property Range(objCell1 As Range, objCell2 As Range) As Range
            Get
                Return New Range(Me, objCell1.lngRow1, objCell1.lngCol1, objCell2.lngRow1, objCell2.lngCol1)
            End Get
        End Property

        Friend Sub Print()
            Dim lngRows As Long, lngCols As Long, lngRow As Long, lngCol As Long, objValue As Object
            For Each objKey In objCells.Keys
                lngRows = Math.Max(lngRows, objKey.Item1)
                lngCols = Math.Max(lngCols, objKey.Item2)
            Next
            Console.WriteLine(strName)
            For lngRow = 1 To lngRows
                Dim strCells(CInt(lngCols) - 1) As String
                For lngCol = 1 To lngCols
                    objValue = Nothing
                    objCells.TryGetValue((lngRow, lngCol), objValue)
                    strCells(CInt(lngCol) - 1) = CStr(objValue)
                Next
                Console.WriteLine(String.Join(vbTab, strCells))
            Next
        End Sub
    End Class

    Public Class Range
        Private ReadOnly objSheet As Worksheet
        Friend ReadOnly lngRow1 As Long, lngCol1 As Long, lngRow2 As Long, lngCol2 As Long

        Friend Sub New(objOwner As Worksheet, lngTop As Long, lngLeft As Long, lngBottom As Long, lngRight As Long)
            objSheet = objOwner
            lngRow1 = lngTop
            lngCol1 = lngLeft
            lngRow2 = lngBottom
            lngCol2 = lngRight
        End Sub

        ''' <summary>Fills exactly this range's cells from a 2-D array, from its first element on.</summary>
        Public WriteOnly Property Value As Object
            Set(value As Object)
                Dim objArray As Array = value, lngRow As Long, lngCol As Long
                For lngRow = lngRow1 To lngRow2
                    For lngCol = lngCol1 To lngCol2
                        objSheet.objCells((lngRow, lngCol)) = objArray.GetValue(objArray.GetLowerBound(0) + lngRow - lngRow1, objArray.GetLowerBound(1) + lngCol - lngCol1)
                    Next
                Next
            End Set
        End Property
    End Class
End Namespace
