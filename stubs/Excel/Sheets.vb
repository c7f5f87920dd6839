' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.Collections.Generic

''' <summary>
''' The sheets of a workbook, found by name or by position.
''' </summary>
Public Class Sheets

    Private ReadOnly mList As New List(Of Worksheet)

    Friend Sub New()
    End Sub

    ''' <summary>
    ''' The sheet with this name, ignoring case, or at this position, counting from 1.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Object) As Worksheet
        Get
            If TypeOf index Is String Then
                Dim sheetName As String = CStr(index)
                For Each sheet As Worksheet In mList
                    If String.Equals(sheet.Name, sheetName, StringComparison.OrdinalIgnoreCase) Then
                        Return sheet
                    End If
                Next
                Throw New ArgumentException("There is no sheet named """ & sheetName & """.", "index")
            End If

            Dim position As Integer = Convert.ToInt32(index)
            If position < 1 OrElse position > mList.Count Then
                Throw New ArgumentOutOfRangeException("index", "There is no sheet " & position.ToString() & ".")
            End If
            Return mList(position - 1)
        End Get
    End Property

    Friend ReadOnly Property List As IList(Of Worksheet)
        Get
            Return mList
        End Get
    End Property

    Friend Sub Add(ByVal sheet As Worksheet)
        mList.Add(sheet)
    End Sub

End Class
