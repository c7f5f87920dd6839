''' <summary>
''' Tests the main menu after Instrument.Start, which every test calls first because the program
''' keeps its state in shared globals: the device memory and files decoded at start, buttons that
''' show a form and hide the menu until that form is disposed, the CCE password checks, the Shift+E
''' key and the release of the spectrometer. Dialogs are answered by queuing Instrument.Answer
''' handlers, and a handler can queue the next one, so a chain of dialogs is answered in the order
''' the program shows them. Main is the entry point of a second application domain, which saves and
''' reloads the settings the way a fresh start of the program would.
''' </summary>
Public Class MainMenuTests

    <Fact>
    Public Sub StartDecodesTheDeviceMemoryAndReadsTheFilesBack()
        Dim menu As formMainMenu = Instrument.Start()

        Assert.True(menu.Visible)
        ' The starting panel is hidden once start-up has finished.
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
        ' The float target is compared to 5 decimals, because widening it to Double does not give
        ' exactly 0.674.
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
        ' Set beforehand so the test can show that opening a measurement form clears it.
        gbln_viewHistory = True

        ' Tab 0 holds the measurement buttons, and tab 1 the utilities.
        menu.TabControl1.SelectedIndex = 0
        menu.buttonProteinBradford.PerformClick()
        Dim assay As formProteinAssay = Q5000.My.MyProject.Forms.formProteinAssay
        Assert.True(assay.Visible)
        Assert.False(menu.Visible)
        Assert.False(gbln_viewHistory)
        Assert.Equal(BRADFORD, gint_ProteinType)
        Assert.Equal("Protein Bradford Assay", assay.Text)

        assay.Dispose()
        ' Disposing the form brings the menu back.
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
        ' The handler types a wrong password and presses OK, then queues a close for the refusal
        ' box that follows, so the click on the menu does not block.
        Instrument.Answer("dlgPassword", Sub(dialog As dlgPassword)
                                             dialog.txtPassword.Text = "wrong"
                                             dialog.OK_Button.PerformClick()
                                             Instrument.Answer("MessageBoxForm", Sub(box) box.Close())
                                         End Sub)

        menu.TabControl1.SelectedIndex = 1
        menu.buttonUpdateCCE.PerformClick()

        ' After the refusal the update flag stays False.
        Assert.False(gbln_updateCCE)
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub ShiftELeavesEngineerMode()
        Dim menu As formMainMenu = Instrument.Start()
        gbln_isEngineerMode = True
        ' Engineer state is set directly instead of being entered through the menu.
        menu.btnSystemConfig.Visible = True

        ' The key handler is called directly with Shift+E, without a real key press.
        menu.mixControl_KeyDown(menu, New KeyEventArgs(Keys.E Or Keys.Shift))

        Assert.False(gbln_isEngineerMode)
        Assert.Equal(CUSTOMER_MODE, gint_operatingMode)
        Assert.False(menu.btnSystemConfig.Visible)
    End Sub

    <Fact>
    Public Sub TheSpectrometerIsReleasedWhenTheMenuGoes()
        Instrument.Start()
        Dim menu As New formMainMenu
        menu.Dispose()
        ' Disposing a menu releases the spectrometer, so a spectrum read afterwards throws
        ' InvalidOperationException.
        Assert.Throws(Of InvalidOperationException)(Function() wrapper.getSpectrum(0))
    End Sub

    ''' <summary>
    ''' Saves the password given and reads the settings back, as the program does at its exit and its next
    ''' start. It runs in a domain of its own, so that, as in the program, the settings lie over the
    ''' program's app.config (this assembly's configuration) and not over the test runner's.
    ''' </summary>
    Public Shared Sub Main(ByVal args() As String)
        Q5000.My.MySettings.Default.CCEPassword = args(0)
        Q5000.My.MySettings.Default.Save()
        ' Reload drops the values held in memory, so the value read next comes from what Save
        ' wrote.
        Q5000.My.MySettings.Default.Reload()
        ' The value is stored on the domain, because the calling domain can read it there with
        ' GetData.
        AppDomain.CurrentDomain.SetData("CCEPassword", Q5000.My.MySettings.Default.CCEPassword)
    End Sub

    <Fact>
    Public Sub AChangedPasswordIsKeptForTheNextStart()
        Dim menu As formMainMenu = Instrument.Start()
        ' The first dialog gets the service password and the second gets the new one; the
        ' confirmation box after them is closed.
        Instrument.Answer("dlgPassword", Sub(current As dlgPassword)
                                             current.txtPassword.Text = gn_passwordService
                                             current.OK_Button.PerformClick()
                                             Instrument.Answer("dlgPassword", Sub(changed As dlgPassword)
                                                                                  changed.txtPassword.Text = "newpw42"
                                                                                  changed.OK_Button.PerformClick()
                                                                                  Instrument.Answer("MessageBoxForm", Sub(box) box.Close())
                                                                              End Sub)
                                         End Sub)
        menu.TabControl1.SelectedIndex = 1
        menu.buttonChangePassword.PerformClick()

        Dim program As String = GetType(MainMenuTests).Assembly.Location
        ' The new domain uses this assembly's folder and its .config file, so the settings resolve
        ' as they would in the program.
        Dim setup As New AppDomainSetup With {.ApplicationBase = IO.Path.GetDirectoryName(program), .ConfigurationFile = program & ".config"}
        Dim nextStart As AppDomain = AppDomain.CreateDomain("next start", Nothing, setup)
        ' Main receives the password now held in memory as args(0), saves it and reads it back.
        nextStart.ExecuteAssembly(program, {Q5000.My.MySettings.Default.CCEPassword})
        Assert.Equal("newpw42", nextStart.GetData("CCEPassword"))
        ' Unloading the domain after the check keeps the second domain from outliving the test.
        AppDomain.Unload(nextStart)
    End Sub
End Class
