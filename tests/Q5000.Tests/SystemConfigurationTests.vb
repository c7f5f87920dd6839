Imports System.Reflection

''' <summary>
''' Switches the main menu to engineer mode with Shift+E and the engineer password, or back, and
''' shows its Utilities page.
''' </summary>
Public Module EngineerMode
    ''' <summary>
    ''' Shift+E switches the mode, so the keys are sent only when the wanted state differs from
    ''' gbln_isEngineerMode. The password reply is registered before the key handler brings up the
    ''' dialog.
    ''' </summary>
    Public Function Engineer_Mode(ByVal blnOn As Boolean) As formMainMenu
        Dim menu As formMainMenu = Instrument.Start()
        If blnOn <> gbln_isEngineerMode Then
            Instrument.Answer("dlgPassword", Sub(dialog As dlgPassword)
                                                 dialog.txtPassword.Text = "<ENGINEER_PASSWORD>"
                                                 dialog.OK_Button.PerformClick()
                                             End Sub)
            ' The key handler is called directly with Shift+E, as the form would call it for a key
            ' press.
            menu.mixControl_KeyDown(menu, New KeyEventArgs(Keys.E Or Keys.Shift))
        End If
        menu.TabControl1.SelectedIndex = 1
        Return menu
    End Function

    Public Function Box(ByVal myForm As Form, ByVal name As String) As Control
        ' Find with searchAllChildren set also looks inside nested containers. Indexing 0 throws
        ' when no control has the name.
        Return myForm.Controls.Find(name, True)(0)
    End Function
End Module

Public Class SystemConfigurationTests

    'Reads the device memory back as the program's start does.
    Private Shared Sub Start_Again(ByVal menu As formMainMenu)
        ' A fresh configuration ensures that every value checked afterwards comes from the device
        ' memory read below.
        g_systemConfiguration = New SystemConfiguration
        gdbl_memoryUSB = wrapper.getFeatureControllerIrradianceCalibrationFactor(0).getIrradianceCalibrationFactors()
        ' Load_Configuration is private, so it is reached through reflection.
        GetType(formMainMenu).GetMethod("Load_Configuration", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(menu, Nothing)
        menu.ModelNumber_Selection()
    End Sub

    <Fact>
    Public Sub SaveWritesTheDeviceMemoryThatTheNextStartReadsBack()
        Dim menu As formMainMenu = Engineer_Mode(True)
        Try
            Instrument.Answer("dlgSystemConfiguration", Sub(dialog As dlgSystemConfiguration)
                                                            dialog.cboModelName.SelectedItem = "JalvaTor"
                                                            Box(dialog, "txtSerialNumber").Text = "234567"
                                                            Box(dialog, "txtCCE_1").Text = "1.030"
                                                            Box(dialog, "txtIntegrationTime850").Text = "12000"
                                                            dialog.OK_Button.PerformClick()
                                                        End Sub)
            menu.btnSystemConfig.PerformClick()

            ' Choosing the JalvaTor model shows its panel and hides the Galtadex one.
            Assert.True(menu.PanelJalvaTor2.Visible)
            Assert.False(menu.PanelGaltadex2.Visible)
            Start_Again(menu)
            Assert.Equal("JalvaTor", gstr_modelName)
            Assert.Equal("Q5000", g_systemConfiguration.modelNumber)
            Assert.Equal("2.0.1", g_systemConfiguration.firmwareVersion)
            Assert.Equal("234567", g_systemConfiguration.serialNumber)
            Assert.Equal(1.03F, g_detectorConnected.valueAdjustment10mm)
            Assert.Equal(12000, g_detectorConnected.lightIntegrationTime850)
            ' The target absorbance is compared to five places, allowing for single-precision
            ' rounding.
            Assert.Equal(0.674F, g_systemConfiguration.targetAbsorbance, 5)
        Finally
            ' Finally puts the mode, the device memory and the loaded configuration back, even
            ' when an assertion fails, so that later tests start from them.
            Engineer_Mode(False)
            wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(Instrument.Memory())
            Start_Again(menu)
        End Try
    End Sub

    <Fact>
    Public Sub AWrongEntryOrADeclinedCancelKeepsTheDialogOpen()
        Dim menu As formMainMenu = Engineer_Mode(True)
        ' The device memory before the dialog. It must be unchanged at the end, since no save
        ' succeeds.
        Dim before() As Double = wrapper.getFeatureControllerIrradianceCalibrationFactor(0).getIrradianceCalibrationFactors()
        Dim steps As New List(Of String)
        Instrument.Answer("dlgSystemConfiguration", Sub(dialog As dlgSystemConfiguration)
                                                        ' The steps are recorded as text and checked after
                                                        ' the dialog closes.
                                                        steps.Add("save " & dialog.OK_Button.Enabled)
                                                        Box(dialog, "txtSerialNumber").Text = "12345"
                                                        ' Answering No to the cancel question must keep the
                                                        ' dialog open.
                                                        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.No)
                                                        dialog.Cancel_Button.PerformClick()
                                                        steps.Add("kept " & dialog.Visible)
                                                        ' With the five-digit serial in place, OK leaves the
                                                        ' dialog open. The box it raises is closed without a
                                                        ' result.
                                                        Instrument.Answer("MessageBoxForm", Sub(box) box.Close())
                                                        dialog.OK_Button.PerformClick()
                                                        steps.Add("refused " & dialog.Visible)
                                                        ' Applying the engineer data fills CCE_1 with the
                                                        ' calculated CCE to three places and integration
                                                        ' time 360 with 10000.
                                                        dialog.btnApplyEngineerData.PerformClick()
                                                        steps.Add(Box(dialog, "txtCCE_1").Text & " " & Box(dialog, "txtIntegrationTime360").Text)
                                                        ' Yes to the cancel question finally closes the
                                                        ' dialog without saving.
                                                        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.Yes)
                                                        dialog.Cancel_Button.PerformClick()
                                                    End Sub)
        menu.btnSystemConfig.PerformClick()

        Assert.Equal({"save False", "kept True", "refused True", String.Format("{0:F3} 10000", gsng_calculatedCCE_10mm)}, steps)
        Assert.True(menu.Visible)
        Engineer_Mode(False)
        Assert.Equal(before, wrapper.getFeatureControllerIrradianceCalibrationFactor(0).getIrradianceCalibrationFactors())
    End Sub
End Class
