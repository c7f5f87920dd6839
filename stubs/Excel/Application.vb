' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.Runtime.InteropServices

''' <summary>
''' The Excel application. The ProgId lets CreateObject("Excel.Application") find this class.
''' </summary>
<ProgId("Excel.Application")>
Public Class Application

    Private ReadOnly mWorkbooks As New Workbooks()
    Private mVisible As Boolean

    Public Sub New()
    End Sub

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return mWorkbooks
        End Get
    End Property

    ''' <summary>
    ''' All cells of the active sheet.
    ''' </summary>
    Public ReadOnly Property Cells As Range
        Get
            Return ActiveSheet.Cells
        End Get
    End Property

    ''' <summary>
    ''' The block of the active sheet from cell1 to cell2, both given as "A1" style addresses.
    ''' </summary>
    Public ReadOnly Property Range(ByVal cell1 As String, ByVal cell2 As String) As Range
        Get
            Return ActiveSheet.Range(cell1, cell2)
        End Get
    End Property

    ''' <summary>
    ''' Setting this to True shows the active sheet: its used rows go to standard output, one line
    ''' a row, the cells separated by tabs.
    ''' </summary>
    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            If value AndAlso mWorkbooks.Active IsNot Nothing Then
                For Each line As String In mWorkbooks.Active.ActiveSheet.RowLines(AddressOf CellText.DisplayText)
                    Console.WriteLine(line)
                Next
                Console.Out.Flush()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whether Excel would ask before it closes a changed workbook; Quit never asks here.
    ''' </summary>
    Public Property DisplayAlerts As Boolean = True

    ''' <summary>
    ''' Closes every workbook without saving it.
    ''' </summary>
    Public Sub Quit()
        mWorkbooks.CloseAll()
    End Sub

    Friend ReadOnly Property ActiveSheet As Worksheet
        Get
            If mWorkbooks.Active Is Nothing Then
                Throw New InvalidOperationException("No workbook is open.")
            End If
            Return mWorkbooks.Active.ActiveSheet
        End Get
    End Property

End Class

''' <summary>
''' The creatable class of the application, as the program names it with New.
''' </summary>
Public Class ApplicationClass
    Inherits Application

    Public Sub New()
        MyBase.New()
    End Sub

End Class
