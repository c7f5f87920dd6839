' Runs a measurement session for two path-length channels, named 10mm and 02mm in the code. The
' session starts with a blank scan, which enables Measure, followed by up to ten sample scans.
' Each scan is baseline-corrected, scaled by a CCE factor and stored as record 1..10 in the
' per-record arrays. Slot 0 of the 350 nm arrays keeps the running total. The newest records are
' listed in gridRecord and the 350 nm statistics in gridSummary; the spectrum chart and the
' variation plots are redrawn from the same arrays. Engineer mode, toggled with Shift+E, adds a
' CCE row, the measure-type combo and calibration. Repeatable measurement instead loops scans
' through a BackgroundWorker until stopped.
Imports System.ComponentModel

Public Class formDiagnostics
#Region "Fields"
    'Common Variable.
    Private mintWave As Integer = 350
    ''' <summary>
    ''' Number of stored records, 0 to 10. It is also the 1-based row index of the newest record in
    ''' the absorbance arrays, so record n always lives at index n.
    ''' </summary>
    Private mint_Records As Integer
    ''' <summary>
    ''' Upper limit of the chart's absorbance axis. Prepare_Spectrum_Curve sets it from the shown
    ''' record and never lets it fall below 1.0.
    ''' </summary>
    Private maxAbsorbanceValue As Double = 1.0
    ''' <summary>
    ''' Chart bitmaps. After Window_Layout_Chart both the layout and curve fields refer to one
    ''' bitmap holding only axes and indication lines. Prepare_Spectrum_Curve then points the curve
    ''' field at a copy that also carries the spectra, so the layout field stays free of curves for
    ''' clearing the chart.
    ''' </summary>
    Private BitmapImage_Layout_Chart As Bitmap
    Private bgGraphic_Layout_Chart As Graphics
    Private BitmapImage_Curve_Chart As Bitmap
    Private bgGraphic_Curve_Chart As Graphics
    ''' <summary>
    ''' Empty variation plots drawn at load time. They are put back whenever the data are cleared or
    ''' the plots are rebuilt after a deletion.
    ''' </summary>
    Private BitmapImage_Layout_Variation10mm As Bitmap
    Private BitmapImage_Layout_Variation02mm As Bitmap
    Private bgGraphic_Layout_Variation10mm As Graphics
    Private bgGraphic_Layout_Variation02mm As Graphics


    'Summary Table Values.
    Private msng_CCE10mm As Single
    Private msng_CCE02mm As Single
    ''' <summary>
    ''' Initial targets come from the spec, but Load sets both to 0. The radio buttons later set
    ''' them to 0 or to the configured target (02mm gets one fifth), and the Options dialog sets
    ''' them from gsng_newTarget10mm/02mm.
    ''' </summary>
    Private msng_Target10mm As Single = g_MySystemInfo.SpecValue.Target10mm
    Private msng_Target02mm As Single = g_MySystemInfo.SpecValue.Target02mm
    ''' <summary>
    ''' Sum of the 350 nm values of all records. It mirrors slot 0 of the 350 nm arrays and is
    ''' divided by mint_Records to get the average.
    ''' </summary>
    Private msng_Total10mm As Single
    Private msng_Total02mm As Single
    Private msng_Maximum10mm As Single
    Private msng_Minimum10mm As Single
    Private msng_Maximum02mm As Single
    Private msng_Minimum02mm As Single
    ''' <summary>
    ''' Signed deviation from target with the largest magnitude among the records, kept with its
    ''' sign so the summary shows whether the worst value was above or below target.
    ''' </summary>
    Private msng_Error10mm As Single
    Private msng_Error02mm As Single
    Private msng_standardDeviation10mm As Single
    Private msng_standardDeviation02mm As Single
    ''' <summary>
    ''' A record passes when the absolute difference between its 350 nm value and the target is no
    ''' more than this limit. Example: target 0.5 and a 10mm value of 0.515 gives 0.015, which
    ''' passes; 0.525 gives 0.025, which fails.
    ''' </summary>
    Private msng_VariationLimit10mm As Single = 0.02
    Private msng_VariationLimit02mm As Single = 0.01

    ''' <summary>
    ''' Eleven elements each. Index 0 holds the running total of the 350 nm values and indexes 1..10
    ''' hold each record's 350 nm absorbance.
    ''' </summary>
    Private mdbl_350absorbance10mm(10) As Double
    Private mdbl_350absorbance02mm(10) As Double

    'Variation Values.
    Private mdbl_Absorbance10mm(10, 3648) As Double
    Private mdbl_Absorbance02mm(10, 3648) As Double

    ''' <summary>
    ''' SelectedIndex of cboMeasureType last accepted, used to put the combo back when the user
    ''' refuses a type change or types into it.
    ''' </summary>
    Private mint_index As Integer = 0
    ''' <summary>
    ''' True means the next SelectedIndexChanged comes from the form restoring the combo and must be
    ''' ignored. It starts True, so the first change event after load is swallowed as well.
    ''' </summary>
    Private mbln_restore As Boolean = True

    'Repeatable Measurements.
    Private mdbl_BaseLine As Double = 0
    ''' <summary>
    ''' Handshake flags for the repeat loop: ProgressChanged sets mbln_isUpdated, btnPause toggles
    ''' mbln_isPaused and btnStop sets mbln_isStoped. Repeatable_Measurement polls all three with
    ''' DoEvents.
    ''' </summary>
    Private mbln_isUpdated As Boolean = False
    Private mbln_isPaused As Boolean = False
    Private mbln_isStoped As Boolean = False

#End Region

#Region "System Control"

    ''' <summary>
    ''' On disposal the records, grids and arrays are reset, then the main menu is brought back to
    ''' the front.
    ''' </summary>
    Private Sub formDiagnostics_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Call formInitialization()

        'Switch to Menu Page.
        formMainMenu.Show()
        formMainMenu.BringToFront()

    End Sub

    ''' <summary>
    ''' Asks for confirmation on every close path, whether buttonExit, the Exit menu or the window
    ''' box. Only a Yes clears the arrays with gf_Array_Clean(1) and lets the close go on.
    ''' </summary>
    Private Sub formDiagnostics_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If MessageBox.Show("Are you sure to exit " + Me.Text + " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            gf_Array_Clean(1)

            e.Cancel = False

        Else

            e.Cancel = True

        End If

    End Sub

    Private Sub formDiagnostics_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Write Down the log information.
        LOG(Now(), System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Turning on progress reporting is needed because bgwRepeatScan_DoWork calls
        ' ReportProgress to hand each scan to the UI thread.
        lblClock.Text = Now
        bgwRepeatScan.WorkerReportsProgress = True

        'Initialize the chart.
        g_MyWindow.Width = pictureChart.Width
        g_MyWindow.Height = pictureChart.Height
        g_MyWindow.MinWave = 200
        g_MyWindow.MaxWave = 800

        'Initialize the Control.
        buttonMeasure.Enabled = False
        ' CheckState converts to Boolean here: Unchecked (0) hides the repeat controls and Checked
        ' shows them.
        btnPause.Visible = chkRepeatableMeasurement.CheckState
        btnStop.Visible = chkRepeatableMeasurement.CheckState
        cboWaitingTime.Visible = chkRepeatableMeasurement.CheckState
        lblWaitingTime.Visible = chkRepeatableMeasurement.CheckState
        pnlRepeatingMeasure.Visible = chkRepeatableMeasurement.CheckState

        ' Setting Checked in code does not raise the Click handler that sets targets, so the Blank
        ' Cycle targets of 0 are set directly on the next lines.
        optBlankCycle.Checked = True

        msng_Target02mm = 0
        msng_Target10mm = 0

        'initialize gridRecord table.
        With gridRecord
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The thirteen column indexes are fixed: Update_Displaying, ProgressChanged, the
            ' report export and Report_Archiving all address cells by these numbers, for example 3
            ' for the 10mm and 9 for the 02mm value at 350 nm.
            .Columns.Add("abc0", "No.")
            .Columns.Add("abc1", "1 mm")
            .Columns.Add("abc2", "Error 350")
            .Columns.Add("abc3", "Abs 350")
            .Columns.Add("abc4", "Abs 260")
            .Columns.Add("abc5", "Abs 280")
            .Columns.Add("abc6", "260/280")
            .Columns.Add("abc7", "0.2 mm")
            .Columns.Add("abc8", "Error 350")
            .Columns.Add("abc9", "Abs350")
            .Columns.Add("abc10", "Abs260")
            .Columns.Add("abc11", "Abs280")
            .Columns.Add("abc12", "260/280")

            .Columns.Item(0).Width = 33
            .Columns.Item(1).Width = 42
            .Columns.Item(2).Width = 80
            .Columns.Item(3).Width = 80
            .Columns.Item(4).Width = 80
            .Columns.Item(5).Width = 80
            .Columns.Item(6).Width = 80
            .Columns.Item(7).Width = 50
            .Columns.Item(8).Width = 80
            .Columns.Item(9).Width = 80
            .Columns.Item(10).Width = 80
            .Columns.Item(11).Width = 80
            .Columns.Item(12).Width = 80

            'Disable the all columns in grid.
            For intCounter As Integer = 0 To 12
                .Columns.Item(intCounter).SortMode = DataGridViewColumnSortMode.NotSortable
            Next intCounter

            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        'Initialize gridSummary table.
        With gridSummary
            .EditMode = DataGridViewEditMode.EditProgrammatically

            ' Column 0 holds the row labels, and columns 1 and 2 hold the 10mm and 02mm values
            ' written by row index elsewhere.
            .Columns.Add("sum0", "")
            .Columns.Add("sum1", "1 mm ( + )")
            .Columns.Add("sum2", "0.2 mm ( x )")

            .Columns.Item(0).Width = 100
            .Columns.Item(1).Width = 85
            .Columns.Item(2).Width = 85

            'Disable the all columns in grid.
            For intCounter As Integer = 0 To 2
                .Columns.Item(intCounter).SortMode = DataGridViewColumnSortMode.NotSortable
            Next intCounter

            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False

        End With

        ' The chart layout reads g_MyWindow, so the size and wavelength range set above must come
        ' first.
        Call Window_Layout_Chart()
        Call Window_Layout_Variation()

        ' formInitialization clears rows but keeps the columns created above, and leaves
        ' gridRecord empty for the four rows added below.
        Call formInitialization()

        ' CCE factors start at 1 so that Diagnostic applies no correction until a calibration or a
        ' typed value changes them.
        gsng_calculatedCCE_10mm = 1
        gsng_calculatedCCE_02mm = 1

        gstr_diagnosticType = "Diagnostic"
        gsng_newTarget10mm = g_MySystemInfo.SpecValue.Target10mm
        gsng_newTarget02mm = g_MySystemInfo.SpecValue.Target02mm

        'Initialization the GridRecord.
        With gridRecord
            ' Four empty placeholder rows make the record table look filled. Update_Displaying
            ' inserts records above them and trims the blank rows below.
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            ' Clears the highlight the grid puts on its first row, so no record appears selected
            ' before any measurement.
            .CurrentRow.Selected = False

        End With

        ' SummaryTable_Initialize must run before Engineer_FunctionStatus, which writes into row 0
        ' and reads row 1 of gridSummary.
        Call SummaryTable_Initialize()
        Call Engineer_FunctionStatus()

        buttonExit.Select()

    End Sub

    ''' <summary>
    ''' Layout the window. (The initial baseline.)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Window_Layout_Chart()

        Dim myPen As New Pen(Brushes.YellowGreen)
        myPen.Width = 1
        myPen.LineJoin = Drawing2D.LineJoin.Round

        ' The old bitmaps are kept until the picture box shows the new one, then disposed, so the
        ' control never paints a disposed image.
        Dim oldLayout As Bitmap = BitmapImage_Layout_Chart
        Dim oldCurve As Bitmap = BitmapImage_Curve_Chart
        If bgGraphic_Layout_Chart IsNot Nothing Then bgGraphic_Layout_Chart.Dispose()
        If bgGraphic_Curve_Chart IsNot Nothing Then bgGraphic_Curve_Chart.Dispose()

        BitmapImage_Layout_Chart = New Bitmap(pictureChart.Width, pictureChart.Height)
        bgGraphic_Layout_Chart = Graphics.FromImage(BitmapImage_Layout_Chart)

        g_MyWindow.Width = pictureChart.Width
        g_MyWindow.Height = pictureChart.Height

        ' Axes and grid are drawn into the layout bitmap for the current absorbance scale. The
        ' copy below then gets the indication lines.
        Call xgf_BGW_Absorbance(bgGraphic_Layout_Chart, Me.maxAbsorbanceValue, False)

        'Drawing the chart
        BitmapImage_Curve_Chart = New Bitmap(BitmapImage_Layout_Chart)
        bgGraphic_Curve_Chart = Graphics.FromImage(BitmapImage_Curve_Chart)

        bgGraphic_Curve_Chart.ResetTransform()
        ' Drawing coordinates are scaled to thousandths, so a pen width of 1000 comes out as a 1
        ' pixel line. The dash pattern is measured in pen widths and is therefore unaffected.
        bgGraphic_Curve_Chart.ScaleTransform(0.001, 0.001)

        'Obtain 10.000 mm path length data
        myPen.Color = Color.Red
        myPen.Width = 1000
        myPen.DashCap = Drawing2D.DashCap.Round
        myPen.DashPattern = New Single() {15, 10, 15, 10}
        ' The same pen is reused for each indication, and only the colour and dash pattern change
        ' between the calls.
        Call gf_drawIndication(bgGraphic_Curve_Chart, 257, myPen, -0.03)

        'Obtain 2.000 mm path length data
        myPen.Color = Color.Green
        myPen.DashPattern = New Single() {15, 10, 5, 10}
        Call gf_drawIndication(bgGraphic_Curve_Chart, 313, myPen, -0.03)

        'Obtain target path length data.
        If gbln_isEngineerMode = False Then
            myPen.Color = Color.Black
            ' A solid DashStyle overrides the dash pattern set above, so the third line is drawn
            ' continuous.
            myPen.DashStyle = Drawing2D.DashStyle.Solid
            Call gf_drawIndication(bgGraphic_Curve_Chart, 350, myPen, -0.03)
        End If

        pictureChart.Image = BitmapImage_Curve_Chart
        ' The check avoids disposing one bitmap twice, because the old curve and old layout fields
        ' may refer to the same object after the assignment at the end of this method.
        If oldCurve IsNot Nothing AndAlso oldCurve IsNot oldLayout Then oldCurve.Dispose()
        If oldLayout IsNot Nothing Then oldLayout.Dispose()
        myPen.Dispose()

        ' Both fields now refer to one bitmap, so showing "layout" displays the indication lines
        ' without spectra.
        BitmapImage_Layout_Chart = BitmapImage_Curve_Chart

    End Sub

    ''' <summary>
    ''' Layout the Variation window(The initial table).
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Window_Layout_Variation()
        ' With On Error Resume Next, any failure in a step is skipped silently, for example a
        ' zero-sized picture box, and the remaining steps still run.
        On Error Resume Next

        'Setting 10mm
        BitmapImage_Layout_Variation10mm = New Bitmap(pictureVariation10mm.Width, pictureVariation10mm.Height)
        bgGraphic_Layout_Variation10mm = Graphics.FromImage(BitmapImage_Layout_Variation10mm)
        ' Uses the same 0.04 range that every gf_showVariation call in this form passes, so later
        ' points line up with this grid.
        Call gf_BGW_Variation(bgGraphic_Layout_Variation10mm, 0.04)
        pictureVariation10mm.Image = BitmapImage_Layout_Variation10mm

        'Setting 02mm
        BitmapImage_Layout_Variation02mm = New Bitmap(pictureVariation02mm.Width, pictureVariation02mm.Height)
        bgGraphic_Layout_Variation02mm = Graphics.FromImage(BitmapImage_Layout_Variation02mm)
        Call gf_BGW_Variation(bgGraphic_Layout_Variation02mm, 0.04)
        pictureVariation02mm.Image = BitmapImage_Layout_Variation02mm

    End Sub

#End Region

#Region "Control Button"

    ''' <summary>
    ''' Measure The Blank Cycle
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonBlank_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles buttonBlank.Click

        ' Pause and Stop are enabled here, and Measure stays disabled until this blank scan
        ' succeeds.
        lblMessage_Stop.Visible = False
        btnPause.Enabled = True
        btnStop.Enabled = True
        buttonMeasure.Enabled = False

        'Show Message Box.
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"
        dlgMessageBoard.lblMessage.Text = "Blank Scan ..."
        ' The board is shown modeless and DoEvents lets it paint, because the scan below blocks
        ' the UI thread.
        dlgMessageBoard.Show()
        Application.DoEvents()

        'Array Array
        Call gf_Array_Clean(1)
        ' The chart is put back to the empty layout so no earlier spectrum stays on screen during
        ' the blank.
        pictureChart.Image = BitmapImage_Layout_Chart
        Me.Refresh()

        'Measure Blank Cycle
        Dim intStatus As Integer = 1

        ' Status 1 requests the blank scan, while single measurements pass 2. Measure is enabled
        ' only when gf_dataScan reports success; a failed blank leaves it disabled.
        If gf_dataScan(intStatus, g_detectorConnected.lightIntegrationTime850, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure) Then
            buttonMeasure.Enabled = True
        End If

        Me.Refresh()
        dlgMessageBoard.Close()

    End Sub

    ''' <summary>
    ''' Clear Gird Table Contents And Summary Table.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonClearData_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles buttonClearData.Click

        ' With no records there is nothing to clear or archive, so no prompt is shown.
        If mint_Records = 0 Then
            Exit Sub
        End If

        Dim blnClearConfirmed As Boolean = False
        Dim sg_MessageBoxTitle, sg_MessageBoxMessage As String
        Dim sg_Answer As String

        'Message post by application.
        sg_MessageBoxTitle = "Are you sure you want to clear the list?"
        sg_MessageBoxMessage = "Measured data have not been archived."
        sg_MessageBoxMessage = sg_MessageBoxMessage + vbCr + "Do you want to archive the data before clear them?"
        sg_MessageBoxMessage = sg_MessageBoxMessage + vbCr

        ' When the data were already exported but no graphic was saved, a plain Yes/No is enough.
        ' Otherwise Yes/No/Cancel offers to export first: Yes runs the report and then clears, No
        ' clears, and Cancel keeps the data.
        If gbln_measuredDataArchived = True AndAlso gbln_graphicArchived = False Then
            If MessageBox.Show(sg_MessageBoxTitle, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                blnClearConfirmed = True
            End If
        Else
            sg_Answer = MessageBox.Show(sg_MessageBoxMessage, gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            ' The DialogResult is held in a String and compared with vbYes, vbNo and vbCancel,
            ' which share the DialogResult numeric values, so the comparison picks the matching
            ' case.
            Select Case sg_Answer

                Case vbYes
                    buttonReport_Click(sender, e)
                    blnClearConfirmed = True
                Case vbNo
                    blnClearConfirmed = True
                Case vbCancel
                    blnClearConfirmed = False
            End Select
        End If

        If blnClearConfirmed Then
            ' Form_Cleaning resets records, grids and plots. Measure is then enabled without a new
            ' blank scan.
            Call Form_Cleaning()

            buttonMeasure.Enabled = True
            blnClearConfirmed = False

        End If

    End Sub

    ''' <summary>
    ''' Measurement Selected Sample.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonMeasure_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles buttonMeasure.Click

        ' gbln_isScanFinished guards against re-entry, since DoEvents during a scan could let a
        ' second click or shortcut start another measurement. In the repeat branch btnStop_Click
        ' sets it back, not this method.
        If gbln_isScanFinished = False Then
            Exit Sub
        End If

        gbln_isScanFinished = False
        lblMessage_Stop.Visible = False
        btnPause.Enabled = True
        btnStop.Enabled = True

        If chkRepeatableMeasurement.Checked Then

            btnPause.Enabled = True
            btnStop.Enabled = True
            Call Repeatable_Measurement()

        Else
            'Check the CCEValue.
            If txtCCE10mm.Visible And Nothing = txtCCE10mm.Text.Trim Then
                txtCCE10mm.Select()
                txtCCE10mm.SelectAll()
                gbln_isScanFinished = True
                Exit Sub

            ElseIf txtCCE02mm.Visible And Nothing = txtCCE02mm.Text.Trim Then
                txtCCE02mm.Select()
                txtCCE02mm.SelectAll()
                gbln_isScanFinished = True
                Exit Sub

            End If

            Dim intStatus As Integer
            Dim strRecordFulledErrorMessage As String

            buttonMeasure.Enabled = False

            'Show Message Box.
            dlgMessageBoard.lblMeasureType.Text = "Type: Measure"
            dlgMessageBoard.lblMessage.Text = "Measure Scan ..."
            dlgMessageBoard.Show()
            Application.DoEvents()

            'Array Array
            strRecordFulledErrorMessage = "A group of 10 measurements are complated." + vbCrLf
            strRecordFulledErrorMessage = strRecordFulledErrorMessage + "Please do clear data first."

            ' Ten records is the capacity of the per-record arrays (indexes 1..10), so an eleventh
            ' measurement is refused until the data are cleared.
            If (mint_Records = 10) Then
                MessageBox.Show(strRecordFulledErrorMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                Call gf_Array_Clean(2)
                pictureChart.Image = BitmapImage_Layout_Chart
                mintWave = 350
                Me.Refresh()

                'Measurement 0.2mm Path Length
                intStatus = 2
                ' Status 2 fills gdbl_tempDataAbsorbance_10mm and _02mm for both channels. The
                ' record count is raised before the copy so the new record goes to index
                ' mint_Records.
                If gf_dataScan(intStatus, g_detectorConnected.lightIntegrationTime850, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure) Then
                    mint_Records = mint_Records + 1
                    Me.ReportToolStripMenuItem.Enabled = gbln_isEngineerMode

                    'Update baseline scan data before measure the result.
                    Dim intBasePixel As Integer = gf_WavelengthToPixel(CInt(nmcBaseline.Value))
                    Dim sngBaseValue_10mm As Single = gdbl_tempDataAbsorbance_10mm(intBasePixel)
                    sngBaseValue_10mm = sngBaseValue_10mm * ckBaseline.CheckState
                    Dim sngBaseValue_02mm As Single = gdbl_tempDataAbsorbance_02mm(intBasePixel)
                    sngBaseValue_02mm = sngBaseValue_02mm * ckBaseline.CheckState

                    ' Each pixel is stored as (raw - baseline) * CCE. Example: raw 0.52 at 350 nm,
                    ' baseline 0.02 and CCE 1.05 give (0.52 - 0.02) * 1.05 = 0.525.
                    For intLoop As Integer = 0 To g_numberOfPixels - 1
                        mdbl_Absorbance02mm(mint_Records, intLoop) = (gdbl_tempDataAbsorbance_02mm(intLoop) - sngBaseValue_02mm) * msng_CCE02mm
                        mdbl_Absorbance10mm(mint_Records, intLoop) = (gdbl_tempDataAbsorbance_10mm(intLoop) - sngBaseValue_10mm) * msng_CCE10mm
                    Next

                    'Update The data in the table.
                    Call Update_Displaying()

                    ' Selecting the new top row raises gridRecord_SelectionChanged, which also
                    ' draws that record. The explicit call below draws it once more.
                    gridRecord.Rows(0).Selected = True

                    Call Prepare_Spectrum_Curve(mint_Records)

                    ' Marks the new data as unexported so Clear Data offers to archive them.
                    gbln_measuredDataArchived = False

                End If

            End If

            buttonMeasure.Enabled = True
            Me.Refresh()
            dlgMessageBoard.Close()

            ' The guard is released only after the board closes, so shortcuts cannot start another
            ' scan while it is still shown.
            gbln_isScanFinished = True

        End If

    End Sub

    ''' <summary>
    ''' Create A Report.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonReport_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles buttonReport.Click

        If mint_Records = 0 Then
            Exit Sub
        End If

        'Lock Interface Button.
        Me.Enabled = False
        Application.DoEvents()

        Dim intColumns, intRecords As Integer
        Dim i, j As Integer
        Dim sg_ReportName As String

        intColumns = gridRecord.Columns.Count
        intRecords = mint_Records

        'Preparing Data.
        ReDim gstr_dataForExport(intRecords, intColumns - 1)

        For i = 0 To intColumns - 1
            gstr_dataForExport(0, i) = gridRecord.Columns(i).HeaderText
        Next i

        For i = 1 To intRecords
            For j = 0 To intColumns - 1
                gstr_dataForExport(i, j) = gridRecord.Rows(intRecords - i).Cells(j).Value()
            Next j

        Next i

        sg_ReportName = ""
        If gbln_noExcel Then

            'Generate the file name.
            sg_ReportName = gstr_fileNameReport + "_" + Now.ToString("yyyyMMddHHmmss") + (".txt")

            'Create a file by StreamWriter.
            Dim sw As New System.IO.StreamWriter(sg_ReportName)

            ' Each line is the row's cells joined with commas, and every line, the header
            ' included, ends with a trailing comma.
            For i = 0 To intRecords
                Dim strData As String = ""
                For j = 0 To intColumns - 1
                    strData = strData + Convert.ToString(gstr_dataForExport(i, j)) + ","
                Next j
                sw.WriteLine(strData)
            Next i

            'Close File.
            sw.Close()
            Process.Start("notepad.exe", sg_ReportName)
            sw.Dispose()
            sw = Nothing

        Else
            Dim obj_Report As Microsoft.Office.Interop.Excel.Application = Nothing
            Try

                sg_ReportName = gstr_fileNameReport + "_" + Me.Text

                'Export Data to Excel Sheet.
                obj_Report = New Microsoft.Office.Interop.Excel.Application

                obj_Report.Workbooks.Add()

                Dim i0, i1 As Integer
                ' Excel cells are 1-based, so each export index is shifted by one. Export row 0,
                ' the headers, lands in sheet row 1.
                For i0 = 0 To intRecords
                    For i1 = 0 To intColumns - 1
                        obj_Report.Cells(i0 + 1, i1 + 1) = gstr_dataForExport(i0, i1)
                    Next i1
                Next i0

                obj_Report.Visible = True
                ' The workbook is left open and visible for the user; only this form's reference
                ' to Excel is released.
                obj_Report = Nothing

            Catch ex As Exception
                ' After a failure, the Excel instance is passed to gf_Quit_Excel and a message is
                ' shown.
                gf_Quit_Excel(obj_Report)

                Dim sg_ErrorInfo As String

                sg_ErrorInfo = "Error was occured when export data to Excel." + vbCr
                sg_ErrorInfo = sg_ErrorInfo + "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " + vbCr
                sg_ErrorInfo = sg_ErrorInfo + vbCrLf
                sg_ErrorInfo = sg_ErrorInfo + "Click on 'OK' to save your data in txt file."

                MessageBox.Show(sg_ErrorInfo, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try

        End If

        ' The archived flag is set whichever export path ran, so Clear Data afterwards asks only
        ' the plain Yes/No question.
        gbln_measuredDataArchived = True

        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Save Current Screen to A Graph.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles buttonSaveGraphic.Click

        ' CopyFromScreen copies whatever is on screen inside the form's bounds, including any
        ' window lying over it at that moment.
        Dim objBitmap As Bitmap = New Bitmap(Me.Bounds.Width, Me.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim objGraphic As Graphics = Graphics.FromImage(objBitmap)

        objGraphic.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        Dim strScreenFileName As String = Me.Text
        ' Splitting on spaces and joining with nothing removes the spaces from the form title
        ' before it becomes part of the file name.
        strScreenFileName = Join(Split(strScreenFileName, " "), "")
        strScreenFileName = gstr_fileNameScreenCapture + strScreenFileName + "_" + Now.ToString("yyyyMMddHHmmss") + ".png"
        ' The image is also put on the clipboard, and the True argument keeps it there after the
        ' application exits.
        Clipboard.SetDataObject(objBitmap, True)
        strScreenFileName = IO.Path.Combine(gstr_archiveFolder_Data, strScreenFileName)

        ' The PNG goes to the archive data folder with a timestamp, then opens in Paint.
        objBitmap.Save(strScreenFileName, System.Drawing.Imaging.ImageFormat.Png)

        Process.Start("mspaint.exe", strScreenFileName)

        objBitmap.Dispose()
        objGraphic.Dispose()

        objBitmap = Nothing
        objGraphic = Nothing

    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        ' Me.Close raises FormClosing, so the exit confirmation applies here as well.
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Resets records, statistics, grid rows and the per-record arrays, leaving the grid columns in
    ''' place. Callers must add the four placeholder rows and rebuild gridSummary afterwards, since
    ''' Update_Displaying writes summary rows by index. Form_Cleaning and Load both do this.
    ''' </summary>
    Private Sub formInitialization()
        mint_Records = 0

        msng_Total10mm = 0
        msng_Total02mm = 0
        msng_Maximum10mm = 0
        msng_Maximum02mm = 0
        msng_Minimum10mm = 0
        msng_Minimum02mm = 0
        msng_Error10mm = 0
        msng_Error02mm = 0

        gridRecord.Rows.Clear()
        gridSummary.Rows.Clear()

        ' gf_Array_Clean(2) is the same call made before every single measurement.
        Call gf_Array_Clean(2)

        gstr_dataForExport = Nothing

        ' Array.Clear with the full Length zeroes both dimensions of the 2-D arrays as well,
        ' including slot 0 holding the running totals.
        Array.Clear(mdbl_350absorbance02mm, 0, mdbl_350absorbance02mm.Length)
        Array.Clear(mdbl_350absorbance10mm, 0, mdbl_350absorbance10mm.Length)
        Array.Clear(mdbl_Absorbance02mm, 0, mdbl_Absorbance02mm.Length)
        Array.Clear(mdbl_Absorbance10mm, 0, mdbl_Absorbance10mm.Length)

        buttonMeasure.Enabled = False
        ReportToolStripMenuItem.Enabled = False

        ' An empty session counts as archived so Clear Data does not prompt about it.
        gbln_measuredDataArchived = True

        ' The repeat option is shown only in engineer mode, so customer users only get single
        ' measurements.
        chkRepeatableMeasurement.Visible = gbln_isEngineerMode

    End Sub

    ''' <summary>
    ''' Display Spectrum Curve.
    ''' </summary>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Private Sub Prepare_Spectrum_Curve(ByVal index As Integer)
        ' With On Error Resume Next, a failing draw step is skipped, and the chart may keep the
        ' fresh background without some curves.
        On Error Resume Next

        If mint_Records = 0 Then
            Exit Sub
        End If

        Dim bmpCurve As Bitmap
        Dim grpCurve As Graphics
        Dim myPen As Pen

        'Get the Max absorbance Value.
        Dim dblValue As Double = mdbl_Absorbance02mm(index, gf_WavelengthToPixel(350))
        Dim dblValue10 As Double = mdbl_Absorbance10mm(index, gf_WavelengthToPixel(350))
        If dblValue10 > dblValue Then
            maxAbsorbanceValue = dblValue10
        Else
            maxAbsorbanceValue = dblValue
        End If

        If maxAbsorbanceValue <= 1.0 Then
            maxAbsorbanceValue = 1.0
        End If

        'Layout the window.
        Call Window_Layout_Chart()

        'Drawing the chart
        bmpCurve = New Bitmap(BitmapImage_Curve_Chart)
        grpCurve = Graphics.FromImage(bmpCurve)

        grpCurve.ResetTransform()
        grpCurve.ScaleTransform(0.001, 0.001)

        ' gdbl_myCurveArray is the shared buffer that gf_drawCurve_Absorbance reads. It is
        ' refilled with one channel before each draw call.
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)

        myPen = New Pen(Brushes.Black)
        myPen.Width = 1
        myPen.LineJoin = Drawing2D.LineJoin.Round

        ' The 10mm spectrum is drawn in black first, then the buffer is refilled with the 02mm
        ' spectrum drawn in red.
        For intLoop As Integer = 0 To g_numberOfPixels - 1
            gdbl_myCurveArray(intLoop) = mdbl_Absorbance10mm(index, intLoop)
        Next

        Call gf_drawCurve_Absorbance(grpCurve, maxAbsorbanceValue, myPen, 10)

        'Obtain 02 mm path length data
        myPen.Color = Color.Red

        For intLoop As Integer = 0 To g_numberOfPixels - 1
            gdbl_myCurveArray(intLoop) = mdbl_Absorbance02mm(index, intLoop)
        Next

        Call gf_drawCurve_Absorbance(grpCurve, maxAbsorbanceValue, myPen, 10)

        pictureChart.Image = bmpCurve

        'Keep the Curve Of Data Chart.
        BitmapImage_Curve_Chart = bmpCurve
        grpCurve.Dispose()
        myPen.Dispose()

    End Sub

    ''' <summary>
    ''' Display the latest measurement data.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Update_Displaying()

        If mint_Records = 0 Then
            Exit Sub
        End If

        ReportToolStripMenuItem.Enabled = True

        Dim dbl10mm275, dbl10mm350, dbl10mm260, dbl10mm280, dbl10mmRatio As Double
        Dim dbl02mm275, dbl02mm350, dbl02mm260, dbl02mm280, dbl02mmRatio As Double

        ' Each wavelength is turned into a pixel column once, and the same columns are read from
        ' both channels.
        Dim int275Pixels As Integer = gf_WavelengthToPixel(275)
        Dim int350Pixels As Integer = gf_WavelengthToPixel(350)
        Dim int260Pixels As Integer = gf_WavelengthToPixel(260)
        Dim int280Pixels As Integer = gf_WavelengthToPixel(280)

        'Prepare Data for display.
        dbl10mm275 = mdbl_Absorbance10mm(mint_Records, int275Pixels)
        dbl10mm350 = mdbl_Absorbance10mm(mint_Records, int350Pixels)
        dbl10mm260 = mdbl_Absorbance10mm(mint_Records, int260Pixels)
        dbl10mm280 = mdbl_Absorbance10mm(mint_Records, int280Pixels)
        ' The 260/280 ratio stays 0 when the 280 nm value is 0, so the division never runs with a
        ' zero denominator.
        If dbl10mm280 <> 0 Then dbl10mmRatio = dbl10mm260 / dbl10mm280

        dbl02mm275 = mdbl_Absorbance02mm(mint_Records, int275Pixels)
        dbl02mm350 = mdbl_Absorbance02mm(mint_Records, int350Pixels)
        dbl02mm260 = mdbl_Absorbance02mm(mint_Records, int260Pixels)
        dbl02mm280 = mdbl_Absorbance02mm(mint_Records, int280Pixels)
        If dbl02mm280 <> 0 Then dbl02mmRatio = dbl02mm260 / dbl02mm280

        'Record the 350nm Value.
        mdbl_350absorbance10mm(mint_Records) = dbl10mm350
        mdbl_350absorbance02mm(mint_Records) = dbl02mm350

        'Upadate measure record minimum and maximum value
        If mint_Records = 1 Then
            msng_Maximum10mm = dbl10mm350
            msng_Minimum10mm = dbl10mm350
            msng_Maximum02mm = dbl02mm350
            msng_Minimum02mm = dbl02mm350
        Else
            If msng_Maximum10mm < dbl10mm350 Then msng_Maximum10mm = dbl10mm350
            If msng_Minimum10mm > dbl10mm350 Then msng_Minimum10mm = dbl10mm350
            If msng_Maximum02mm < dbl02mm350 Then msng_Maximum02mm = dbl02mm350
            If msng_Minimum02mm > dbl02mm350 Then msng_Minimum02mm = dbl02mm350
        End If

        'Calculate the average absorbance value
        msng_Total10mm = mdbl_350absorbance10mm(0) + dbl10mm350
        msng_Total02mm = mdbl_350absorbance02mm(0) + dbl02mm350
        mdbl_350absorbance10mm(0) = msng_Total10mm
        mdbl_350absorbance02mm(0) = msng_Total02mm

        Dim sng_average10mm = msng_Total10mm / mint_Records
        Dim sng_average02mm = msng_Total02mm / mint_Records

        'Calculate CCE Values.
        If gstr_diagnosticType = "Calibration" Then

            If Not sng_average02mm = 0 And Not sng_average10mm = 0 Then

                gsng_calculatedCCE_10mm = System.Math.Abs(msng_Target10mm / sng_average10mm)
                gsng_calculatedCCE_02mm = System.Math.Abs(msng_Target02mm / sng_average02mm)

            End If

        End If

        'Calculate The Error Value.
        'Error value 消息中数值
        If (Math.Abs(msng_Error10mm) < Math.Abs(dbl10mm350 - msng_Target10mm)) Then
            msng_Error10mm = dbl10mm350 - msng_Target10mm
        End If
        If (Math.Abs(msng_Error02mm) < Math.Abs(dbl02mm350 - msng_Target02mm)) Then
            msng_Error02mm = dbl02mm350 - msng_Target02mm
        End If

        ' FIFO in recordTable.
        With gridRecord

            ' The newest record goes on top, and column 0 holds its record number. Selection and
            ' deletion use that number to find its row in the arrays.
            .Rows.Insert(0)
            .Rows(0).Cells(0).Value = mint_Records

            If msng_VariationLimit10mm >= Math.Abs(dbl10mm350 - msng_Target10mm) Then
                .Rows(0).Cells(1).Value = "Pass"
            Else
                .Rows(0).Cells(1).Value = "Fail"
            End If
            ' The error column here is the plain difference from target. The repeat mode writes a
            ' percentage into the same column.
            .Rows(0).Cells(2).Value = (dbl10mm350 - msng_Target10mm).ToString("0.0000")
            .Rows(0).Cells(3).Value = dbl10mm350.ToString("0.0000")
            .Rows(0).Cells(4).Value = dbl10mm260.ToString("0.0000")
            .Rows(0).Cells(5).Value = dbl10mm280.ToString("0.0000")
            .Rows(0).Cells(6).Value = dbl10mmRatio.ToString("0.0000")

            If msng_VariationLimit02mm >= Math.Abs(dbl02mm350 - msng_Target02mm) Then
                .Rows(0).Cells(7).Value = "Pass"
            Else
                .Rows(0).Cells(7).Value = "Fail"
            End If
            .Rows(0).Cells(8).Value = (dbl02mm350 - msng_Target02mm).ToString("0.0000")
            .Rows(0).Cells(9).Value = dbl02mm350.ToString("0.0000")
            .Rows(0).Cells(10).Value = dbl02mm260.ToString("0.0000")
            .Rows(0).Cells(11).Value = dbl02mm280.ToString("0.0000")
            .Rows(0).Cells(12).Value = dbl02mmRatio.ToString("0.0000")

        End With

        ' Trims blank placeholder rows from the bottom so the grid keeps max(4, mint_Records)
        ' rows. Example: with 2 records the insert makes 5 rows and one blank row is dropped; with
        ' 5 records the loop stops at 5.
        While gridRecord.Rows.Count <> 4

            If gridRecord.Rows.Count > mint_Records Then
                gridRecord.Rows.RemoveAt(gridRecord.Rows.Count - 1)
            Else
                Exit While
            End If

        End While

        'Calculate The Standard Deviation.
        msng_standardDeviation10mm = 0
        msng_standardDeviation02mm = 0

        For intLoop As Integer = 1 To mint_Records

            msng_standardDeviation10mm = msng_standardDeviation10mm + (CSng(mdbl_350absorbance10mm(intLoop)) - sng_average10mm) ^ 2
            msng_standardDeviation02mm = msng_standardDeviation02mm + (CSng(mdbl_350absorbance02mm(intLoop)) - sng_average02mm) ^ 2

        Next

        msng_standardDeviation10mm = Math.Sqrt(msng_standardDeviation10mm / mint_Records)
        msng_standardDeviation02mm = Math.Sqrt(msng_standardDeviation02mm / mint_Records)

        'Update Summary Table.

        With gridSummary
            ' In engineer mode gridSummary has the CCE row on top, so IntFlag moves every
            ' statistic one row down to match the layout of SummaryTable_Initialize.
            Dim IntFlag As Integer = 0

            If gbln_isEngineerMode Then

                .Rows(0).Cells(1).Value = String.Format("{0:F4}", gsng_calculatedCCE_10mm)
                .Rows(0).Cells(2).Value = String.Format("{0:F4}", gsng_calculatedCCE_02mm)
                IntFlag = 1

            Else
                IntFlag = 0
            End If

            .Rows(1 + IntFlag).Cells(1).Value = dbl10mm350.ToString("0.0000")
            .Rows(1 + IntFlag).Cells(2).Value = dbl02mm350.ToString("0.0000")

            .Rows(2 + IntFlag).Cells(1).Value = sng_average10mm.ToString("0.0000")
            .Rows(2 + IntFlag).Cells(2).Value = sng_average02mm.ToString("0.0000")

            .Rows(3 + IntFlag).Cells(1).Value = msng_Maximum10mm.ToString("0.0000")
            .Rows(3 + IntFlag).Cells(2).Value = msng_Maximum02mm.ToString("0.0000")

            .Rows(4 + IntFlag).Cells(1).Value = msng_Minimum10mm.ToString("0.0000")
            .Rows(4 + IntFlag).Cells(2).Value = msng_Minimum02mm.ToString("0.0000")

            .Rows(5 + IntFlag).Cells(1).Value = msng_Error10mm.ToString("0.0000")
            .Rows(5 + IntFlag).Cells(2).Value = msng_Error02mm.ToString("0.0000")

            .Rows(6 + IntFlag).Cells(1).Value = msng_standardDeviation10mm.ToString("0.0000")
            .Rows(6 + IntFlag).Cells(2).Value = msng_standardDeviation02mm.ToString("0.0000")


        End With

        'Display current value in target.
        pictureVariation10mm.Image = gf_showVariation(dbl10mm350, mint_Records, 1, msng_Target10mm, pictureVariation10mm.Image, 0.04)
        pictureVariation02mm.Image = gf_showVariation(dbl02mm350, mint_Records, 2, msng_Target02mm, pictureVariation02mm.Image, 0.04)

    End Sub

#Region "DataGridView Activities"

    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = Now()
    End Sub

    Private Sub gridSummary_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSummary.SelectionChanged

        ' Clearing the selection straight away means no cell in the summary table ever stays
        ' highlighted.
        If gridSummary.SelectedCells.Count > 0 Then
            gridSummary.SelectedCells(0).Selected = False
        End If

    End Sub

    'gridRecord.SelectionChanged
    Private Sub gridRecord_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged

        ' During repeat measurement the grid rows are not backed by the per-record arrays, so
        ' selecting them must not redraw the chart.
        If Me.chkRepeatableMeasurement.Checked Then
            Exit Sub
        End If

        Dim index_Record As Integer
        Dim index As Integer

        'Get The Record ID.
        index_Record = gridRecord.CurrentRow.Index
        ' A blank placeholder row has no value in column 0, and CInt of Nothing is 0, so it shows
        ' the empty chart.
        index = CInt(gridRecord.Rows(index_Record).Cells(0).Value)

        If index >= 1 Then
            Call Prepare_Spectrum_Curve(index)
        Else
            pictureChart.Image = BitmapImage_Layout_Chart
        End If


    End Sub

    ''' <summary>
    ''' 'Delete the record in table, Shift + E : Export
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub gridRecord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridRecord.KeyDown

        If Control.ModifierKeys = Keys.Shift Then

            If e.KeyCode = Keys.E Then
                If gbln_isEngineerMode Then

                    gbln_isEngineerMode = Not gbln_isEngineerMode
                    cboMeasureType.Visible = gbln_isEngineerMode

                    'Clear the Summary Table Title.
                    If gridSummary.Rows.Count > 7 Then
                        gridSummary.Rows.Remove(gridSummary.Rows(0))
                    End If
                    Engineer_FunctionStatus()

                Else

                    'Command to switch to Engineer Mode.
                    If InputBox("Please entry password.", "Admin login", "123") = "<ENGINEER_PASSWORD>" Then
                        gbln_isEngineerMode = Not gbln_isEngineerMode
                        Engineer_FunctionStatus()
                    End If

                End If

                ConfigToolStripMenuItem.Visible = gbln_isEngineerMode

            End If

        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then

            Select Case e.KeyCode

                Case Keys.B
                    Call buttonBlank_Click(sender, e)
                Case Keys.C
                    Call buttonClearData_Click(sender, e)
                Case Keys.E
                    Call buttonReport_Click(sender, e)
                Case Keys.G
                    Call buttonSaveGraphic_Click(sender, e)
                Case Keys.M
                    Call buttonMeasure_Click(sender, e)
                Case Keys.X
                    Call buttonExit_Click(sender, e)

            End Select

        ElseIf e.KeyCode = Keys.Delete AndAlso Not chkRepeatableMeasurement.Checked Then

            Dim index_Record As Integer
            Dim index As Integer

            'Get The Record ID.
            If gridRecord.SelectedRows.Count = 0 Then Exit Sub
            index_Record = gridRecord.SelectedRows(0).Index
            index = CInt(gridRecord.Rows(index_Record).Cells(0).Value)

            If index < 1 Then
                Exit Sub
            ElseIf index = 1 AndAlso mint_Records = 1 Then
                Call Form_Cleaning()
                buttonMeasure.Enabled = True
                Exit Sub
            End If

            ' When the newest record is being deleted, the chart is put back to the empty layout
            ' first.
            If index = mint_Records Then
                pictureChart.Image = BitmapImage_Layout_Chart
            End If

            'Remove the Record
            If mint_Records > 0 Then
                mint_Records = mint_Records - 1
                gridRecord.Rows.Remove(gridRecord.Rows(index_Record))


                ' After the removal, grid rows 0..mint_Records-1 hold the remaining records.
                ' Numbers above the deleted one move down by one. Example: records 1..5 with 3
                ' deleted leaves 5, 4, 2, 1, renumbered 4, 3, 2, 1.
                For i As Integer = 0 To mint_Records - 1
                    'Rearrange the character id.
                    If gridRecord.Rows(i).Cells(0).Value() > index Then
                        gridRecord.Rows(i).Cells(0).Value() -= 1
                    End If
                Next i

                ' One blank row is added back so the table keeps at least four rows.
                If gridRecord.RowCount < 4 Then
                    gridRecord.Rows.Add()
                End If

                ' The arrays are shifted the same way the grid was renumbered, so grid number n
                ' still points at array row n.
                Call update_DataArray(index)

                If mint_Records > 0 Then
                    ' The selection stays at the same grid position, or moves to the last record
                    ' row when the deleted row was past the new end.
                    If index_Record >= mint_Records Then
                        index_Record = mint_Records - 1
                    End If

                    index = CInt(gridRecord.Rows(index_Record).Cells(0).Value)
                    gridRecord.Rows(index_Record).Selected = True

                    If index >= 1 Then
                        Call Prepare_Spectrum_Curve(index)
                    Else
                        pictureChart.Image = BitmapImage_Layout_Chart
                    End If

                End If

            End If

            ' Recomputes every statistic from the arrays, because Update_Displaying only ever adds
            ' a record.
            Call update_SummaryTable()

        End If

    End Sub

#End Region

    'Common Evebt Handler.
    Private Sub mixControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridSummary.KeyDown, Me.KeyDown

        If Control.ModifierKeys = Keys.Shift Then

            If e.KeyCode = Keys.E Then

                If gbln_isEngineerMode Then

                    gbln_isEngineerMode = Not gbln_isEngineerMode
                    gint_operatingMode = CUSTOMER_MODE

                    'Clear the Summary Table Title.
                    If gridSummary.Rows.Count > 7 Then
                        gridSummary.Rows.Remove(gridSummary.Rows(0))
                    End If

                Else

                    Dim sg_password As String = ""
                    Dim myPasswordDlg As New dlgPassword
                    Dim myResult As DialogResult

                    ' A cancelled password dialog exits without any change. A wrong password
                    ' leaves the mode unchanged, but Engineer_FunctionStatus still runs below.
                    myResult = myPasswordDlg.ShowDialog()
                    If myResult = Windows.Forms.DialogResult.OK Then
                        sg_password = myPasswordDlg.txtPassword.Text
                        If sg_password = "<ENGINEER_PASSWORD>" Then
                            gbln_isEngineerMode = Not gbln_isEngineerMode
                            gint_operatingMode = ENGINEER_MODE

                            ' The row is inserted here, so Engineer_FunctionStatus finds eight
                            ' rows and only relabels it "CCE-" plus the type.
                            gridSummary.Rows.Insert(0)
                            gridSummary.Rows(0).Cells(0).Value = "CCE Value"

                        End If
                    Else
                        Exit Sub
                    End If

                End If

                Call Engineer_FunctionStatus()

                OpenToolStripMenuItem.Visible = gbln_isEngineerMode
                OpenToolStripMenuItem.Enabled = gbln_isEngineerMode

                ConfigToolStripMenuItem.Visible = gbln_isEngineerMode
                ConfigToolStripMenuItem.Enabled = gbln_isEngineerMode

                Me.Refresh()

            End If

        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then

            If e.KeyCode = Keys.B Then
                Call buttonBlank_Click(sender, e)
            ElseIf e.KeyCode = Keys.C Then
                Call buttonClearData_Click(sender, e)
            ElseIf e.KeyCode = Keys.X Then
                Call buttonExit_Click(sender, e)
            ElseIf e.KeyCode = Keys.M Then
                Call buttonMeasure_Click(sender, e)
            ElseIf e.KeyCode = Keys.E Then
                Call buttonReport_Click(sender, e)
            ElseIf e.KeyCode = Keys.G Then
                Call buttonSaveGraphic_Click(sender, e)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds gridSummary: an optional CCE row in engineer mode, then seven labelled rows
    ''' (Target, Current, Average, Maximum, Minimum, Error (max), STD DEV). Other methods use a
    ''' count of 7 or more than 7 to tell whether the CCE row is present.
    ''' </summary>
    Private Sub SummaryTable_Initialize()

        Dim istartIndex As Integer = 0

        With gridSummary

            .Rows.Clear()
            If gbln_isEngineerMode Then

                .Rows.Add()
                .Rows.Item(0).Cells(0).Value = "CCE-" + gstr_diagnosticType

                ' Calibration starts from a CCE of 1, while Diagnostic shows the calculated
                ' factors in effect.
                If gstr_diagnosticType = "Calibration" Then
                    .Rows.Item(0).Cells(1).Value = String.Format("{0:F4}", (1))
                    .Rows.Item(0).Cells(2).Value = String.Format("{0:F4}", (1))
                Else
                    .Rows.Item(0).Cells(1).Value = String.Format("{0:F4}", gsng_calculatedCCE_10mm)
                    .Rows.Item(0).Cells(2).Value = String.Format("{0:F4}", gsng_calculatedCCE_02mm)
                End If

                istartIndex = 1

            Else
                istartIndex = 0
            End If

            .Rows.Add()
            .Rows.Item(0 + istartIndex).Cells(0).Value = "Target"
            .Rows.Item(0 + istartIndex).Cells(1).Value = String.Format("{0:F4}", (msng_Target10mm))
            .Rows.Item(0 + istartIndex).Cells(2).Value = String.Format("{0:F4}", (msng_Target02mm))
            .Rows.Add()
            .Rows.Item(1 + istartIndex).Cells(0).Value = "Current"
            .Rows.Add()
            .Rows.Item(2 + istartIndex).Cells(0).Value = "Average"
            .Rows.Add()
            .Rows.Item(3 + istartIndex).Cells(0).Value = "Maximum"
            .Rows.Add()
            .Rows.Item(4 + istartIndex).Cells(0).Value = "Minimum"
            .Rows.Add()
            .Rows.Item(5 + istartIndex).Cells(0).Value = "Error (max)"
            .Rows.Add()
            .Rows.Item(6 + istartIndex).Cells(0).Value = "STD DEV"

        End With

    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, ConfigToolStripMenuItem.Click, OptionsToolStripMenuItem.Click, ExitToolStripMenuItem.Click

        ' The menu action is chosen by the item's display text, so renaming a menu item changes
        ' which case runs.
        Select Case CType(sender, ToolStripMenuItem).Text

            Case "Open"
                Dim tempString As String = "Report open failed."
                tempString = tempString + vbCr + vbCrLf
                tempString = tempString + "Please check the file and try again."

                ' The diagnostic report form is opened only when gf_Report_Loading succeeds;
                ' otherwise a warning is shown.
                If gf_Report_Loading() Then
                    formDiagnosticReport.Show()
                Else
                    MessageBox.Show(tempString, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Case "Config"
                dlgConfiguration.ShowDialog()

            Case "Options"
                ' dlgDiagnosticOption enables this form again when it closes. Its new type, CCE and
                ' targets start a new group of records, as a change of measure type does.
                Me.Enabled = False
                If dlgDiagnosticOption.ShowDialog() = DialogResult.OK Then
                    msng_Target10mm = gsng_newTarget10mm
                    msng_Target02mm = gsng_newTarget02mm
                    Call Form_Cleaning()
                    cboMeasureType.Text = gstr_diagnosticType
                    ' Form_Cleaning has just set mint_Records to 0, so the handler applies the new
                    ' type without prompting, unless mbln_restore is set, in which case it only
                    ' clears that flag.
                    Call cboMeasureType_SelectedIndexChanged(sender, e)
                End If

            Case "Exit"
                Call buttonExit_Click(sender, e)

        End Select

    End Sub

    ''' <summary>
    ''' Brings the controls and summary layout in line with gbln_isEngineerMode, and chooses the CCE
    ''' factors and diagnostic type that go with the mode.
    ''' </summary>
    Private Sub Engineer_FunctionStatus()

        Me.OpenToolStripMenuItem.Visible = gbln_isEngineerMode
        Me.OpenToolStripMenuItem.Enabled = gbln_isEngineerMode
        Me.ConfigToolStripMenuItem.Visible = gbln_isEngineerMode
        Me.ConfigToolStripMenuItem.Enabled = gbln_isEngineerMode
        Me.OptionsToolStripMenuItem.Visible = gbln_isEngineerMode
        Me.cboMeasureType.Visible = gbln_isEngineerMode
        Me.grpBoxcarWidth.Visible = gbln_isEngineerMode
        ' The numeric controls show the current global boxcar width and scan count, which
        ' btnApply_Click writes back.
        Me.nmcBoxcarWidth.Value = gint_boxcarWidth
        Me.nmcScanToAverage.Value = gint_scansToAverage_Measure

        If gbln_isEngineerMode Then

            'Add the Summary Table Title.
            If gridSummary.Rows.Count = 7 Then
                gridSummary.Rows.Insert(0)
            End If
            gridSummary.Rows(0).Cells(0).Value = "CCE-" + gstr_diagnosticType

            'Get The CCEValue For Summary Table.
            If gstr_diagnosticType = "Calibration" Then
                msng_CCE10mm = 1
                msng_CCE02mm = 1
            Else
                msng_CCE10mm = gsng_calculatedCCE_10mm
                msng_CCE02mm = gsng_calculatedCCE_02mm
            End If

            gridSummary.Rows(0).Cells(1).Value = String.Format("{0:F4}", msng_CCE10mm)
            gridSummary.Rows(0).Cells(2).Value = String.Format("{0:F4}", msng_CCE02mm)

            ' The combo is laid over the label cell of row 1 in gridSummary, just below the CCE
            ' row.
            cboMeasureType.Width = gridSummary.Rows(1).Cells(0).Size.Width - 1
            cboMeasureType.Top = gridSummary.Top + gridSummary.Rows(0).Height
            cboMeasureType.Left = gridSummary.Left + 1

            ' The type becomes Calibration after row 0 has been labelled and filled with CCE
            ' values from the previous type.
            gstr_diagnosticType = "Calibration"

        Else

            ' Outside engineer mode, the CCE comes from the connected detector's stored adjustment
            ' values.
            msng_CCE10mm = g_detectorConnected.valueAdjustment10mm
            msng_CCE02mm = g_detectorConnected.valueAdjustment02mm

            If gridSummary.Rows.Count > 7 Then
                gridSummary.Rows.Remove(gridSummary.Rows(0))
            End If

            gstr_diagnosticType = "Diagnostic"

        End If

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Fills g_myReportData from the current records. In engineer mode the data go to an Excel
    ''' archive; otherwise product details are collected, the report form is rendered to a PNG and
    ''' opened in Paint. Averages divide by mint_Records, so at least one record is expected.
    ''' </summary>
    Private Sub DiagnosticReport_Output()

        'Check data need to be manual input.
        'Replicates, Target Value, Average value, Standard Deviation.
        With g_myReportData
            .Replicates = mint_Records
            .targetAbsorbance10mm = Me.msng_Target10mm
            .targetAbsorbance02mm = Me.msng_Target02mm
            .averageAbsorbance10mm = Me.msng_Total10mm / mint_Records
            .averageAbsorbance02mm = Me.msng_Total02mm / mint_Records
            .measurementStdDeviation10mm = Me.msng_standardDeviation10mm
            .measurementStdDeviation02mm = Me.msng_standardDeviation02mm
            ' The report's pass or fail compares against the spec, as Report_LoadFromExcel sets it.
            .acceptableStdDeviation10mm = g_MySystemInfo.SpecValue.AcceptableStdDev10mm
            .acceptableStdDeviation02mm = g_MySystemInfo.SpecValue.AcceptableStdDev02mm
        End With
        ' formDiagnosticReport plots the records' 350 nm values from these arrays.
        Array.Copy(mdbl_350absorbance10mm, gdbl_Report10mm, gdbl_Report10mm.Length)
        Array.Copy(mdbl_350absorbance02mm, gdbl_Report02mm, gdbl_Report02mm.Length)

        'Write data to a Database.
        If gbln_isEngineerMode Then

            With g_myReportData
                .productModel = ""
                .productSerialNumber = ""
                .detectorSerialNumber = g_detectorConnected.serialNumber
                .lightSerialNumber = ""
                .softwareVersion = ""
                .operatorName = ""

                'obtain the system date.
                .testingDate = String.Format("{0:d}", Today)
            End With

            Report_Archiving()

        Else

            'Message post by application.
            With dlgProductInfo

                'Setting the display.
                .txtProductModel.Text = gstr_modelNumber
                .txtProductModel.Enabled = False
                .txtProductSerialNumber.Text = ""
                .txtDetectorSerialNumber.Text = g_detectorConnected.serialNumber
                .txtDetectorSerialNumber.Enabled = False

                .lblLightSerialNumber.Visible = False
                .txtLightSerialNumber.Visible = False
                .txtLightSerialNumber.Text = "1234"

                .lblSoftwareVersion.Location = .lblLightSerialNumber.Location
                .txtSoftwareVersion.Location = .txtLightSerialNumber.Location

                ' Substring(0, 5) needs a software version string of at least five characters.
                .txtSoftwareVersion.Text = gstr_softwareVersion.Substring(0, 5)
                .txtSoftwareVersion.Enabled = False

                ' The operator fields move 40 pixels below the hidden light-serial fields, taking
                ' the place those fields would have used.
                .lblOperator.Location = New System.Drawing.Point(.lblLightSerialNumber.Location.X, .lblLightSerialNumber.Location.Y + 40)
                .txtOperator.Location = New System.Drawing.Point(.txtLightSerialNumber.Location.X, .txtLightSerialNumber.Location.Y + 40)
                .txtOperator.Text = ""

                .ShowDialog()

                ' gbln_ReportCanceled is reset here so the next report is not treated as
                ' cancelled.
                If gbln_ReportCanceled Then
                    gbln_ReportCanceled = False
                    Exit Sub
                End If

            End With

            Dim myReportBitmap As Bitmap

            'Modify the Toolbar Button
            With formDiagnosticReport
                .btnCancel.Visible = False
                .btnPrint.Visible = False
                .cboProductModel.Visible = False
                .txtTester.Visible = False
                ' The report form must be shown before DrawToBitmap so its panel has been laid out
                ' at its real size.
                .Show()

                Dim reportWidth As Integer = .pnlReport.Width
                Dim reportHeight As Integer = .pnlReport.Height

                myReportBitmap = New Bitmap(reportWidth, reportHeight)
                .pnlReport.DrawToBitmap(myReportBitmap, New Rectangle(0, 0, reportWidth, reportHeight))

                'Saving to system drive.
                Dim strScreenFileName As String = "DiagnosticReport"
                strScreenFileName = gstr_fileNameScreenCapture + strScreenFileName + "_" + Now.ToString("yyyyMMddHHmmss") + ".png"
                strScreenFileName = IO.Path.Combine(gstr_archiveFolder_Data, strScreenFileName)
                myReportBitmap.Save(strScreenFileName, System.Drawing.Imaging.ImageFormat.Png)
                System.Diagnostics.Process.Start("mspaint.exe", strScreenFileName)

                myReportBitmap.Dispose()
                .Close()

                myReportBitmap = Nothing

            End With

        End If

    End Sub

    ''' <summary>
    ''' Closes the gap left by deleting record id. mint_Records must already be reduced by one.
    ''' Example: 5 records with id 2 deleted (count now 4): rows 3, 4 and 5 move to 2, 3 and 4, slot
    ''' 5 of the 350 nm arrays is zeroed, and slot 0 is summed again over 1..4.
    ''' </summary>
    Private Sub update_DataArray(ByVal id As Integer)
        Dim i As Integer

        i = id
        mdbl_350absorbance10mm(0) = 0
        mdbl_350absorbance02mm(0) = 0

        ' The loop runs up to the new count, so it reads at most index 10 when nine records
        ' remain.
        While i <= mint_Records
            mdbl_350absorbance10mm(i) = mdbl_350absorbance10mm(i + 1)
            mdbl_350absorbance02mm(i) = mdbl_350absorbance02mm(i + 1)

            For j As Integer = 0 To g_numberOfPixels - 1
                mdbl_Absorbance02mm(i, j) = mdbl_Absorbance02mm(i + 1, j)
                mdbl_Absorbance10mm(i, j) = mdbl_Absorbance10mm(i + 1, j)
            Next

            i += 1
        End While

        mdbl_350absorbance10mm(i) = 0
        mdbl_350absorbance02mm(i) = 0

        ' Slot 0 was zeroed before the shift, and it is rebuilt here as the sum of the remaining
        ' records.
        For i = 1 To mint_Records
            mdbl_350absorbance10mm(0) += mdbl_350absorbance10mm(i)
            mdbl_350absorbance02mm(0) += mdbl_350absorbance02mm(i)
        Next

    End Sub

    ''' <summary>
    ''' Recomputes all 350 nm statistics, the variation plots and the summary rows from the arrays.
    ''' It is used after a deletion, because Update_Displaying only ever adds a record.
    ''' </summary>
    Private Sub update_SummaryTable()

        Dim avg10mm350 As Single = 0
        Dim avg02mm350 As Single = 0
        Dim iStartindex As Integer
        Dim SumStd10, SumStd02 As Single
        SumStd10 = 0.0
        SumStd02 = 0.0

        'Initiation
        msng_Error02mm = 0
        msng_Error10mm = 0
        ' Minimum and maximum are seeded from record 1 before the zero-record check, then compared
        ' across all records.
        msng_Minimum10mm = mdbl_350absorbance10mm(1)
        msng_Minimum02mm = mdbl_350absorbance02mm(1)
        msng_Maximum10mm = mdbl_350absorbance10mm(1)
        msng_Maximum02mm = mdbl_350absorbance02mm(1)

        ' With no records left, only the Report menu is disabled; the summary cells keep their
        ' earlier text.
        If mint_Records = 0 Then
            ReportToolStripMenuItem.Enabled = False
            Exit Sub
        End If

        avg10mm350 = mdbl_350absorbance10mm(0) / mint_Records
        avg02mm350 = mdbl_350absorbance02mm(0) / mint_Records
        msng_Total10mm = mdbl_350absorbance10mm(0)
        msng_Total02mm = mdbl_350absorbance02mm(0)

        'Find the max and min value.
        For i As Integer = 1 To mint_Records

            msng_Minimum10mm = Math.Min(msng_Minimum10mm, mdbl_350absorbance10mm(i))
            msng_Minimum02mm = Math.Min(msng_Minimum02mm, mdbl_350absorbance02mm(i))

            msng_Maximum10mm = Math.Max(msng_Maximum10mm, mdbl_350absorbance10mm(i))
            msng_Maximum02mm = Math.Max(msng_Maximum02mm, mdbl_350absorbance02mm(i))

            ' Same population standard deviation as Update_Displaying, divided by n rather than n
            ' - 1.
            SumStd10 = SumStd10 + (avg10mm350 - mdbl_350absorbance10mm(i)) ^ 2
            SumStd02 = SumStd02 + (avg02mm350 - mdbl_350absorbance02mm(i)) ^ 2
        Next

        'Standard Deviation.
        SumStd10 = Math.Sqrt(SumStd10 / mint_Records)
        SumStd02 = Math.Sqrt(SumStd02 / mint_Records)
        msng_standardDeviation10mm = SumStd10
        msng_standardDeviation02mm = SumStd02

        'Calculate the Error Value.
        If (msng_Target02mm <> 0) Then
            If (Math.Abs(msng_Target02mm - msng_Minimum02mm) > Math.Abs(msng_Target02mm - msng_Maximum02mm)) Then
                msng_Error02mm = msng_Minimum02mm - msng_Target02mm
            Else
                msng_Error02mm = msng_Maximum02mm - msng_Target02mm
            End If
        End If

        If (msng_Target10mm <> 0) Then
            If (Math.Abs(msng_Target10mm - msng_Minimum10mm) > Math.Abs(msng_Target10mm - msng_Maximum10mm)) Then
                msng_Error10mm = msng_Minimum10mm - msng_Target10mm
            Else
                msng_Error10mm = msng_Maximum10mm - msng_Target10mm
            End If
        End If

        'Update the Variation Panel.
        pictureVariation02mm.Image = BitmapImage_Layout_Variation02mm
        pictureVariation10mm.Image = BitmapImage_Layout_Variation10mm

        For i As Integer = 1 To mint_Records
            pictureVariation10mm.Image = gf_showVariation(mdbl_350absorbance10mm(i), i, 1, msng_Target10mm, pictureVariation10mm.Image, 0.04)
            pictureVariation02mm.Image = gf_showVariation(mdbl_350absorbance02mm(i), i, 2, msng_Target02mm, pictureVariation02mm.Image, 0.04)
        Next

        'Update Summary Table.
        With gridSummary

            ' In Calibration the CCE row shows target / average for each channel, or 1 when the
            ' average is 0. Only the display changes here, not gsng_calculatedCCE_10mm/02mm.
            If gstr_diagnosticType = "Calibration" Then

                '1/Abs. A值 (校正时设置为1)
                Dim CCEValue As Single = 1

                If avg10mm350 <> 0 Then
                    CCEValue = msng_Target10mm / avg10mm350
                End If

                .Rows(0).Cells(1).Value = String.Format("{0:F4}", CCEValue)

                CCEValue = 1
                If avg02mm350 <> 0 Then
                    CCEValue = msng_Target02mm / avg02mm350
                End If

                .Rows(0).Cells(2).Value = String.Format("{0:F4}", CCEValue)

            End If

            ' An index of 1 outside engineer mode shifts the rows up by one, since there is no CCE
            ' row: Current is then row 1, and row 2 in engineer mode.
            Dim index As Integer = 1
            If gbln_isEngineerMode Then
                index = 0
            End If

            .Rows(2 - index).Cells(1).Value = mdbl_350absorbance10mm(mint_Records).ToString("0.0000")
            .Rows(2 - index).Cells(2).Value = mdbl_350absorbance02mm(mint_Records).ToString("0.0000")

            .Rows(3 - index).Cells(1).Value = avg10mm350.ToString("0.0000")
            .Rows(3 - index).Cells(2).Value = avg02mm350.ToString("0.0000")

            .Rows(4 - index).Cells(1).Value = msng_Maximum10mm.ToString("0.0000")
            .Rows(4 - index).Cells(2).Value = msng_Maximum02mm.ToString("0.0000")

            .Rows(5 - index).Cells(1).Value = msng_Minimum10mm.ToString("0.0000")
            .Rows(5 - index).Cells(2).Value = msng_Minimum02mm.ToString("0.0000")

            .Rows(6 - index).Cells(1).Value = msng_Error10mm.ToString("0.0000")
            .Rows(6 - index).Cells(2).Value = msng_Error02mm.ToString("0.0000")

            .Rows(7 - index).Cells(1).Value = SumStd10.ToString("0.0000")
            .Rows(7 - index).Cells(2).Value = SumStd02.ToString("0.0000")

        End With

    End Sub

    ''' <summary>
    ''' Changing Measure Type Will Destory All Data.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboMeasureType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMeasureType.SelectedIndexChanged

        ' The restore below raises this event again, and the flag makes that nested call a no-op.
        If mbln_restore Then
            mbln_restore = False
            Exit Sub
        End If

        If mint_Records > 0 Then
            Dim sg_MessageBoxMessage As String

            'Message post by application.
            sg_MessageBoxMessage = "Changing Measure Type will destory all data. Continue?"

            If MessageBox.Show(sg_MessageBoxMessage, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Call Form_Cleaning()
                buttonMeasure.Enabled = True
                gstr_diagnosticType = cboMeasureType.Text

                If gstr_diagnosticType = "Calibration" Then
                    gridSummary.Rows(0).Cells(1).Value() = 1
                    gridSummary.Rows(0).Cells(2).Value() = 1
                    msng_CCE02mm = 1
                    msng_CCE10mm = 1

                    'Make Textbox disappeared.
                    txtCCE10mm.Visible = False
                    txtCCE02mm.Visible = False

                Else
                    ' The Diagnostic CCE is rounded to three places for use. Example: 0.98039
                    ' becomes 0.98, shown as 0.9800 in the text boxes while the summary cell keeps
                    ' 0.9804.
                    msng_CCE10mm = System.Math.Round(gsng_calculatedCCE_10mm, 3)
                    msng_CCE02mm = System.Math.Round(gsng_calculatedCCE_02mm, 3)

                    gridSummary.Rows(0).Cells(1).Value() = String.Format("{0:F4}", gsng_calculatedCCE_10mm)
                    gridSummary.Rows(0).Cells(2).Value() = String.Format("{0:F4}", gsng_calculatedCCE_02mm)

                    ' The two CCE text boxes sit on the combo's row, just right of it, each as
                    ' wide as the summary column it edits.
                    txtCCE10mm.Location = New System.Drawing.Point(cboMeasureType.Left + cboMeasureType.Width + 2, cboMeasureType.Location.Y)
                    txtCCE10mm.Width = gridSummary.Rows(0).Cells(1).Size.Width
                    txtCCE02mm.Location = New System.Drawing.Point(txtCCE10mm.Left + txtCCE10mm.Width, cboMeasureType.Location.Y)
                    txtCCE02mm.Width = gridSummary.Rows(0).Cells(2).Size.Width

                    'Active Textbox For The CCE11mm
                    txtCCE10mm.Text = String.Format("{0:F4}", System.Math.Round(gsng_calculatedCCE_10mm, 3))
                    txtCCE02mm.Text = String.Format("{0:F4}", System.Math.Round(gsng_calculatedCCE_02mm, 3))
                    txtCCE10mm.Visible = True
                    txtCCE02mm.Visible = True

                End If

                mint_index = cboMeasureType.SelectedIndex

            Else
                ' Setting SelectedIndex raises this event again, and mbln_restore makes that call
                ' return at once.
                mbln_restore = True
                cboMeasureType.SelectedIndex = mint_index
            End If

        Else

            gstr_diagnosticType = cboMeasureType.Text

            If gstr_diagnosticType = "Calibration" Then
                gridSummary.Rows(0).Cells(1).Value() = String.Format("{0:F4}", 1)
                gridSummary.Rows(0).Cells(2).Value() = String.Format("{0:F4}", 1)
                msng_CCE02mm = 1
                msng_CCE10mm = 1

                'Make Textbox disappeared.
                txtCCE10mm.Visible = False
                txtCCE02mm.Visible = False

            Else
                msng_CCE10mm = System.Math.Round(gsng_calculatedCCE_10mm, 3)
                msng_CCE02mm = System.Math.Round(gsng_calculatedCCE_02mm, 3)

                gridSummary.Rows(0).Cells(1).Value() = String.Format("{0:F4}", gsng_calculatedCCE_10mm)
                gridSummary.Rows(0).Cells(2).Value() = String.Format("{0:F4}", gsng_calculatedCCE_02mm)

                txtCCE10mm.Location = New System.Drawing.Point(cboMeasureType.Left + cboMeasureType.Width + 2, cboMeasureType.Location.Y)
                txtCCE10mm.Width = gridSummary.Rows(0).Cells(1).Size.Width
                txtCCE02mm.Location = New System.Drawing.Point(txtCCE10mm.Left + txtCCE10mm.Width, cboMeasureType.Location.Y)
                txtCCE02mm.Width = gridSummary.Rows(0).Cells(2).Size.Width

                'Active Textbox For The CCE11mm
                txtCCE10mm.Text = String.Format("{0:F4}", System.Math.Round(gsng_calculatedCCE_10mm, 3))
                txtCCE02mm.Text = String.Format("{0:F4}", System.Math.Round(gsng_calculatedCCE_02mm, 3))
                txtCCE10mm.Visible = True
                txtCCE02mm.Visible = True

            End If

            mint_index = cboMeasureType.SelectedIndex

        End If


    End Sub

    Private Sub cboMeasureType_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMeasureType.TextUpdate

        'Covert the Numeric to Text 
        cboMeasureType.Text = cboMeasureType.Items(mint_index)

    End Sub

    ''' <summary>
    ''' Full reset to an empty session: cleared data, four placeholder rows, rebuilt summary and
    ''' empty chart and plots.
    ''' </summary>
    Private Sub Form_Cleaning()
        Call formInitialization()

        With gridRecord
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
        End With

        Call SummaryTable_Initialize()

        pictureChart.Image = BitmapImage_Layout_Chart
        pictureVariation10mm.Image = BitmapImage_Layout_Variation10mm
        pictureVariation02mm.Image = BitmapImage_Layout_Variation02mm

        ' Measure is enabled again only when element 1000 of the blank array is non-zero.
        If Not gdbl_tempDataBlank_10mm(1000) = 0 Then
            buttonMeasure.Enabled = True
        End If

    End Sub

    'Report Generation.
    Private Sub ReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportToolStripMenuItem.Click

        Call DiagnosticReport_Output()

    End Sub

    Private Sub Report_Archiving()

        ' The serial number typed here goes into both the file name and the sheet.
        g_myReportData.productSerialNumber = InputBox("Please entry the Serial Number.", "", "")

        Dim sg_FileName As String = String.Empty
        sg_FileName = g_MySystemInfo.Location
        ' The file name is Location\serial_detectorSerial_yyyyMMddHHmmss.xls.
        sg_FileName = sg_FileName & "\" & g_myReportData.productSerialNumber

        'Modify the file name.
        sg_FileName = sg_FileName & "_" & g_myReportData.detectorSerialNumber

        'Date String.
        sg_FileName = sg_FileName & "_" & Now.ToString("yyyyMMddHHmmss") & ".xls"

        'Export Data to Excel Sheet.
        Dim obj_Report As New Microsoft.Office.Interop.Excel.Application
        Dim objBooks As Microsoft.Office.Interop.Excel.Workbook
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet

        objBooks = obj_Report.Workbooks.Add()
        objSheet = objBooks.Sheets("sheet1")

        ' Rows 1 to 8 hold session details, row 9 the column headings, and records start at row
        ' 10.
        objSheet.Cells(1, 1) = "Date"
        objSheet.Cells(1, 2) = System.DateTime.Today.Date()

        objSheet.Cells(2, 1) = "Measurement Type"
        objSheet.Cells(2, 2) = gstr_diagnosticType

        objSheet.Cells(3, 1) = "SerialNumber"
        objSheet.Cells(3, 2) = g_myReportData.productSerialNumber

        objSheet.Cells(4, 1) = "Detector S/N"
        objSheet.Cells(4, 2) = g_myReportData.detectorSerialNumber

        objSheet.Cells(5, 1) = "Replicates"
        objSheet.Cells(5, 2) = mint_Records

        objSheet.Cells(6, 1) = "Light Instensity"
        objSheet.Cells(6, 2) = g_detectorConnected.lightIntegrationTime360
        objSheet.Cells(6, 3) = g_detectorConnected.lightIntegrationTime850

        objSheet.Cells(7, 1) = "Target"
        objSheet.Cells(7, 2) = msng_Target10mm
        objSheet.Cells(7, 3) = msng_Target02mm

        objSheet.Cells(8, 1) = "CCE"
        objSheet.Cells(8, 2) = msng_CCE10mm
        objSheet.Cells(8, 3) = msng_CCE02mm

        objSheet.Cells(9, 1) = "Record No."
        objSheet.Cells(9, 2) = "1.0 mm"
        objSheet.Cells(9, 3) = "0.2 mm"

        ' The grid keeps the newest record on top, so record index is read from grid row
        ' mint_Records - index. Example: with three records, record 1 comes from grid row 2 and is
        ' written to sheet row 10.
        For index As Integer = 1 To mint_Records

            objSheet.Cells(index + 9, 1) = index
            objSheet.Cells(index + 9, 2) = gridRecord.Rows(mint_Records - index).Cells(3).Value()
            objSheet.Cells(index + 9, 3) = gridRecord.Rows(mint_Records - index).Cells(9).Value()

        Next

        'Save File to Hard Drive.
        objBooks.SaveAs(sg_FileName)
        ' The workbook is closed and Excel quit after saving, so no Excel window is left open.
        objBooks.Close()
        obj_Report.Quit()

        objBooks = Nothing
        objSheet = Nothing
        obj_Report = Nothing

    End Sub

    Private Sub txtCCE02mm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCE02mm.KeyPress

        ' Only digits, '.', and the characters of the Delete and Back keys get through; anything
        ' else is marked handled and dropped.
        If Not IsNumeric(e.KeyChar) AndAlso Not e.KeyChar = "." AndAlso e.KeyChar <> Chr(Keys.Delete) AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If

        ' A second decimal point is refused, so typed text has at most one.
        If e.KeyChar = "." AndAlso txtCCE02mm.Text.IndexOf(".") <> -1 Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtCCE10mm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCCE10mm.KeyPress

        If Not IsNumeric(e.KeyChar) AndAlso Not e.KeyChar = "." AndAlso e.KeyChar <> Chr(Keys.Delete) AndAlso e.KeyChar <> Chr(Keys.Back) Then
            e.Handled = True
        End If

        If e.KeyChar = "." AndAlso txtCCE10mm.Text.IndexOf(".") <> -1 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Normalizes the typed CCE before use. "." or empty becomes 0, and ".98" becomes "0.98".
    ''' Leading zeros are stripped until the point is the second character, so "00.98" becomes
    ''' "0.98". The value is then shown with four decimals and stored rounded to three.
    ''' </summary>
    Private Sub txtCCE10mm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCE10mm.Leave

        If "." = txtCCE10mm.Text.Trim Or Nothing = txtCCE10mm.Text.Trim Then
            txtCCE10mm.Text = 0
        ElseIf txtCCE10mm.Text.IndexOf(".") = 0 Then
            ' Mid from position 1 returns the whole text, so this compares the full entry
            ' numerically with 0. For example ".0" becomes 0.
            If Mid(txtCCE10mm.Text, 1) = 0 Then
                txtCCE10mm.Text = 0
            Else
                txtCCE10mm.Text = "0" + txtCCE10mm.Text
            End If
        ElseIf txtCCE10mm.Text.IndexOf(".") > 0 Then
            Dim intPos As Integer = txtCCE10mm.Text.IndexOf(".")
            While intPos <> 1
                If Mid(txtCCE10mm.Text, 1, 1) = 0 Then
                    txtCCE10mm.Text = Mid(txtCCE10mm.Text, 2)
                    intPos = intPos - 1
                Else
                    Exit While
                End If
            End While
        End If

        ' CDbl needs parseable text; the KeyPress filter and the normalization above keep the text
        ' numeric when it is typed. Example: "1.23456" shows 1.2346 and sets the CCE to 1.235.
        gridSummary.Rows(0).Cells(1).Value() = String.Format("{0:F4}", CDbl(txtCCE10mm.Text))
        msng_CCE10mm = System.Math.Round(CDbl(txtCCE10mm.Text), 3)
        ' The global is updated as well, so switching the measure type back to Diagnostic reuses
        ' the typed factor.
        gsng_calculatedCCE_10mm = msng_CCE10mm

    End Sub

    Private Sub txtCCE02mm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCE02mm.Leave

        ' Same normalization as txtCCE10mm_Leave, applied to the 02mm factor and summary column 2.
        If "." = txtCCE02mm.Text Or Nothing = txtCCE02mm.Text.Trim Then
            txtCCE02mm.Text = 0
        ElseIf txtCCE02mm.Text.IndexOf(".") = 0 Then
            If Mid(txtCCE02mm.Text, 1) = 0 Then
                txtCCE02mm.Text = 0
            Else
                txtCCE02mm.Text = "0" + txtCCE02mm.Text
            End If
        ElseIf txtCCE02mm.Text.IndexOf(".") > 0 Then
            Dim intPos As Integer = txtCCE02mm.Text.IndexOf(".")
            While intPos <> 1
                If Mid(txtCCE02mm.Text, 1, 1) = 0 Then
                    txtCCE02mm.Text = Mid(txtCCE02mm.Text, 2)
                    intPos = intPos - 1
                Else
                    Exit While
                End If
            End While
        End If

        gridSummary.Rows(0).Cells(2).Value() = String.Format("{0:F4}", CDbl(txtCCE02mm.Text))
        msng_CCE02mm = System.Math.Round(CDbl(txtCCE02mm.Text), 3)
        gsng_calculatedCCE_02mm = msng_CCE02mm

    End Sub

#Region "Repeatable Measurement"

    ''' <summary>
    ''' Repeatable Measurement.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Repeatable_Measurement()

        'setting the progress bar.
        tmrIndicatorBar.Enabled = True
        tmrIndicatorBar.Interval = 500

        'Flag whether need to wait.
        Dim bln_needToWaiting As Boolean = True

        'Lock Interface.
        buttonBlank.Enabled = False
        buttonClearData.Enabled = False
        buttonExit.Enabled = False
        buttonMeasure.Enabled = False
        buttonReport.Enabled = False
        buttonSaveGraphic.Enabled = False
        chkRepeatableMeasurement.Enabled = False
        ckBaseline.Enabled = False
        nmcBaseline.Enabled = False

        ' Numbering restarts at 1 for each run; ProgressChanged uses a count of 1 to add the first
        ' row.
        mint_Records = 0

        Do

            'Show the Statusbar Panel Text for reporting.
            lblMessage_Repeating.Text = "Repeating Measure ( " + (mint_Records + 1).ToString + " )"

            'Array Array
            Array.Clear(gdbl_tempDataAbsorbance_02mm, 0, gdbl_tempDataAbsorbance_02mm.Length)
            Array.Clear(gdbl_tempDataAbsorbance_10mm, 0, gdbl_tempDataAbsorbance_10mm.Length)

            'Call Application.
            bgwRepeatScan.RunWorkerAsync()

            ' ProgressChanged is marshalled to this UI thread and cannot run until DoEvents is
            ' called, so clearing the flag after RunWorkerAsync still catches the update.
            mbln_isUpdated = False
            'Waiting for Updating the records.
            While Not mbln_isUpdated
                Application.DoEvents()
            End While

            ' Pause takes effect only after the current scan has been shown. While paused, the
            ' loop keeps pumping messages until Resume or Stop, and the wait dialog is skipped for
            ' that pass.
            While mbln_isPaused

                lblMessage_Repeating.Text = "Repeating Measure ( " + mint_Records.ToString + " )"
                lblMessage_Repeating.Text += " ... Finished"
                lblMessage_Stop.Text = "  ... Being Paused ..."
                tmrIndicatorBar.Enabled = False

                'Don't need to wait.
                bln_needToWaiting = False

                Application.DoEvents()

                If mbln_isStoped Then
                    Exit While
                End If
            End While

            ' Stop is checked after each scan, including a stop pressed during a pause, and is the
            ' only way out of the loop.
            If mbln_isStoped Then
                lblMessage_Repeating.Text = "Repeating Measure ( " + mint_Records.ToString + " )"
                lblMessage_Repeating.Text += "  ... Finished"
                lblMessage_Stop.Text = "  ... Being Stopped ..."
                tmrIndicatorBar.Enabled = False

                Exit Do

            End If

            'Repeatable Cycle Time.
            lblMessage_Repeating.Text = "Repeating Measure ( " + mint_Records.ToString + " )"
            tmrIndicatorBar.Enabled = True

            If bln_needToWaiting Then

                tmrIndicatorBar.Enabled = False

                'Waiting for several seconds.
                gint_waitingTime = CInt(cboWaitingTime.Text)
                dlgMessageBoard.txtTime.Text = gint_waitingTime.ToString + " Sec"
                dlgMessageBoard.txtTime.Visible = True
                dlgMessageBoard.tmrCounter.Enabled = True
                dlgMessageBoard.ShowDialog()

                tmrIndicatorBar.Enabled = True

            End If

            'Waiting is completed.
            bln_needToWaiting = True

        Loop

        'Clear the Processing Status.

        dlgMessageBoard.txtNumberMeasured.Visible = False
        dlgMessageBoard.txtNumberMeasurements.Visible = False
        dlgMessageBoard.lblMessage.Visible = True

        'Unlock Interface.
        buttonBlank.Enabled = True
        buttonClearData.Enabled = True
        buttonExit.Enabled = True
        buttonMeasure.Enabled = True
        buttonReport.Enabled = True
        buttonReport.Enabled = True
        buttonSaveGraphic.Enabled = True
        chkRepeatableMeasurement.Enabled = True
        ckBaseline.Enabled = True
        nmcBaseline.Enabled = True

        ' The flags are reset so the next run starts neither paused nor stopped.
        mbln_isPaused = False
        btnPause.Enabled = False
        btnPause.Text = "Pause"
        mbln_isStoped = False
        btnStop.Enabled = False

    End Sub

    ''' <summary>
    ''' Command to be performed in background.
    ''' </summary>
    ''' <param name="sender">BackgroundWorker</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bgwRepeatScan_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
            Handles bgwRepeatScan.DoWork

        ' Runs on a worker thread. The scan fills the shared temporary arrays, and ReportProgress
        ' hands the display work to the UI thread.
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)

        'Measurement 0.2mm Path Length
        gf_dataScan(2, g_detectorConnected.lightIntegrationTime850, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure)

        mint_Records += 1

        worker.ReportProgress(mint_Records)

    End Sub

    ''' <summary>
    ''' Update display when the work status is changed.
    ''' </summary>
    ''' <param name="sender">BackgroundWorker</param>
    ''' <param name="e">ProgressChanged</param>
    ''' <remarks></remarks>
    Private Sub bgwRepeatScan_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
            Handles bgwRepeatScan.ProgressChanged

        ' Applies the same baseline subtraction and CCE scaling as buttonMeasure_Click, but only
        ' to the four wavelengths that are displayed.
        Dim sngBlankValue02mm As Single
        Dim sngBlankValue10mm As Single

        Dim intBasePixel As Integer = gf_WavelengthToPixel(CInt(nmcBaseline.Value))

        sngBlankValue10mm = gdbl_tempDataAbsorbance_10mm(intBasePixel)
        sngBlankValue10mm = sngBlankValue10mm * ckBaseline.CheckState
        sngBlankValue02mm = gdbl_tempDataAbsorbance_02mm(intBasePixel)
        sngBlankValue02mm = sngBlankValue02mm * ckBaseline.CheckState

        Dim dbl10mm275, dbl10mm350, dbl10mm260, dbl10mm280, dbl10mmRatio As Double
        dbl10mm275 = (gdbl_tempDataAbsorbance_10mm(gf_WavelengthToPixel(275)) - sngBlankValue10mm) * msng_CCE10mm
        dbl10mm350 = (gdbl_tempDataAbsorbance_10mm(gf_WavelengthToPixel(350)) - sngBlankValue10mm) * msng_CCE10mm
        dbl10mm260 = (gdbl_tempDataAbsorbance_10mm(gf_WavelengthToPixel(260)) - sngBlankValue10mm) * msng_CCE10mm
        dbl10mm280 = (gdbl_tempDataAbsorbance_10mm(gf_WavelengthToPixel(280)) - sngBlankValue10mm) * msng_CCE10mm
        If dbl10mm280 <> 0 Then dbl10mmRatio = dbl10mm260 / dbl10mm280

        Dim dbl02mm275, dbl02mm350, dbl02mm260, dbl02mm280, dbl02mmRatio As Double
        dbl02mm275 = (gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(275)) - sngBlankValue02mm) * msng_CCE02mm
        dbl02mm350 = (gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(350)) - sngBlankValue02mm) * msng_CCE02mm
        dbl02mm260 = (gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(260)) - sngBlankValue02mm) * msng_CCE02mm
        dbl02mm280 = (gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(280)) - sngBlankValue02mm) * msng_CCE02mm
        If dbl02mm280 <> 0 Then dbl02mmRatio = dbl02mm260 / dbl02mm280

        'GrildTable Display.
        With gridRecord

            'Clear EachTime when Working At 1 mm.
            If 1 = mint_Records Then
                .Rows.Add()
            Else
                .Rows.Insert(0)
            End If

            .Rows(0).Cells(0).Value = mint_Records

            ' Here the error column is a percentage of the target, not the difference used for
            ' single measurements. Example: target 0.5 and value 0.51 give 2.0000. The Pass/Fail
            ' cells are not written in this mode. The error cell is left empty when the target is 0.
            If msng_Target10mm <> 0 Then
                .Rows(0).Cells(2).Value = String.Format("{0:F4}", ((dbl10mm350 - msng_Target10mm) / msng_Target10mm * 100))
            End If
            .Rows(0).Cells(3).Value = String.Format("{0:F4}", dbl10mm350)
            .Rows(0).Cells(4).Value = String.Format("{0:F4}", dbl10mm260)
            .Rows(0).Cells(5).Value = String.Format("{0:F4}", dbl10mm280)
            .Rows(0).Cells(6).Value = String.Format("{0:F4}", dbl10mmRatio)

            If msng_Target02mm <> 0 Then
                .Rows(0).Cells(8).Value = String.Format("{0:F4}", ((dbl02mm350 - msng_Target02mm) / msng_Target02mm * 100))
            End If
            .Rows(0).Cells(9).Value = String.Format("{0:F4}", dbl02mm350)
            .Rows(0).Cells(10).Value = String.Format("{0:F4}", dbl02mm260)
            .Rows(0).Cells(11).Value = String.Format("{0:F4}", dbl02mm280)
            .Rows(0).Cells(12).Value = String.Format("{0:F4}", dbl02mmRatio)

            ' Selecting the row does not redraw the chart, because gridRecord_SelectionChanged
            ' returns at once in repeat mode.
            .Rows(0).Selected = True

        End With

        'Update Status.
        mbln_isUpdated = True

    End Sub

    ''' <summary>
    ''' Change the status of the Button,Pause or Resume.
    ''' </summary>
    ''' <param name="sender">btnPause</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnPause.Click

        ' The button caption records the state: "Pause" means running and "Resume" means a pause
        ' has been requested.
        If btnPause.Text = "Pause" Then
            btnPause.Text = "Resume"
            lblMessage_Stop.Text = "  ... To Be Paused ..."
            lblMessage_Stop.Visible = True
        Else
            btnPause.Text = "Pause"
            lblMessage_Stop.Visible = False
        End If

        mbln_isPaused = Not mbln_isPaused

    End Sub

    ''' <summary>
    ''' Stop the current work.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnStop.Click

        ' Both buttons are disabled next, so the flag can only be set once per run;
        ' Repeatable_Measurement resets it afterwards.
        mbln_isStoped = Not mbln_isStoped

        lblMessage_Stop.Text = "  ... To Be Stoped ..."
        lblMessage_Stop.Visible = True

        btnPause.Enabled = False
        btnStop.Enabled = False

        ' Releases the guard in buttonMeasure_Click, which is not released after a repeat run
        ' started.
        gbln_isScanFinished = True

    End Sub

    Private Sub chkRepeatableMeasurement_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRepeatableMeasurement.CheckedChanged

        ' CheckState converts to Boolean, so every repeat control is shown exactly when the box is
        ' checked.
        btnPause.Visible = chkRepeatableMeasurement.CheckState
        btnStop.Visible = chkRepeatableMeasurement.CheckState
        cboWaitingTime.Visible = chkRepeatableMeasurement.CheckState
        lblWaitingTime.Visible = chkRepeatableMeasurement.CheckState
        lblMessage_Repeating.Visible = chkRepeatableMeasurement.CheckState
        pnlRepeatingMeasure.Visible = chkRepeatableMeasurement.CheckState

        If chkRepeatableMeasurement.Checked Then
            spcChart_Record.SplitterDistance = 300
            ' Repeat mode starts from an empty session, and the measure type is locked while it is
            ' on.
            Call formInitialization()
            cboMeasureType.Enabled = False

            ' As in Form_Cleaning, Measure is enabled only when element 1000 of the blank array is
            ' non-zero.
            If Not gdbl_tempDataBlank_10mm(1000) = 0 Then
                buttonMeasure.Enabled = True
            End If

            lblMessage_Repeating.Text = "Repeating Measure"
            btnPause.Text = "Pause"
            lblMessage_Stop.Visible = False
            prbScan.Value = 0
            btnPause.Enabled = False
            btnStop.Enabled = False

        Else

            spcChart_Record.SplitterDistance = 555
            ' Leaving repeat mode discards its rows and restores the normal four-row table and
            ' summary.
            Call Form_Cleaning()
            cboMeasureType.Enabled = True

        End If

    End Sub

    Private Sub tmrIndicatorBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIndicatorBar.Tick

        ' Each 500 ms tick adds 5, and the bar wraps to 0 on reaching 100, so one sweep lasts 20
        ' ticks, which is 10 seconds.
        prbScan.Value += 5
        If prbScan.Value = 100 Then
            prbScan.Value = 0
        End If

    End Sub

#End Region


#Region "Display Wavelength - Absorbance"

    ''' <summary>
    ''' Update the nanoMeter position variable.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pictureChart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureChart.MouseMove

        ' The wavelength cursor works only in engineer mode and outside repeat mode.
        If gbln_isEngineerMode = False OrElse chkRepeatableMeasurement.Checked Then
            Exit Sub
        End If

        Dim pntMousePosition As New Point(e.X, e.Y)

        ' While not dragging, the mouse is tested against the indication at mintWave; once
        ' dragging, mintWave follows the mouse.
        If (Not gbln_isInNavigationMode) Then
            gbln_isNavigationAvailable = MouseOnIndication(pntMousePosition, mintWave, Me.Text)
        Else
            mintWave = CInt(Get_Wavelength(pntMousePosition))
        End If

        If (gbln_isNavigationAvailable) Then

            'Change the mouse cursor image.
            pictureChart.Cursor = Cursors.VSplit

        Else

            'Recovery mouse cursor image.
            pictureChart.Cursor = Cursors.Default

        End If

        ' Refresh raises Paint, which draws the cross indication at the updated wavelength.
        pictureChart.Refresh()

    End Sub

    Private Sub pictureChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureChart.MouseDown

        ' A drag starts only when the left button is pressed while the mouse is over the
        ' indication.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso gbln_isNavigationAvailable Then
            gbln_isLeftButtonDown = True
            gbln_isInNavigationMode = True
        End If

    End Sub

    Private Sub pictureChart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureChart.MouseUp

        gbln_isLeftButtonDown = False
        gbln_isInNavigationMode = False

    End Sub

    Private Sub pictureChart_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pictureChart.Paint

        ' Same conditions as MouseMove, so the indication is drawn only when it can also be
        ' dragged.
        If gbln_isEngineerMode = False OrElse chkRepeatableMeasurement.Checked Then
            Exit Sub
        End If

        ' The baseline wavelength is passed only when ckBaseline is checked; otherwise 0 is
        ' passed.
        If ckBaseline.Checked Then
            CrossIndication(e.Graphics, mintWave, maxAbsorbanceValue, Me.Text, CInt(nmcBaseline.Value))
        Else
            CrossIndication(e.Graphics, mintWave, maxAbsorbanceValue, Me.Text, 0)
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Handles both radio buttons: switches between Blank Cycle (targets 0) and Standard test, then
    ''' clears the session.
    ''' </summary>
    Private Sub optBlankCycle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles optBlankCycle.Click, optStandardTest.Click

        Dim choice As RadioButton = DirectCast(sender, RadioButton)    '鼠标点击新按钮

        '变换时有check数据的要删除
        If Not choice.Checked AndAlso 0 < mint_Records Then

            Dim sMessage As String
            Dim mResult As DialogResult = Windows.Forms.DialogResult.No

            sMessage = "All data will be removed. Continue?"

            mResult = MessageBox.Show(sMessage, gstr_modelName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If System.Windows.Forms.DialogResult.Yes = mResult Then

                ' Every radio button in the same parent is unchecked before the choice is checked,
                ' so exactly one stays on.
                For Each ctrControl As Control In choice.Parent.Controls

                    If TypeOf ctrControl Is RadioButton Then

                        DirectCast(ctrControl, RadioButton).Checked = False

                    End If

                Next

                choice.Checked = True

                If choice.Text = optBlankCycle.Text Then
                    'Need to setting the Target value.
                    msng_Target02mm = 0
                    msng_Target10mm = 0
                    buttonMeasure.Text = "Measure (Blank Cycle)"
                    buttonMeasure.ForeColor = System.Drawing.Color.Red
                Else
                    'Need to setting the Target value.
                    msng_Target02mm = g_systemConfiguration.targetAbsorbance / 5.0F
                    msng_Target10mm = g_systemConfiguration.targetAbsorbance
                    buttonMeasure.Text = "Measure (Standard)"
                    buttonMeasure.ForeColor = System.Drawing.Color.RoyalBlue
                End If

                Call Form_Cleaning()

            End If

        Else

            ' In every other case, such as no records or the button already checked, the same
            ' switch runs without asking, and Form_Cleaning still clears the session.
            For Each ctrControl As Control In choice.Parent.Controls

                If TypeOf ctrControl Is RadioButton Then

                    DirectCast(ctrControl, RadioButton).Checked = False

                End If

            Next

            choice.Checked = True

            If choice.Text = optBlankCycle.Text Then
                'Need to setting the Target value.
                msng_Target02mm = 0
                msng_Target10mm = 0
                buttonMeasure.Text = "Measure (Blank Cycle)"
                buttonMeasure.ForeColor = System.Drawing.Color.Red
            Else
                'Need to setting the Target value.
                msng_Target02mm = g_systemConfiguration.targetAbsorbance / 5.0F
                msng_Target10mm = g_systemConfiguration.targetAbsorbance
                buttonMeasure.Text = "Measure (Standard)"
                buttonMeasure.ForeColor = System.Drawing.Color.RoyalBlue
            End If

            Call Form_Cleaning()

        End If

    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click

        ' The values are copied into globals that every later gf_dataScan call in this form reads;
        ' scans already finished are not affected.
        gint_boxcarWidth = CInt(nmcBoxcarWidth.Value)
        gint_scansToAverage_Measure = CInt(nmcScanToAverage.Value)

    End Sub

End Class
