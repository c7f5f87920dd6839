Public Class MainMenuTests

    <Fact>
    Public Sub StartDecodesTheDeviceMemoryAndReadsTheFilesBack()
        Dim menu As formMainMenu = Instrument.Start()

        Assert.True(menu.Visible)
        Assert.False(menu.pnlStarting.Visible)
        Assert.Equal("USB4C00001", g_detectorConnected.serialNumber)
        Assert.Equal(3648, gdbl_tempDataAbsorbance_10mm.Length)
        Assert.Equal("Galtadex", gstr_modelName)
        Assert.Equal("Q5000", gstr_modelNumber)
        Assert.False(gbln_isAutoDetectMode)
        Assert.Equal("1.0.5", g_systemConfiguration.firmwareVersion)
        Assert.Equal(New Date(2026, 3, 4), g_systemConfiguration.dateCalibrated)
        Assert.Equal(10000, g_detectorConnected.lightIntegrationTime850)
        Assert.Equal(1.025F, g_detectorConnected.valueAdjustment10mm)
        Assert.Equal(0.98F, g_detectorConnected.valueAdjustment02mm)
        Assert.False(gbln_missingCorrection)
        Assert.Equal(0.674F, g_systemConfiguration.targetAbsorbance, 5)
        Assert.Equal("Test Lab", g_MySystemInfo.Company.Name)
        Assert.Equal(0.7F, g_MySystemInfo.SpecValue.Target10mm)
        Assert.Equal("TestDye", g_strDye(0).name)
        Assert.Equal(150000L, g_strDye(0).extinction)
        Assert.Equal(menu.Panel2.Width, menu.PanelGaltadex.Width)
        Assert.Equal(menu.Panel1.Width, menu.PanelGaltadex2.Width)
        Assert.False(menu.PanelJalvaTor2.Visible)
    End Sub

    <Fact>
    Public Sub MeasurementButtonsShowTheirFormAndTheMenuComesBack()
        Dim menu As formMainMenu = Instrument.Start()
        gbln_viewHistory = True

        menu.TabControl1.SelectedIndex = 0
        menu.buttonProteinBradford.PerformClick()
        Dim assay As formProteinAssay = Q5000.My.MyProject.Forms.formProteinAssay
        Assert.True(assay.Visible)
        Assert.False(menu.Visible)
        Assert.False(gbln_viewHistory)
        Assert.Equal(BRADFORD, gint_ProteinType)
        Assert.Equal("Protein Bradford Assay", assay.Text)

        assay.Dispose()
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub UtilityButtonsShowTheirFormAndTheMenuComesBack()
        Dim menu As formMainMenu = Instrument.Start()

        menu.TabControl1.SelectedIndex = 1
        menu.buttonDyeEditor.PerformClick()
        Dim dyeList As formDyeList = Q5000.My.MyProject.Forms.formDyeList
        Assert.True(dyeList.Visible)
        Assert.False(menu.Visible)

        dyeList.Dispose()
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub AWrongCcePasswordIsRefused()
        Dim menu As formMainMenu = Instrument.Start()
        gbln_updateCCE = False
        Instrument.Answer("dlgPassword", Sub(dialog As dlgPassword)
                                             dialog.txtPassword.Text = "wrong"
                                             dialog.OK_Button.PerformClick()
                                             Instrument.Answer("MessageBoxForm", Sub(box) box.Close())
                                         End Sub)

        menu.TabControl1.SelectedIndex = 1
        menu.buttonUpdateCCE.PerformClick()

        Assert.False(gbln_updateCCE)
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub ShiftELeavesEngineerMode()
        Dim menu As formMainMenu = Instrument.Start()
        gbln_isEngineerMode = True
        menu.btnSystemConfig.Visible = True

        menu.mixControl_KeyDown(menu, New KeyEventArgs(Keys.E Or Keys.Shift))

        Assert.False(gbln_isEngineerMode)
        Assert.Equal(CUSTOMER_MODE, gint_operatingMode)
        Assert.False(menu.btnSystemConfig.Visible)
    End Sub
End Class
