Imports System.IO

''' <summary>
''' formProteinAssay and the formRegressionCurve it opens, from the main menu, against the stand-in
''' spectrometer. Standards 0, 25, 50 and 100 µg/ml read 0.05, 0.30, 0.55 and 1.05 (10 mm), before
''' the instrument's CCE of 1.025.
''' </summary>
Public Class ProteinAssayTests
    ''' <summary>
    ''' Kept as strings because each one is typed into column 1 of the standards grid. The four
    ''' points lie on one line of slope 0.01 per µg/ml and intercept 0.05 (25 µg/ml adds 0.25), so a
    ''' fit of single readings is exact apart from the instrument's scaling.
    ''' </summary>
    Private Shared ReadOnly Concentrations() As String = {"0", "25", "50", "100"}
    ''' <summary>
    ''' Indexed in step with Concentrations: entry i is the reading taken for standard row i.
    ''' </summary>
    Private Shared ReadOnly Absorbances() As Double = {0.05, 0.3, 0.55, 1.05}

    'A drop that reads the same absorbance (10 mm) at every wavelength.
    Private Shared Sub PutDrop(ByVal absorbance As Double)
        ' The invariant culture keeps the decimal point a '.' on any machine. Each line of the
        ' sample text is a wavelength and an absorbance. The 562, 595 and 750 nm read by the three
        ' assays all fall between these two points.
        Dim text As String = absorbance.ToString(Globalization.CultureInfo.InvariantCulture)
        Instrument.PutSample("400 " & text & vbLf & "900 " & text & vbLf)
    End Sub

    ''' <summary>
    ''' Takes the menu button as a selector, so the same helper opens the BCA, Bradford or Lowry
    ''' assay.
    ''' </summary>
    Private Shared Function OpenAssay(ByVal button As Func(Of formMainMenu, Button)) As formProteinAssay
        Dim menu As formMainMenu = Instrument.Start()
        ' The assay buttons are clicked with page 0 of the menu's tab control selected.
        menu.TabControl1.SelectedIndex = 0
        button(menu).PerformClick()
        ' The form is read back through the My.Forms default instance, so the menu button is
        ' expected to have opened that same instance.
        Return Q5000.My.MyProject.Forms.formProteinAssay
    End Function

    'Blank, then the standards as the user types their concentrations and measures them.
    Private Shared Function MeasureStandards(ByVal button As Func(Of formMainMenu, Button)) As formProteinAssay
        Dim assay As formProteinAssay = OpenAssay(button)
        ' An empty sample text gives the blank reading that the standards are measured against.
        Instrument.PutSample("")
        assay.buttonBlank.PerformClick()
        For i As Integer = 0 To Concentrations.Length - 1
            ' The current cell sets the row that the following Measure click fills. Column 1 holds
            ' the concentration.
            assay.gridStandards.CurrentCell = assay.gridStandards.Rows(i).Cells(1)
            assay.gridStandards.Rows(i).Cells(1).Value = Concentrations(i)
            PutDrop(Absorbances(i))
            assay.buttonMeasure.PerformClick()
        Next
        Return assay
    End Function

    ''' <summary>
    ''' Most tests start here: a BCA assay with the blank and all four standards measured once, the
    ''' last one on row 3.
    ''' </summary>
    Private Shared Function Bca() As formProteinAssay
        Return MeasureStandards(Function(menu) menu.buttonProteinBCA)
    End Function

    'A click on a cell, as the grid raises it.
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer)
        ' Setting CurrentCell alone does not raise CellClick. OnCellClick is protected, so it is
        ' called through reflection, and the form's handler runs as it would for a mouse click.
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(grid, New Object() {New DataGridViewCellEventArgs(column, row)})
    End Sub

    'Opens the standard curve window and runs the given steps in it before its Exit.
    Private Shared Sub ViewCurve(ByVal assay As formProteinAssay, ByVal steps As Action(Of formRegressionCurve))
        ' The handler runs when the curve window appears. Exit comes after the caller's steps, so
        ' assertions inside the steps see the window open, and the caller's checks run once it has
        ' closed.
        Instrument.Answer("formRegressionCurve", Sub(curve As formRegressionCurve)
                                                     steps(curve)
                                                     curve.buttonExit.PerformClick()
                                                 End Sub)
        assay.buttonViewDetial.PerformClick()
        'The program keeps the closed window, with its row ticks, for the next view.
        Q5000.My.MyProject.Forms.formRegressionCurve.Dispose()
    End Sub

    'Types the file name into the file dialog and confirms it, then answers the message box that
    'follows, if a reply is given.
    Private Shared Sub AnswerFile(ByVal fileName As String, Optional ByVal reply As DialogResult = DialogResult.None)
        ' When a reply is given, the message box answer is registered before Save or Open is
        ' pressed, because that press is what brings the box up.
        Instrument.Answer("DialogForm", Sub(dialog)
                                            If reply <> DialogResult.None Then AnswerBox(reply)
                                            ' Only the editable (DropDown) combo box is the file
                                            ' name field; other combo boxes are left alone.
                                            For Each box As ComboBox In dialog.Controls.OfType(Of ComboBox)()
                                                If box.DropDownStyle = ComboBoxStyle.DropDown Then box.Text = fileName
                                            Next
                                            ' Picks whichever of Save or Open the dialog shows, so
                                            ' one helper serves both archiving and loading. First
                                            ' throws if neither button exists.
                                            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                                        End Sub)
    End Sub

    Private Shared Sub AnswerBox(ByVal result As DialogResult)
        ' Setting DialogResult on a modal form closes it with that result, which is how the box's
        ' button is answered.
        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = result)
    End Sub

    'What the Excel stand-in prints while the action runs.
    Private Shared Function Printed(ByVal action As Action) As String
        ' Everything written to Console.Out during the action is collected here.
        Dim console As New StringWriter()
        Dim standard As TextWriter = System.Console.Out
        System.Console.SetOut(console)
        Try
            action()
        Finally
            ' The restore sits in Finally so that a failing action does not leave later tests
            ' writing into this writer.
            System.Console.SetOut(standard)
        End Try
        Return console.ToString()
    End Function

    'The lines of the text report that the action writes without Excel; the report is removed.
    Private Shared Function TextReport(ByVal action As Action) As String()
        ' The working directory and gbln_noExcel are both changed only for the action. Finally
        ' puts them back even when the action throws.
        Dim folder As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = gstr_archiveFolder_Data
        gbln_noExcel = True
        Try
            action()
        Finally
            gbln_noExcel = False
            Environment.CurrentDirectory = folder
        End Try
        ' Single throws on zero or several matches. Deleting the file below keeps the next call
        ' from finding a leftover report.
        Dim reportFile As String = Directory.GetFiles(gstr_archiveFolder_Data, "report_*.txt").Single()
        Dim report() As String = File.ReadAllLines(reportFile)
        File.Delete(reportFile)
        Return report
    End Function

    <Fact>
    Public Sub StandardsGiveTheFitAndASampleItsConcentration()
        Dim assay As formProteinAssay = Bca()
        ' The text box still shows standard 3's first reading, the last one measured by Bca.
        Dim first As Double = CDbl(assay.textboxAbsorbance.Text)
        ' The current cell is still on row 3, so this becomes a second reading of the 100 µg/ml
        ' standard.
        PutDrop(1.1)
        assay.buttonMeasure.PerformClick()

        'Standard 3 averages its two readings, and the line runs through the four averages.
        Assert.Equal("2", assay.gridStandards.Rows(3).Cells(2).Value.ToString())
        ' Column 2 counts the readings and column 3 shows their mean to four places. The expected
        ' text is built the same way from the two displayed readings.
        Assert.Equal(((first + CDbl(assay.textboxAbsorbance.Text)) / 2).ToString("F4"), assay.gridStandards.Rows(3).Cells(3).Value)
        For i As Integer = 0 To 3
            ' Every standard's average must lie within 0.01 of the line held in the global slope
            ' and intercept.
            Assert.InRange(CDbl(assay.gridStandards.Rows(i).Cells(3).Value) - gdbl_regressionSlope * CDbl(Concentrations(i)) - gdbl_regressionIntercept, -0.01, 0.01)
        Next
        Assert.InRange(gdbl_regressionSlope, 0.0098, 0.0099)
        ' The fit is not exact, because standard 3 now averages 1.05 and 1.1 (1.075 before
        ' scaling), while the line through the other three standards predicts 1.05.
        Assert.Equal("0.9999", assay.lblRsquared.Text)

        'A click on a column header, as the grid gives it, and a point typed while the grid is not
        'editing change nothing.
        Dim grid As DataGridView = assay.gridStandards
        ' A row index of -1 is how DataGridView reports a click on a column header.
        GetType(formProteinAssay).GetMethod("gridStandards_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(assay, {grid, New DataGridViewCellEventArgs(1, -1)})
        For Each raise As KeyValuePair(Of String, EventArgs) In {New KeyValuePair(Of String, EventArgs)("OnKeyPress", New KeyPressEventArgs("."c)),
                                                                 New KeyValuePair(Of String, EventArgs)("OnValidated", EventArgs.Empty)}
            ' OnKeyPress and OnValidated are protected on Control. Raising them on the grid
            ' itself, rather than on an editing control, imitates a key typed while no cell is
            ' being edited.
            GetType(Control).GetMethod(raise.Key, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {raise.Value})
        Next
        Assert.Equal("100", grid.Rows(3).Cells(1).Value.ToString())

        ' Checked is also set directly, so that sample mode holds whatever the click alone does.
        assay.radiobuttonSample.PerformClick()
        assay.radiobuttonSample.Checked = True
        PutDrop(0.8)
        assay.buttonMeasure.PerformClick()
        ' The sample goes to row 0 of the same grid and is given an auto-numbered name.
        Assert.Equal("My Sample -1", assay.gridStandards.Rows(0).Cells(0).Value)
        ' The concentration is the fit inverted, (A − intercept) / slope, allowing 0.02 for
        ' rounding of the displayed texts.
        Assert.InRange((CDbl(assay.textboxAbsorbance.Text) - gdbl_regressionIntercept) / gdbl_regressionSlope - CDbl(assay.textboxConcentration.Text), -0.02, 0.02)
        Assert.Equal(assay.textboxConcentration.Text, assay.gridStandards.Rows(0).Cells(1).Value)

        'An ID that is a whole sample name starts its own numbering.
        assay.textboxSampleID.Text = "My Sample -1"
        ' The ID number starts again at 0 for the new base name.
        Assert.Equal("0", assay.textboxIDNumber.Text)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub EachAssayReadsAtItsOwnWavelength()
        ' Entry i goes with wavelength Choose(i + 1, ...) below. Choose is 1-based, hence the + 1.
        Dim buttons() As Func(Of formMainMenu, Button) = {
            Function(menu) menu.buttonProteinBCA, Function(menu) menu.buttonProteinBradford, Function(menu) menu.buttonProteinLowry}
        ' The plateau height expected at each assay's wavelength.
        Dim heights() As Double = {0.3, 0.6, 0.9}
        For i As Integer = 0 To 2
            Dim assay As formProteinAssay = OpenAssay(buttons(i))
            Instrument.PutSample("")
            assay.buttonBlank.PerformClick()
            'Plateaus 0.3 at 562 nm, 0.6 at 595 nm and 0.9 at 750 nm, nothing elsewhere.
            Instrument.PutSample("558 0" & vbLf & "560 0.3" & vbLf & "564 0.3" & vbLf & "566 0" & vbLf &
                                 "591 0" & vbLf & "593 0.6" & vbLf & "597 0.6" & vbLf & "599 0" & vbLf &
                                 "746 0" & vbLf & "748 0.9" & vbLf & "752 0.9" & vbLf & "754 0" & vbLf)
            ' Each plateau spans 4 nm centred on its assay's wavelength, so only the right plateau
            ' can give the expected height.
            assay.buttonMeasure.PerformClick()
            Assert.Equal("Abs (" & Choose(i + 1, 562, 595, 750) & " nm)", assay.lblAbsorbance.Text)
            ' The ±10% range allows for the instrument's scaling. For example, 0.3 times the CCE
            ' of 1.025 is 0.3075, inside 0.27 to 0.33.
            Assert.InRange(CDbl(assay.textboxAbsorbance.Text), heights(i) * 0.9, heights(i) * 1.1)
            assay.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub LoadedCurveFitsEveryRowWhateverWasIgnoredBefore()
        Dim assay As formProteinAssay = Bca()
        ' The slope of the full four-standard fit, to be compared with the reloaded curve.
        Dim slope As Double = gdbl_regressionSlope
        Dim fileName As String = Path.Combine(gstr_archiveFolder_Source, "bca.std")
        'A file that another program holds open is reported, not said to be archived.
        Dim caption As String = Nothing
        ' FileMode.Create makes the file exist and FileShare.None denies it to everyone else, so
        ' the program's save is prompted to replace it and then fails.
        Using held As New FileStream(fileName, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Instrument.Answer("DialogForm", Sub(dialog)
                                                ' The replies are registered inside one another in
                                                ' the order the windows come: the file dialog, then
                                                ' the replace question (answered Yes), then the
                                                ' error box, whose caption is kept.
                                                Instrument.Answer("MessageBoxForm", Sub(replace)
                                                                                        Instrument.Answer("MessageBoxForm", Sub(box)
                                                                                                                                caption = box.Text
                                                                                                                                box.DialogResult = DialogResult.OK
                                                                                                                            End Sub)
                                                                                        replace.DialogResult = DialogResult.Yes
                                                                                    End Sub)
                                                dialog.Controls.OfType(Of ComboBox)().First(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                                dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                            End Sub)
            assay.btnStandard_Archive.PerformClick()
        End Using
        ' The Using block has released the handle by now, so the file can be deleted before the
        ' real save.
        File.Delete(fileName)
        Assert.Equal("Error", caption)
        ' The file is gone now, so the save goes through, and the box that follows it is answered
        ' OK.
        AnswerFile(fileName, DialogResult.OK)
        assay.btnStandard_Archive.PerformClick()

        'Standard 1 is ignored in the curve window; then the saved curve is loaded over it.
        ViewCurve(assay, Sub(curve)
                             ClickCell(curve.gridAbsorbance, 1, 0)
                             curve.btnIgnoreSelected.PerformClick()
                         End Sub)
        ' Ignoring standard 1 changed the fit, so the equality after loading shows that the loaded
        ' curve replaced the ignore.
        Assert.NotEqual(slope, gdbl_regressionSlope)
        ' This reply is registered apart from the file dialog, so the box is answered whenever it
        ' comes up during the load.
        AnswerBox(DialogResult.Yes)
        AnswerFile(fileName)
        assay.btnStandard_Loadting.PerformClick()

        ' A loaded standard shows STD instead of a count of readings.
        Assert.Equal("STD", assay.gridStandards.Rows(1).Cells(2).Value)
        ' The loaded curve uses all four standards again and gives the saved slope to six places.
        Assert.Equal(slope, gdbl_regressionSlope, 6)
        ' After a load, Measure is disabled and sample mode becomes available.
        Assert.False(assay.buttonMeasure.Enabled)
        Assert.True(assay.radiobuttonSample.Enabled)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub AnotherAssaysCurveIsRefused()
        ' The curve is a BCA curve, with four real points followed by four zero slots.
        Dim curve As New formProteinAssay.StandardCurve With {.method = "Protein_BCA", .concentration = {0, 25, 50, 100, 0, 0, 0, 0}, .absorbance = {0.05, 0.3, 0.55, 1.05, 0, 0, 0, 0}}
        Dim fileName As String = Path.Combine(gstr_archiveFolder_Source, "other.std")
        Dim assay As formProteinAssay = OpenAssay(Function(menu) menu.buttonProteinBradford)
        ' FilePut writes the structure in Visual Basic's binary record layout. File number 1 must
        ' not already be open.
        FileOpen(1, fileName, OpenMode.Binary, OpenAccess.Write)
        FilePut(1, curve)
        FileClose(1)

        AnswerFile(fileName, DialogResult.OK)
        assay.btnStandard_Loadting.PerformClick()

        ' A refused curve leaves no regression points and keeps sample mode disabled.
        Assert.Equal(0, gint_regressionPoints)
        Assert.False(assay.radiobuttonSample.Enabled)
        assay.Dispose()
    End Sub
    'Two samples measured on the standards' curve.
    Private Shared Function TwoSamples() As formProteinAssay
        Dim assay As formProteinAssay = Bca()
        assay.radiobuttonSample.PerformClick()
        assay.radiobuttonSample.Checked = True
        ' Each new sample goes on top, so 0.8 ends up on row 0 and 0.4 on row 1.
        For Each absorbance As Double In {0.4, 0.8}
            PutDrop(absorbance)
            assay.buttonMeasure.PerformClick()
        Next
        Return assay
    End Function

    <Fact>
    Public Sub SamplesGoToExcelOrTheTextReport()
        Dim assay As formProteinAssay = TwoSamples()
        ' Row 1 holds the older sample. Its cells are joined with tabs, as a spreadsheet row.
        Dim oldest As String = String.Join(vbTab, (From c In assay.gridStandards.Rows(1).Cells.Cast(Of DataGridViewCell)() Select CStr(c.Value)))

        Dim sheet As String = Printed(Sub() assay.buttonReport.PerformClick())
        Assert.StartsWith("Name" & vbTab & "Concentration" & vbTab, sheet)
        ' Carriage returns are removed so that the match works with either line ending.
        Assert.Contains(vbLf & oldest & vbLf, sheet.Replace(vbCr, ""))

        Dim report() As String = TextReport(AddressOf assay.buttonReport.PerformClick)
        Assert.Equal(3, report.Length)
        ' In the text report the same row is comma-separated and ends with a trailing comma.
        Assert.Equal(oldest.Replace(vbTab, ",") & ",", report(1))
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheSampleTableAfterAsking()
        Dim assay As formProteinAssay = TwoSamples()
        assay.buttonReport.PerformClick()

        ' No keeps the table, with the newest sample still on row 0.
        AnswerBox(DialogResult.No)
        assay.buttonClearData.PerformClick()
        Assert.Equal("My Sample -2", assay.gridStandards.Rows(0).Cells(0).Value)
        AnswerBox(DialogResult.Yes)
        assay.buttonClearData.PerformClick()
        ' Yes empties the cells but keeps all eight grid rows, and Report is disabled.
        Assert.Null(assay.gridStandards.Rows(1).Cells(0).Value)
        Assert.Equal(8, assay.gridStandards.Rows.Count)
        Assert.False(assay.buttonReport.Enabled)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub DelSelectedDropsAStandardAndResetAllClearsThem()
        Dim assay As formProteinAssay = Bca()
        ' The current cell selects standard 3 (100 µg/ml) for deletion.
        assay.gridStandards.CurrentCell = assay.gridStandards.Rows(3).Cells(0)
        assay.buttonDeleteSelected.PerformClick()
        Assert.Equal(3, gint_regressionPoints)
        Assert.Equal("0", assay.gridStandards.Rows(3).Cells(3).Value.ToString())
        ' The three standards left (0, 25, 50 at 0.05, 0.30, 0.55) lie exactly on one line, so R²
        ' shows 1.0000.
        Assert.Equal("1.0000", assay.lblRsquared.Text)

        assay.buttonResetAll.PerformClick()
        Assert.Equal(0, gint_regressionPoints)
        ' Index (standard, 0) holds a standard's average reading, and reset zeroes it.
        Assert.Equal(0.0, gdbl_regression_OpticalDensity(1, 0))
        Assert.Equal("0", assay.gridStandards.Rows(1).Cells(1).Value.ToString())
        Assert.False(assay.radiobuttonSample.Enabled)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub SaveGraphWritesThePictureToTheDataFolder()
        Dim assay As formProteinAssay = OpenAssay(Function(menu) menu.buttonProteinLowry)
        assay.buttonSaveGraphic.PerformClick()
        ' Single requires exactly one matching image, so a picture left over from an earlier run
        ' fails this check.
        Assert.Single(Directory.GetFiles(gstr_archiveFolder_Data, "imgProteinLowryAssay_*.png"))
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub TheScaleStepsByTenthsBelowOne()
        Dim assay As formProteinAssay = OpenAssay(Function(menu) menu.buttonProteinBCA)
        ' Stepping down from 1 gives 0.9 and stepping up returns to 1, so the step is 0.1 just
        ' below one.
        assay.nmcMaxAbsorbance.Value = 1
        assay.nmcMaxAbsorbance.DownButton()
        Assert.Equal(0.9D, assay.nmcMaxAbsorbance.Value)
        assay.nmcMaxAbsorbance.UpButton()
        Assert.Equal(1D, assay.nmcMaxAbsorbance.Value)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub ExitAsksAndTheMenuComesBack()
        Dim assay As formProteinAssay = OpenAssay(Function(menu) menu.buttonProteinBradford)
        ' No keeps the assay open; Yes below disposes it and brings the menu back.
        AnswerBox(DialogResult.No)
        assay.buttonExit.PerformClick()
        Assert.True(assay.Visible)

        AnswerBox(DialogResult.Yes)
        assay.buttonExit.PerformClick()
        Assert.True(assay.IsDisposed)
        Assert.True(Instrument.Start().Visible)
    End Sub

    <Fact>
    Public Sub CurveWindowRecomputesTheAverageWhenAReadingIsIgnoredOrRestored()
        Dim assay As formProteinAssay = Bca()
        ' The fourth standard's first reading, as displayed.
        Dim first As String = assay.textboxAbsorbance.Text
        PutDrop(1.1)
        assay.buttonMeasure.PerformClick()
        Dim average As String = assay.gridStandards.Rows(3).Cells(3).Value

        ViewCurve(assay, Sub(curve)
                             ' In the curve window, column 4 holds the first reading, column 5 the
                             ' second and column 3 their average.
                             Assert.Equal(first, curve.gridAbsorbance.Rows(3).Cells(4).Value)
                             Assert.Equal(average, curve.gridAbsorbance.Rows(3).Cells(3).Value)
                             Assert.Equal("4", curve.txtPoints.Text)
                             Assert.Equal(2D, curve.nmcMaxAbsorbance.Value)
                             ' Ignoring the second reading leaves the first alone as the average,
                             ' and the button turns into Restore.
                             ClickCell(curve.gridAbsorbance, 3, 5)
                             curve.btnIgnoreSelected.PerformClick()
                             Assert.Equal(first, curve.gridAbsorbance.Rows(3).Cells(3).Value)
                             Assert.Equal("Restore", curve.btnIgnoreSelected.Text)
                             curve.btnIgnoreSelected.PerformClick()
                             Assert.Equal(average, curve.gridAbsorbance.Rows(3).Cells(3).Value)

                             'In the text export standard 3's second reading stands under its first.
                             Dim readings() As String = (From line In TextReport(AddressOf curve.btnExportData.PerformClick) Where line.StartsWith("1" & vbTab) OrElse line.StartsWith("2" & vbTab)).ToArray()
                             ' Both readings must sit at the same column position in their export
                             ' lines.
                             Assert.Equal(Array.LastIndexOf(readings(0).Split(CChar(vbTab)), first), Array.LastIndexOf(readings(1).Split(CChar(vbTab)), assay.textboxAbsorbance.Text))
                             ' A third press ignores the second reading again, so the window
                             ' closes with it ignored, and the assay grid then shows the first
                             ' reading as the average.
                             curve.btnIgnoreSelected.PerformClick()
                         End Sub)

        Assert.True(assay.Visible)
        Assert.Equal(first, assay.gridStandards.Rows(3).Cells(3).Value)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub AnIgnoredStandardIsLeftOutOfTheFitAndTheExport()
        Dim assay As formProteinAssay = Bca()
        Dim sheet As String = Nothing
        ViewCurve(assay, Sub(curve)
                             'A click on an empty reading of the ticked row leaves the row chosen.
                             ClickCell(curve.gridAbsorbance, 1, 0)
                             ' Row 1 has only one reading, so column 5 is empty and the ignore
                             ' still applies to the whole row.
                             ClickCell(curve.gridAbsorbance, 1, 5)
                             curve.btnIgnoreSelected.PerformClick()
                             sheet = Printed(Sub() curve.btnExportData.PerformClick()).Replace(vbCr, "")
                         End Sub)

        ' The averages of the standards left in: 0, 50 and 100 µg/ml.
        Dim averages() As Double = (From i In {0, 2, 3} Select gdbl_regression_OpticalDensity(i, 0)).ToArray()
        Assert.Contains("Concentration" & vbTab & "0" & vbTab & "50" & vbTab & "100" & vbLf, sheet)
        Assert.Contains("Ave Absorbance" & vbTab & String.Join(vbTab, averages) & vbLf, sheet)
        ' The points at 0, 50 and 100 lie on one line, so the fit's slope equals the slope between
        ' the last two. Before scaling that is (1.05 − 0.55) / 50 = 0.01.
        Assert.Equal((averages(2) - averages(1)) / 50, gdbl_regressionSlope, 3)
        assay.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteShiftsTheReadingsAndDropsAStandard()
        Dim assay As formProteinAssay = Bca()
        PutDrop(1.1)
        assay.buttonMeasure.PerformClick()
        Dim second As String = assay.textboxAbsorbance.Text

        ViewCurve(assay, Sub(curve)
                             ' Deleting the first reading shifts the second into column 4, where
                             ' it also becomes the average. The numbers are compared as values
                             ' because the two cells may format them differently.
                             ClickCell(curve.gridAbsorbance, 3, 4)
                             curve.btnDeleteSelected.PerformClick()
                             Assert.Equal(CDbl(second), CDbl(curve.gridAbsorbance.Rows(3).Cells(4).Value))
                             Assert.Equal(second, curve.gridAbsorbance.Rows(3).Cells(3).Value)
                             ' A click in column 0 selects the whole standard, so the delete drops
                             ' standard 2 and leaves three points.
                             ClickCell(curve.gridAbsorbance, 2, 0)
                             curve.btnDeleteSelected.PerformClick()
                             Assert.Equal("3", curve.txtPoints.Text)
                         End Sub)

        ' Back in the assay, standard 3 has one reading left and standard 2 has none.
        Assert.Equal("1", assay.gridStandards.Rows(3).Cells(2).Value.ToString())
        Assert.Equal("0", assay.gridStandards.Rows(2).Cells(2).Value.ToString())
        Assert.Equal(3, gint_regressionPoints)
        assay.Dispose()
    End Sub
End Class
