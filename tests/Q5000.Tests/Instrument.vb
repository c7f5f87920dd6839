Imports System.IO

''' <summary>
''' Prepares a configured stand-in instrument, its device memory and folders of its own, and
''' starts the program's main menu once for all tests, as the program does.
''' </summary>
Public Module Instrument
    Public ReadOnly Root As String = Path.GetDirectoryName(Environment.GetEnvironmentVariable("OMNIDRIVER_SAMPLE"))
    Private mMenu As formMainMenu

    ''' <summary>
    ''' The device memory as dlgSystemConfiguration saves it: Galtadex Q5000, serial 100000,
    ''' integration times 10000 µs, CCE 1.025 (1.0 mm) and 0.980 (0.2 mm).
    ''' </summary>
    Public Function Memory() As Double()
        Dim m(3647) As Double
        Dim texts() As String = {"Galtadex", "Q5000", "100000"}
        Dim slots() As Integer = {1, 21, 31}
        For t As Integer = 0 To 2
            For i As Integer = 0 To texts(t).Length - 1
                m(slots(t) + i) = AscW(texts(t)(i))
            Next
        Next
        Dim values() As Double = {102, 6, 1, 0, 5, 2025, 1, 2, 2026, 3, 4, 10000, 10000}
        Array.Copy(values, 0, m, 0, 1)
        Array.Copy(values, 1, m, 41, 12)
        m(55) = 1.025 : m(56) = 0.98 : m(57) = 1 : m(61) = 0.674 : m(62) = 12800
        Return m
    End Function

    Private mInstrument As CalibrationInfo
    Private mConfiguration As SystemConfiguration
    Private mSystemInfo As SystemConfig
    Private mDyes() As FluorescentDye
    Private mAnswers As New List(Of Timer)

    Public Function Start() As formMainMenu
        If mMenu IsNot Nothing Then
            'Each test starts from the instrument as it started: what an earlier test changed goes back.
            wrapper.openAllSpectrometers()
            g_detectorConnected = mInstrument
            g_systemConfiguration = mConfiguration
            g_MySystemInfo = mSystemInfo
            g_strDye = CType(mDyes.Clone(), FluorescentDye())
            gdbl_memoryUSB = Memory()
            wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(gdbl_memoryUSB)
            gstr_modelName = "Galtadex"
            gstr_modelNumber = "Q5000"
            gsng_calculatedCCE_10mm = 1
            gsng_calculatedCCE_02mm = 1
            gstr_diagnosticType = gn_Diagnostic
            g_isFormLoading = True
            gbln_viewHistory = False
            g_listFileName.Clear()
            'An answer an earlier test left waiting must not answer this test's windows.
            For Each pending As Timer In mAnswers
                pending.Stop()
            Next
            mAnswers.Clear()
            g_password.CCEPassword = gn_passwordService
            gint_regressionPoints = 0
            Array.Clear(gdbl_regression_Concentration, 0, gdbl_regression_Concentration.Length)
            Array.Clear(gdbl_regression_OpticalDensity, 0, gdbl_regression_OpticalDensity.Length)
            Array.Clear(gint_regression_availableOD, 0, gint_regression_availableOD.Length)
            gbln_isStandard = True
            PutSample("")
            Return mMenu
        End If
        PutSample("")
        wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(Memory())

        gstr_archiveFolder_Data = Path.Combine(Root, "Data")
        gstr_archiveFolder_Source = Path.Combine(Root, "Source")
        Directory.CreateDirectory(gstr_archiveFolder_Source)

        'Config.pht and Dye.dat as dlgConfiguration and formDyeList write them.
        Dim info As New SystemConfig
        info.Company.Name = "Test Lab"
        info.SpecValue.Target10mm = 0.7
        Dim fileNumber As Integer = FreeFile()
        FileOpen(fileNumber, Path.Combine(gstr_archiveFolder_Source, "Config.pht"), OpenMode.Binary, OpenAccess.Write)
        FilePut(fileNumber, info)
        FileClose(fileNumber)
        Dim dyes(100) As FluorescentDye
        dyes(0).name = "TestDye"
        dyes(0).wave = 550
        dyes(0).extinction = 150000
        fileNumber = FreeFile()
        FileOpen(fileNumber, Path.Combine(gstr_archiveFolder_Source, "Dye.dat"), OpenMode.Binary, OpenAccess.Write)
        FilePut(fileNumber, dyes)
        FileClose(fileNumber)

        'The workers report back through the thread's context, as in the program's message loop.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        mMenu = Q5000.My.MyProject.Forms.formMainMenu
        mMenu.Show()
        WaitFor(Function() mMenu.gpbxPathControlMode.Visible)
        mMenu.buttonOK.PerformClick()
        mInstrument = g_detectorConnected
        mConfiguration = g_systemConfiguration
        mSystemInfo = g_MySystemInfo
        mDyes = CType(g_strDye.Clone(), FluorescentDye())
        Return mMenu
    End Function

    ''' <summary>
    ''' Puts a drop on the pedestal: lines "wavelength absorbance" (10 mm); empty for a blank.
    ''' tests/run names the file in OMNIDRIVER_SAMPLE.
    ''' </summary>
    Public Sub PutSample(ByVal lines As String)
        File.WriteAllText(Environment.GetEnvironmentVariable("OMNIDRIVER_SAMPLE"), lines)
    End Sub

    ''' <summary>
    ''' Runs the message loop until the condition holds (at most a minute).
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As DateTime = Now.AddMinutes(1)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(condition())
    End Sub

    ''' <summary>
    ''' Answers the next modal window whose type name is given, from the message loop it runs in
    ''' (dlgPassword, or MessageBoxForm for a message box).
    ''' </summary>
    Public Sub Answer(ByVal typeName As String, ByVal handler As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        mAnswers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   For Each openForm As Form In Application.OpenForms
                                       If openForm.GetType().Name = typeName AndAlso openForm.Visible Then
                                           timer.Stop()
                                           handler(openForm)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub
End Module
