' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.IO
Imports System.Text

''' <summary>
''' A workbook. SaveAs writes it as text: for each sheet a line "[Name]", then one line per row
''' from row 1 to the last used row, the cells separated by tabs. Workbooks.Open reads it back.
''' </summary>
Public Class Workbook

    Private ReadOnly mOwner As Workbooks
    Private ReadOnly mSheets As New Sheets()

    Friend Sub New(ByVal owner As Workbooks)
        mOwner = owner
    End Sub

    Public ReadOnly Property Worksheets As Sheets
        Get
            Return mSheets
        End Get
    End Property

    Public ReadOnly Property Sheets As Sheets
        Get
            Return mSheets
        End Get
    End Property

    ''' <summary>
    ''' Writes every sheet to the file, replacing what was there.
    ''' </summary>
    Public Sub SaveAs(ByVal fileName As String)
        Using writer As New StreamWriter(fileName, False, New UTF8Encoding(False))
            For Each sheet As Worksheet In mSheets.List
                writer.WriteLine("[" & sheet.Name & "]")
                For Each line As String In sheet.RowLines(AddressOf CellText.FileText)
                    ' A row that would read as a sheet line gets an empty cell after it.
                    If IsSheetLine(line) Then
                        line &= vbTab
                    End If
                    writer.WriteLine(line)
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Closes the workbook without saving it.
    ''' </summary>
    Public Sub Close()
        mOwner.Remove(Me)
    End Sub

    Friend ReadOnly Property ActiveSheet As Worksheet
        Get
            Return mSheets(1)
        End Get
    End Property

    ''' <summary>
    ''' Reads a file in the format SaveAs writes. Lines before the first sheet line, as in a plain
    ''' tab-separated file, go to a sheet named "Sheet1".
    ''' </summary>
    Friend Sub Load(ByVal fileName As String)
        Dim sheet As Worksheet = Nothing
        Dim row As Integer = 0

        For Each line As String In File.ReadAllLines(fileName)
            If IsSheetLine(line) Then
                sheet = New Worksheet(line.Substring(1, line.Length - 2))
                mSheets.Add(sheet)
                row = 0
            Else
                If sheet Is Nothing Then
                    sheet = New Worksheet("Sheet1")
                    mSheets.Add(sheet)
                End If
                row += 1
                Dim fields() As String = line.Split(ControlChars.Tab)
                For column As Integer = 1 To fields.Length
                    sheet.SetValue(row, column, CellText.FromFileText(fields(column - 1)))
                Next
            End If
        Next

        If sheet Is Nothing Then
            mSheets.Add(New Worksheet("Sheet1"))
        End If
    End Sub

    Private Shared Function IsSheetLine(ByVal line As String) As Boolean
        Return line.Length >= 2 AndAlso line.StartsWith("[") AndAlso line.EndsWith("]") AndAlso Not line.Contains(ControlChars.Tab)
    End Function

End Class
