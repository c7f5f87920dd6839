<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSystemConfiguration
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSystemConfiguration))
        Me.grpGeneral = New System.Windows.Forms.GroupBox
        Me.cboModelNumber = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.mtxFirmwareVersion = New System.Windows.Forms.MaskedTextBox
        Me.cboModelName = New System.Windows.Forms.ComboBox
        Me.lblControlVersion = New System.Windows.Forms.Label
        Me.lblSystemSerialNumber = New System.Windows.Forms.Label
        Me.lblFirmwareVersion = New System.Windows.Forms.Label
        Me.lblPCBVersion = New System.Windows.Forms.Label
        Me.txtControlVersion = New System.Windows.Forms.TextBox
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.lblModelName = New System.Windows.Forms.Label
        Me.txtPCBVersion = New System.Windows.Forms.TextBox
        Me.dtpDateCalibrated = New System.Windows.Forms.DateTimePicker
        Me.dtpDateManufactured = New System.Windows.Forms.DateTimePicker
        Me.lblDateCalibrated = New System.Windows.Forms.Label
        Me.lblDateManufactured = New System.Windows.Forms.Label
        Me.grpManufactureInfo = New System.Windows.Forms.GroupBox
        Me.lblContinuousStrobeDelay = New System.Windows.Forms.Label
        Me.txtStrobeDelay = New System.Windows.Forms.TextBox
        Me.grpCalibrationInfo = New System.Windows.Forms.GroupBox
        Me.lblCCE_5 = New System.Windows.Forms.Label
        Me.lblTarget_5 = New System.Windows.Forms.Label
        Me.lblTarget_1 = New System.Windows.Forms.Label
        Me.txtTarget_5 = New System.Windows.Forms.TextBox
        Me.txtTarget_1 = New System.Windows.Forms.TextBox
        Me.lblTarget_2 = New System.Windows.Forms.Label
        Me.txtTarget_2 = New System.Windows.Forms.TextBox
        Me.txtCCE_5 = New System.Windows.Forms.TextBox
        Me.lblCCE_2 = New System.Windows.Forms.Label
        Me.lblCCE_1 = New System.Windows.Forms.Label
        Me.lblIntegrationTime2 = New System.Windows.Forms.Label
        Me.lblIntegrationTime1 = New System.Windows.Forms.Label
        Me.txtCCE_2 = New System.Windows.Forms.TextBox
        Me.txtCCE_1 = New System.Windows.Forms.TextBox
        Me.txtIntegrationTime850 = New System.Windows.Forms.TextBox
        Me.txtIntegrationTime360 = New System.Windows.Forms.TextBox
        Me.grpEngineerData = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtIntegrationTime850_Eng = New System.Windows.Forms.TextBox
        Me.txtIntegrationTime360_Eng = New System.Windows.Forms.TextBox
        Me.btnApplyEngineerData = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCCE_5_EngData = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCCE_2_EngData = New System.Windows.Forms.TextBox
        Me.txtCCE_1_EngData = New System.Windows.Forms.TextBox
        Me.btnEraseUSB = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.label18 = New System.Windows.Forms.Label
        Me.txtWaveBeingShifted = New System.Windows.Forms.TextBox
        Me.grpGeneral.SuspendLayout()
        Me.grpManufactureInfo.SuspendLayout()
        Me.grpCalibrationInfo.SuspendLayout()
        Me.grpEngineerData.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGeneral
        '
        Me.grpGeneral.Controls.Add(Me.cboModelNumber)
        Me.grpGeneral.Controls.Add(Me.Label1)
        Me.grpGeneral.Controls.Add(Me.mtxFirmwareVersion)
        Me.grpGeneral.Controls.Add(Me.cboModelName)
        Me.grpGeneral.Controls.Add(Me.lblControlVersion)
        Me.grpGeneral.Controls.Add(Me.lblSystemSerialNumber)
        Me.grpGeneral.Controls.Add(Me.lblFirmwareVersion)
        Me.grpGeneral.Controls.Add(Me.lblPCBVersion)
        Me.grpGeneral.Controls.Add(Me.txtControlVersion)
        Me.grpGeneral.Controls.Add(Me.txtSerialNumber)
        Me.grpGeneral.Controls.Add(Me.lblModelName)
        Me.grpGeneral.Controls.Add(Me.txtPCBVersion)
        Me.grpGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGeneral.Location = New System.Drawing.Point(10, 10)
        Me.grpGeneral.MaximumSize = New System.Drawing.Size(240, 210)
        Me.grpGeneral.MinimumSize = New System.Drawing.Size(250, 210)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(250, 210)
        Me.grpGeneral.TabIndex = 1
        Me.grpGeneral.TabStop = False
        Me.grpGeneral.Text = "General"
        '
        'cboModelNumber
        '
        Me.cboModelNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModelNumber.FormattingEnabled = True
        Me.cboModelNumber.Items.AddRange(New Object() {"Q5000", "Q5000+", "SMA4000", "SMA4000+"})
        Me.cboModelNumber.Location = New System.Drawing.Point(145, 115)
        Me.cboModelNumber.Name = "cboModelNumber"
        Me.cboModelNumber.Size = New System.Drawing.Size(84, 21)
        Me.cboModelNumber.TabIndex = 65
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(45, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Model Number :"
        '
        'mtxFirmwareVersion
        '
        Me.mtxFirmwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtxFirmwareVersion.Location = New System.Drawing.Point(145, 85)
        Me.mtxFirmwareVersion.Mask = "0.0.0"
        Me.mtxFirmwareVersion.Name = "mtxFirmwareVersion"
        Me.mtxFirmwareVersion.Size = New System.Drawing.Size(82, 20)
        Me.mtxFirmwareVersion.TabIndex = 63
        Me.mtxFirmwareVersion.Tag = "Firmware Version"
        '
        'cboModelName
        '
        Me.cboModelName.Enabled = False
        Me.cboModelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModelName.FormattingEnabled = True
        Me.cboModelName.Items.AddRange(New Object() {"Galtadex", "JalvaTor", "Belbedor", "Alrevex", "BrataRen", "Zenlavel"})
        Me.cboModelName.Location = New System.Drawing.Point(145, 145)
        Me.cboModelName.Name = "cboModelName"
        Me.cboModelName.Size = New System.Drawing.Size(84, 21)
        Me.cboModelName.TabIndex = 42
        '
        'lblControlVersion
        '
        Me.lblControlVersion.AutoSize = True
        Me.lblControlVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControlVersion.Location = New System.Drawing.Point(79, 29)
        Me.lblControlVersion.Name = "lblControlVersion"
        Me.lblControlVersion.Size = New System.Drawing.Size(48, 13)
        Me.lblControlVersion.TabIndex = 36
        Me.lblControlVersion.Text = "Version :"
        '
        'lblSystemSerialNumber
        '
        Me.lblSystemSerialNumber.AutoSize = True
        Me.lblSystemSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemSerialNumber.Location = New System.Drawing.Point(48, 178)
        Me.lblSystemSerialNumber.Name = "lblSystemSerialNumber"
        Me.lblSystemSerialNumber.Size = New System.Drawing.Size(79, 13)
        Me.lblSystemSerialNumber.TabIndex = 38
        Me.lblSystemSerialNumber.Text = "Serial Number :"
        '
        'lblFirmwareVersion
        '
        Me.lblFirmwareVersion.AutoSize = True
        Me.lblFirmwareVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmwareVersion.Location = New System.Drawing.Point(34, 86)
        Me.lblFirmwareVersion.Name = "lblFirmwareVersion"
        Me.lblFirmwareVersion.Size = New System.Drawing.Size(93, 13)
        Me.lblFirmwareVersion.TabIndex = 40
        Me.lblFirmwareVersion.Text = "Firmware Version :"
        '
        'lblPCBVersion
        '
        Me.lblPCBVersion.AutoSize = True
        Me.lblPCBVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPCBVersion.Location = New System.Drawing.Point(55, 59)
        Me.lblPCBVersion.Name = "lblPCBVersion"
        Me.lblPCBVersion.Size = New System.Drawing.Size(72, 13)
        Me.lblPCBVersion.TabIndex = 39
        Me.lblPCBVersion.Text = "PCB Version :"
        '
        'txtControlVersion
        '
        Me.txtControlVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControlVersion.Location = New System.Drawing.Point(145, 25)
        Me.txtControlVersion.Name = "txtControlVersion"
        Me.txtControlVersion.Size = New System.Drawing.Size(83, 20)
        Me.txtControlVersion.TabIndex = 33
        Me.txtControlVersion.Tag = "Version"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNumber.Location = New System.Drawing.Point(145, 175)
        Me.txtSerialNumber.MaxLength = 10
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(83, 20)
        Me.txtSerialNumber.TabIndex = 35
        Me.txtSerialNumber.Tag = "Serial Number"
        '
        'lblModelName
        '
        Me.lblModelName.AutoSize = True
        Me.lblModelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModelName.Location = New System.Drawing.Point(54, 148)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.Size = New System.Drawing.Size(73, 13)
        Me.lblModelName.TabIndex = 37
        Me.lblModelName.Text = "Model Name :"
        '
        'txtPCBVersion
        '
        Me.txtPCBVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCBVersion.Location = New System.Drawing.Point(145, 55)
        Me.txtPCBVersion.Name = "txtPCBVersion"
        Me.txtPCBVersion.Size = New System.Drawing.Size(83, 20)
        Me.txtPCBVersion.TabIndex = 34
        Me.txtPCBVersion.Tag = "PCB Version"
        '
        'dtpDateCalibrated
        '
        Me.dtpDateCalibrated.CustomFormat = "MM/dd/yyyy"
        Me.dtpDateCalibrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDateCalibrated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateCalibrated.Location = New System.Drawing.Point(145, 55)
        Me.dtpDateCalibrated.Name = "dtpDateCalibrated"
        Me.dtpDateCalibrated.Size = New System.Drawing.Size(83, 20)
        Me.dtpDateCalibrated.TabIndex = 44
        '
        'dtpDateManufactured
        '
        Me.dtpDateManufactured.CustomFormat = "MM/dd/yyyy"
        Me.dtpDateManufactured.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDateManufactured.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDateManufactured.Location = New System.Drawing.Point(145, 25)
        Me.dtpDateManufactured.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpDateManufactured.Name = "dtpDateManufactured"
        Me.dtpDateManufactured.Size = New System.Drawing.Size(83, 20)
        Me.dtpDateManufactured.TabIndex = 43
        '
        'lblDateCalibrated
        '
        Me.lblDateCalibrated.AutoSize = True
        Me.lblDateCalibrated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateCalibrated.Location = New System.Drawing.Point(38, 57)
        Me.lblDateCalibrated.Name = "lblDateCalibrated"
        Me.lblDateCalibrated.Size = New System.Drawing.Size(86, 13)
        Me.lblDateCalibrated.TabIndex = 42
        Me.lblDateCalibrated.Text = "Date Calibrated :"
        '
        'lblDateManufactured
        '
        Me.lblDateManufactured.AutoSize = True
        Me.lblDateManufactured.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateManufactured.Location = New System.Drawing.Point(19, 27)
        Me.lblDateManufactured.Name = "lblDateManufactured"
        Me.lblDateManufactured.Size = New System.Drawing.Size(105, 13)
        Me.lblDateManufactured.TabIndex = 41
        Me.lblDateManufactured.Text = "Date Manufactured :"
        '
        'grpManufactureInfo
        '
        Me.grpManufactureInfo.Controls.Add(Me.label18)
        Me.grpManufactureInfo.Controls.Add(Me.txtWaveBeingShifted)
        Me.grpManufactureInfo.Controls.Add(Me.lblContinuousStrobeDelay)
        Me.grpManufactureInfo.Controls.Add(Me.txtStrobeDelay)
        Me.grpManufactureInfo.Controls.Add(Me.dtpDateCalibrated)
        Me.grpManufactureInfo.Controls.Add(Me.dtpDateManufactured)
        Me.grpManufactureInfo.Controls.Add(Me.lblDateManufactured)
        Me.grpManufactureInfo.Controls.Add(Me.lblDateCalibrated)
        Me.grpManufactureInfo.Location = New System.Drawing.Point(12, 229)
        Me.grpManufactureInfo.Name = "grpManufactureInfo"
        Me.grpManufactureInfo.Size = New System.Drawing.Size(250, 141)
        Me.grpManufactureInfo.TabIndex = 2
        Me.grpManufactureInfo.TabStop = False
        Me.grpManufactureInfo.Text = "Manufacture"
        '
        'lblContinuousStrobeDelay
        '
        Me.lblContinuousStrobeDelay.AutoSize = True
        Me.lblContinuousStrobeDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContinuousStrobeDelay.Location = New System.Drawing.Point(28, 88)
        Me.lblContinuousStrobeDelay.Name = "lblContinuousStrobeDelay"
        Me.lblContinuousStrobeDelay.Size = New System.Drawing.Size(96, 13)
        Me.lblContinuousStrobeDelay.TabIndex = 48
        Me.lblContinuousStrobeDelay.Text = "Strobe Delay (ms) :"
        '
        'txtStrobeDelay
        '
        Me.txtStrobeDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrobeDelay.Location = New System.Drawing.Point(145, 85)
        Me.txtStrobeDelay.Name = "txtStrobeDelay"
        Me.txtStrobeDelay.Size = New System.Drawing.Size(83, 20)
        Me.txtStrobeDelay.TabIndex = 47
        Me.txtStrobeDelay.Tag = "Strobe Delay"
        '
        'grpCalibrationInfo
        '
        Me.grpCalibrationInfo.Controls.Add(Me.lblCCE_5)
        Me.grpCalibrationInfo.Controls.Add(Me.lblTarget_5)
        Me.grpCalibrationInfo.Controls.Add(Me.lblTarget_1)
        Me.grpCalibrationInfo.Controls.Add(Me.txtTarget_5)
        Me.grpCalibrationInfo.Controls.Add(Me.txtTarget_1)
        Me.grpCalibrationInfo.Controls.Add(Me.lblTarget_2)
        Me.grpCalibrationInfo.Controls.Add(Me.txtTarget_2)
        Me.grpCalibrationInfo.Controls.Add(Me.txtCCE_5)
        Me.grpCalibrationInfo.Controls.Add(Me.lblCCE_2)
        Me.grpCalibrationInfo.Controls.Add(Me.lblCCE_1)
        Me.grpCalibrationInfo.Controls.Add(Me.lblIntegrationTime2)
        Me.grpCalibrationInfo.Controls.Add(Me.lblIntegrationTime1)
        Me.grpCalibrationInfo.Controls.Add(Me.txtCCE_2)
        Me.grpCalibrationInfo.Controls.Add(Me.txtCCE_1)
        Me.grpCalibrationInfo.Controls.Add(Me.txtIntegrationTime850)
        Me.grpCalibrationInfo.Controls.Add(Me.txtIntegrationTime360)
        Me.grpCalibrationInfo.Location = New System.Drawing.Point(280, 10)
        Me.grpCalibrationInfo.MaximumSize = New System.Drawing.Size(250, 360)
        Me.grpCalibrationInfo.MinimumSize = New System.Drawing.Size(250, 360)
        Me.grpCalibrationInfo.Name = "grpCalibrationInfo"
        Me.grpCalibrationInfo.Size = New System.Drawing.Size(250, 360)
        Me.grpCalibrationInfo.TabIndex = 3
        Me.grpCalibrationInfo.TabStop = False
        Me.grpCalibrationInfo.Text = "Calibration"
        '
        'lblCCE_5
        '
        Me.lblCCE_5.AutoSize = True
        Me.lblCCE_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCE_5.Location = New System.Drawing.Point(55, 148)
        Me.lblCCE_5.Name = "lblCCE_5"
        Me.lblCCE_5.Size = New System.Drawing.Size(83, 13)
        Me.lblCCE_5.TabIndex = 62
        Me.lblCCE_5.Text = "CCE (0.05 mm) :"
        '
        'lblTarget_5
        '
        Me.lblTarget_5.AutoSize = True
        Me.lblTarget_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget_5.Location = New System.Drawing.Point(45, 238)
        Me.lblTarget_5.Name = "lblTarget_5"
        Me.lblTarget_5.Size = New System.Drawing.Size(93, 13)
        Me.lblTarget_5.TabIndex = 60
        Me.lblTarget_5.Text = "Target (0.05 mm) :"
        '
        'lblTarget_1
        '
        Me.lblTarget_1.AutoSize = True
        Me.lblTarget_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget_1.Location = New System.Drawing.Point(60, 178)
        Me.lblTarget_1.Name = "lblTarget_1"
        Me.lblTarget_1.Size = New System.Drawing.Size(78, 13)
        Me.lblTarget_1.TabIndex = 61
        Me.lblTarget_1.Text = "Target (1 mm) :"
        '
        'txtTarget_5
        '
        Me.txtTarget_5.Enabled = False
        Me.txtTarget_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarget_5.Location = New System.Drawing.Point(155, 235)
        Me.txtTarget_5.Name = "txtTarget_5"
        Me.txtTarget_5.Size = New System.Drawing.Size(83, 20)
        Me.txtTarget_5.TabIndex = 58
        Me.txtTarget_5.Tag = "Target (0.05 mm)"
        '
        'txtTarget_1
        '
        Me.txtTarget_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarget_1.Location = New System.Drawing.Point(155, 175)
        Me.txtTarget_1.Name = "txtTarget_1"
        Me.txtTarget_1.Size = New System.Drawing.Size(83, 20)
        Me.txtTarget_1.TabIndex = 59
        Me.txtTarget_1.Tag = "Target (1 mm)"
        '
        'lblTarget_2
        '
        Me.lblTarget_2.AutoSize = True
        Me.lblTarget_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget_2.Location = New System.Drawing.Point(51, 208)
        Me.lblTarget_2.Name = "lblTarget_2"
        Me.lblTarget_2.Size = New System.Drawing.Size(87, 13)
        Me.lblTarget_2.TabIndex = 56
        Me.lblTarget_2.Text = "Target (0.2 mm) :"
        '
        'txtTarget_2
        '
        Me.txtTarget_2.Enabled = False
        Me.txtTarget_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarget_2.Location = New System.Drawing.Point(155, 205)
        Me.txtTarget_2.Name = "txtTarget_2"
        Me.txtTarget_2.Size = New System.Drawing.Size(83, 20)
        Me.txtTarget_2.TabIndex = 54
        Me.txtTarget_2.Tag = "Target (0.2 mm)"
        '
        'txtCCE_5
        '
        Me.txtCCE_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_5.Location = New System.Drawing.Point(155, 145)
        Me.txtCCE_5.Name = "txtCCE_5"
        Me.txtCCE_5.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_5.TabIndex = 55
        Me.txtCCE_5.Tag = "CCE (0.05 mm)"
        '
        'lblCCE_2
        '
        Me.lblCCE_2.AutoSize = True
        Me.lblCCE_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCE_2.Location = New System.Drawing.Point(61, 118)
        Me.lblCCE_2.Name = "lblCCE_2"
        Me.lblCCE_2.Size = New System.Drawing.Size(77, 13)
        Me.lblCCE_2.TabIndex = 53
        Me.lblCCE_2.Text = "CCE (0.2 mm) :"
        '
        'lblCCE_1
        '
        Me.lblCCE_1.AutoSize = True
        Me.lblCCE_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCE_1.Location = New System.Drawing.Point(70, 88)
        Me.lblCCE_1.Name = "lblCCE_1"
        Me.lblCCE_1.Size = New System.Drawing.Size(68, 13)
        Me.lblCCE_1.TabIndex = 52
        Me.lblCCE_1.Text = "CCE (1 mm) :"
        '
        'lblIntegrationTime2
        '
        Me.lblIntegrationTime2.AutoSize = True
        Me.lblIntegrationTime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntegrationTime2.Location = New System.Drawing.Point(28, 58)
        Me.lblIntegrationTime2.Name = "lblIntegrationTime2"
        Me.lblIntegrationTime2.Size = New System.Drawing.Size(110, 13)
        Me.lblIntegrationTime2.TabIndex = 51
        Me.lblIntegrationTime2.Text = "Integration Time 850 :"
        '
        'lblIntegrationTime1
        '
        Me.lblIntegrationTime1.AutoSize = True
        Me.lblIntegrationTime1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntegrationTime1.Location = New System.Drawing.Point(28, 28)
        Me.lblIntegrationTime1.Name = "lblIntegrationTime1"
        Me.lblIntegrationTime1.Size = New System.Drawing.Size(110, 13)
        Me.lblIntegrationTime1.TabIndex = 50
        Me.lblIntegrationTime1.Text = "Integration Time 360 :"
        '
        'txtCCE_2
        '
        Me.txtCCE_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_2.Location = New System.Drawing.Point(155, 115)
        Me.txtCCE_2.Name = "txtCCE_2"
        Me.txtCCE_2.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_2.TabIndex = 48
        Me.txtCCE_2.Tag = "CCE (0.2 mm)"
        '
        'txtCCE_1
        '
        Me.txtCCE_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_1.Location = New System.Drawing.Point(155, 85)
        Me.txtCCE_1.Name = "txtCCE_1"
        Me.txtCCE_1.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_1.TabIndex = 49
        Me.txtCCE_1.Tag = "CCE (1 mm)"
        '
        'txtIntegrationTime850
        '
        Me.txtIntegrationTime850.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntegrationTime850.Location = New System.Drawing.Point(155, 55)
        Me.txtIntegrationTime850.Name = "txtIntegrationTime850"
        Me.txtIntegrationTime850.Size = New System.Drawing.Size(83, 20)
        Me.txtIntegrationTime850.TabIndex = 46
        Me.txtIntegrationTime850.Tag = "Integration Time 850"
        '
        'txtIntegrationTime360
        '
        Me.txtIntegrationTime360.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntegrationTime360.Location = New System.Drawing.Point(155, 25)
        Me.txtIntegrationTime360.Name = "txtIntegrationTime360"
        Me.txtIntegrationTime360.Size = New System.Drawing.Size(83, 20)
        Me.txtIntegrationTime360.TabIndex = 47
        Me.txtIntegrationTime360.Tag = "Integration Time 360"
        '
        'grpEngineerData
        '
        Me.grpEngineerData.Controls.Add(Me.Label5)
        Me.grpEngineerData.Controls.Add(Me.Label6)
        Me.grpEngineerData.Controls.Add(Me.txtIntegrationTime850_Eng)
        Me.grpEngineerData.Controls.Add(Me.txtIntegrationTime360_Eng)
        Me.grpEngineerData.Controls.Add(Me.btnApplyEngineerData)
        Me.grpEngineerData.Controls.Add(Me.Label2)
        Me.grpEngineerData.Controls.Add(Me.txtCCE_5_EngData)
        Me.grpEngineerData.Controls.Add(Me.Label3)
        Me.grpEngineerData.Controls.Add(Me.Label4)
        Me.grpEngineerData.Controls.Add(Me.txtCCE_2_EngData)
        Me.grpEngineerData.Controls.Add(Me.txtCCE_1_EngData)
        Me.grpEngineerData.Location = New System.Drawing.Point(550, 10)
        Me.grpEngineerData.MaximumSize = New System.Drawing.Size(250, 360)
        Me.grpEngineerData.MinimumSize = New System.Drawing.Size(250, 360)
        Me.grpEngineerData.Name = "grpEngineerData"
        Me.grpEngineerData.Size = New System.Drawing.Size(250, 360)
        Me.grpEngineerData.TabIndex = 63
        Me.grpEngineerData.TabStop = False
        Me.grpEngineerData.Text = "Engineer Data"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Integration Time 850 :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Integration Time 360 :"
        '
        'txtIntegrationTime850_Eng
        '
        Me.txtIntegrationTime850_Eng.BackColor = System.Drawing.SystemColors.Window
        Me.txtIntegrationTime850_Eng.Enabled = False
        Me.txtIntegrationTime850_Eng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntegrationTime850_Eng.Location = New System.Drawing.Point(149, 55)
        Me.txtIntegrationTime850_Eng.Name = "txtIntegrationTime850_Eng"
        Me.txtIntegrationTime850_Eng.ReadOnly = True
        Me.txtIntegrationTime850_Eng.Size = New System.Drawing.Size(83, 20)
        Me.txtIntegrationTime850_Eng.TabIndex = 70
        Me.txtIntegrationTime850_Eng.Tag = "Integration Time 850"
        '
        'txtIntegrationTime360_Eng
        '
        Me.txtIntegrationTime360_Eng.BackColor = System.Drawing.SystemColors.Window
        Me.txtIntegrationTime360_Eng.Enabled = False
        Me.txtIntegrationTime360_Eng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntegrationTime360_Eng.Location = New System.Drawing.Point(149, 25)
        Me.txtIntegrationTime360_Eng.Name = "txtIntegrationTime360_Eng"
        Me.txtIntegrationTime360_Eng.ReadOnly = True
        Me.txtIntegrationTime360_Eng.Size = New System.Drawing.Size(83, 20)
        Me.txtIntegrationTime360_Eng.TabIndex = 71
        Me.txtIntegrationTime360_Eng.Tag = "Integration Time 360"
        '
        'btnApplyEngineerData
        '
        Me.btnApplyEngineerData.BackColor = System.Drawing.Color.Red
        Me.btnApplyEngineerData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyEngineerData.ForeColor = System.Drawing.Color.Yellow
        Me.btnApplyEngineerData.Location = New System.Drawing.Point(22, 195)
        Me.btnApplyEngineerData.Name = "btnApplyEngineerData"
        Me.btnApplyEngineerData.Size = New System.Drawing.Size(208, 56)
        Me.btnApplyEngineerData.TabIndex = 69
        Me.btnApplyEngineerData.Text = "Apply Engineer Data"
        Me.btnApplyEngineerData.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(49, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "CCE (0.05 mm) :"
        '
        'txtCCE_5_EngData
        '
        Me.txtCCE_5_EngData.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCE_5_EngData.Enabled = False
        Me.txtCCE_5_EngData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_5_EngData.Location = New System.Drawing.Point(147, 145)
        Me.txtCCE_5_EngData.Name = "txtCCE_5_EngData"
        Me.txtCCE_5_EngData.ReadOnly = True
        Me.txtCCE_5_EngData.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_5_EngData.TabIndex = 67
        Me.txtCCE_5_EngData.Tag = "CCE (0.05 mm)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(55, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 66
        Me.Label3.Text = "CCE (0.2 mm) :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(64, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "CCE (1 mm) :"
        '
        'txtCCE_2_EngData
        '
        Me.txtCCE_2_EngData.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCE_2_EngData.Enabled = False
        Me.txtCCE_2_EngData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_2_EngData.Location = New System.Drawing.Point(147, 115)
        Me.txtCCE_2_EngData.Name = "txtCCE_2_EngData"
        Me.txtCCE_2_EngData.ReadOnly = True
        Me.txtCCE_2_EngData.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_2_EngData.TabIndex = 63
        Me.txtCCE_2_EngData.Tag = "CCE (0.2 mm)"
        '
        'txtCCE_1_EngData
        '
        Me.txtCCE_1_EngData.BackColor = System.Drawing.SystemColors.Window
        Me.txtCCE_1_EngData.Enabled = False
        Me.txtCCE_1_EngData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCE_1_EngData.Location = New System.Drawing.Point(147, 83)
        Me.txtCCE_1_EngData.Name = "txtCCE_1_EngData"
        Me.txtCCE_1_EngData.ReadOnly = True
        Me.txtCCE_1_EngData.Size = New System.Drawing.Size(83, 20)
        Me.txtCCE_1_EngData.TabIndex = 64
        Me.txtCCE_1_EngData.Tag = "CCE (1 mm)"
        '
        'btnEraseUSB
        '
        Me.btnEraseUSB.BackColor = System.Drawing.Color.Red
        Me.btnEraseUSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEraseUSB.ForeColor = System.Drawing.Color.Yellow
        Me.btnEraseUSB.Location = New System.Drawing.Point(12, 390)
        Me.btnEraseUSB.Name = "btnEraseUSB"
        Me.btnEraseUSB.Size = New System.Drawing.Size(210, 30)
        Me.btnEraseUSB.TabIndex = 2
        Me.btnEraseUSB.Text = "Delete USB Data  !!!"
        Me.btnEraseUSB.UseVisualStyleBackColor = False
        Me.btnEraseUSB.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(710, 390)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 30)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(620, 390)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 30)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Save"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Yellow
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(228, 380)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(386, 47)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Please make sure all the values are corrcet BEFORE click on 'Save' button !!!"
        '
        'label18
        '
        Me.label18.AutoSize = True
        Me.label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label18.Location = New System.Drawing.Point(14, 118)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(115, 13)
        Me.label18.TabIndex = 171
        Me.label18.Text = "Wavelength Shift (nm):"
        '
        'txtWaveBeingShifted
        '
        Me.txtWaveBeingShifted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaveBeingShifted.Location = New System.Drawing.Point(143, 115)
        Me.txtWaveBeingShifted.Name = "txtWaveBeingShifted"
        Me.txtWaveBeingShifted.Size = New System.Drawing.Size(85, 20)
        Me.txtWaveBeingShifted.TabIndex = 170
        Me.txtWaveBeingShifted.Tag = "Wavelength Shift"
        Me.txtWaveBeingShifted.Text = "0"
        '
        'dlgSystemConfiguration
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(814, 431)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.grpEngineerData)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.btnEraseUSB)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.grpCalibrationInfo)
        Me.Controls.Add(Me.grpManufactureInfo)
        Me.Controls.Add(Me.grpGeneral)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(820, 460)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(820, 460)
        Me.Name = "dlgSystemConfiguration"
        Me.Padding = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Configuration"
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.grpManufactureInfo.ResumeLayout(False)
        Me.grpManufactureInfo.PerformLayout()
        Me.grpCalibrationInfo.ResumeLayout(False)
        Me.grpCalibrationInfo.PerformLayout()
        Me.grpEngineerData.ResumeLayout(False)
        Me.grpEngineerData.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGeneral As System.Windows.Forms.GroupBox
    Private WithEvents lblControlVersion As System.Windows.Forms.Label
    Private WithEvents lblSystemSerialNumber As System.Windows.Forms.Label
    Private WithEvents lblFirmwareVersion As System.Windows.Forms.Label
    Private WithEvents lblPCBVersion As System.Windows.Forms.Label
    Private WithEvents txtControlVersion As System.Windows.Forms.TextBox
    Private WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Private WithEvents lblModelName As System.Windows.Forms.Label
    Private WithEvents txtPCBVersion As System.Windows.Forms.TextBox
    Private WithEvents dtpDateCalibrated As System.Windows.Forms.DateTimePicker
    Private WithEvents dtpDateManufactured As System.Windows.Forms.DateTimePicker
    Private WithEvents lblDateCalibrated As System.Windows.Forms.Label
    Private WithEvents lblDateManufactured As System.Windows.Forms.Label
    Friend WithEvents grpManufactureInfo As System.Windows.Forms.GroupBox
    Private WithEvents lblContinuousStrobeDelay As System.Windows.Forms.Label
    Private WithEvents txtStrobeDelay As System.Windows.Forms.TextBox
    Friend WithEvents grpCalibrationInfo As System.Windows.Forms.GroupBox
    Private WithEvents lblTarget_2 As System.Windows.Forms.Label
    Private WithEvents txtTarget_2 As System.Windows.Forms.TextBox
    Private WithEvents txtCCE_5 As System.Windows.Forms.TextBox
    Private WithEvents lblCCE_2 As System.Windows.Forms.Label
    Private WithEvents lblCCE_1 As System.Windows.Forms.Label
    Private WithEvents lblIntegrationTime2 As System.Windows.Forms.Label
    Private WithEvents lblIntegrationTime1 As System.Windows.Forms.Label
    Private WithEvents txtCCE_2 As System.Windows.Forms.TextBox
    Private WithEvents txtCCE_1 As System.Windows.Forms.TextBox
    Private WithEvents txtIntegrationTime850 As System.Windows.Forms.TextBox
    Private WithEvents txtIntegrationTime360 As System.Windows.Forms.TextBox
    Private WithEvents lblTarget_5 As System.Windows.Forms.Label
    Private WithEvents lblTarget_1 As System.Windows.Forms.Label
    Private WithEvents txtTarget_5 As System.Windows.Forms.TextBox
    Private WithEvents txtTarget_1 As System.Windows.Forms.TextBox
    Private WithEvents lblCCE_5 As System.Windows.Forms.Label
    Friend WithEvents cboModelName As System.Windows.Forms.ComboBox
    Friend WithEvents mtxFirmwareVersion As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboModelNumber As System.Windows.Forms.ComboBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnEraseUSB As System.Windows.Forms.Button
    Friend WithEvents grpEngineerData As System.Windows.Forms.GroupBox
    Friend WithEvents btnApplyEngineerData As System.Windows.Forms.Button
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents txtCCE_5_EngData As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents txtCCE_2_EngData As System.Windows.Forms.TextBox
    Private WithEvents txtCCE_1_EngData As System.Windows.Forms.TextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents txtIntegrationTime850_Eng As System.Windows.Forms.TextBox
    Private WithEvents txtIntegrationTime360_Eng As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents label18 As System.Windows.Forms.Label
    Private WithEvents txtWaveBeingShifted As System.Windows.Forms.TextBox

End Class
