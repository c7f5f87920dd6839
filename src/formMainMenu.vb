' Runs the instrument's start-up and then serves as the main menu that opens every measurement and
' service screen. On Load it creates the archive folders, seeds the CCE password and default spec
' values, and reads Config.pht and Dye.dat. A one-shot timer then starts a background scan that
' connects the spectrometer, sizes the shared data arrays and decodes the device memory. A second
' worker homes the sample holder, while a polling timer waits for both completion flags before
' showing either the control-mode choice or the no-spectrometer warning. After OK the brand panels
' are laid out, and each menu button hides this form and shows its own form; Shift+E toggles
' engineer mode.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formMainMenu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Cell App Seals

    'DNA seals
    Friend WithEvents PanelSMA1 As System.Windows.Forms.Panel
    Friend WithEvents lblSMA As System.Windows.Forms.Label
    Friend WithEvents PanelSMA2 As System.Windows.Forms.Panel
    Friend WithEvents lblSMA2 As System.Windows.Forms.Label
    Friend WithEvents lblBD2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents buttonDiagnostics As System.Windows.Forms.Button
    Friend WithEvents pnlStarting As System.Windows.Forms.Panel
    Friend WithEvents gpbxPathControlMode As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents gpbxWarningBoard As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pgbInitialization As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessageBar As System.Windows.Forms.Label
    ''' <summary>
    ''' Runs on a worker thread; its progress text reaches lblMessageBar through ProgressChanged,
    ''' which BackgroundWorker raises on the UI thread.
    ''' </summary>
    Friend WithEvents bgwDataScan As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrProgressBar As System.Windows.Forms.Timer
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' Started only from bgwDataScan_RunWorkerCompleted, so the holder moves only after a
    ''' spectrometer was found and configured.
    ''' </summary>
    Friend WithEvents bgwGPIO As System.ComponentModel.BackgroundWorker
    Friend WithEvents buttonProteinBradford As System.Windows.Forms.Button
    Friend WithEvents buttonProteinLowry As System.Windows.Forms.Button
    Friend WithEvents btnSystemConfig As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    ''' <summary>
    ''' One-shot delay between Load and the start of the workers.
    ''' </summary>
    Friend WithEvents tmrLoading As System.Windows.Forms.Timer
    ''' <summary>
    ''' Polls every 200 ms for the two completion flags.
    ''' </summary>
    Friend WithEvents tmrInitialization As System.Windows.Forms.Timer
    Friend WithEvents btnHistory As System.Windows.Forms.Button

#Region "Member Variables Declaration"
    ''' <summary>
    ''' If True: Means no any detector is connected
    ''' If False: At least one detector is connected
    ''' 
    ''' if false, the system can not allow analysis 
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_noDetector As Boolean = False

    ''' <summary>
    ''' GPIO ENUM 
    ''' </summary>
    ''' <remarks></remarks>
    Private m_statusUSB As Integer = 0

#End Region

#Region "Private Variable Declaration"
    ''' <summary>
    ''' If True, the Scan has been completed.
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isScanCompleted As Boolean = False

    ''' <summary>
    '''  If True, GPIO has been completed
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isGPIOCompleted As Boolean = False

    ''' <summary>
    ''' Message 
    ''' </summary>
    ''' <remarks></remarks>
    Private mstr_Message As String

    ''' <summary>
    ''' If false when manual control mode
    ''' obj_Detector.measureIntenisty must be false
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isValidIntensity As Boolean = True

#End Region

#Region "Start Sequence"

    Private Sub formMainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        'Cover the menu with the starting panel while the instrument starts.
        pnlStarting.Location = New Point(0, 0)
        ' The panel must cover the menu until buttonOK hides it, so nothing underneath can be
        ' clicked during start-up.
        pnlStarting.BringToFront()
        pgbInitialization.Visible = True
        pgbInitialization.Value = 0

        ' CreateDirectory does nothing when the folder already exists, so this is harmless on
        ' every start.
        System.IO.Directory.CreateDirectory(gstr_archiveFolder_Data)
        System.IO.Directory.CreateDirectory(gstr_archiveFolder_Source)

        'The CCE password starts as the service password.
        If My.Settings.CCEPassword = "" Then
            My.Settings.CCEPassword = gn_passwordService
        End If
        g_password.CCEPassword = My.Settings.CCEPassword

        'Spec values as dlgConfiguration shows them, until Config.pht gives its own.
        With g_MySystemInfo.SpecValue
            ' These values must be set before the Config.pht read, because FileGet replaces the
            ' whole g_MySystemInfo structure when the file exists; they survive only when it is
            ' absent.
            .Target10mm = 0.674
            .Target02mm = 0.1348
            .AbsAccurancy10mm = 2
            .AbsAccurancy02mm = 2
            .AcceptableStdDev10mm = 0.01
            .AcceptableStdDev02mm = 0.01
        End With
        Dim intFileNumber As Integer = Open_Archive("Config.pht")
        ' Open_Archive returns 0 for a missing file and FreeFile never returns 0, so the test
        ' separates the two cases.
        If intFileNumber > 0 Then
            FileGet(intFileNumber, g_MySystemInfo)
            FileClose(intFileNumber)
        End If
        intFileNumber = Open_Archive("Dye.dat")
        If intFileNumber > 0 Then
            FileGet(intFileNumber, g_strDye)
            FileClose(intFileNumber)
        End If

        ' ReportProgress throws unless WorkerReportsProgress is True, so this must be set before
        ' RunWorkerAsync.
        bgwDataScan.WorkerReportsProgress = True
        bgwDataScan.WorkerSupportsCancellation = True
        bgwGPIO.WorkerSupportsCancellation = True
        tmrLoading.Interval = 100
        tmrProgressBar.Interval = 100
        tmrInitialization.Interval = 200
        ' Only this timer starts here; the rest of the start sequence waits for its first tick,
        ' about 100 ms later.
        tmrLoading.Start()
    End Sub

    ''' <summary>
    ''' Opens a file of the Source folder that dlgConfiguration or formDyeList wrote with FilePut,
    ''' for FileGet; 0 when it is absent.
    ''' </summary>
    Private Function Open_Archive(ByVal strFileName As String) As Integer
        strFileName = gstr_archiveFolder_Source & "\" & strFileName
        ' A missing archive is normal on a fresh install and simply leaves the caller's defaults
        ' in place.
        If Not System.IO.File.Exists(strFileName) Then
            Return 0
        End If
        Open_Archive = FreeFile()
        ' Opened read-only and shared, in Binary mode to match the FilePut layout the caller reads
        ' back with FileGet; the caller must FileClose the returned number.
        FileOpen(Open_Archive, strFileName, OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
    End Function

    'The form is on screen: start the spectrometer and the progress bar.
    Private Sub tmrLoading_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrLoading.Tick
        ' Stopped first so the tick runs only once and the workers are never started twice.
        tmrLoading.Stop()
        tmrProgressBar.Start()
        tmrInitialization.Start()
        bgwDataScan.RunWorkerAsync()
    End Sub

    Private Sub tmrProgressBar_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrProgressBar.Tick
        ' One step per 100 ms tick, capped at Maximum; with a Maximum of 100 the bar fills in
        ' about ten seconds unless tmrInitialization finishes it first.
        If pgbInitialization.Value < pgbInitialization.Maximum Then
            pgbInitialization.Value += 1
        End If
    End Sub

    Private Sub bgwDataScan_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwDataScan.DoWork
        bgwDataScan.ReportProgress(0, "Connecting the spectrometer ......")
        ' A zero count means no spectrometer; the early return skips all configuration, and
        ' RunWorkerCompleted then treats the holder move as done.
        If wrapper.openAllSpectrometers() = 0 Then
            mbln_noDetector = True
            Return
        End If

        ' Device index 0 is the only one used here and in every later wrapper call.
        g_detectorConnected.serialNumber = wrapper.getSerialNumber(0)
        Call gf_Communication_with_Spectrometer()
        'After it, so that the curve calibration and gIntercept agree (USB4000 shift included).
        Call Get_Control_Coefficient()
        ' ReDim takes the upper bound, so each array holds g_numberOfPixels entries, indices 0 to
        ' g_numberOfPixels - 1; ReDim without Preserve also discards any earlier contents.
        ReDim gdbl_tempDataBlank_02mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataBlank_10mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataMeasure_02mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataMeasure_10mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataAbsorbance_02mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataAbsorbance_10mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataNoise_02mm(g_numberOfPixels - 1)
        ReDim gdbl_tempDataNoise_10mm(g_numberOfPixels - 1)

        bgwDataScan.ReportProgress(50, "Reading the instrument's configuration ......")
        ' The irradiance calibration factors serve as the device's configuration memory;
        ' Load_Configuration reads every field from this array.
        gdbl_memoryUSB = wrapper.getFeatureControllerIrradianceCalibrationFactor(0).getIrradianceCalibrationFactors()
        Call Load_Configuration()
    End Sub

    ''' <summary>
    ''' Decodes the device memory as dlgSystemConfiguration.Save_Configuration lays it out.
    ''' Control version 0 means the memory holds no configuration.
    ''' </summary>
    Private Sub Load_Configuration()
        gstr_modelName = Memory_Text(1, 20)
        gstr_modelNumber = Memory_Text(21, 10)
        ' A model number containing "+" switches on auto-detect mode, and this happens even when
        ' the memory proves empty below.
        gbln_isAutoDetectMode = gstr_modelNumber.Contains("+")
        With g_systemConfiguration
            .controlVersion = CInt(gdbl_memoryUSB(0))
            ' An empty memory keeps the fixed default model name and number and flags missing
            ' correction, so tmrInitialization later opens both dlgSystemConfiguration and
            ' formCorrectionInput.
            If .controlVersion = 0 Then
                'The defaults dlgSystemConfiguration offers for an empty memory.
                gstr_modelName = "Galtadex"
                gstr_modelNumber = "Q5000"
                gbln_missingCorrection = True
                Return
            End If
            .modelName = gstr_modelName
            .modelNumber = gstr_modelNumber
            .serialNumber = Memory_Text(31, 10)
            .pcbVersion = CInt(gdbl_memoryUSB(41))
            ' Three slots are joined as text, so slots holding 1, 2 and 3 give "1.2.3".
            .firmwareVersion = gdbl_memoryUSB(42) & "." & gdbl_memoryUSB(43) & "." & gdbl_memoryUSB(44)
            ' Slots 45 to 47 and 48 to 50 hold year, month and day; the DateTime constructor
            ' throws if they do not form a valid date.
            .dateManufactured = New DateTime(CInt(gdbl_memoryUSB(45)), CInt(gdbl_memoryUSB(46)), CInt(gdbl_memoryUSB(47)))
            .dateCalibrated = New DateTime(CInt(gdbl_memoryUSB(48)), CInt(gdbl_memoryUSB(49)), CInt(gdbl_memoryUSB(50)))
            .integrationTime360 = CInt(gdbl_memoryUSB(51))
            .integrationTime850 = CInt(gdbl_memoryUSB(52))
            .CCE_1 = CSng(gdbl_memoryUSB(55))
            .CCE_2 = CSng(gdbl_memoryUSB(56))
            .CCE_5 = CSng(gdbl_memoryUSB(57))
            .targetAbsorbance = CSng(gdbl_memoryUSB(61))
            .continuousStrobeDelay = CInt(gdbl_memoryUSB(62))
            .waveBeingShifted = CSng(gdbl_memoryUSB(63))

            g_detectorConnected.lightIntegrationTime360 = .integrationTime360
            g_detectorConnected.lightIntegrationTime850 = .integrationTime850
            g_detectorConnected.valueAdjustment10mm = .CCE_1
            g_detectorConnected.valueAdjustment02mm = .CCE_2
            ' True when either coefficient is zero; for example CCE_1 = 1.02 and CCE_2 = 0 give a
            ' product of 0, so formCorrectionInput is shown at start.
            gbln_missingCorrection = (0 = .CCE_1 * .CCE_2)

            ' The delay is written back to the device, so the stored value takes effect at every
            ' start.
            wrapper.getFeatureControllerContinuousStrobe(0).setContinuousStrobeDelay(.continuousStrobeDelay)
        End With
    End Sub

    'Characters are stored one per slot as their codes; a 0 ends the text.
    Private Function Memory_Text(ByVal intFirst As Integer, ByVal intLength As Integer) As String
        Memory_Text = ""
        ' Reads at most intLength slots; Memory_Text(21, 10) covers slots 21 to 30, the model
        ' number field.
        For i As Integer = intFirst To intFirst + intLength - 1
            ' Slots holding 65, 66, 0, 67 give "AB"; the loop stops at the 0 and never reaches the
            ' 67.
            If 0 = gdbl_memoryUSB(i) Then
                Exit For
            End If
            Memory_Text += ChrW(CInt(gdbl_memoryUSB(i)))
        Next
    End Function

    Private Sub bgwDataScan_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwDataScan.ProgressChanged
        ' UserState carries the message string passed as the second argument of ReportProgress.
        lblMessageBar.Text = e.UserState
    End Sub

    Private Sub bgwDataScan_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDataScan.RunWorkerCompleted
        ' Set on the UI thread; tmrInitialization goes on only when this flag and
        ' mbln_isGPIOCompleted are both True.
        mbln_isScanCompleted = True
        If mbln_noDetector Then
            ' With no detector the holder is not moved, so its flag is set directly to release the
            ' polling timer.
            mbln_isGPIOCompleted = True
        Else
            lblMessageBar.Text = "Moving the sample holder home ......"
            bgwGPIO.RunWorkerAsync()
        End If
    End Sub

    Private Sub bgwGPIO_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGPIO.DoWork
        ' The GPIO must be enabled before GPIO_MoveTo(0) sends the holder to its home position.
        Call GPIO_Enabled()
        Call GPIO_MoveTo(0)
    End Sub

    Private Sub bgwGPIO_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGPIO.RunWorkerCompleted
        mbln_isGPIOCompleted = True
    End Sub

    'Waits for both workers, then finishes the start on the UI thread.
    Private Sub tmrInitialization_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrInitialization.Tick
        ' Both flags are only ever set in RunWorkerCompleted handlers, which run on the UI thread
        ' like this timer.
        If Not (mbln_isScanCompleted And mbln_isGPIOCompleted) Then
            Return
        End If
        tmrInitialization.Stop()
        tmrProgressBar.Stop()
        ' Filled at once so the bar looks complete whatever step it had reached.
        pgbInitialization.Value = pgbInitialization.Maximum

        If mbln_noDetector Then
            lblMessageBar.Text = "No spectrometer"
            lblWarning.Location = New Point(41, 270)
            lblWarning.Size = New Size(353, 111)
            lblWarning.Visible = True
            btnClose.Visible = True
            ' The no-spectrometer path ends here; the only control left is btnClose.
            Return
        End If

        ' Shown modally in order: the configuration dialog for an empty memory first, then
        ' correction input if either coefficient is zero.
        If 0 = g_systemConfiguration.controlVersion Then
            Using myConfigurationDlg As New dlgSystemConfiguration
                myConfigurationDlg.ShowDialog()
            End Using
        End If
        If gbln_missingCorrection Then
            Using myCorrectionDlg As New formCorrectionInput
                myCorrectionDlg.ShowDialog()
            End Using
        End If

        lblMessageBar.Text = "Sample holder control"
        pgbInitialization.Visible = False
        ' The two radio buttons start from the current gbln_isMotorControl; buttonOK writes the
        ' user's choice back.
        RadioButton1.Checked = gbln_isMotorControl
        RadioButton2.Checked = Not gbln_isMotorControl
        gpbxPathControlMode.Visible = True
        TableLayoutPanel1.Visible = True
    End Sub

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        gbln_isMotorControl = RadioButton1.Checked
        pnlStarting.Visible = False
        Call ModelNumber_Selection()
        ' Focus goes to TabControl1 so mixControl_KeyDown receives Shift+E.
        TabControl1.Focus()
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        gpbxPathControlMode.Visible = False
        TableLayoutPanel1.Visible = False
        ' Declining the control-mode choice leaves only the warning and btnClose; the starting
        ' panel still covers the menu.
        gpbxWarningBoard.Visible = True
        btnClose.Visible = True
    End Sub

    ''' <summary>
    ''' End stops the program at once without raising FormClosing, so the exit question is not
    ''' asked.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

#End Region

#Region "Menu Buttons"

    ''' <summary>
    ''' Hides the menu and shows a measurement form; the form shows the menu again when it closes.
    ''' The form is made only after g_isFormLoading is set, as its designer values raise its
    ''' handlers.
    ''' </summary>
    Private Sub Show_Measurement(ByVal myForm As Func(Of Form))
        ' Each call also clears gbln_viewHistory before the form is shown.
        g_isFormLoading = True
        gbln_viewHistory = False
        Me.Hide()
        ' The form is built or fetched only here, inside the lambda, after the flags above are
        ' set.
        myForm().Show()
    End Sub

    Private Sub buttonDNA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDNA.Click
        Show_Measurement(Function() formDNA)
    End Sub

    Private Sub buttonMicroArray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMicroArray.Click
        Show_Measurement(Function() formMicroArray)
    End Sub

    Private Sub buttonLabeledProteins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonLabeledProteins.Click
        Show_Measurement(Function() formLabeledProteins)
    End Sub

    Private Sub buttonCell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCell.Click
        Show_Measurement(Function() formCell)
    End Sub

    Private Sub buttonProtein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonProteinBCA.Click, buttonProteinBradford.Click, buttonProteinLowry.Click
        ' Senders are compared by reference; any sender other than the BCA and Bradford buttons is
        ' taken as Lowry.
        If sender Is buttonProteinBCA Then
            gint_ProteinType = BCA
            formProteinAssay.Text = "Protein BCA Assay"
        ElseIf sender Is buttonProteinBradford Then
            gint_ProteinType = BRADFORD
            formProteinAssay.Text = "Protein Bradford Assay"
        Else
            gint_ProteinType = LOWRY
            formProteinAssay.Text = "Protein Lowry Assay"
        End If
        Show_Measurement(Function() formProteinAssay)
    End Sub

    Private Sub buttonUV_VIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonUV_VIS.Click
        Show_Measurement(Function() formUV_VIS)
    End Sub

    Private Sub buttonProA280_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonProA280.Click
        Show_Measurement(Function() formProA280)
    End Sub

    Private Sub btnHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistory.Click
        Me.Hide()
        formHistoryCurves.Show()
    End Sub

    Private Sub buttonCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCheck.Click
        Me.Hide()
        formLightIntegration.Show()
    End Sub

    Private Sub buttonDyeEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDyeEditor.Click
        Me.Hide()
        formDyeList.Show()
    End Sub

    Private Sub buttonDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDiagnostics.Click
        Me.Hide()
        formDiagnostics.Show()
    End Sub

    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click
        ' The report form opens only when gf_Report_Loading returns True; otherwise the menu stays
        ' visible and a warning is shown.
        If gf_Report_Loading() Then
            Me.Hide()
            ' ShowDialog blocks until the report closes; disposing it afterwards means the next
            ' access to the default instance builds a fresh form, and then the menu is shown
            ' again.
            formDiagnosticReport.ShowDialog()
            formDiagnosticReport.Dispose()
            Me.Show()
        Else
            MessageBox.Show("Report open failed." & vbCr & vbCrLf & "Please check the file and try again.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnSystemConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemConfig.Click
        Me.Hide()
        Using myConfigurationDlg As New dlgSystemConfiguration
            myConfigurationDlg.ShowDialog()
        End Using
    End Sub

    Private Sub buttonUpdateCCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonUpdateCCE.Click
        ' A cancelled dialog or a wrong password leaves gbln_updateCCE unchanged.
        If Not Check_CCEPassword("CCE Password") Then
            Exit Sub
        End If
        gbln_updateCCE = True
        Me.Hide()
        formCorrectionInput.Show()
    End Sub

    Private Sub buttonChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChangePassword.Click
        If Not Check_CCEPassword("Current Password") Then
            Exit Sub
        End If
        ' The old password must pass first; a cancelled or empty new password changes nothing.
        Dim strPassword As String = Ask_Password("New Password")
        If String.IsNullOrEmpty(strPassword) Then
            Exit Sub
        End If
        ' Both the in-memory value and My.Settings are updated, so they stay equal; Load copies
        ' the setting into g_password at start.
        g_password.CCEPassword = strPassword
        My.Settings.CCEPassword = strPassword
        MessageBox.Show("The password has been changed.", gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    'True when dlgPassword is given the CCE password; a wrong one is refused with a message.
    Private Function Check_CCEPassword(ByVal strTitle As String) As Boolean
        Dim strPassword As String = Ask_Password(strTitle)
        ' A cancelled dialog returns Nothing and fails silently, while an empty typed text is
        ' compared and rejected with the message.
        If strPassword Is Nothing Then
            Return False
        End If
        If strPassword <> g_password.CCEPassword Then
            MessageBox.Show("The password is incorrect.", gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    'The text typed into dlgPassword, or Nothing when it is cancelled.
    Private Function Ask_Password(ByVal strTitle As String) As String
        Using myPasswordDlg As New dlgPassword
            myPasswordDlg.Text = strTitle
            ' Anything but OK, including closing the window, counts as cancel; the text is read
            ' inside Using, before the dialog is disposed.
            If myPasswordDlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Return Nothing
            End If
            Return myPasswordDlg.txtPassword.Text
        End Using
    End Function

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        MessageBox.Show("Model: " & gstr_modelName & vbCr & "Model Number: " & gstr_modelNumber & vbCr & "Software Version: " & gstr_softwareVersion, _
                        "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click, buttonExit2.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub formMainMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close, so the menu stays open.
        If MessageBox.Show("Are you sure to exit the application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            e.Cancel = True
            Return
        End If
        ' The timers are stopped so no tick runs during shutdown; CancelAsync only raises
        ' CancellationPending on each worker.
        tmrLoading.Stop()
        tmrProgressBar.Stop()
        tmrInitialization.Stop()
        bgwDataScan.CancelAsync()
        bgwGPIO.CancelAsync()
    End Sub

    Private Sub formMainMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Runs once the form is disposed, after a confirmed close, and releases every spectrometer
        ' opened at start.
        wrapper.closeAllSpectrometers()
    End Sub

    'Shift+E toggles engineer mode.
    Friend Sub mixControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    Me.KeyDown, MenuStrip1.KeyDown, TabControl1.KeyDown, buttonCheck.KeyDown, buttonDyeEditor.KeyDown, buttonChangePassword.KeyDown, buttonExit2.KeyDown
        ' Modifiers must be exactly Shift, so Ctrl+Shift+E or Alt+Shift+E is ignored.
        If e.Modifiers <> Keys.Shift OrElse e.KeyCode <> Keys.E Then
            Exit Sub
        End If
        ' Leaving engineer mode needs no password; entering it needs the fixed string, and a
        ' cancelled dialog returns Nothing, which never matches.
        If gbln_isEngineerMode Then
            gbln_isEngineerMode = False
            gint_operatingMode = CUSTOMER_MODE
        ElseIf Ask_Password("Password") = "<ENGINEER_PASSWORD>" Then
            gbln_isEngineerMode = True
            gint_operatingMode = ENGINEER_MODE
        End If
        ' The system configuration button is visible only in engineer mode, even when a wrong
        ' password leaves the mode off.
        btnSystemConfig.Visible = gbln_isEngineerMode
    End Sub

    'Keeps the focus where the keys above are handled.
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        TabControl1.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Shows on both tabs the brand panels of gstr_modelName and hides the others.
    ''' </summary>
    Public Sub ModelNumber_Selection()
        For Each myPanel As Panel In New Panel() {PanelGaltadex, PanelGaltadex2, PanelJalvaTor1, PanelJalvaTor2, PanelBelbedor1, PanelBelbedor2, _
                                                  PanelLanmelio1, PanelLanmelio2, PanelSMA1, PanelSMA2, PanelBD1, PanelBD2}
            ' Substring(5) drops the leading "Panel" and TrimEnd removes the tab digit, so a panel
            ' named PanelXyz2 yields "Xyz"; a panel is shown only on an exact, case-sensitive
            ' match with gstr_modelName.
            Dim blnBrand As Boolean = (myPanel.Name.Substring(5).TrimEnd("1"c, "2"c) = gstr_modelName)
            myPanel.Visible = blnBrand
            If blnBrand Then
                'The designer leaves the panels folded; the brand fills the foot of its tab.
                myPanel.Bounds = New Rectangle(0, myPanel.Parent.Height - 90, myPanel.Parent.Width, 90)
            End If
        Next
    End Sub
End Class
