' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

''' <summary>
''' The font of a range.
''' </summary>
Public Class Font

    Private ReadOnly mRange As Range

    Friend Sub New(ByVal range As Range)
        mRange = range
    End Sub

    ''' <summary>
    ''' Reading gives True when every cell of the range is bold.
    ''' </summary>
    Public Property Bold As Boolean
        Get
            Return mRange.IsBold()
        End Get
        Set(ByVal value As Boolean)
            mRange.SetBold(value)
        End Set
    End Property

End Class
