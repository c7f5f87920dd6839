''' <summary>
''' Drives the Protein A280 form through Open, which starts the instrument, opens the form from the
''' menu's measurement tab and takes a blank. The tests then place a sample and click the form's
''' buttons. Answer queues a press on a named button of the next message box, and it must be called
''' before the click that shows that box. Dispose disposes every open form other than the main menu,
''' so a test that fails partway does not leave forms open for the next one. The tests cover the
''' concentration for each sample type, the short path for a strong sample, the export order,
''' clearing, the cursor drag and exit.
''' </summary>
Public Class ProteinA280Tests
    Implements IDisposable

    'A280 1.5 on a flat stretch around 280 nm, read by the stand-in with the instrument's CCE.
    Private Const Protein As String = "220 3" & vbLf & "270 1.5" & vbLf & "290 1.5" & vbLf & "360 0.1"

    'Opens Protein A280 from the main menu and takes a blank.
    Friend Shared Function Open() As formProA280
        Dim menu As formMainMenu = Instrument.Start()
        menu.TabControl1.SelectedIndex = 0
        menu.buttonProA280.PerformClick()
        Dim form As formProA280 = Q5000.My.MyProject.Forms.formProA280
        Instrument.PutSample("")
        form.buttonBlank.PerformClick()
        Return form
    End Function

    'Presses the button of the next message box.
    Friend Shared Sub Answer(ByVal button As String)
        ' The "&" is removed from each button's text, so a label such as "&Yes" matches "Yes".
        Instrument.Answer("MessageBoxForm", Sub(box) box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
    End Sub

    'A test that fails halfway leaves no form but the menu behind.
    Friend Shared Sub CloseForms()
        ' The list is copied first, because disposing forms changes Application.OpenForms during
        ' the loop.
        For Each form As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot formMainMenu).ToList()
            form.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub MeasureGivesTheConcentrationOfEachSampleType()
        Dim form As formProA280 = Open()
        Instrument.PutSample(Protein)

        form.buttonMeasure.PerformClick()
        form.comboboxSampleType.SelectedItem = "BSA"
        form.buttonMeasure.PerformClick()

        Assert.Equal(4, gint_scanType)
        ' The first measurement used the default type; the second, with BSA, gives 2.145, which is
        ' 1.5 times the A280 of 1.430.
        Assert.Equal(New Object() {2, "My Sample", "2", "BSA", 280UI, "1.430", "1.430", "2.145"}, form.gridRecord.Rows(0).Cells.Cast(Of DataGridViewCell).Take(8).Select(Function(c) c.Value).ToArray())
        ' Row 1 keeps the default type, whose concentration equals the absorbance.
        Assert.Equal("1Abs=1mg/ml", form.gridRecord.Rows(1).Cells(3).Value)
        Assert.Equal("1.430", form.gridRecord.Rows(1).Cells(7).Value)
        Assert.Equal("2.145", form.textboxConcentration.Text)
        Assert.EndsWith("5.pro", g_listFileName(1))
        ' Only the newest row is selected after the measurement.
        Assert.Equal(1, form.gridRecord.SelectedRows.Count)
    End Sub

    <Fact>
    Public Sub AStrongSampleIsMeasuredOnTheShortPath()
        Dim form As formProA280 = Open()
        Instrument.PutSample("220 20" & vbLf & "360 20")

        form.buttonMeasure.PerformClick()

        ' The strong sample gives scan type 3, where the normal sample gave 4.
        Assert.Equal(3, gint_scanType)
        Assert.InRange(CDbl(form.textboxAbsorbance280.Text), 17.5, 18.5)
        ' With the default type, the concentration is the same as the absorbance.
        Assert.Equal(form.textboxAbsorbance280.Text, form.textboxConcentration.Text)
    End Sub

    <Fact>
    Public Sub ExportListsTheTableOldestFirst()
        Dim form As formProA280 = Open()
        Instrument.PutSample(Protein)
        form.buttonMeasure.PerformClick()
        form.textboxSampleID.Text = "B"
        form.buttonMeasure.PerformClick()
        Dim screen As New IO.StringWriter
        Dim standardOutput As IO.TextWriter = Console.Out
        Console.SetOut(screen)

        form.buttonReport.PerformClick()

        Console.SetOut(standardOutput)
        ' Keeps only the header line and the lines for the two records.
        Dim lines() As String = screen.ToString().Split(New String() {vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("No.") OrElse l.Contains("My Sample") OrElse l.Contains(vbTab & "B" & vbTab)).ToArray()
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("No." & vbTab & "Sample ID" & vbTab & "ID#", lines(0))
        ' Export lists the oldest record first, which is the reverse of the grid.
        Assert.StartsWith("1" & vbTab & "My Sample" & vbTab & "1" & vbTab & "1Abs=1mg/ml" & vbTab & "280" & vbTab & "1.430", lines(1))
        Assert.StartsWith("2" & vbTab & "B" & vbTab & "1", lines(2))
        Assert.True(gbln_measuredDataArchived)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheTableAndKeepsTheBlank()
        Dim form As formProA280 = Open()
        Instrument.PutSample(Protein)
        form.buttonMeasure.PerformClick()
        ' The No is queued before the click that shows the question box.
        Answer("No")

        form.buttonClearData.PerformClick()

        Assert.Equal(0, form.gridRecord.Rows.Count)
        Assert.Empty(g_listFileName)
        Assert.True(form.buttonMeasure.Enabled)
    End Sub

    <Fact>
    Public Sub DraggingTheCursorReadsTheCurveAtItsWavelength()
        Dim form As formProA280 = Open()
        Instrument.PutSample(Protein)
        form.buttonMeasure.PerformClick()
        ' Calls Control's protected mouse methods on the picture box through reflection.
        Dim mouse As Action(Of String, Integer) = Sub(name, at) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form.PictureBox_Spectrum, New Object() {New MouseEventArgs(MouseButtons.Left, 1, at, 200, 0)})

        'The x of a wavelength on the plot of 220-360 nm, as gf_BGW_Absorbance lays it out.
        Dim x As Func(Of Integer, Integer) = Function(nm) CInt(30 + (g_MyWindow.Width - 60) * (0.06 + 0.92 * (nm - 220) / 140))

        mouse("OnMouseMove", x(280))
        mouse("OnMouseDown", x(280))
        mouse("OnMouseMove", x(300))
        mouse("OnMouseUp", x(300))

        ' The wavelength cell holds an unsigned value, so it is compared with 300UI.
        Assert.Equal(300UI, form.gridRecord.Rows(0).Cells(4).Value)
        ' The text is the current curve at 300 nm, formatted to 3 decimals.
        Assert.Equal(String.Format("{0:F3}", gdbl_myCurveArray(gf_WavelengthToPixel(300))), form.textboxAbsorbance.Text)
        Assert.Equal(form.textboxAbsorbance.Text, form.gridRecord.Rows(0).Cells(5).Value)
        Assert.InRange(CDbl(form.textboxAbsorbance.Text), 1.2, 1.3)
    End Sub

    <Fact>
    Public Sub ExitAsksAndGoesBackToTheMenu()
        Dim form As formProA280 = Open()
        ' Yes is queued for the exit question.
        Answer("Yes")

        form.buttonExit.PerformClick()

        Assert.True(form.IsDisposed)
        ' Start returns the menu, which shows again once the form is disposed.
        Assert.True(Instrument.Start().Visible)
    End Sub
End Class
