Imports System.Globalization
Imports System.IO

''' <summary>
''' The measurement forms on the test instrument, run as a Q5000+ (dark counts subtracted) so that
''' values come out as the drop gives them, times the CCE of the path they were read on: 1.025 on
''' 1.0 mm and 0.980 on 0.2 mm. Each test opens its form from the main menu.
''' </summary>
Public MustInherit Class MeasurementTests
    Implements IDisposable

    Protected ReadOnly Menu As formMainMenu = Instrument.Start()

    Public Sub New()
        Menu.Show()
        Menu.TabControl1.SelectedIndex = 0
        gbln_noExcel = False
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each openForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If openForm IsNot Menu Then openForm.Dispose()
        Next
        gbln_isAutoDetectMode = False
    End Sub

    ''' <summary>
    ''' A drop given at 10 mm: 0.6 at 230 nm, 0.8 at 260, 0.4 at 280, 0.2 at 340, 0.8 at 550, 2.0
    ''' at 600 and 0.4 at 650 nm, flat around each, times the factor.
    ''' </summary>
    Protected Shared Function Drop(Optional ByVal factor As Double = 1) As String
        Dim points(,) As Double = {{220, 0.6}, {235, 0.6}, {255, 0.8}, {265, 0.8}, {275, 0.4}, {285, 0.4}, {330, 0.2}, {350, 0.2}, _
                                   {400, 0}, {540, 0.8}, {560, 0.8}, {590, 2}, {610, 2}, {640, 0.4}, {660, 0.4}, {700, 0}}
        Dim lines As New List(Of String)
        For i As Integer = 0 To points.GetUpperBound(0)
            lines.Add(String.Format(CultureInfo.InvariantCulture, "{0} {1}", points(i, 0), points(i, 1) * factor))
        Next
        Return String.Join(vbLf, lines)
    End Function

    Private BlankButton, MeasureButton, ReportButton, SaveGraphButton As Button
    Private MoveBack As ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Each test class names its form's buttons and holder worker once the form is open.
    ''' </summary>
    Protected Sub Uses(ByVal blank As Button, ByVal measure As Button, ByVal report As Button, ByVal saveGraph As Button, ByVal worker As ComponentModel.BackgroundWorker)
        gbln_isAutoDetectMode = True
        BlankButton = blank
        MeasureButton = measure
        ReportButton = report
        SaveGraphButton = saveGraph
        MoveBack = worker
    End Sub

    Protected Sub Blank()
        Scan(BlankButton, "")
    End Sub

    Protected Sub Measure(Optional ByVal factor As Double = 1)
        Scan(MeasureButton, Drop(factor))
    End Sub

    ''' <summary>
    ''' Puts the drop on the pedestal ("" for a blank), clicks the button and waits until the
    ''' holder is back at 0.2 mm.
    ''' </summary>
    Private Sub Scan(ByVal button As Button, ByVal sample As String)
        Instrument.PutSample(sample)
        button.PerformClick()
        Instrument.WaitFor(Function() Not MoveBack.IsBusy)
    End Sub

    ''' <summary>
    ''' Runs the action, answering each message box it shows; returns their captions.
    ''' </summary>
    Protected Shared Function Boxes(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If box.GetType().Name = "MessageBoxForm" AndAlso box.DialogResult = DialogResult.None Then
                                           captions.Add(box.Text)
                                           box.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>
    ''' What the action prints, as the Excel stand-in shows a sheet on standard output.
    ''' </summary>
    Protected Shared Function Printed(ByVal action As Action) As String
        Dim console As TextWriter = System.Console.Out
        Dim writer As New StringWriter
        System.Console.SetOut(writer)
        Try
            action()
        Finally
            System.Console.SetOut(console)
        End Try
        Return writer.ToString()
    End Function

    ''' <summary>
    ''' Measures the drop after a blank, then clicks Export to Excel, again without Excel, and Save
    ''' Graph; returns what Excel showed, the text report and the picture's file. The text report
    ''' lands in the current folder.
    ''' </summary>
    Protected Function MeasureAndExport() As String()
        Blank()
        Measure()
        Dim current As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Instrument.Root
        Try
            Dim sheet As String = Printed(AddressOf ReportButton.PerformClick)
            Dim before As String() = Directory.GetFiles(Instrument.Root, "report_*.txt")
            gbln_noExcel = True
            ReportButton.PerformClick()
            Dim text As String = File.ReadAllText(Directory.GetFiles(Instrument.Root, "report_*.txt").Except(before).Single())
            For Each picture As String In Directory.GetFiles(gstr_archiveFolder_Data, "img*.png")
                File.Delete(picture)
            Next
            SaveGraphButton.PerformClick()
            Dim graph As String = Directory.GetFiles(gstr_archiveFolder_Data, "img*.png").Single()
            Return New String() {sheet, text, Path.GetFileName(graph)}
        Finally
            gbln_noExcel = False
            Environment.CurrentDirectory = current
        End Try
    End Function

    ''' <summary>
    ''' The row's cells but the time, joined by "|". Ratios and dye concentrations, which carry the
    ''' counts' last digit further, are given to two decimals: the columns named in twoDecimals.
    ''' </summary>
    ''' <summary>
    ''' The sheet's row of record 1 as the text report writes it: every column, each followed by a comma.
    ''' </summary>
    Protected Shared Function TextOfFirstRecord(ByVal sheet As String) As String
        Dim line As String = sheet.Replace(vbCr, "").Split(CChar(vbLf)).First(Function(l) l.StartsWith("1" & vbTab & "My Sample"))
        Return vbLf & line.Replace(vbTab, ",") & ","
    End Function

    Protected Shared Function Row(ByVal grid As DataGridView, ByVal index As Integer, ByVal ParamArray twoDecimals() As Integer) As String
        Dim cells As New List(Of String)
        For column As Integer = 0 To grid.Columns.Count - 2
            Dim value As Object = grid.Rows(index).Cells(column).Value
            cells.Add(If(twoDecimals.Contains(column), CDbl(value).ToString("0.00"), CStr(value)))
        Next
        Return String.Join("|", cells)
    End Function
End Class
