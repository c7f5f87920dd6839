' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.Collections.Generic

''' <summary>
''' The open workbooks of an application. The one opened or added last is the active one.
''' </summary>
Public Class Workbooks

    Private ReadOnly mBooks As New List(Of Workbook)

    Friend Sub New()
    End Sub

    ''' <summary>
    ''' Adds a new workbook with one empty sheet, "Sheet1".
    ''' </summary>
    Public Function Add() As Workbook
        Dim book As New Workbook(Me)
        book.Sheets.Add(New Worksheet("Sheet1"))
        mBooks.Add(book)
        Return book
    End Function

    ''' <summary>
    ''' Opens a file written by Workbook.SaveAs. The stand-in writes to a file only in SaveAs, so
    ''' openReadOnly changes nothing, and updateLinks has no meaning for these files.
    ''' </summary>
    Public Function Open(ByVal fileName As String, Optional ByVal updateLinks As Object = Nothing, Optional ByVal openReadOnly As Object = Nothing) As Workbook
        Dim book As New Workbook(Me)
        book.Load(fileName)
        mBooks.Add(book)
        Return book
    End Function

    Friend ReadOnly Property Active As Workbook
        Get
            If mBooks.Count = 0 Then
                Return Nothing
            End If
            Return mBooks(mBooks.Count - 1)
        End Get
    End Property

    Friend Sub Remove(ByVal book As Workbook)
        mBooks.Remove(book)
    End Sub

    Friend Sub CloseAll()
        mBooks.Clear()
    End Sub

End Class
