''' <summary>
''' formCorrectionInput from the main menu's Edit CCE No. button: the 8-digit correction code
''' (two 4-digit factors in thousandths) and the 10-digit time code (two 5-digit integration
''' times), each typed twice.
''' </summary>
Public Class CorrectionInputTests

    ''' <summary>
    ''' The CCE button sits on the menu's second tab, and the password reply is set up before the
    ''' click that brings up the prompt.
    ''' </summary>
    Private Shared Function EditCce() As formCorrectionInput
        Dim menu As formMainMenu = Instrument.Start()
        Instrument.Answer("dlgPassword", Sub(dialog As dlgPassword)
                                             dialog.txtPassword.Text = g_password.CCEPassword
                                             dialog.OK_Button.PerformClick()
                                         End Sub)
        menu.TabControl1.SelectedIndex = 1
        menu.buttonUpdateCCE.PerformClick()
        Return Q5000.My.MyProject.Forms.formCorrectionInput
    End Function

    ''' <summary>
    ''' Both time boxes always get the same text, so only the correction code can be made to
    ''' mismatch here; reply answers the message box that OK brings up.
    ''' </summary>
    Private Shared Sub Enter(ByVal form As formCorrectionInput, ByVal ratio As String, ByVal ratio2 As String, ByVal time As String, ByVal reply As DialogResult)
        form.textboxRatio1.Text = ratio
        form.textboxRatio2.Text = ratio2
        form.textboxTime1.Text = time
        form.textboxTime2.Text = time
        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = reply)
        form.OK.PerformClick()
    End Sub

    'A BCA standard 0 read on a drop of 0.5 after a blank, from the menu as it is.
    Private Shared Function Reading() As Double
        Dim menu As formMainMenu = Q5000.My.MyProject.Forms.formMainMenu
        menu.TabControl1.SelectedIndex = 0
        menu.buttonProteinBCA.PerformClick()
        Dim assay As formProteinAssay = Q5000.My.MyProject.Forms.formProteinAssay
        ' An empty sample file leaves the stub with no absorbance, so the blank is the bare lamp.
        ' The two-line file then gives 0.5 at every wavelength, because the stub holds the end
        ' values beyond the listed range.
        Instrument.PutSample("")
        assay.buttonBlank.PerformClick()
        Instrument.PutSample("400 0.5" & vbLf & "900 0.5" & vbLf)
        assay.buttonMeasure.PerformClick()
        Reading = CDbl(assay.textboxAbsorbance.Text)
        assay.Dispose()
    End Function

    <Fact>
    Public Sub TheCodesReachTheInstrumentItsMemoryAndTheNextMeasurement()
        Instrument.Start()
        Dim before As Double = Reading()
        Dim form As formCorrectionInput = EditCce()
        ' The correction code splits into 2050 and 0500 thousandths, 2.05 and 0.5, and the time
        ' code into 05000 and 10000.
        Enter(form, "20500500", "20500500", "0500010000", DialogResult.Yes)

        Assert.True(form.IsDisposed)
        Assert.True(Q5000.My.MyProject.Forms.formMainMenu.Visible)
        Assert.Equal(2.05F, g_detectorConnected.valueAdjustment10mm)
        Assert.Equal(0.5F, g_detectorConnected.valueAdjustment02mm)
        Assert.Equal(5000, g_detectorConnected.lightIntegrationTime360)
        Assert.Equal(10000, g_detectorConnected.lightIntegrationTime850)
        Assert.Equal(2.05F, g_systemConfiguration.CCE_1)
        Assert.Equal(5000, g_systemConfiguration.integrationTime360)
        Dim memory() As Double = wrapper.getFeatureControllerIrradianceCalibrationFactor(0).getIrradianceCalibrationFactors()
        ' 2.05 has no exact binary form, so slot 55 is rounded to 5 decimals before the
        ' comparison; the times and 0.5 are exact.
        Assert.Equal({5000.0, 10000.0, 2.05, 0.5}, {memory(51), memory(52), Math.Round(memory(55), 5), memory(56)})
        Assert.Equal("20500500-0500010000", CCE_No)

        Dim after As Double = Reading()
        ' The 1.0 mm factor went from 1.025 to 2.05, so a reading that scales with it doubles:
        ' 2.05 / 1.025 = 2.
        Assert.InRange(after / before, 1.99, 2.01)
    End Sub

    <Fact>
    Public Sub WrongLengthsAndMismatchesAreRefusedAndCancelGoesBackToTheMenu()
        ' Each refused entry leaves the form open for the next one, and the final No reply must
        ' leave the earlier values, 1.025 and 10000, in place.
        Dim form As formCorrectionInput = EditCce()
        Enter(form, "2050050", "2050050", "0500010000", DialogResult.OK)
        Assert.Equal("", form.textboxRatio1.Text & form.textboxRatio2.Text & form.textboxTime1.Text)
        Enter(form, "20500500", "20500500", "050001000", DialogResult.OK)
        Assert.Equal("", form.textboxRatio1.Text)
        ' The last character is a letter, not a digit, so the code is refused even though the box
        ' is answered Yes.
        Enter(form, "2050050O", "2050050O", "0500010000", DialogResult.Yes)
        Assert.Equal("", form.textboxRatio1.Text)
        ' On a mismatch the first box is cleared and the second keeps its text.
        Enter(form, "20500500", "20500501", "0500010000", DialogResult.OK)
        Assert.Equal("20500501", form.textboxRatio2.Text)
        Enter(form, "20500500", "20500500", "0500010000", DialogResult.No)
        Assert.Equal(1.025F, g_detectorConnected.valueAdjustment10mm)
        Assert.Equal(10000, g_systemConfiguration.integrationTime360)

        form.Cancel.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.True(Q5000.My.MyProject.Forms.formMainMenu.Visible)
    End Sub
End Class
