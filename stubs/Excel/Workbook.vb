' Stand-in for Excel's Workbook, Sheets, Worksheet/_Worksheet, Range, Interior and Font from Microsoft.Office.Interop.Excel.
' A worksheet keeps the cells it is given; SaveAs writes them as tab-separated UTF-8 text, one line per row.

Public Class Workbook
    Public ReadOnly Property Worksheets As Sheets

    Friend Sub New(app As Application)
        Worksheets = New Sheets(New Worksheet(app))
    End Sub

    Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
    End Sub
End Class

Public Class Sheets
    Private ReadOnly mList As New List(Of Worksheet)

    Friend Sub New(sht As Worksheet)
        mList.Add(sht)
    End Sub

    ''' <summary>The sheet at a 1-based index.</summary>
    Default Public ReadOnly Property Item(Index As Object) As Object
        Get
            Return mList(CInt(Index) - 1)
        End Get
    End Property
End Class

Public Interface _Worksheet
    Sub Activate()
End Interface

Public Class Worksheet
    Implements _Worksheet

    Private ReadOnly mCells As New Dictionary(Of Tuple(Of Integer, Integer), Range)

    Public ReadOnly Property Application As Application
    Public ReadOnly Property Cells As Range

    Friend Sub New(app As Application)
        Application = app
        Cells = New Range(Me)
    End Sub

    Public Sub Activate() Implements _Worksheet.Activate
    End Sub

    Friend Function Cell(row As Integer, col As Integer) As Range
        Dim key = Tuple.Create(row, col)
        If Not mCells.ContainsKey(key) Then mCells(key) = New Range(Nothing)
        Return mCells(key)
    End Function

    ''' <summary>Writes the cells, tab-separated, one line per row; ".xls" is added when the name has no extension.</summary>
    Public Sub SaveAs(Filename As String)
        If Path.GetExtension(Filename.Replace("\"c, "/"c)) = "" Then Filename &= ".xls"
        Dim lines As New List(Of String)
        If mCells.Count > 0 Then
            Dim maxCol = mCells.Keys.Max(Function(k) k.Item2)
            For r = 1 To mCells.Keys.Max(Function(k) k.Item1)
                Dim row = r
                lines.Add(String.Join(vbTab, Enumerable.Range(1, maxCol).Select(Function(c) If(mCells.ContainsKey(Tuple.Create(row, c)), Convert.ToString(mCells(Tuple.Create(row, c)).Value), ""))))
            Next
        End If
        File.WriteAllLines(Filename, lines, Text.Encoding.UTF8)
    End Sub
End Class

''' <summary>Cells of a sheet (Item(row, column) gives one cell) or one cell with its value and kept formatting.</summary>
Public Class Range
    Private ReadOnly mSheet As Worksheet

    Friend Sub New(sht As Worksheet)
        mSheet = sht
    End Sub

    Public Property Value As Object
    Public Property ColumnWidth As Object
    Public ReadOnly Property Interior As New Interior
    Public ReadOnly Property Font As New Font

    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            Return mSheet.Cell(CInt(RowIndex), CInt(ColumnIndex))
        End Get
        Set(value As Object)
            ' As in Excel, a leading apostrophe marks the value as text and is not part of it.
            If TypeOf value Is String AndAlso CStr(value).StartsWith("'") Then value = CStr(value).Substring(1)
            mSheet.Cell(CInt(RowIndex), CInt(ColumnIndex)).Value = value
        End Set
    End Property
End Class

Public Class Interior
    Public Property ColorIndex As Object
End Class

Public Class Font
    Public Property ColorIndex As Object
End Class
