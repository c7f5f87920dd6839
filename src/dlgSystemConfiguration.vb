' Edits the device's system configuration held in g_systemConfiguration, packs it into
' gdbl_memoryUSB at fixed indices and writes that array to the device through the wrapper's
' irradiance calibration factor controller. Load fills the controls from g_systemConfiguration, or
' from defaults if any read throws, and only then sets mbln_isEditEnabled, so the change handlers
' start calling Track_Changes. Track_Changes enables OK when a field differs from the stored value
' or when the stored data are flagged wrong. OK runs Validation and then Save_Configuration, and
' both report through mbln_isClose, which FormClosing reads to allow or cancel the close. Engineer
' mode widens the form and unlocks fields, and Erase clears the device memory and ends the
' application.
Option Explicit On

Public Class dlgSystemConfiguration

    Private mbln_isApplyChanges = False
    ''' <summary>
    ''' Shared result of the last OK or Cancel attempt. Validation, a failed save and a No answer in
    ''' Cancel set it False, and FormClosing cancels the close while it is False. It starts True, so
    ''' closing from the title bar before any attempt is allowed.
    ''' </summary>
    Private mbln_isClose = True
    ''' <summary>
    ''' Stays False while Load writes the controls, so the TextChanged handlers neither rewrite text
    ''' nor call Track_Changes during the initial fill. Load sets it True as its last step.
    ''' </summary>
    Private mbln_isEditEnabled = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim sng_integrationTime As Integer

        ' Validation stops at the first bad field, has already shown the message and focused that
        ' field, and leaves mbln_isClose False.
        Call Validation()

        If mbln_isClose Then
            dlgMessageBoard.lblMeasureType.Visible = False
            dlgMessageBoard.lblMessage.Text = "Save data. Please wait ..."
            dlgMessageBoard.lblMessage2.Text = "It may take several seconds."
            dlgMessageBoard.lblMessage2.Visible = True
            dlgMessageBoard.Show()
            ' Lets the message board paint before the save blocks the UI thread.
            Application.DoEvents()
            ' On success the globals are brought in line with what was just saved. Auto-detect
            ' mode follows from the '+' in the model number, so a number with '+' gives True.
            If Save_Configuration() Then
                gstr_modelName = g_systemConfiguration.modelName
                gstr_modelNumber = g_systemConfiguration.modelNumber
                Call formMainMenu.ModelNumber_Selection()
                gbln_isAutoDetectMode = gstr_modelNumber.Contains("+")
                sng_integrationTime = g_systemConfiguration.continuousStrobeDelay
                ' Pushes the saved strobe delay to continuous strobe controller 0, so it takes
                ' effect without reloading the configuration.
                wrapper.getFeatureControllerContinuousStrobe(0).setContinuousStrobeDelay(sng_integrationTime)
            Else
                ' Keeps the dialog open after a failed save. Save_Configuration has already shown
                ' the error.
                mbln_isClose = False
            End If
            dlgMessageBoard.lblMessage2.Visible = False
            dlgMessageBoard.Close()
        End If

        ' Close runs on every path. Whether the dialog really closes is decided by mbln_isClose in
        ' FormClosing, which may already run when the result is set, so the result comes after the
        ' validation. If validation fails, FormClosing cancels and the dialog stays open.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Asks before discarding only when OK is enabled, because Track_Changes uses that state as the
    ''' sign that something was modified.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Dim strMessage As String
        Dim result As DialogResult

        ' Reset first, since an earlier failed OK may have left it False, which would block a
        ' plain Cancel.
        mbln_isClose = True
        If Me.OK_Button.Enabled Then
            strMessage = "The configuration data have been modified."
            ' vbCr followed by vbCrLf puts a blank line between the two sentences.
            strMessage += vbCr & vbCrLf
            strMessage += "Are you sure to close this form without save changes?"
            result = MessageBox.Show(strMessage, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If DialogResult.No = result Then
                ' A No answer makes FormClosing cancel the Close below, so the user goes back to
                ' the edits.
                mbln_isClose = False
            End If
        End If
        ' Set after the question, since FormClosing may already run when the result is set.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Blocks Delete at the start of a numeric box when the next character is "0", so removing the
    ''' first digit cannot leave a leading zero. For example, Delete before "105" would give "05"
    ''' and is blocked. A box with fewer than two characters makes SubString throw, and the catch
    ''' blocks the key in that case as well.
    ''' </summary>
    Private Sub Controls_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtControlVersion.KeyDown, txtIntegrationTime360.KeyDown, txtIntegrationTime850.KeyDown, txtPCBVersion.KeyDown, txtStrobeDelay.KeyDown
        Try
            If e.KeyCode = Keys.Delete AndAlso sender.SelectionStart = 0 Then
                If sender.Text.SubString(1, 1) = 0 Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            e.Handled = True
        End Try
    End Sub

    Private Sub dlgSystemConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sng_defaultTarget As Single
        Dim bln_isMemoryEmpty = False

        ' Keeps the TextChanged handlers idle while the controls are filled below.
        mbln_isEditEnabled = False

        btnEraseUSB.Visible = gbln_isEngineerMode
        ' Cancel sets the result itself after its question, so that a No keeps the dialog open.
        Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.None
        Try
            ' A zero in the first slot is treated as empty device memory. In that case OK is
            ' enabled so the data can be written, and otherwise Erase is enabled and OK waits for
            ' a change. If the array cannot be indexed, the catch disables Erase. Track_Changes at
            ' the end of Load sets OK again.
            bln_isMemoryEmpty = (0 = gdbl_memoryUSB(0))
            If bln_isMemoryEmpty Then
                btnEraseUSB.Enabled = False
                OK_Button.Enabled = True
            Else
                btnEraseUSB.Enabled = True
                OK_Button.Enabled = False
            End If
        Catch ex As Exception
            btnEraseUSB.Enabled = False

        End Try

        ' The engineer layout is 820 wide, fixed by equal minimum and maximum size, with the
        ' buttons moved to the right edge. If no model number is loaded, a default model name and
        ' number are assigned first.
        If gbln_isEngineerMode Then
            If gstr_modelNumber = Nothing Then
                gstr_modelName = "Galtadex"
                gstr_modelNumber = "Q5000"
            End If
            Me.MaximumSize = New Size(820, Me.Height)
            Me.MinimumSize = New Size(820, Me.Height)
            Me.Size = New Size(820, Me.Height)
            OK_Button.Left = 620
            Cancel_Button.Left = 710
            grpEngineerData.Visible = gbln_isEngineerMode
        Else
            ' Users who are not in engineer mode get locked version, date, strobe and target
            ' fields. The fifth CCE and fifth target are hidden, the target rows move up into the
            ' freed slot at 30 px spacing, and the form narrows to 550.
            Me.txtControlVersion.Enabled = False
            Me.txtPCBVersion.Enabled = False
            Me.mtxFirmwareVersion.Enabled = False
            Me.dtpDateManufactured.Enabled = False
            Me.txtStrobeDelay.Enabled = False
            Me.txtTarget_1.Enabled = False

            Me.lblCCE_5.Visible = False
            Me.txtCCE_5.Visible = False
            Me.lblTarget_1.Top = Me.lblCCE_5.Top
            Me.txtTarget_1.Top = Me.txtCCE_5.Top
            Me.lblTarget_2.Top = lblCCE_5.Top + 30
            Me.txtTarget_2.Top = txtCCE_5.Top + 30
            Me.lblTarget_5.Visible = False
            Me.txtTarget_5.Visible = False

            Me.MaximumSize = New Size(550, Me.Height)
            Me.MinimumSize = New Size(550, Me.Height)
            Me.Size = New Size(550, Me.Height)
            OK_Button.Left = 350
            Cancel_Button.Left = 440
            ' The buttons move under the warning label, which would otherwise cover them.
            Label7.SendToBack()
            grpEngineerData.Visible = gbln_isEngineerMode
        End If

        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen

        ' Selecting the stored name and calling Value_Changed_Others directly rebuilds the model
        ' number list for that name. Because edit mode is still off, the strobe and target
        ' defaults in that handler are skipped.
        Me.cboModelName.Enabled = gbln_isEngineerMode
        Me.cboModelName.SelectedIndex = Me.cboModelName.Items.IndexOf(gstr_modelName)
        Call Value_Changed_Others(Me.cboModelName, e)
        Me.cboModelNumber.Text = gstr_modelNumber
        Me.cboModelNumber.Enabled = gbln_isEngineerMode

        ' Selecting a model number above can raise cboModelNumber_SelectedIndexChanged, which
        ' writes firmware, PCB, strobe, control version and target defaults. This block runs after
        ' it and overwrites those boxes with the stored values.
        Try
            ' Control version is always shown as 102 here, not read from g_systemConfiguration.
            Me.txtControlVersion.Text = CStr(102)
            Me.txtPCBVersion.Text = g_systemConfiguration.pcbVersion.ToString()
            Me.cboModelName.Text = g_systemConfiguration.modelName.ToString()
            Me.cboModelNumber.Text = g_systemConfiguration.modelNumber.ToString()
            Me.txtSerialNumber.Text = g_systemConfiguration.serialNumber.ToString()
            Me.mtxFirmwareVersion.Text = g_systemConfiguration.firmwareVersion.ToString()
            ' Dates go through a string and back with CDate.
            Me.dtpDateCalibrated.Value = CDate(g_systemConfiguration.dateCalibrated.ToString())
            Me.dtpDateManufactured.Value = CDate(g_systemConfiguration.dateManufactured.ToString())

            Me.txtStrobeDelay.Text = g_systemConfiguration.continuousStrobeDelay.ToString()
            Me.txtWaveBeingShifted.Text = g_systemConfiguration.waveBeingShifted.ToString()

            Me.txtIntegrationTime360.Text = g_systemConfiguration.integrationTime360.ToString()
            Me.txtIntegrationTime850.Text = g_systemConfiguration.integrationTime850.ToString()
            Me.txtCCE_1.Text = String.Format("{0:F3}", g_systemConfiguration.CCE_1)
            Me.txtCCE_2.Text = String.Format("{0:F3}", g_systemConfiguration.CCE_2)
            Me.txtCCE_5.Text = String.Format("{0:F3}", g_systemConfiguration.CCE_5)

            ' Targets 2 and 5 are derived from the stored target as one fifth and one twentieth.
            ' For example, 0.674 shows 0.6740, 0.1348 and 0.0337.
            Me.txtTarget_1.Text = String.Format("{0:F4}", g_systemConfiguration.targetAbsorbance)
            Me.txtTarget_2.Text = String.Format("{0:F4}", g_systemConfiguration.targetAbsorbance / 5)
            Me.txtTarget_5.Text = String.Format("{0:F4}", g_systemConfiguration.targetAbsorbance / 20)

            ' The engineer column shows calculated CCE values, the stored CCE_5 and the connected
            ' detector's integration times. btnApplyEngineerData copies these into the editable
            ' fields.
            Me.txtCCE_1_EngData.Text = String.Format("{0:F3}", gsng_calculatedCCE_10mm)
            Me.txtCCE_2_EngData.Text = String.Format("{0:F3}", gsng_calculatedCCE_02mm)
            Me.txtCCE_5_EngData.Text = String.Format("{0:F3}", g_systemConfiguration.CCE_5)

            txtIntegrationTime360_Eng.Text = g_detectorConnected.lightIntegrationTime360.ToString()
            txtIntegrationTime850_Eng.Text = g_detectorConnected.lightIntegrationTime850.ToString()

        Catch ex As Exception
            ' Reached on any exception in the block above, so boxes already filled from
            ' g_systemConfiguration are replaced by these defaults.
            Me.txtControlVersion.Text = CStr(102)
            Me.txtPCBVersion.Text = CStr(6)
            Me.cboModelName.Text = "Galtadex"
            ' If this changes the selection, it raises cboModelNumber_SelectedIndexChanged, which
            ' rewrites firmware, PCB, strobe, control version and target. The strobe, firmware and
            ' target lines below run after that handler.
            Me.cboModelNumber.SelectedIndex = 0
            Me.txtSerialNumber.Text = "100000"
            Me.mtxFirmwareVersion.Text = "1.0.5"


            Me.txtStrobeDelay.Text = CStr(12800)
            Me.txtWaveBeingShifted.Text = CStr(0)
            Me.txtIntegrationTime360.Text = CStr(10000)
            Me.txtIntegrationTime850.Text = CStr(10000)
            Me.txtCCE_1.Text = CStr(1)
            Me.txtCCE_2.Text = CStr(1)
            Me.txtCCE_5.Text = CStr(1)

            sng_defaultTarget = 0.0
            ' The default target depends on a '+' in the model number: 0.674 without it and 0.636
            ' with it. The same pair is used by Value_Changed_Others and
            ' cboModelNumber_SelectedIndexChanged.
            If 0 = InStr(gstr_modelNumber, "+") Then
                sng_defaultTarget = 0.674
            Else
                sng_defaultTarget = 0.636
            End If
            Me.txtTarget_1.Text = CStr(sng_defaultTarget)
            Me.txtTarget_2.Text = CStr(sng_defaultTarget / 5)
            Me.txtTarget_5.Text = CStr(sng_defaultTarget / 20)

            Me.txtCCE_1_EngData.Text = CStr(gsng_calculatedCCE_10mm)
            Me.txtCCE_2_EngData.Text = CStr(gsng_calculatedCCE_02mm)
            Me.txtCCE_5_EngData.Text = CStr(1)

            txtIntegrationTime360_Eng.Text = CStr(g_detectorConnected.lightIntegrationTime360)
            txtIntegrationTime850_Eng.Text = CStr(g_detectorConnected.lightIntegrationTime850)

        End Try

        ' Focus starts on Cancel rather than on an editable field.
        Me.Cancel_Button.Select()

        ' Edit mode goes on only after every control is filled. Track_Changes then sets OK once,
        ' replacing the enabled state chosen from the empty-memory test.
        mbln_isEditEnabled = True
        Call Track_Changes()

    End Sub

    ''' <summary>
    ''' Runs for every close, including OK, Cancel and the title bar. Only an allowed close shows
    ''' the main menu again, with its configuration button visible just in engineer mode.
    ''' </summary>
    Private Sub dlgSystemConfiguration_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing

        If mbln_isClose Then
            formMainMenu.Show()
            formMainMenu.btnSystemConfig.Visible = gbln_isEngineerMode
        End If
        e.Cancel = Not mbln_isClose

    End Sub

    ''' <summary>
    ''' Copies each control into g_systemConfiguration and into its slot of a fresh gdbl_memoryUSB,
    ''' then writes the array in one call. Any conversion or device exception shows an error and
    ''' returns False. In that case g_systemConfiguration keeps the fields already copied before the
    ''' failure.
    ''' </summary>
    Private Function Save_Configuration() As Boolean
        Dim chr_seperator As Char
        Dim str_version() As String
        Dim chr_characters() As Char

        chr_seperator = System.Convert.ToChar(" ")

        gdbl_memoryUSB = Nothing
        ' A new array of g_numberOfPixels zeros, so unused slots are written as 0. The indices
        ' below reach 63, so fewer than 64 pixels ends in the catch.
        ReDim gdbl_memoryUSB(0 To g_numberOfPixels - 1)   'MUST set to 0

        Try
            g_systemConfiguration.controlVersion = System.Convert.ToInt32(Me.txtControlVersion.Text.Trim())   'USB[0]
            gdbl_memoryUSB(0) = System.Convert.ToDouble(g_systemConfiguration.controlVersion)
            g_systemConfiguration.modelName = Me.cboModelName.Text
            gstr_modelName = g_systemConfiguration.modelName
            g_systemConfiguration.modelName.PadRight(20, chr_seperator)
            chr_characters = g_systemConfiguration.modelName.ToCharArray()
            ' Each character is stored as its character code in a Double, for example 'A' as 65.0.
            ' One slot is written per character present.
            For i As Integer = 0 To g_systemConfiguration.modelName.Length - 1   'USB[1 To 20]
                gdbl_memoryUSB(i + 1) = System.Convert.ToDouble(System.Convert.ToInt32(chr_characters(i)))
            Next

            g_systemConfiguration.modelNumber = Me.cboModelNumber.Text.Trim()
            g_systemConfiguration.modelNumber.PadRight(10, chr_seperator)
            chr_characters = g_systemConfiguration.modelNumber.ToCharArray()
            For i As Integer = 0 To g_systemConfiguration.modelNumber.Length - 1   'USB[21 To 30]
                gdbl_memoryUSB(i + 21) = System.Convert.ToDouble(System.Convert.ToInt32(chr_characters(i)))
            Next
            ' The serial number is stored as character codes like the model name. Validation
            ' allows only six characters, which fill slots 31 to 36.
            g_systemConfiguration.serialNumber = Me.txtSerialNumber.Text.Trim()
            g_systemConfiguration.serialNumber.PadRight(10, chr_seperator)
            chr_characters = g_systemConfiguration.serialNumber.ToCharArray()
            For i As Integer = 0 To g_systemConfiguration.serialNumber.Length - 1   'USB[31 To 40]
                gdbl_memoryUSB(i + 31) = System.Convert.ToDouble(System.Convert.ToInt32(chr_characters(i)))
            Next
            g_systemConfiguration.pcbVersion = System.Convert.ToInt32(Me.txtPCBVersion.Text.Trim())   'USB[41]
            gdbl_memoryUSB(41) = System.Convert.ToDouble(g_systemConfiguration.pcbVersion)

            ' Spaces are stripped, the text is split on '.', and the three parts go to 42 to 44.
            ' For example, "2.0.1" gives 2, 0 and 1. Fewer than three parts throws and ends in the
            ' catch.
            g_systemConfiguration.firmwareVersion = Me.mtxFirmwareVersion.Text.Replace(" ", "")   'USB[42 to 44]
            chr_seperator = System.Convert.ToChar(".")
            str_version = g_systemConfiguration.firmwareVersion.Split(chr_seperator)
            gdbl_memoryUSB(42) = System.Convert.ToDouble(str_version(0))
            gdbl_memoryUSB(43) = System.Convert.ToDouble(str_version(1))
            gdbl_memoryUSB(44) = System.Convert.ToDouble(str_version(2))

            ' Each date is stored as year, month and day in three slots. The time of day is
            ' dropped.
            g_systemConfiguration.dateManufactured = Me.dtpDateManufactured.Value  'USB[45 to 47]
            gdbl_memoryUSB(45) = System.Convert.ToDouble(g_systemConfiguration.dateManufactured.Year)
            gdbl_memoryUSB(46) = System.Convert.ToDouble(g_systemConfiguration.dateManufactured.Month)
            gdbl_memoryUSB(47) = System.Convert.ToDouble(g_systemConfiguration.dateManufactured.Day)

            g_systemConfiguration.dateCalibrated = Me.dtpDateCalibrated.Value  'USB[48 to 50] 
            gdbl_memoryUSB(48) = System.Convert.ToDouble(g_systemConfiguration.dateCalibrated.Year)
            gdbl_memoryUSB(49) = System.Convert.ToDouble(g_systemConfiguration.dateCalibrated.Month)
            gdbl_memoryUSB(50) = System.Convert.ToDouble(g_systemConfiguration.dateCalibrated.Day)

            g_systemConfiguration.integrationTime360 = Convert.ToInt32(Me.txtIntegrationTime360.Text)   'USB[51]
            gdbl_memoryUSB(51) = System.Convert.ToDouble(g_systemConfiguration.integrationTime360)
            ' The live detector setting is updated as well, so the new integration time applies
            ' without reloading.
            g_detectorConnected.lightIntegrationTime360 = g_systemConfiguration.integrationTime360

            g_systemConfiguration.integrationTime850 = Convert.ToInt32(Me.txtIntegrationTime850.Text)   'USB[52]
            gdbl_memoryUSB(52) = System.Convert.ToDouble(g_systemConfiguration.integrationTime850)
            g_detectorConnected.lightIntegrationTime850 = g_systemConfiguration.integrationTime850

            g_systemConfiguration.CCE_1 = Convert.ToSingle(Me.txtCCE_1.Text)   'USB[55]
            gdbl_memoryUSB(55) = System.Convert.ToDouble(g_systemConfiguration.CCE_1)
            ' CCE_1 and CCE_2 also update the detector's adjustment values. CCE_5 is only stored.
            g_detectorConnected.valueAdjustment10mm = g_systemConfiguration.CCE_1

            g_systemConfiguration.CCE_2 = Convert.ToSingle(Me.txtCCE_2.Text)   'USB[56]
            gdbl_memoryUSB(56) = System.Convert.ToDouble(g_systemConfiguration.CCE_2)
            g_detectorConnected.valueAdjustment02mm = g_systemConfiguration.CCE_2

            g_systemConfiguration.CCE_5 = Convert.ToSingle(Me.txtCCE_5.Text)   'USB[57]
            gdbl_memoryUSB(57) = System.Convert.ToDouble(g_systemConfiguration.CCE_5)

            g_systemConfiguration.targetAbsorbance = CSng(Convert.ToDouble(Me.txtTarget_1.Text))   'USB[61]
            gdbl_memoryUSB(61) = g_systemConfiguration.targetAbsorbance

            ' ToUInt32 makes a negative strobe delay throw, so the save fails in the catch.
            g_systemConfiguration.continuousStrobeDelay = Convert.ToUInt32(Me.txtStrobeDelay.Text)   'USB[62]
            gdbl_memoryUSB(62) = System.Convert.ToDouble(g_systemConfiguration.continuousStrobeDelay)

            g_systemConfiguration.waveBeingShifted = Convert.ToSingle(Me.txtWaveBeingShifted.Text)   'USB[63]
            gdbl_memoryUSB(63) = System.Convert.ToDouble(g_systemConfiguration.waveBeingShifted)

            ' The whole array goes to feature controller 0 in a single call, so a failure here
            ' leaves the device unchanged by this save. g_systemConfiguration is already updated
            ' at that point.
            wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(gdbl_memoryUSB)

            ' Clearing the flag lets Track_Changes go back to comparing field by field.
            gbln_wrongConfigData = False
            Return True

        Catch ex As Exception
            MessageBox.Show("The configuration data could not be saved. -- " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Checks fields in a fixed order and returns at the first failure with mbln_isClose False and
    ''' that field focused. IsPresent and IsInt32 receive each field's Tag as its display name. A
    ''' conversion exception, such as letters in the PCB version, is reported under strName, the Tag
    ''' of the field being checked at that moment.
    ''' </summary>
    Private Sub Validation()
        'This procedure validates the values the user entered in the text boxes.    
        Dim strName As String = String.Empty
        Dim strMessage As String = String.Empty
        Dim chr_seperator As Char
        Dim int_strobeDelay As Integer
        Dim str_version() As String
        Dim int_integrationTime As Integer

        Try
            strName = CStr(Me.txtControlVersion.Tag)
            mbln_isClose = IsPresent(Me.txtControlVersion, strName)
            If Not mbln_isClose Then Return
            If System.Convert.ToInt32(Me.txtControlVersion.Text) = 0 Then
                strMessage = Me.txtControlVersion.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtControlVersion.Select()
                Me.txtControlVersion.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtPCBVersion.Tag)
            mbln_isClose = IsPresent(Me.txtPCBVersion, strName)
            If Not mbln_isClose Then Return
            If System.Convert.ToInt32(Me.txtPCBVersion.Text) = 0 Then
                strMessage = Me.txtPCBVersion.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtPCBVersion.Select()
                Me.txtPCBVersion.SelectAll()
                mbln_isClose = False
                Return
            End If

            'Data valid condition for firmware version
            strName = CStr(Me.mtxFirmwareVersion.Tag)
            chr_seperator = System.Convert.ToChar(".")
            ' The three parts are checked in order. Each error selects position 0, 2 or 4, which
            ' is the start of each part when every part is one character, as in 1.0.5.
            str_version = Me.mtxFirmwareVersion.Text.Split(chr_seperator)

            If str_version(0).Trim() = String.Empty Then
                strMessage = "All fields of " + Me.mtxFirmwareVersion.Tag & " are required."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.mtxFirmwareVersion.Select()
                Me.mtxFirmwareVersion.SelectionStart = 0
                Me.mtxFirmwareVersion.SelectionLength = 1
                mbln_isClose = False
                Return
            End If

            ' Only a first part of exactly "0" is refused. "01" passes this test.
            If str_version(0) = "0" Then
                strMessage = Me.mtxFirmwareVersion.Tag & " cannot not start with 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.mtxFirmwareVersion.Select()
                Me.mtxFirmwareVersion.SelectionStart = 0
                Me.mtxFirmwareVersion.SelectionLength = 1
                mbln_isClose = False
                Return
            End If
            If str_version(1).Trim() = String.Empty Then
                strMessage = "All fields of " + Me.mtxFirmwareVersion.Tag & " are required."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.mtxFirmwareVersion.Select()
                Me.mtxFirmwareVersion.SelectionStart = 2
                Me.mtxFirmwareVersion.SelectionLength = 1
                mbln_isClose = False
                Return
            End If
            If str_version(2).Trim() = String.Empty Then
                strMessage = "All fields of " + Me.mtxFirmwareVersion.Tag & " are required."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.mtxFirmwareVersion.Select()
                Me.mtxFirmwareVersion.SelectionStart = 4
                Me.mtxFirmwareVersion.SelectionLength = 1
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtSerialNumber.Tag)
            mbln_isClose = IsPresent(Me.txtSerialNumber, strName)
            If Not mbln_isClose Then Return
            mbln_isClose = IsInt32(Me.txtSerialNumber, strName)
            If Not mbln_isClose Then Return

            ' The serial must be exactly six characters with no surrounding spaces. For example, "
            ' 12345" has length 6 but trims to 5, so it is rejected. IsInt32 above has already
            ' required a whole number.
            If Not (6 = Me.txtSerialNumber.Text.Length AndAlso 6 = Me.txtSerialNumber.Text.Trim.Length) Then
                strMessage = System.String.Format("Serial Number is not correct.", strName)
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtSerialNumber.Select()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtStrobeDelay.Tag)
            mbln_isClose = IsPresent(Me.txtStrobeDelay, strName)
            If Not mbln_isClose Then Return
            If System.Convert.ToInt32(Me.txtStrobeDelay.Text) = 0 Then
                strMessage = Me.txtStrobeDelay.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtStrobeDelay.Select()
                Me.txtStrobeDelay.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtIntegrationTime360.Tag)
            mbln_isClose = IsPresent(Me.txtIntegrationTime360, strName)
            If Not mbln_isClose Then Return
            int_integrationTime = CInt(Me.txtIntegrationTime360.Text)
            ' The allowed range comes from the device itself: the minimum and maximum integration
            ' time of spectrometer 0.
            If int_integrationTime < wrapper.getMinimumIntegrationTime(0) OrElse int_integrationTime > wrapper.getMaximumIntegrationTime(0) Then
                strMessage = System.String.Format(CStr(Me.txtIntegrationTime360.Tag & " is out of range ({0} - {1})."), wrapper.getMinimumIntegrationTime(0), wrapper.getMaximumIntegrationTime(0))
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtIntegrationTime360.Select()
                Me.txtIntegrationTime360.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtIntegrationTime850.Tag)
            mbln_isClose = IsPresent(Me.txtIntegrationTime850, strName)
            If Not mbln_isClose Then Return
            int_integrationTime = CInt(Me.txtIntegrationTime850.Text)
            If int_integrationTime < wrapper.getMinimumIntegrationTime(0) OrElse int_integrationTime > wrapper.getMaximumIntegrationTime(0) Then
                strMessage = System.String.Format(CStr(Me.txtIntegrationTime850.Tag & " is out of range ({0} - {1})."), wrapper.getMinimumIntegrationTime(0), wrapper.getMaximumIntegrationTime(0))
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtIntegrationTime850.Select()
                Me.txtIntegrationTime850.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtCCE_1.Tag)
            mbln_isClose = IsPresent(Me.txtCCE_1, strName)
            If Not mbln_isClose Then Return
            If Convert.ToSingle(Me.txtCCE_1.Text) = 0 Then
                strMessage = Me.txtCCE_1.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCCE_1.Select()
                Me.txtCCE_1.SelectAll()
                mbln_isClose = False
                Return
            End If
            strName = CStr(Me.txtCCE_2.Tag)
            mbln_isClose = IsPresent(Me.txtCCE_2, strName)
            If Not mbln_isClose Then Return
            If Convert.ToSingle(Me.txtCCE_2.Text) = 0 Then
                strMessage = Me.txtCCE_2.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCCE_2.Select()
                Me.txtCCE_2.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtCCE_5.Tag)
            mbln_isClose = IsPresent(Me.txtCCE_5, strName)
            If Not mbln_isClose Then Return
            If Convert.ToSingle(Me.txtCCE_5.Text) = 0 Then
                strMessage = Me.txtCCE_5.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtCCE_5.Select()
                Me.txtCCE_5.SelectAll()
                mbln_isClose = False
                Return
            End If

            strName = CStr(Me.txtTarget_1.Tag)
            mbln_isClose = IsPresent(Me.txtTarget_1, strName)
            If Not mbln_isClose Then Return
            If Convert.ToSingle(Me.txtTarget_1.Text) = 0 Then
                strMessage = Me.txtTarget_1.Tag & " can not be 0."
                MessageBox.Show(strMessage, "Entry Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.txtTarget_1.Select()
                Me.txtTarget_1.SelectAll()
                mbln_isClose = False
                Return
            End If


            ' The zero check above has already passed. A delay outside 5000 to 12800 only warns,
            ' and answering Yes lets the save go ahead.
            int_strobeDelay = System.Convert.ToInt32(Me.txtStrobeDelay.Text.Trim)
            strMessage = "The Strobe Delay ("
            strMessage += int_strobeDelay.ToString
            strMessage += ") is not in the range between 5000 and 12800."
            strMessage += vbCr & vbCrLf
            strMessage += "Continue to save configuration data?"
            If int_strobeDelay < 5000 OrElse int_strobeDelay > 12800 Then
                If MessageBox.Show(strMessage, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No Then
                    Me.txtStrobeDelay.Select()
                    Me.txtStrobeDelay.SelectAll()
                    mbln_isClose = False
                    Return
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(strName & " -- " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mbln_isClose = False
        End Try

    End Sub

    ''' <summary>
    ''' Decimal boxes accept digits, '.' and Backspace. A second '.' is refused when the text
    ''' already holds one, so typing '.' into "0.67" does nothing.
    ''' </summary>
    Private Sub txtTarget_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTarget_1.KeyPress, txtCCE_1.KeyPress, txtCCE_2.KeyPress, txtCCE_5.KeyPress
        If IsNumeric(e.KeyChar) OrElse CStr(e.KeyChar) = "." OrElse e.KeyChar = "."c OrElse e.KeyChar = ControlChars.Back Then
        Else
            e.Handled = True
        End If

        If CStr(e.KeyChar) = "." AndAlso sender.Text.IndexOf(".") <> -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Also admits one '-'. txtWaveBeingShifted_TextChanged removes a '-' that is not the first
    ''' character, so the minus sign can stay only at the front.
    ''' </summary>
    Private Sub txtWaveBeingShifted_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWaveBeingShifted.KeyPress
        If IsNumeric(e.KeyChar) OrElse CStr(e.KeyChar) = "." OrElse CStr(e.KeyChar) = "-" OrElse e.KeyChar = "."c OrElse e.KeyChar = ControlChars.Back Then
        Else
            e.Handled = True
        End If

        If CStr(e.KeyChar) = "." AndAlso sender.Text.IndexOf(".") <> -1 Then
            e.Handled = True
        End If

        If CStr(e.KeyChar) = "-" AndAlso sender.Text.IndexOf("-") <> -1 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Integer boxes: '.' passes the first test but is refused by the second, so only digits and
    ''' Backspace get through. A '0' typed at the start is refused. Backspace after the first digit
    ''' is refused when the second digit is '0', for example in "105". Exceptions from short text
    ''' are ignored, which leaves the first decision in place.
    ''' </summary>
    Private Sub txtControlVersion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtControlVersion.KeyPress, txtPCBVersion.KeyPress, txtIntegrationTime360.KeyPress, txtIntegrationTime850.KeyPress, txtStrobeDelay.KeyPress
        If IsNumeric(e.KeyChar) OrElse e.KeyChar = "."c OrElse e.KeyChar = ControlChars.Back Then
        Else
            e.Handled = True
        End If

        Try
            If CStr(e.KeyChar) = "." Then
                e.Handled = True
            Else
                If CStr(e.KeyChar) = "0" AndAlso sender.SelectionStart = 0 Then
                    e.Handled = True
                ElseIf e.KeyChar = ControlChars.Back AndAlso sender.SelectionStart = 1 AndAlso sender.Text.Substring(1, 1) = "0" Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtWaveBeingShifted_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtWaveBeingShifted.TextChanged
        Dim startIndex As Integer

        If Not mbln_isEditEnabled Then Return
        ' A leading '.' gets a '0' in front, so ".5" becomes "0.5" with the caret after the dot.
        ' Setting Text raises this handler again, and the second pass finds nothing to change.
        If sender.Text.IndexOf(".") = 0 Then
            sender.Text = "0" + sender.Text
            sender.SelectionStart = 2
        End If

        ' Only a '-' after the first character is removed. A '-' at index 0 is kept as the sign.
        startIndex = sender.Text.IndexOf("-")
        If 0 < startIndex Then
            sender.Text = sender.Text.SubString(0, startIndex) + sender.Text.SubString(startIndex + 1)
        End If

        If mbln_isEditEnabled Then
            If IsPresent(DirectCast(sender, TextBox), sender.Tag) Then
                Call Track_Changes()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by the decimal boxes. txtTarget_1 is also handled by TextChanged_Others, so its
    ''' change is tracked twice.
    ''' </summary>
    Private Sub TextChanged_Decimal(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTarget_1.TextChanged, txtCCE_1.TextChanged, txtCCE_2.TextChanged, txtCCE_5.TextChanged
        Dim sng_temp As Decimal

        If Not mbln_isEditEnabled Then Return
        If sender.Text.IndexOf(".") = 0 Then
            sender.Text = "0" + sender.Text
            sender.SelectionStart = 2
        End If
        If sender.Name = txtTarget_1.Name Then
            ' An emptied target becomes "0" so the Decimal divisions below never see empty text.
            If Me.txtTarget_1.Text = String.Empty Then       'Give a default value 0 if face empty condition
                Me.txtTarget_1.Text = CStr(0)
                Me.txtTarget_1.SelectionStart = 1
            End If
            ' Targets 2 and 5 follow target 1 as Decimal values divided by 5 and by 20. For
            ' example, "0.7" gives "0.14" and "0.035".
            sng_temp = System.Convert.ToDecimal(Me.txtTarget_1.Text) / 5
            Me.txtTarget_2.Text = sng_temp.ToString()
            sng_temp = System.Convert.ToDecimal(Me.txtTarget_1.Text) / 20
            Me.txtTarget_5.Text = sng_temp.ToString()
        End If

        If mbln_isEditEnabled Then
            If IsPresent(DirectCast(sender, TextBox), sender.Tag) Then
                Call Track_Changes()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Change tracking for the integer and serial boxes. Track_Changes runs only when IsPresent
    ''' accepts the box.
    ''' </summary>
    Private Sub TextChanged_Others(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControlVersion.TextChanged, txtIntegrationTime360.TextChanged, txtIntegrationTime850.TextChanged, txtPCBVersion.TextChanged, txtSerialNumber.TextChanged, txtStrobeDelay.TextChanged, txtTarget_1.TextChanged
        If Not mbln_isEditEnabled Then Return

        If IsPresent(DirectCast(sender, TextBox), sender.Tag) Then
            Call Track_Changes()
        End If

    End Sub

    Private Sub Value_Changed_Others(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModelName.TextChanged, dtpDateCalibrated.ValueChanged, dtpDateManufactured.ValueChanged, mtxFirmwareVersion.TextChanged, cboModelNumber.TextChanged
        Dim chr_seperator As Char
        Dim cbo_box As ComboBox

        ' Rebuilds the model number list from the fixed table and selects the first entry. This
        ' runs even during Load, because the edit-mode check comes after it. The name must match
        ' one of the cases, since selecting index 0 of an empty list throws.
        If "cboModelName" = sender.Name Then
            cbo_box = Me.cboModelNumber
            cbo_box.Items.Clear()
            Select Case Me.cboModelName.Text
                Case "Zenlavel"
                    cbo_box.Items.Add("BD1000")
                    cbo_box.Items.Add("BD1000+")
                    cbo_box.Items.Add("BD1000+Q")
                    cbo_box.Items.Add("BD2000")
                    cbo_box.Items.Add("BD2000+")
                    cbo_box.Items.Add("BD2000+Q")

                Case "Alrevex"
                    cbo_box.Items.Add("SMA4000")
                    cbo_box.Items.Add("SMA4000+")
                    cbo_box.Items.Add("SMA4000+Q")

                Case "BrataRen"
                    cbo_box.Items.Add("SMA4000")
                    cbo_box.Items.Add("SMA4000+")
                    cbo_box.Items.Add("SMA4000+Q")

                Case "Galtadex"
                    cbo_box.Items.Add("Q5000")
                    cbo_box.Items.Add("Q5000+")

                Case "JalvaTor"
                    cbo_box.Items.Add("Q5000")
                    cbo_box.Items.Add("Q5000+")

                Case "Belbedor"
                    cbo_box.Items.Add("Q5000")
                    cbo_box.Items.Add("Q5000+")
            End Select
            cbo_box = Nothing
            Me.cboModelNumber.SelectedIndex = 0
        End If

        If False = mbln_isEditEnabled Then Return
        chr_seperator = System.Convert.ToChar("+")

        ' After Load only, a changed model number resets strobe and target: 12800 and 0.674
        ' without '+', and 5000 and 0.636 with it.
        If "cboModelNumber" = sender.Name Then
            If 0 > Me.cboModelNumber.Text.IndexOf(chr_seperator) Then
                Me.txtStrobeDelay.Text = CStr(12800)
                Me.txtTarget_1.Text = CStr(0.674)
            Else
                Me.txtStrobeDelay.Text = CStr(5000)
                Me.txtTarget_1.Text = CStr(0.636)
            End If
        End If

        Call Track_Changes()

    End Sub

    ''' <summary>
    ''' OK starts equal to gbln_wrongConfigData on every call, so undoing an edit disables OK again.
    ''' For example, CCE_1 changed from 1.000 to 1.2 enables it, and setting it back to 1.000
    ''' disables it. The chain stops at the first field that differs. A box that fails to convert
    ''' lands in the catch and enables OK, so Validation reports it.
    ''' </summary>
    Private Sub Track_Changes()
        If Not mbln_isEditEnabled Then Return

        Me.OK_Button.Enabled = gbln_wrongConfigData
        If gbln_wrongConfigData Then Return

        Try
            If g_systemConfiguration.CCE_1 <> Convert.ToSingle(Me.txtCCE_1.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.CCE_2 <> Convert.ToSingle(Me.txtCCE_2.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.CCE_5 <> Convert.ToSingle(Me.txtCCE_5.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.continuousStrobeDelay <> Convert.ToUInt32(Me.txtStrobeDelay.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.waveBeingShifted <> Convert.ToSingle(Me.txtWaveBeingShifted.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.controlVersion <> Convert.ToUInt32(Me.txtControlVersion.Text) Then
                ' The control version box is also tinted light yellow. Nothing in this method
                ' clears the tint.
                Me.txtControlVersion.BackColor = Color.LightYellow
                Me.OK_Button.Enabled = True
                Return
            ElseIf 0 <> DateTime.Compare(g_systemConfiguration.dateCalibrated, Me.dtpDateCalibrated.Value) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf 0 <> DateTime.Compare(g_systemConfiguration.dateManufactured, Me.dtpDateManufactured.Value) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.controlVersion <> Convert.ToUInt32(Me.txtControlVersion.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.firmwareVersion <> Me.mtxFirmwareVersion.Text Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.integrationTime360 <> Convert.ToUInt32(Me.txtIntegrationTime360.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.integrationTime850 <> Convert.ToUInt32(Me.txtIntegrationTime850.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.pcbVersion <> Convert.ToUInt32(Me.txtPCBVersion.Text) Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.modelName <> Me.cboModelName.Text Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.modelNumber <> Me.cboModelNumber.Text Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.serialNumber <> Me.txtSerialNumber.Text Then
                Me.OK_Button.Enabled = True
                Return
            ElseIf g_systemConfiguration.targetAbsorbance <> Convert.ToSingle(Me.txtTarget_1.Text) Then
                Me.OK_Button.Enabled = True
                Return
            End If
        Catch ex As Exception
            Me.OK_Button.Enabled = True
        End Try

    End Sub

    Private Sub mtxFirmwareVersion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxFirmwareVersion.Leave
        ' Removes spaces so the text matches the form Save_Configuration stores.
        Me.mtxFirmwareVersion.Text = Me.mtxFirmwareVersion.Text.Replace(" ", "")
    End Sub

    Private Sub cboModelName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboModelName.KeyDown
        ' Navigation keys pass, and every other key is marked as handled.
        If e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.PageUp OrElse e.KeyCode = Keys.PageDown OrElse e.KeyCode = Keys.Home OrElse e.KeyCode = Keys.End Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, zeros the whole array in place and writes it to the device. End then
    ''' stops the application at once. Load disables this button when the array cannot be read.
    ''' </summary>
    Private Sub btnEraseUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEraseUSB.Click
        Dim strMessage As String
        Dim result As DialogResult

        strMessage = "All the configuration data will be permanently deleted."
        strMessage += " Application will be closed. You need Re-start it again."
        strMessage += vbCr & vbCrLf
        strMessage += "Are you sure to delete all those data?"
        result = MessageBox.Show(strMessage, "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If DialogResult.No = result Then
            Exit Sub
        End If

        dlgMessageBoard.lblMeasureType.Visible = False
        dlgMessageBoard.lblMessage.Text = "Delete data. Please wait ..."
        dlgMessageBoard.lblMessage2.Text = "It may take several seconds."
        dlgMessageBoard.lblMessage2.Visible = True
        dlgMessageBoard.Show()
        Application.DoEvents()

        Array.Clear(gdbl_memoryUSB, 0, gdbl_memoryUSB.Length)
        wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(gdbl_memoryUSB)
        End

    End Sub

    Private Sub btnApplyEngineerData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyEngineerData.Click

        ' Copies the engineer column into the editable fields. Their TextChanged handlers then run
        ' Track_Changes, so OK reflects the copied values.
        Me.txtCCE_1.Text = Me.txtCCE_1_EngData.Text
        Me.txtCCE_2.Text = Me.txtCCE_2_EngData.Text
        Me.txtCCE_5.Text = Me.txtCCE_5_EngData.Text
        Me.txtIntegrationTime360.Text = txtIntegrationTime360_Eng.Text
        Me.txtIntegrationTime850.Text = txtIntegrationTime850_Eng.Text

    End Sub

    ''' <summary>
    ''' Not guarded by mbln_isEditEnabled, so it also runs while Load fills the form. For example, a
    ''' number containing both "Q5" and "+" gets firmware 2.0.1, PCB 10, strobe 5000, control
    ''' version 101 and target 0.636. Other '+' numbers get 3.0.1, 21 and 5000, and the rest get
    ''' 1.0.5, 6 and 12800.
    ''' </summary>
    Private Sub cboModelNumber_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModelNumber.SelectedIndexChanged
        If Me.cboModelNumber.Text.Contains("Q5") Then
            Me.mtxFirmwareVersion.Text = "2.0.1"
            Me.txtPCBVersion.Text = CStr(10)
            If Me.cboModelNumber.Text.Contains("+") Then
                Me.txtStrobeDelay.Text = CStr(5000)
            Else
                Me.txtStrobeDelay.Text = CStr(12800)
            End If
        ElseIf Me.cboModelNumber.Text.Contains("+") Then
            Me.mtxFirmwareVersion.Text = "3.0.1"
            Me.txtPCBVersion.Text = CStr(21)
            Me.txtStrobeDelay.Text = CStr(5000)
        Else
            Me.mtxFirmwareVersion.Text = "1.0.5"
            Me.txtPCBVersion.Text = CStr(6)
            Me.txtStrobeDelay.Text = CStr(12800)
        End If

        ' The control version default here is 101, while Load shows 102.
        Me.txtControlVersion.Text = CStr(101)
        If Me.cboModelNumber.Text.Contains("+") Then
            Me.txtTarget_1.Text = CStr(0.636)
        Else
            Me.txtTarget_1.Text = CStr(0.674)
        End If

    End Sub

End Class
