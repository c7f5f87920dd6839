' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

''' <summary>
''' A block of cells of a sheet.
''' </summary>
Public Class Range

    Private ReadOnly mSheet As Worksheet
    Private ReadOnly mRow As Integer
    Private ReadOnly mColumn As Integer
    Private ReadOnly mRowCount As Integer
    Private ReadOnly mColumnCount As Integer
    Private ReadOnly mCountsRows As Boolean

    ''' <summary>
    ''' The block of rowCount rows and columnCount columns whose top left cell is (row, column).
    ''' When countsRows is set, Count gives the number of rows rather than of cells.
    ''' </summary>
    Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal column As Integer,
                   ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal countsRows As Boolean)
        Worksheet.CheckCell(row, column)
        Worksheet.CheckCell(row + rowCount - 1, column + columnCount - 1)
        mSheet = sheet
        mRow = row
        mColumn = column
        mRowCount = rowCount
        mColumnCount = columnCount
        mCountsRows = countsRows
    End Sub

    ''' <summary>
    ''' The cell at (row, column), counted from the block's top left cell, which is (1, 1).
    ''' Reading gives that cell as a Range; assigning stores the value in it.
    ''' </summary>
    Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Object
        Get
            Return New Range(mSheet, mRow + row - 1, mColumn + column - 1, 1, 1, False)
        End Get
        Set(ByVal value As Object)
            mSheet.SetValue(mRow + row - 1, mColumn + column - 1, value)
        End Set
    End Property

    ''' <summary>
    ''' One cell's value, Nothing when empty. For a block, a 2-D array indexed from 1. Assigning
    ''' a 2-D array fills the block from it, with "#N/A" where the array is too small; assigning
    ''' anything else puts it in every cell.
    ''' </summary>
    Public Property Value As Object
        Get
            If mRowCount = 1 AndAlso mColumnCount = 1 Then
                Return mSheet.GetValue(mRow, mColumn)
            End If

            Dim values As Array = Array.CreateInstance(GetType(Object), New Integer() {mRowCount, mColumnCount}, New Integer() {1, 1})
            For row As Integer = 1 To mRowCount
                For column As Integer = 1 To mColumnCount
                    values.SetValue(mSheet.GetValue(mRow + row - 1, mColumn + column - 1), row, column)
                Next
            Next
            Return values
        End Get
        Set(ByVal value As Object)
            Dim block As Array = TryCast(value, Array)
            If block IsNot Nothing AndAlso block.Rank <> 2 Then
                Throw New ArgumentException("Only a 2-D array can fill a range.", "value")
            End If

            For row As Integer = 1 To mRowCount
                For column As Integer = 1 To mColumnCount
                    Dim cellValue As Object = value
                    If block IsNot Nothing Then
                        Dim i As Integer = block.GetLowerBound(0) + row - 1
                        Dim j As Integer = block.GetLowerBound(1) + column - 1
                        If i <= block.GetUpperBound(0) AndAlso j <= block.GetUpperBound(1) Then
                            cellValue = block.GetValue(i, j)
                        Else
                            cellValue = "#N/A"
                        End If
                    End If
                    mSheet.SetValue(mRow + row - 1, mColumn + column - 1, cellValue)
                Next
            Next
        End Set
    End Property

    ''' <summary>
    ''' The number of cells, or of rows for the Rows of a sheet.
    ''' </summary>
    Public ReadOnly Property Count As Integer
        Get
            If mCountsRows Then
                Return mRowCount
            End If
            Return mRowCount * mColumnCount
        End Get
    End Property

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    ''' <summary>
    ''' True when every cell of the block is bold.
    ''' </summary>
    Friend Function IsBold() As Boolean
        For row As Integer = mRow To mRow + mRowCount - 1
            For column As Integer = mColumn To mColumn + mColumnCount - 1
                If Not mSheet.IsBold(row, column) Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    Friend Sub SetBold(ByVal bold As Boolean)
        For row As Integer = mRow To mRow + mRowCount - 1
            For column As Integer = mColumn To mColumn + mColumnCount - 1
                mSheet.SetBold(row, column, bold)
            Next
        Next
    End Sub

End Class
