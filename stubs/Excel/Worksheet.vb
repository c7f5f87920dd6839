' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.Collections.Generic

''' <summary>
''' A sheet of cells. Only cells that hold a value are stored.
''' </summary>
Public Class Worksheet

    ' The size of a sheet in Excel 2007 and later.
    Friend Const MaxRows As Integer = 1048576
    Friend Const MaxColumns As Integer = 16384

    Private ReadOnly mValues As New Dictionary(Of Long, Object)
    Private ReadOnly mBold As New HashSet(Of Long)

    Friend Sub New(ByVal sheetName As String)
        Name = sheetName
    End Sub

    Friend Property Name As String

    ''' <summary>
    ''' All cells of the sheet; Cells(row, column) is one of them.
    ''' </summary>
    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, MaxRows, MaxColumns, False)
        End Get
    End Property

    ''' <summary>
    ''' All rows of the sheet; its Count is the number of rows.
    ''' </summary>
    Public ReadOnly Property Rows As Range
        Get
            Return New Range(Me, 1, 1, MaxRows, MaxColumns, True)
        End Get
    End Property

    ''' <summary>
    ''' The block from cell1 to cell2, both given as "A1" style addresses.
    ''' </summary>
    Public ReadOnly Property Range(ByVal cell1 As String, ByVal cell2 As String) As Range
        Get
            Dim row1, column1, row2, column2 As Integer
            ParseAddress(cell1, row1, column1)
            ParseAddress(cell2, row2, column2)
            Return New Range(Me, Math.Min(row1, row2), Math.Min(column1, column2),
                             Math.Abs(row2 - row1) + 1, Math.Abs(column2 - column1) + 1, False)
        End Get
    End Property

    Friend Function GetValue(ByVal row As Integer, ByVal column As Integer) As Object
        Dim value As Object = Nothing
        mValues.TryGetValue(CellKey(row, column), value)
        Return value
    End Function

    ''' <summary>
    ''' Stores a value; Nothing, DBNull and "" leave the cell empty.
    ''' </summary>
    Friend Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        Dim key As Long = CellKey(row, column)
        If value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
            mValues.Remove(key)
        Else
            mValues(key) = value
        End If
    End Sub

    Friend Function IsBold(ByVal row As Integer, ByVal column As Integer) As Boolean
        Return mBold.Contains(CellKey(row, column))
    End Function

    Friend Sub SetBold(ByVal row As Integer, ByVal column As Integer, ByVal bold As Boolean)
        If bold Then
            mBold.Add(CellKey(row, column))
        Else
            mBold.Remove(CellKey(row, column))
        End If
    End Sub

    ''' <summary>
    ''' The text of each row from row 1 to the last used row, the cells from column 1 separated
    ''' by tabs. Empty cells at the end of a row are left off.
    ''' </summary>
    Friend Function RowLines(ByVal toText As Func(Of Object, String)) As List(Of String)
        Dim lastRow As Integer = 0
        Dim lastColumn As Integer = 0
        For Each key As Long In mValues.Keys
            lastRow = Math.Max(lastRow, CInt(key \ MaxColumns) + 1)
            lastColumn = Math.Max(lastColumn, CInt(key Mod MaxColumns) + 1)
        Next

        Dim lines As New List(Of String)
        For row As Integer = 1 To lastRow
            Dim texts As New List(Of String)
            For column As Integer = 1 To lastColumn
                texts.Add(toText(GetValue(row, column)))
            Next
            Do While texts.Count > 0 AndAlso texts(texts.Count - 1) = ""
                texts.RemoveAt(texts.Count - 1)
            Loop
            lines.Add(String.Join(ControlChars.Tab, texts))
        Next
        Return lines
    End Function

    Friend Shared Sub CheckCell(ByVal row As Integer, ByVal column As Integer)
        If row < 1 OrElse row > MaxRows Then
            Throw New ArgumentOutOfRangeException("row", "Row " & row.ToString() & " is outside the sheet.")
        End If
        If column < 1 OrElse column > MaxColumns Then
            Throw New ArgumentOutOfRangeException("column", "Column " & column.ToString() & " is outside the sheet.")
        End If
    End Sub

    Private Shared Function CellKey(ByVal row As Integer, ByVal column As Integer) As Long
        CheckCell(row, column)
        Return CLng(row - 1) * MaxColumns + (column - 1)
    End Function

    ''' <summary>
    ''' Reads an address such as "A1" or "ab12": column letters, then the row number.
    ''' </summary>
    Private Shared Sub ParseAddress(ByVal address As String, ByRef row As Integer, ByRef column As Integer)
        Dim text As String = If(address, "").Trim().ToUpperInvariant()
        Dim position As Integer = 0
        column = 0
        Do While position < text.Length AndAlso text(position) >= "A"c AndAlso text(position) <= "Z"c AndAlso column <= MaxColumns
            column = column * 26 + (AscW(text(position)) - AscW("A"c) + 1)
            position += 1
        Loop

        Dim digits As String = text.Substring(position)
        If position = 0 OrElse digits = "" OrElse Not Integer.TryParse(digits, Globalization.NumberStyles.None, Globalization.CultureInfo.InvariantCulture, row) Then
            Throw New ArgumentException("""" & address & """ is not a cell address.", "address")
        End If
        CheckCell(row, column)
    End Sub

End Class
