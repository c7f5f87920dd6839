Imports System.IO
Imports System.Reflection

Public Class NucleicAcidTests
    Inherits MeasurementTests

    Private ReadOnly mForm As formDNA

    Public Sub New()
        Menu.buttonDNA.PerformClick()
        mForm = Q5000.My.MyProject.Forms.formDNA
        Uses(mForm.buttonBlank, mForm.buttonMeasure, mForm.buttonReport, mForm.buttonSaveGraphic, mForm.bgwMoveBack)
    End Sub

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' Calls a protected On method through reflection on the target's runtime type or one of
        ' its base types, so the event fires as it would from Windows.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    <Fact>
    Public Sub BlankThenMeasureAddsTheNewestRowOnTop()
        ' Without the baseline the values are the drop times 1.025.
        mForm.ckBaseline.Checked = False
        Blank()
        Measure()
        Measure()

        ' Read on 1.0 mm: A260 0.8 x 1.025 = 0.820, A280 0.410, A230 0.615; dsDNA 50 x 0.820.
        Assert.Equal("True||2|My Sample|2|dsDNA|260|0.820|0.820|0.410|2.00|1.33|41.000", Row(mForm.gridRecord, 0, 10, 11))
        Assert.Equal("True||1|My Sample|1|dsDNA|260|0.820|0.820|0.410|2.00|1.33|41.000", Row(mForm.gridRecord, 1, 10, 11))
        Assert.Equal(4, mForm.gridRecord.Rows.Count)
    End Sub

    <Fact>
    Public Sub TheConcentrationFollowsTheSampleTypeAndTheBaseline()
        Blank()
        Measure()
        ' The baseline at 340 nm (0.205) is taken off every point.
        Assert.EndsWith("|dsDNA|260|0.615|0.615|0.205|3.00|1.50|30.750", Row(mForm.gridRecord, 0, 10, 11))

        ' The type is changed on a cleared table, and asks for a new blank.
        For Each typeAndConcentration As String() In {New String() {"ssDNA", "20.295"}, New String() {"RNA", "24.600"}, New String() {"Other", "15.375"}}
            ' Clearing with No drops the table without exporting it.
            Boxes(DialogResult.No, AddressOf mForm.buttonClearData.PerformClick)
            ' Exactly one box appears, captioned "Warnning" as the form spells it.
            Assert.Equal({"Warnning"}, Boxes(DialogResult.OK, Sub() mForm.comboboxSampleType.Text = typeAndConcentration(0)))
            ' The factor box can be edited only for "Other"; Leave commits the 25 typed, and 25 x
            ' 0.615 gives 15.375.
            If Not mForm.txtSampleTypeValue.ReadOnly Then
                mForm.txtSampleTypeValue.Text = "25"
                Raise(mForm.txtSampleTypeValue, "OnLeave", EventArgs.Empty)
            End If
            Blank()
            Measure()
            ' The expected values are the type's factor times 0.615: 33 gives 20.295 and 40 gives
            ' 24.600.
            Assert.EndsWith("|" & typeAndConcentration(0) & "|260|0.615|0.615|0.205|3.00|1.50|" & typeAndConcentration(1), Row(mForm.gridRecord, 0, 10, 11))
        Next
    End Sub

    <Fact>
    Public Sub AHighDropIsReadOnTheShortPathAndRaisesTheScale()
        mForm.ckBaseline.Checked = False
        Blank()
        Measure(20)

        ' 16 x 0.980: the pre-scan's 0.2 mm reading at 260 nm, 0.31 x 5, is above 1. The scale
        ' stops at 16, one above the first point of the rise past 15.
        Assert.Equal(15.68, CDbl(mForm.textboxAbsorbance260.Text), 2)
        Assert.Equal(16D, mForm.nmcMaxAbsorbance.Value)
    End Sub

    <Fact>
    Public Sub ATypeChangeAfterTheBlankAndMissingEntriesAreRefused()
        Blank()
        ' A type change after the blank warns and disables Measure until the type goes back.
        Assert.Equal({"Warnning"}, Boxes(DialogResult.OK, Sub() mForm.comboboxSampleType.Text = "RNA"))
        Assert.False(mForm.buttonMeasure.Enabled)
        Assert.Empty(Boxes(DialogResult.OK, Sub() mForm.comboboxSampleType.Text = "dsDNA"))
        Assert.True(mForm.buttonMeasure.Enabled)

        mForm.textboxSampleID.Text = " "
        ' A blank sample ID is refused with a box captioned with the model number.
        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.OK, AddressOf mForm.buttonMeasure.PerformClick))

        ' "Other" comes with a factor of 0 until one is typed.
        mForm.textboxSampleID.Text = "A"
        Boxes(DialogResult.OK, Sub() mForm.comboboxSampleType.Text = "Other")
        Blank()
        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.OK, AddressOf mForm.buttonMeasure.PerformClick))
        ' A factor of 0 is refused, and no row is added.
        Assert.Null(mForm.gridRecord.Rows(0).Cells(2).Value)
    End Sub

    <Fact>
    Public Sub TheBlankReminderShowsAfterThirtyMinutes()
        Dim reminder As Control = mForm.Controls.Find("lblBlank_TimeOut", True)(0)
        Blank()
        Raise(mForm.tmrBlank_TimeOut, "OnTick", EventArgs.Empty)
        Assert.False(reminder.Visible)

        ' Moving the blank time back 31 minutes takes it past the thirty-minute limit on the next
        ' tick.
        GetType(formDNA).GetField("m_blankTime", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(mForm, Now.AddMinutes(-31))
        Raise(mForm.tmrBlank_TimeOut, "OnTick", EventArgs.Empty)
        Assert.True(reminder.Visible)

        Blank()
        ' A new blank hides the reminder again.
        Assert.False(reminder.Visible)
    End Sub

    <Fact>
    Public Sub TheGraphFollowsTheCursorTheScaleAndTheSelectedRow()
        mForm.ckBaseline.Checked = False
        Blank()
        Measure()
        Measure(2)

        ' Dragging the cursor from 260 to 280 nm reads the newest curve there.
        Dim drawing As Single = g_MyWindow.Width - 60
        ' The plot keeps a margin of 30 px and an offset of 6 %, then spreads 140 nm over 92 % of
        ' the drawing; with a drawing 1000 px wide, 260 nm lands at 30 + 60 + 40 x 920 / 140,
        ' which is 353.
        Dim x As Func(Of Integer, Integer) = Function(nm) CInt(30 + drawing * 0.06 + (nm - 220) * drawing * 0.92 / 140)
        Dim box As PictureBox = mForm.PictureBox_Spectrum
        ' Moving before the press sets the cursor's start; the drag then ends at 280 nm.
        Raise(box, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x(260), 100, 0))
        Raise(box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x(260), 100, 0))
        Raise(box, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x(280), 100, 0))
        Raise(box, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x(280), 100, 0))
        ' The newest curve is the drop doubled, so 280 nm reads 0.4 x 2 x 1.025 = 0.820.
        Assert.StartsWith("True||2|My Sample|2|dsDNA|280|0.820|", Row(mForm.gridRecord, 0))

        mForm.nmcWave.Value = 230
        ' At 230 nm it reads 0.6 x 2 x 1.025 = 1.230.
        Assert.StartsWith("True||2|My Sample|2|dsDNA|230|1.230|", Row(mForm.gridRecord, 0))

        Dim chart As Object = box.Image
        mForm.nmcMaxAbsorbance.Value = 2
        ' Changing the scale redraws into a new Image.
        Assert.NotSame(chart, box.Image)

        ' The older row draws its own curve at its own wavelength.
        mForm.gridRecord.CurrentCell = mForm.gridRecord.Rows(1).Cells(3)
        Assert.Same(g_curveDictionary(1).data_1, gdbl_myCurveArray)
        ' Row 1 was the undoubled drop, so 260 nm reads 0.820.
        Assert.Equal("0.820", mForm.textboxAbsorbance.Text)

        ' The multi-curve view draws the checked rows; a click on the box takes a curve out.
        mForm.chkMultiLine.Checked = True
        Assert.True(mForm.gridRecord.Columns(0).Visible)
        Raise(mForm.gridRecord, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        ' A click in the check column turns that row's box off.
        Assert.Equal(False, mForm.gridRecord.Rows(0).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub TheTableTheGraphAndOneSpectrumAreExported()
        Dim exported As String() = MeasureAndExport()
        Assert.Contains(String.Join(vbTab, {"1", "My Sample", "1", "dsDNA", "260", "0.615", "0.615", "0.205"}), exported(0))
        Assert.Contains(vbTab & "30.750" & vbTab, exported(0))
        Assert.StartsWith("No.,Sample ID,ID#,Sample Type,SW (nm),SW Abs,", exported(1))
        Assert.Contains(vbLf & "1,My Sample,1,dsDNA,260,0.615,0.615,0.205,", exported(1))
        Assert.Contains(",30.750,", exported(1))
        Assert.StartsWith("imgNucleicAcid_", exported(2))

        Dim spectrum As String = Path.Combine(Instrument.Root, "spectrum.txt")
        Assert.True(gf_CurveData_To_Text(spectrum, 1))
        Dim lines As String() = File.ReadAllLines(spectrum)
        Assert.Equal(142, lines.Length)
        Assert.StartsWith("260" & vbTab & vbTab, lines(41))
        Assert.Equal(0.615, CDbl(lines(41).Substring(5)), 3)
    End Sub

    <Fact>
    Public Sub ClearAsksToSaveFirst()
        Blank()
        Measure()

        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.Cancel, AddressOf mForm.buttonClearData.PerformClick))
        ' Cancel leaves the table as it was.
        Assert.Equal(1, mForm.gridRecord.Rows(0).Cells(2).Value)

        ' Yes exports the table to Excel before clearing it.
        Dim sheet As String = Printed(Sub() Boxes(DialogResult.Yes, AddressOf mForm.buttonClearData.PerformClick))
        Assert.Contains("My Sample", sheet)
        Assert.Null(mForm.gridRecord.Rows(0).Cells(2).Value)
        Assert.True(mForm.buttonMeasure.Enabled)

        Measure()
        ' No clears without asking anything more.
        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.No, AddressOf mForm.buttonClearData.PerformClick))
        Assert.Null(mForm.gridRecord.Rows(0).Cells(2).Value)
    End Sub

    <Fact>
    Public Sub EachCurveIsArchivedAndReadBack()
        Blank()
        Measure()

        Dim name As String = g_listFileName(0)
        ' Each curve is archived under a folder named for the serial number.
        Assert.True(File.Exists(Path.Combine(gstr_archiveFolder_Data, g_systemConfiguration.serialNumber, name)))
        g_curveInfo.sampleName = ""
        Dim read As Boolean
        ' Reading the file back into slot 9 shows no box and restores the sample name along with
        ' the data.
        Assert.Empty(Boxes(DialogResult.OK, Sub() read = gf_CurveData_Retrieve(9, name)))
        Assert.True(read)
        Assert.Equal("My Sample", g_curveInfo.sampleName)
        Assert.Equal(g_curveDictionary(1).data_1, g_curveDictionary(9).data_1)
    End Sub

    <Fact>
    Public Sub ExitAsksAndTheMenuComesBack()
        Assert.Equal({"Exit"}, Boxes(DialogResult.No, AddressOf mForm.MainManueToolStripMenuItem.PerformClick))
        Assert.True(mForm.Visible)
        ' File > Exit asks to end the program; No keeps it.
        Assert.Equal({"Exit"}, Boxes(DialogResult.No, AddressOf mForm.ExitToolStripMenuItem1.PerformClick))
        Assert.True(mForm.Visible)

        ' Yes on the Exit button disposes the form and shows the menu again.
        Assert.Equal({"Exit"}, Boxes(DialogResult.Yes, AddressOf mForm.buttonExit.PerformClick))
        Assert.True(mForm.IsDisposed)
        Assert.True(Menu.Visible)
    End Sub
End Class
