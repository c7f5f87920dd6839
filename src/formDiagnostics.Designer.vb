<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDiagnostics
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDiagnostics))
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.grpBoxcarWidth = New System.Windows.Forms.GroupBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.nmcScanToAverage = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nmcBoxcarWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlRepeatingMeasure = New System.Windows.Forms.Panel()
        Me.lblMessage_Stop = New System.Windows.Forms.Label()
        Me.prbScan = New System.Windows.Forms.ProgressBar()
        Me.lblMessage_Repeating = New System.Windows.Forms.Label()
        Me.lblWaitingTime = New System.Windows.Forms.Label()
        Me.cboWaitingTime = New System.Windows.Forms.ComboBox()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.nmcBaseline = New System.Windows.Forms.NumericUpDown()
        Me.ckBaseline = New System.Windows.Forms.CheckBox()
        Me.chkRepeatableMeasurement = New System.Windows.Forms.CheckBox()
        Me.lblClock = New System.Windows.Forms.Label()
        Me.pictureChart = New System.Windows.Forms.PictureBox()
        Me.spcOutput = New System.Windows.Forms.SplitContainer()
        Me.spcVariation = New System.Windows.Forms.SplitContainer()
        Me.pictureVariation10mm = New System.Windows.Forms.PictureBox()
        Me.pictureVariation02mm = New System.Windows.Forms.PictureBox()
        Me.spcSummary = New System.Windows.Forms.SplitContainer()
        Me.txtCCE10mm = New System.Windows.Forms.TextBox()
        Me.cboMeasureType = New System.Windows.Forms.ComboBox()
        Me.txtCCE02mm = New System.Windows.Forms.TextBox()
        Me.gridSummary = New System.Windows.Forms.DataGridView()
        Me.optBlankCycle = New System.Windows.Forms.RadioButton()
        Me.optStandardTest = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.buttonMeasure = New System.Windows.Forms.Button()
        Me.buttonReport = New System.Windows.Forms.Button()
        Me.buttonSaveGraphic = New System.Windows.Forms.Button()
        Me.buttonClearData = New System.Windows.Forms.Button()
        Me.buttonBlank = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.bgwRepeatScan = New System.ComponentModel.BackgroundWorker()
        Me.gridRecord = New System.Windows.Forms.DataGridView()
        Me.spcChart_Record = New System.Windows.Forms.SplitContainer()
        Me.tmrIndicatorBar = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.grpBoxcarWidth.SuspendLayout()
        CType(Me.nmcScanToAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcBoxcarWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRepeatingMeasure.SuspendLayout()
        CType(Me.nmcBaseline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcOutput.Panel1.SuspendLayout()
        Me.spcOutput.Panel2.SuspendLayout()
        Me.spcOutput.SuspendLayout()
        Me.spcVariation.Panel1.SuspendLayout()
        Me.spcVariation.Panel2.SuspendLayout()
        Me.spcVariation.SuspendLayout()
        CType(Me.pictureVariation10mm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureVariation02mm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcSummary.Panel1.SuspendLayout()
        Me.spcSummary.Panel2.SuspendLayout()
        Me.spcSummary.SuspendLayout()
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcChart_Record.Panel1.SuspendLayout()
        Me.spcChart_Record.Panel2.SuspendLayout()
        Me.spcChart_Record.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer2.Size = New System.Drawing.Size(934, 525)
        Me.SplitContainer2.SplitterDistance = 483
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.grpBoxcarWidth)
        Me.SplitContainer3.Panel1.Controls.Add(Me.pnlRepeatingMeasure)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblWaitingTime)
        Me.SplitContainer3.Panel1.Controls.Add(Me.cboWaitingTime)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnPause)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnStop)
        Me.SplitContainer3.Panel1.Controls.Add(Me.nmcBaseline)
        Me.SplitContainer3.Panel1.Controls.Add(Me.ckBaseline)
        Me.SplitContainer3.Panel1.Controls.Add(Me.chkRepeatableMeasurement)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblClock)
        Me.SplitContainer3.Panel1.Controls.Add(Me.pictureChart)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.spcOutput)
        Me.SplitContainer3.Size = New System.Drawing.Size(934, 483)
        Me.SplitContainer3.SplitterDistance = 644
        Me.SplitContainer3.TabIndex = 0
        '
        'grpBoxcarWidth
        '
        Me.grpBoxcarWidth.Controls.Add(Me.btnApply)
        Me.grpBoxcarWidth.Controls.Add(Me.nmcScanToAverage)
        Me.grpBoxcarWidth.Controls.Add(Me.Label2)
        Me.grpBoxcarWidth.Controls.Add(Me.nmcBoxcarWidth)
        Me.grpBoxcarWidth.Controls.Add(Me.Label1)
        Me.grpBoxcarWidth.Location = New System.Drawing.Point(458, 294)
        Me.grpBoxcarWidth.Name = "grpBoxcarWidth"
        Me.grpBoxcarWidth.Size = New System.Drawing.Size(173, 107)
        Me.grpBoxcarWidth.TabIndex = 107
        Me.grpBoxcarWidth.TabStop = False
        Me.grpBoxcarWidth.Text = "Engineer Control"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(52, 78)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 35
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'nmcScanToAverage
        '
        Me.nmcScanToAverage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.nmcScanToAverage.Location = New System.Drawing.Point(114, 53)
        Me.nmcScanToAverage.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcScanToAverage.Name = "nmcScanToAverage"
        Me.nmcScanToAverage.Size = New System.Drawing.Size(50, 20)
        Me.nmcScanToAverage.TabIndex = 34
        Me.nmcScanToAverage.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "ScanToAverage"
        '
        'nmcBoxcarWidth
        '
        Me.nmcBoxcarWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.nmcBoxcarWidth.Location = New System.Drawing.Point(112, 27)
        Me.nmcBoxcarWidth.Name = "nmcBoxcarWidth"
        Me.nmcBoxcarWidth.Size = New System.Drawing.Size(50, 20)
        Me.nmcBoxcarWidth.TabIndex = 32
        Me.nmcBoxcarWidth.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "BoxcarWidth"
        '
        'pnlRepeatingMeasure
        '
        Me.pnlRepeatingMeasure.BackColor = System.Drawing.SystemColors.HotTrack
        Me.pnlRepeatingMeasure.Controls.Add(Me.lblMessage_Stop)
        Me.pnlRepeatingMeasure.Controls.Add(Me.prbScan)
        Me.pnlRepeatingMeasure.Controls.Add(Me.lblMessage_Repeating)
        Me.pnlRepeatingMeasure.Location = New System.Drawing.Point(130, 143)
        Me.pnlRepeatingMeasure.Name = "pnlRepeatingMeasure"
        Me.pnlRepeatingMeasure.Size = New System.Drawing.Size(486, 134)
        Me.pnlRepeatingMeasure.TabIndex = 125
        '
        'lblMessage_Stop
        '
        Me.lblMessage_Stop.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lblMessage_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMessage_Stop.ForeColor = System.Drawing.Color.White
        Me.lblMessage_Stop.Location = New System.Drawing.Point(3, 73)
        Me.lblMessage_Stop.Name = "lblMessage_Stop"
        Me.lblMessage_Stop.Size = New System.Drawing.Size(480, 49)
        Me.lblMessage_Stop.TabIndex = 121
        Me.lblMessage_Stop.Text = "Being Stopped"
        Me.lblMessage_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage_Stop.Visible = False
        '
        'prbScan
        '
        Me.prbScan.Location = New System.Drawing.Point(92, 47)
        Me.prbScan.Name = "prbScan"
        Me.prbScan.Size = New System.Drawing.Size(314, 23)
        Me.prbScan.TabIndex = 120
        '
        'lblMessage_Repeating
        '
        Me.lblMessage_Repeating.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lblMessage_Repeating.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMessage_Repeating.ForeColor = System.Drawing.Color.White
        Me.lblMessage_Repeating.Location = New System.Drawing.Point(3, 14)
        Me.lblMessage_Repeating.Name = "lblMessage_Repeating"
        Me.lblMessage_Repeating.Size = New System.Drawing.Size(480, 30)
        Me.lblMessage_Repeating.TabIndex = 119
        Me.lblMessage_Repeating.Text = "Repeating Measure"
        Me.lblMessage_Repeating.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaitingTime
        '
        Me.lblWaitingTime.AutoSize = True
        Me.lblWaitingTime.BackColor = System.Drawing.Color.White
        Me.lblWaitingTime.Location = New System.Drawing.Point(480, 53)
        Me.lblWaitingTime.Name = "lblWaitingTime"
        Me.lblWaitingTime.Size = New System.Drawing.Size(83, 13)
        Me.lblWaitingTime.TabIndex = 124
        Me.lblWaitingTime.Text = "Wait Time ( S ) :"
        '
        'cboWaitingTime
        '
        Me.cboWaitingTime.FormattingEnabled = True
        Me.cboWaitingTime.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cboWaitingTime.Location = New System.Drawing.Point(572, 52)
        Me.cboWaitingTime.Name = "cboWaitingTime"
        Me.cboWaitingTime.Size = New System.Drawing.Size(60, 21)
        Me.cboWaitingTime.TabIndex = 123
        Me.cboWaitingTime.Text = "5"
        '
        'btnPause
        '
        Me.btnPause.Location = New System.Drawing.Point(562, 105)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(69, 23)
        Me.btnPause.TabIndex = 122
        Me.btnPause.Text = "Pause"
        Me.btnPause.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(483, 105)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(73, 23)
        Me.btnStop.TabIndex = 121
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'nmcBaseline
        '
        Me.nmcBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.nmcBaseline.Location = New System.Drawing.Point(582, 25)
        Me.nmcBaseline.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.nmcBaseline.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcBaseline.Name = "nmcBaseline"
        Me.nmcBaseline.Size = New System.Drawing.Size(50, 20)
        Me.nmcBaseline.TabIndex = 31
        Me.nmcBaseline.Value = New Decimal(New Integer() {600, 0, 0, 0})
        '
        'ckBaseline
        '
        Me.ckBaseline.AutoSize = True
        Me.ckBaseline.BackColor = System.Drawing.Color.White
        Me.ckBaseline.Checked = True
        Me.ckBaseline.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ckBaseline.Location = New System.Drawing.Point(510, 25)
        Me.ckBaseline.Name = "ckBaseline"
        Me.ckBaseline.Size = New System.Drawing.Size(66, 17)
        Me.ckBaseline.TabIndex = 30
        Me.ckBaseline.Text = "Baseline"
        Me.ckBaseline.UseVisualStyleBackColor = False
        '
        'chkRepeatableMeasurement
        '
        Me.chkRepeatableMeasurement.AutoSize = True
        Me.chkRepeatableMeasurement.BackColor = System.Drawing.Color.White
        Me.chkRepeatableMeasurement.Location = New System.Drawing.Point(483, 82)
        Me.chkRepeatableMeasurement.Name = "chkRepeatableMeasurement"
        Me.chkRepeatableMeasurement.Size = New System.Drawing.Size(148, 17)
        Me.chkRepeatableMeasurement.TabIndex = 9
        Me.chkRepeatableMeasurement.Text = "Repeatable Measurement"
        Me.chkRepeatableMeasurement.UseVisualStyleBackColor = False
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.BackColor = System.Drawing.SystemColors.Window
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(311, 25)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(34, 13)
        Me.lblClock.TabIndex = 5
        Me.lblClock.Text = "Clock"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pictureChart
        '
        Me.pictureChart.BackColor = System.Drawing.SystemColors.Window
        Me.pictureChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictureChart.Location = New System.Drawing.Point(0, 0)
        Me.pictureChart.Name = "pictureChart"
        Me.pictureChart.Size = New System.Drawing.Size(644, 483)
        Me.pictureChart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureChart.TabIndex = 1
        Me.pictureChart.TabStop = False
        '
        'spcOutput
        '
        Me.spcOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcOutput.IsSplitterFixed = True
        Me.spcOutput.Location = New System.Drawing.Point(0, 0)
        Me.spcOutput.Name = "spcOutput"
        Me.spcOutput.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcOutput.Panel1
        '
        Me.spcOutput.Panel1.Controls.Add(Me.spcVariation)
        '
        'spcOutput.Panel2
        '
        Me.spcOutput.Panel2.Controls.Add(Me.spcSummary)
        Me.spcOutput.Size = New System.Drawing.Size(286, 483)
        Me.spcOutput.SplitterDistance = 259
        Me.spcOutput.TabIndex = 0
        '
        'spcVariation
        '
        Me.spcVariation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcVariation.IsSplitterFixed = True
        Me.spcVariation.Location = New System.Drawing.Point(0, 0)
        Me.spcVariation.Name = "spcVariation"
        Me.spcVariation.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcVariation.Panel1
        '
        Me.spcVariation.Panel1.Controls.Add(Me.pictureVariation10mm)
        '
        'spcVariation.Panel2
        '
        Me.spcVariation.Panel2.Controls.Add(Me.pictureVariation02mm)
        Me.spcVariation.Size = New System.Drawing.Size(286, 259)
        Me.spcVariation.SplitterDistance = 126
        Me.spcVariation.TabIndex = 0
        '
        'pictureVariation10mm
        '
        Me.pictureVariation10mm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureVariation10mm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictureVariation10mm.Location = New System.Drawing.Point(0, 0)
        Me.pictureVariation10mm.Name = "pictureVariation10mm"
        Me.pictureVariation10mm.Size = New System.Drawing.Size(286, 126)
        Me.pictureVariation10mm.TabIndex = 113
        Me.pictureVariation10mm.TabStop = False
        '
        'pictureVariation02mm
        '
        Me.pictureVariation02mm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureVariation02mm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictureVariation02mm.Location = New System.Drawing.Point(0, 0)
        Me.pictureVariation02mm.Name = "pictureVariation02mm"
        Me.pictureVariation02mm.Size = New System.Drawing.Size(286, 129)
        Me.pictureVariation02mm.TabIndex = 114
        Me.pictureVariation02mm.TabStop = False
        '
        'spcSummary
        '
        Me.spcSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcSummary.Location = New System.Drawing.Point(0, 0)
        Me.spcSummary.Name = "spcSummary"
        Me.spcSummary.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcSummary.Panel1
        '
        Me.spcSummary.Panel1.Controls.Add(Me.txtCCE10mm)
        Me.spcSummary.Panel1.Controls.Add(Me.cboMeasureType)
        Me.spcSummary.Panel1.Controls.Add(Me.txtCCE02mm)
        Me.spcSummary.Panel1.Controls.Add(Me.gridSummary)
        '
        'spcSummary.Panel2
        '
        Me.spcSummary.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.spcSummary.Panel2.Controls.Add(Me.optBlankCycle)
        Me.spcSummary.Panel2.Controls.Add(Me.optStandardTest)
        Me.spcSummary.Size = New System.Drawing.Size(286, 220)
        Me.spcSummary.SplitterDistance = 184
        Me.spcSummary.TabIndex = 122
        '
        'txtCCE10mm
        '
        Me.txtCCE10mm.Location = New System.Drawing.Point(95, 75)
        Me.txtCCE10mm.Name = "txtCCE10mm"
        Me.txtCCE10mm.Size = New System.Drawing.Size(100, 20)
        Me.txtCCE10mm.TabIndex = 117
        Me.txtCCE10mm.Visible = False
        '
        'cboMeasureType
        '
        Me.cboMeasureType.FormattingEnabled = True
        Me.cboMeasureType.Items.AddRange(New Object() {"Calibration", "Diagnostic"})
        Me.cboMeasureType.Location = New System.Drawing.Point(95, 127)
        Me.cboMeasureType.Name = "cboMeasureType"
        Me.cboMeasureType.Size = New System.Drawing.Size(121, 21)
        Me.cboMeasureType.TabIndex = 116
        Me.cboMeasureType.Text = "Calibration"
        '
        'txtCCE02mm
        '
        Me.txtCCE02mm.Location = New System.Drawing.Point(95, 101)
        Me.txtCCE02mm.Name = "txtCCE02mm"
        Me.txtCCE02mm.Size = New System.Drawing.Size(100, 20)
        Me.txtCCE02mm.TabIndex = 118
        Me.txtCCE02mm.Visible = False
        '
        'gridSummary
        '
        Me.gridSummary.AllowUserToAddRows = False
        Me.gridSummary.AllowUserToDeleteRows = False
        Me.gridSummary.AllowUserToResizeColumns = False
        Me.gridSummary.AllowUserToResizeRows = False
        Me.gridSummary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSummary.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSummary.Location = New System.Drawing.Point(0, 0)
        Me.gridSummary.Name = "gridSummary"
        Me.gridSummary.ReadOnly = True
        Me.gridSummary.RowTemplate.Height = 23
        Me.gridSummary.Size = New System.Drawing.Size(286, 184)
        Me.gridSummary.TabIndex = 115
        '
        'optBlankCycle
        '
        Me.optBlankCycle.AutoCheck = False
        Me.optBlankCycle.AutoSize = True
        Me.optBlankCycle.BackColor = System.Drawing.SystemColors.Window
        Me.optBlankCycle.Checked = True
        Me.optBlankCycle.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBlankCycle.ForeColor = System.Drawing.Color.Red
        Me.optBlankCycle.Location = New System.Drawing.Point(42, 6)
        Me.optBlankCycle.Name = "optBlankCycle"
        Me.optBlankCycle.Size = New System.Drawing.Size(104, 19)
        Me.optBlankCycle.TabIndex = 128
        Me.optBlankCycle.TabStop = True
        Me.optBlankCycle.Text = "Blank Cycle"
        Me.optBlankCycle.UseVisualStyleBackColor = False
        '
        'optStandardTest
        '
        Me.optStandardTest.AutoCheck = False
        Me.optStandardTest.AutoSize = True
        Me.optStandardTest.BackColor = System.Drawing.SystemColors.Window
        Me.optStandardTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStandardTest.ForeColor = System.Drawing.Color.RoyalBlue
        Me.optStandardTest.Location = New System.Drawing.Point(168, 7)
        Me.optStandardTest.Name = "optStandardTest"
        Me.optStandardTest.Size = New System.Drawing.Size(76, 17)
        Me.optStandardTest.TabIndex = 129
        Me.optStandardTest.Text = "Standard"
        Me.optStandardTest.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.buttonMeasure)
        Me.Panel1.Controls.Add(Me.buttonReport)
        Me.Panel1.Controls.Add(Me.buttonSaveGraphic)
        Me.Panel1.Controls.Add(Me.buttonClearData)
        Me.Panel1.Controls.Add(Me.buttonBlank)
        Me.Panel1.Controls.Add(Me.buttonExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(934, 38)
        Me.Panel1.TabIndex = 0
        '
        'buttonMeasure
        '
        Me.buttonMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.buttonMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonMeasure.ForeColor = System.Drawing.Color.Red
        Me.buttonMeasure.Location = New System.Drawing.Point(645, 0)
        Me.buttonMeasure.Name = "buttonMeasure"
        Me.buttonMeasure.Size = New System.Drawing.Size(287, 36)
        Me.buttonMeasure.TabIndex = 13
        Me.buttonMeasure.Text = "Measure (Blank Cycle)"
        Me.buttonMeasure.UseVisualStyleBackColor = True
        '
        'buttonReport
        '
        Me.buttonReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonReport.Location = New System.Drawing.Point(482, 0)
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(163, 36)
        Me.buttonReport.TabIndex = 12
        Me.buttonReport.Text = "Export to Excel"
        Me.buttonReport.UseVisualStyleBackColor = True
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonSaveGraphic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSaveGraphic.Location = New System.Drawing.Point(342, 0)
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(140, 36)
        Me.buttonSaveGraphic.TabIndex = 11
        Me.buttonSaveGraphic.Text = "Save Graph"
        Me.buttonSaveGraphic.UseVisualStyleBackColor = True
        '
        'buttonClearData
        '
        Me.buttonClearData.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonClearData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonClearData.Location = New System.Drawing.Point(184, 0)
        Me.buttonClearData.Name = "buttonClearData"
        Me.buttonClearData.Size = New System.Drawing.Size(158, 36)
        Me.buttonClearData.TabIndex = 10
        Me.buttonClearData.Text = "Clear Data Table"
        Me.buttonClearData.UseVisualStyleBackColor = True
        '
        'buttonBlank
        '
        Me.buttonBlank.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonBlank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonBlank.Location = New System.Drawing.Point(83, 0)
        Me.buttonBlank.Name = "buttonBlank"
        Me.buttonBlank.Size = New System.Drawing.Size(101, 36)
        Me.buttonBlank.TabIndex = 9
        Me.buttonBlank.Text = "Blank"
        Me.buttonBlank.UseVisualStyleBackColor = True
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonExit.Location = New System.Drawing.Point(0, 0)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(83, 36)
        Me.buttonExit.TabIndex = 8
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ReportToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(934, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ConfigToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.ToolStripSeparator, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'ConfigToolStripMenuItem
        '
        Me.ConfigToolStripMenuItem.Name = "ConfigToolStripMenuItem"
        Me.ConfigToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ConfigToolStripMenuItem.Text = "Config"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'ToolStripSeparator
        '
        Me.ToolStripSeparator.Name = "ToolStripSeparator"
        Me.ToolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'gridRecord
        '
        Me.gridRecord.AllowDrop = True
        Me.gridRecord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridRecord.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecord.Location = New System.Drawing.Point(0, 0)
        Me.gridRecord.MultiSelect = False
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.RowTemplate.Height = 23
        Me.gridRecord.Size = New System.Drawing.Size(934, 93)
        Me.gridRecord.TabIndex = 104
        '
        'spcChart_Record
        '
        Me.spcChart_Record.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcChart_Record.Location = New System.Drawing.Point(0, 24)
        Me.spcChart_Record.Name = "spcChart_Record"
        Me.spcChart_Record.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcChart_Record.Panel1
        '
        Me.spcChart_Record.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'spcChart_Record.Panel2
        '
        Me.spcChart_Record.Panel2.Controls.Add(Me.gridRecord)
        Me.spcChart_Record.Size = New System.Drawing.Size(934, 622)
        Me.spcChart_Record.SplitterDistance = 525
        Me.spcChart_Record.TabIndex = 105
        '
        'formDiagnostics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(934, 646)
        Me.Controls.Add(Me.spcChart_Record)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(950, 685)
        Me.MinimumSize = New System.Drawing.Size(950, 685)
        Me.Name = "formDiagnostics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnostics"
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.grpBoxcarWidth.ResumeLayout(False)
        Me.grpBoxcarWidth.PerformLayout()
        CType(Me.nmcScanToAverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcBoxcarWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRepeatingMeasure.ResumeLayout(False)
        CType(Me.nmcBaseline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcOutput.Panel1.ResumeLayout(False)
        Me.spcOutput.Panel2.ResumeLayout(False)
        Me.spcOutput.ResumeLayout(False)
        Me.spcVariation.Panel1.ResumeLayout(False)
        Me.spcVariation.Panel2.ResumeLayout(False)
        Me.spcVariation.ResumeLayout(False)
        CType(Me.pictureVariation10mm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureVariation02mm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcSummary.Panel1.ResumeLayout(False)
        Me.spcSummary.Panel1.PerformLayout()
        Me.spcSummary.Panel2.ResumeLayout(False)
        Me.spcSummary.Panel2.PerformLayout()
        Me.spcSummary.ResumeLayout(False)
        CType(Me.gridSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcChart_Record.Panel1.ResumeLayout(False)
        Me.spcChart_Record.Panel2.ResumeLayout(False)
        Me.spcChart_Record.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents pictureChart As System.Windows.Forms.PictureBox
    Friend WithEvents spcOutput As System.Windows.Forms.SplitContainer
    Friend WithEvents spcVariation As System.Windows.Forms.SplitContainer
    Friend WithEvents gridSummary As System.Windows.Forms.DataGridView
    Friend WithEvents pictureVariation02mm As System.Windows.Forms.PictureBox
    Friend WithEvents pictureVariation10mm As System.Windows.Forms.PictureBox
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents chkRepeatableMeasurement As System.Windows.Forms.CheckBox
    Friend WithEvents cboMeasureType As System.Windows.Forms.ComboBox
    Friend WithEvents txtCCE10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtCCE02mm As System.Windows.Forms.TextBox
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents bgwRepeatScan As System.ComponentModel.BackgroundWorker
    Friend WithEvents gridRecord As System.Windows.Forms.DataGridView
    Friend WithEvents spcChart_Record As System.Windows.Forms.SplitContainer
    Friend WithEvents nmcBaseline As System.Windows.Forms.NumericUpDown
    Friend WithEvents ckBaseline As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents buttonMeasure As System.Windows.Forms.Button
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents buttonClearData As System.Windows.Forms.Button
    Friend WithEvents buttonBlank As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents pnlRepeatingMeasure As System.Windows.Forms.Panel
    Friend WithEvents lblMessage_Stop As System.Windows.Forms.Label
    Friend WithEvents prbScan As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessage_Repeating As System.Windows.Forms.Label
    Friend WithEvents lblWaitingTime As System.Windows.Forms.Label
    Friend WithEvents cboWaitingTime As System.Windows.Forms.ComboBox
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents tmrIndicatorBar As System.Windows.Forms.Timer
    Friend WithEvents optStandardTest As System.Windows.Forms.RadioButton
    Friend WithEvents optBlankCycle As System.Windows.Forms.RadioButton
    Friend WithEvents spcSummary As System.Windows.Forms.SplitContainer
    Friend WithEvents grpBoxcarWidth As System.Windows.Forms.GroupBox
    Friend WithEvents nmcScanToAverage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nmcBoxcarWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
