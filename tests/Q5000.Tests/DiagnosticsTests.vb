Imports System.IO
Imports System.Reflection

''' <summary>
''' The tests change shared globals such as g_MySystemInfo and the detector factors, and they set
''' these back, because the tests that follow read the same values.
''' </summary>
Public Class DiagnosticsTests

    'A standard whose 10 mm absorbance at 350 nm is given; none at the 600 nm baseline.
    Private Const Standard As String = "220 8.0" & vbLf & "260 7.8" & vbLf & "280 7.7" & vbLf & "350 {0}" & vbLf & "550 0" & vbLf & "900 0"

    'Utilities > Diagnostics, a blank, then Standard.
    Private Shared Function Open_Diagnostics() As formDiagnostics
        ' The blank is taken on an empty sample, so every later absorbance is against the bare
        ' lamp.
        Instrument.Start().buttonDiagnostics.PerformClick()
        Dim diagnostics As formDiagnostics = Q5000.My.MyProject.Forms.formDiagnostics
        Instrument.PutSample("")
        diagnostics.buttonBlank.PerformClick()
        diagnostics.optStandardTest.PerformClick()
        Return diagnostics
    End Function

    'Measures a standard; gives what its record must show at 350 nm: the 1 mm and 0.2 mm
    'absorbances less the baseline, times the CCEs.
    Private Shared Function Measure(ByVal diagnostics As formDiagnostics, ByVal strAbsorbance As String, ByVal cce10mm As Single, ByVal cce02mm As Single) As Double()
        Instrument.PutSample(String.Format(Standard, strAbsorbance))
        diagnostics.buttonMeasure.PerformClick()
        ' The expectation is built from the global absorbance arrays that the click has just
        ' filled, so it has to be computed right after the measurement. It checks the subtraction
        ' of the 600 nm baseline and the CCE scaling, not the optics. With Standard, the stub's
        ' absorbance at 600 nm is 0, interpolated between 550 and 900 nm, which are both 0.
        Dim p350 As Integer = gf_WavelengthToPixel(350)
        Dim p600 As Integer = gf_WavelengthToPixel(600)
        Return {(gdbl_tempDataAbsorbance_10mm(p350) - gdbl_tempDataAbsorbance_10mm(p600)) * cce10mm,
                (gdbl_tempDataAbsorbance_02mm(p350) - gdbl_tempDataAbsorbance_02mm(p600)) * cce02mm}
    End Function

    Private Shared Function Cell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer) As String
        Return CStr(grid.Rows(row).Cells(column).Value)
    End Function

    ''' <summary>
    ''' A customer runs two standards, 7.61 and then 6.74. The first passes on both paths and the
    ''' second fails on both, and the grid lists the newest record first.
    ''' </summary>
    <Fact>
    Public Sub CustomerMeasuresStandardsWithTheDetectorCceReportsAndDeletesARecord()
        Engineer_Mode(False)
        Dim diagnostics As formDiagnostics = Open_Diagnostics()
        Try
            Dim first() As Double = Measure(diagnostics, "7.61", 1.025F, 0.98F)
            Dim second() As Double = Measure(diagnostics, "6.74", 1.025F, 0.98F)

            'Newest first: No., 1 mm pass, error, Abs 350 ... 0.2 mm pass, error, Abs350.
            Assert.Equal({"2", "Fail", (second(0) - 0.674).ToString("0.0000"), second(0).ToString("0.0000")},
                         {Cell(diagnostics.gridRecord, 0, 0), Cell(diagnostics.gridRecord, 0, 1), Cell(diagnostics.gridRecord, 0, 2), Cell(diagnostics.gridRecord, 0, 3)})
            Assert.Equal({"Pass", first(0).ToString("0.0000"), "Pass", first(1).ToString("0.0000")},
                         {Cell(diagnostics.gridRecord, 1, 1), Cell(diagnostics.gridRecord, 1, 3), Cell(diagnostics.gridRecord, 1, 7), Cell(diagnostics.gridRecord, 1, 9)})
            Assert.Equal("Fail", Cell(diagnostics.gridRecord, 0, 7))
            'Target, Current, Average, Maximum, Minimum, Error (max), STD DEV (of n).
            Dim summary As DataGridView = diagnostics.gridSummary
            Assert.Equal("0.6740", Cell(summary, 0, 1))
            Assert.Equal((first(0) + second(0)) / 2, CDbl(Cell(summary, 2, 1)), 4)
            ' The maximum is the first record because 7.61 gives the larger absorbance.
            Assert.Equal(first(0), CDbl(Cell(summary, 3, 1)), 4)
            Assert.Equal(second(0) - 0.674, CDbl(Cell(summary, 5, 1)), 4)
            ' A deviation of n over two values is half their difference; for example, 0.78 and
            ' 0.69 give 0.045. First minus second is positive here on both paths.
            Assert.Equal((first(0) - second(0)) / 2, CDbl(Cell(summary, 6, 1)), 4)
            Assert.Equal((first(1) - second(1)) / 2, CDbl(Cell(summary, 6, 2)), 4)

            'Report: the product information, then the report's picture in the data folder.
            g_MySystemInfo.SpecValue.AcceptableStdDev10mm = 0.05
            Instrument.Answer("dlgProductInfo", Sub(dialog As dlgProductInfo)
                                                    dialog.txtProductSerialNumber.Text = "654321"
                                                    dialog.OK_Button.PerformClick()
                                                End Sub)
            diagnostics.ReportToolStripMenuItem.PerformClick()
            ' Single also fails if a picture of this name was already in the data folder.
            Assert.Single(Directory.GetFiles(gstr_archiveFolder_Data, "imgDiagnosticReport_*.png"))
            Assert.Equal("654321", g_myReportData.productSerialNumber)
            ' The 0.05 set before the report is copied into the report data; Finally puts the
            ' global back to 0.
            Assert.Equal(0.05F, g_myReportData.acceptableStdDeviation10mm)
            ' The report arrays are indexed by record number from 1: index 2 holds the second
            ' record and index 1 the first.
            Assert.Equal(second(0), gdbl_Report10mm(2), 4)
            Assert.Equal(first(1), gdbl_Report02mm(1), 4)

            'Delete with no row selected does nothing; with record 1 selected it removes it, the
            'other becomes record 1, and the summary and the next report are its own.
            Dim pressDelete As Action = Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(diagnostics.gridRecord, {New KeyEventArgs(Keys.Delete)})
            diagnostics.gridRecord.ClearSelection()
            ' pressDelete calls the protected OnKeyDown through reflection. It raises the grid's
            ' KeyDown as a Delete press would, with no keyboard focus needed.
            pressDelete()
            Assert.Equal("2", Cell(diagnostics.gridRecord, 0, 0))
            ' Record 1 is in row 1 because the newest record comes first.
            diagnostics.gridRecord.Rows(1).Selected = True
            pressDelete()
            Assert.Equal({"1", second(0).ToString("0.0000")}, {Cell(diagnostics.gridRecord, 0, 0), Cell(diagnostics.gridRecord, 0, 3)})
            Assert.Equal(second(0), CDbl(Cell(summary, 2, 1)), 4)
            ' With one record left, the deviation of n is 0.
            Assert.Equal("0.0000", Cell(summary, 6, 1))
            Instrument.Answer("dlgProductInfo", Sub(dialog As dlgProductInfo) dialog.OK_Button.PerformClick())
            diagnostics.ReportToolStripMenuItem.PerformClick()
            Assert.Equal(second(0), g_myReportData.averageAbsorbance10mm, 4)
            Assert.Equal(0.0, g_myReportData.measurementStdDeviation10mm, 4)
        Finally
            g_MySystemInfo.SpecValue.AcceptableStdDev10mm = 0
            diagnostics.Dispose()
            Instrument.PutSample("")
        End Try
    End Sub

    ''' <summary>
    ''' An engineer sets diagnostic CCEs and a 0.7 target through Options, then runs a two-record
    ''' calibration whose workbook is read back as a report.
    ''' </summary>
    <Fact>
    Public Sub EngineerOptionsReachTheMeasurementAndTheCalibrationWorkbookReadsBack()
        Engineer_Mode(True)
        Dim diagnostics As formDiagnostics = Open_Diagnostics()
        Dim strLocation As String = g_MySystemInfo.Location
        Try
            Instrument.Answer("dlgDiagnosticOption", Sub(dialog As dlgDiagnosticOption)
                                                         dialog.optDiagnostic.Checked = True
                                                         dialog.txtCCE_Diagnostic10mm.Text = "1.05"
                                                         dialog.txtCCE_Diagnostic02mm.Text = "0.95"
                                                         dialog.txtTarget10mm.Text = "0.7"
                                                         dialog.buttoneApplyCCE.PerformClick()
                                                         dialog.btnOK.PerformClick()
                                                     End Sub)
            diagnostics.OptionsToolStripMenuItem.PerformClick()
            Assert.True(diagnostics.Enabled)
            ' The 0.2 mm target is derived as 0.7 × 0.2 = 0.14, and Apply also sets the connected
            ' detector's 1.0 mm factor to 1.05.
            Assert.Equal({"1.0500", "0.9500", "0.7000", "0.1400"}, {Cell(diagnostics.gridSummary, 0, 1), Cell(diagnostics.gridSummary, 0, 2), Cell(diagnostics.gridSummary, 1, 1), Cell(diagnostics.gridSummary, 1, 2)})
            Assert.Equal(1.05F, g_detectorConnected.valueAdjustment10mm)
            Dim record() As Double = Measure(diagnostics, "7.61", 1.05F, 0.95F)
            Assert.Equal({record(0).ToString("0.0000"), record(1).ToString("0.0000")}, {Cell(diagnostics.gridRecord, 0, 3), Cell(diagnostics.gridRecord, 0, 9)})

            'A calibration of two records, archived as a workbook and read back as a report.
            Instrument.Answer("dlgDiagnosticOption", Sub(dialog As dlgDiagnosticOption)
                                                         dialog.optCalibration.Checked = True
                                                         dialog.btnOK.PerformClick()
                                                     End Sub)
            diagnostics.OptionsToolStripMenuItem.PerformClick()
            ' Factors of 1 keep the records raw, and the calibration then works out the CCE from
            ' them.
            Dim first() As Double = Measure(diagnostics, "7.61", 1, 1)
            Dim second() As Double = Measure(diagnostics, "7.7", 1, 1)
            g_MySystemInfo.Location = Path.Combine(Instrument.Root, "Reports")
            Directory.CreateDirectory(g_MySystemInfo.Location)
            ' The serial prompt is a plain Form: its first text box takes the serial, and its
            ' accept button confirms it.
            Instrument.Answer("Form", Sub(box)
                                          box.Controls.OfType(Of TextBox)().First().Text = "777001"
                                          box.AcceptButton.PerformClick()
                                      End Sub)
            diagnostics.ReportToolStripMenuItem.PerformClick()

            ' The workbook name starts with the typed serial and then the detector serial that the
            ' stub reports.
            Assert.True(Report_LoadFromExcel(Directory.GetFiles(g_MySystemInfo.Location, "777001_USB4C00001_*.xls").Single()))
            'The workbook keeps the records as the grid shows them, to 4 decimals.
            Dim average As Double = (Math.Round(first(0), 4) + Math.Round(second(0), 4)) / 2
            Assert.Equal({"777001", "USB4C00001", "2"}, {g_myReportData.productSerialNumber, g_myReportData.detectorSerialNumber, CStr(g_myReportData.Replicates)})
            'Calibration: the CCE brings the average onto the target.
            Assert.Equal(CInt(0.7 / average * 1000).ToString("0000") & CInt(0.14 / ((Math.Round(first(1), 4) + Math.Round(second(1), 4)) / 2) * 1000).ToString("0000") & "-1000010000", g_myReportData.CCE)
            ' Each CCE group is the target over the average, in thousandths, as 4 digits. For an
            ' average of 0.76, 0.7 / 0.76 × 1000 = 921.05, which CInt makes 921 and the code
            ' writes as 0921. The reported average is then the target itself.
            Assert.Equal(0.7, g_myReportData.averageAbsorbance10mm, 4)
            ' The deviation is scaled by the same factor that moves the average onto 0.7.
            Assert.Equal(Math.Abs(Math.Round(first(0), 4) - Math.Round(second(0), 4)) / 2 * 0.7 / average, g_myReportData.measurementStdDeviation10mm, 4)
        Finally
            g_MySystemInfo.Location = strLocation
            ' The detector factors go back to 1.025 and 0.98, the values the other tests expect to
            ' start from.
            g_detectorConnected.valueAdjustment10mm = 1.025F
            g_detectorConnected.valueAdjustment02mm = 0.98F
            diagnostics.Dispose()
            Instrument.PutSample("")
            Engineer_Mode(False)
        End Try
    End Sub

    ''' <summary>
    ''' With measure type 1, an empty 1.0 mm CCE box stops that measurement only. The next one, made
    ''' after the box is filled, becomes record 1.
    ''' </summary>
    <Fact>
    Public Sub AnEmptyCceBoxHoldsBackOnlyThatMeasure()
        Engineer_Mode(True)
        Dim diagnostics As formDiagnostics = Open_Diagnostics()
        Try
            diagnostics.cboMeasureType.SelectedIndex = 1
            diagnostics.txtCCE10mm.Text = ""
            Measure(diagnostics, "7.61", 1, 1)
            diagnostics.txtCCE10mm.Text = "1.0250"
            Measure(diagnostics, "7.61", 1, 1)
            Assert.Equal("1", Cell(diagnostics.gridRecord, 0, 0))
        Finally
            diagnostics.Dispose()
            Instrument.PutSample("")
            Engineer_Mode(False)
        End Try
    End Sub

    <Fact>
    Public Sub ConfigIsSavedToConfigPhtAndReadBackAtTheNextStart()
        Dim menu As formMainMenu = Engineer_Mode(True)
        ' Both the global and the file's bytes are kept, so Finally can restore them for the tests
        ' that follow.
        Dim saved As SystemConfig = g_MySystemInfo
        Dim strFile As String = Path.Combine(gstr_archiveFolder_Source, "Config.pht")
        Dim bytes() As Byte = File.ReadAllBytes(strFile)
        menu.buttonDiagnostics.PerformClick()
        Dim diagnostics As formDiagnostics = Q5000.My.MyProject.Forms.formDiagnostics
        Try
            Instrument.Answer("dlgConfiguration", Sub(dialog As dlgConfiguration)
                                                      dialog.txtCompanyName.Text = "Dev Lab"
                                                      dialog.txtLogFileName.Text = "log6"
                                                      dialog.txtCalibration.Text = "cal"
                                                      dialog.txtDiagnostic.Text = "diag"
                                                      dialog.txtTarget10mm.Text = "0.65"
                                                      dialog.txtStandardDeviation10mm.Text = "0.02"
                                                      dialog.btnSave.PerformClick()
                                                  End Sub)
            diagnostics.ConfigToolStripMenuItem.PerformClick()

            'Read back as the start reads it.
            g_MySystemInfo = New SystemConfig
            ' FreeFile gives an unused file number, and FileGet fills the fresh SystemConfig from
            ' the file alone, so the checks see only what was saved.
            Dim intFile As Integer = FreeFile()
            FileOpen(intFile, strFile, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
            FileGet(intFile, g_MySystemInfo)
            FileClose(intFile)
            Assert.Equal({"Dev Lab", "log6", "cal", "diag"}, {g_MySystemInfo.Company.Name, g_MySystemInfo.LogFileName, g_MySystemInfo.CalibrationPrefix, g_MySystemInfo.DiagnosticPrefix})
            ' Target02mm is derived as 0.65 × 0.2 = 0.13.
            Assert.Equal({0.65F, 0.13F, 0.02F}, {g_MySystemInfo.SpecValue.Target10mm, g_MySystemInfo.SpecValue.Target02mm, g_MySystemInfo.SpecValue.AcceptableStdDev10mm})
        Finally
            g_MySystemInfo = saved
            File.WriteAllBytes(strFile, bytes)
            diagnostics.Dispose()
            Engineer_Mode(False)
        End Try
    End Sub

    <Fact>
    Public Sub TheDiagnosticReportShowsAWorkbookAndDrawsItsPage()
        Engineer_Mode(False)
        Dim strFile As String = Path.Combine(Instrument.Root, "report.xls")
        ' The text is tab-separated names and values under a sheet heading, with three records:
        ' 0.69, 0.70 and 0.71 on 1.0 mm, and 0.139, 0.140 and 0.141 on 0.2 mm.
        File.WriteAllLines(strFile, {"[Sheet1]", "Date" & vbTab & "2026-03-04", "Measurement Type" & vbTab & "Diagnostic", "SerialNumber" & vbTab & "777002",
                                     "Detector S/N" & vbTab & "USB4C00001", "Replicates" & vbTab & "3", "Light Instensity" & vbTab & "10000" & vbTab & "9000",
                                     "CCE" & vbTab & "1.025" & vbTab & "0.98", "Record No." & vbTab & "1.0 mm" & vbTab & "0.2 mm",
                                     "1" & vbTab & "0.69" & vbTab & "0.139", "2" & vbTab & "0.70" & vbTab & "0.140", "3" & vbTab & "0.71" & vbTab & "0.141"})
        g_MySystemInfo.SpecValue.AcceptableStdDev10mm = 0.01
        Assert.True(Report_LoadFromExcel(strFile))
        Using report As New formDiagnosticReport
            ' The expected CCE code joins 1.025 and 0.98 in thousandths, 1025 and 0980, with the
            ' light intensities 10000 and 9000 as 5 digits each.
            report.Show()
            'Product: model, serial, detector, software, CCE code.
            Assert.Equal({"777002", "USB4C00001", "10250980-1000009000"}, {report.gridProductInfo.Rows(1).Cells(1).Value, report.gridProductInfo.Rows(2).Cells(1).Value, report.gridProductInfo.Rows(4).Cells(1).Value})
            'Target, replicates, acceptable, measured deviation (of n), status.
            Assert.Equal({"0.7000", "3", "0.0100", "0.0082", "Pass"}, Enumerable.Range(0, 5).Select(Function(i) CStr(report.gridDiagnosticSummary.Rows(i).Cells(1).Value)))
            ' The 0.0082 above is the deviation of n: the mean is 0.70, the deviations are ±0.01
            ' and 0, and the root of 0.0002 / 3 is 0.0082, within the 0.01 allowed.
            Assert.Equal("Fail", report.gridDiagnosticSummary.Rows(4).Cells(2).Value)
            ' Moving the current cell must leave nothing selected in either grid.
            report.gridProductInfo.CurrentCell = report.gridProductInfo.Rows(1).Cells(1)
            report.gridDiagnosticSummary.CurrentCell = report.gridDiagnosticSummary.Rows(1).Cells(1)
            Assert.Empty(report.gridProductInfo.SelectedCells)
            Assert.Empty(report.gridDiagnosticSummary.SelectedCells)

            'Its page, drawn on a letter-size picture as no printer is installed here.
            Dim page As New System.Drawing.Bitmap(850, 1100)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(page)
                g.Clear(System.Drawing.Color.White)
                ' At 100 per inch, the margin rectangle leaves an inch on each side of the
                ' letter-size page.
                Dim args As New Drawing.Printing.PrintPageEventArgs(g, New System.Drawing.Rectangle(100, 100, 650, 900), New System.Drawing.Rectangle(0, 0, 850, 1100), Nothing)
                ' OnPrintPage is protected, so reflection calls it to run the document's PrintPage
                ' handlers on this picture.
                GetType(Drawing.Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(report.PrintDocument1, {args})
            End Using
            ' More than 20 dark pixels down the middle column show that the page drew something
            ' there.
            Assert.True(Enumerable.Range(0, 1100).Count(Function(y) page.GetPixel(425, y).R < 128) > 20)
        End Using
        g_MySystemInfo.SpecValue.AcceptableStdDev10mm = 0
    End Sub
End Class
