' Stand-in for Excel's interop library (Microsoft.Office.Interop.Excel), written for this
' project because Excel can't be had on this machine. Only the members the program calls are
' here.

Imports System.Globalization

''' <summary>
''' Turns cell values into text for the saved file and for the screen, and file text back into
''' values.
''' </summary>
Friend Module CellText

    Private ReadOnly DateFormats() As String = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}

    ''' <summary>
    ''' The text saved for a value: numbers and dates in a form that reads back the same on any
    ''' machine.
    ''' </summary>
    Friend Function FileText(ByVal value As Object) As String
        Dim text As String
        If value Is Nothing Then
            text = ""
        ElseIf TypeOf value Is Boolean Then
            text = If(CBool(value), "TRUE", "FALSE")
        ElseIf TypeOf value Is Date Then
            Dim moment As Date = CDate(value)
            Dim format As String = If(moment.TimeOfDay = TimeSpan.Zero, DateFormats(0), DateFormats(1))
            text = moment.ToString(format, CultureInfo.InvariantCulture)
        ElseIf TypeOf value Is Double OrElse TypeOf value Is Single Then
            text = CType(value, IFormattable).ToString("R", CultureInfo.InvariantCulture)
        Else
            text = Convert.ToString(value, CultureInfo.InvariantCulture)
        End If
        Return OneLine(text)
    End Function

    ''' <summary>
    ''' The text shown for a value, in the machine's culture as Excel shows it.
    ''' </summary>
    Friend Function DisplayText(ByVal value As Object) As String
        Dim text As String
        If value Is Nothing Then
            text = ""
        ElseIf TypeOf value Is Boolean Then
            text = If(CBool(value), "TRUE", "FALSE")
        ElseIf TypeOf value Is Date Then
            Dim moment As Date = CDate(value)
            text = If(moment.TimeOfDay = TimeSpan.Zero, moment.ToShortDateString(), moment.ToString("g", CultureInfo.CurrentCulture))
        Else
            text = Convert.ToString(value, CultureInfo.CurrentCulture)
        End If
        Return OneLine(text)
    End Function

    ''' <summary>
    ''' The value of saved text, as Excel would give it: Nothing for an empty cell, a Double for
    ''' a number, a Boolean for TRUE or FALSE, a Date for a date in the saved form, else the
    ''' text.
    ''' </summary>
    Friend Function FromFileText(ByVal text As String) As Object
        If text = "" Then
            Return Nothing
        End If
        If String.Equals(text, "TRUE", StringComparison.OrdinalIgnoreCase) Then
            Return True
        End If
        If String.Equals(text, "FALSE", StringComparison.OrdinalIgnoreCase) Then
            Return False
        End If

        Dim number As Double
        If Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, number) OrElse
           Double.TryParse(text, NumberStyles.Float, CultureInfo.CurrentCulture, number) Then
            Return number
        End If

        Dim moment As Date
        If Date.TryParseExact(text, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, moment) Then
            Return moment
        End If

        Return text
    End Function

    ' Tabs and line breaks inside a cell would split it in the file, so they become spaces.
    Private Function OneLine(ByVal text As String) As String
        Return text.Replace(ControlChars.Tab, " "c).Replace(ControlChars.Cr, " "c).Replace(ControlChars.Lf, " "c)
    End Function

End Module
