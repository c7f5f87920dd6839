<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formProteinAssay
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formProteinAssay))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAbsorbance = New System.Windows.Forms.Label()
        Me.textboxAbsorbance = New System.Windows.Forms.TextBox()
        Me.textboxConcentration = New System.Windows.Forms.TextBox()
        Me.textboxSampleID = New System.Windows.Forms.TextBox()
        Me.groupboxStandards = New System.Windows.Forms.GroupBox()
        Me.gridStandards = New System.Windows.Forms.DataGridView()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.buttonViewDetial = New System.Windows.Forms.Button()
        Me.buttonDeleteSelected = New System.Windows.Forms.Button()
        Me.buttonResetAll = New System.Windows.Forms.Button()
        Me.textboxIDNumber = New System.Windows.Forms.TextBox()
        Me.CheckHelpOn = New System.Windows.Forms.CheckBox()
        Me.groupboxSample = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.buttonMeasure = New System.Windows.Forms.Button()
        Me.buttonReport = New System.Windows.Forms.Button()
        Me.buttonSaveGraphic = New System.Windows.Forms.Button()
        Me.buttonClearData = New System.Windows.Forms.Button()
        Me.buttonBlank = New System.Windows.Forms.Button()
        Me.lblClock = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.groupboxMeasureType = New System.Windows.Forms.GroupBox()
        Me.radiobuttonStandard = New System.Windows.Forms.RadioButton()
        Me.radiobuttonSample = New System.Windows.Forms.RadioButton()
        Me.ConnectionMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.bgwMoveBack = New System.ComponentModel.BackgroundWorker()
        Me.PictureBox_Spectrum = New System.Windows.Forms.PictureBox()
        Me.lblRsquared = New System.Windows.Forms.Label()
        Me.lblEqual = New System.Windows.Forms.Label()
        Me.lblR = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnStandard_Archive = New System.Windows.Forms.Button()
        Me.btnStandard_Loadting = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.NumUpDnBaseL = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panelbasic = New System.Windows.Forms.Panel()
        Me.SplitContainerA = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerB = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.SplitContainerC = New System.Windows.Forms.SplitContainer()
        Me.GroupBox5.SuspendLayout()
        Me.groupboxStandards.SuspendLayout()
        CType(Me.gridStandards, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxSample.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupboxMeasureType.SuspendLayout()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NumUpDnBaseL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelbasic.SuspendLayout()
        Me.SplitContainerA.Panel1.SuspendLayout()
        Me.SplitContainerA.Panel2.SuspendLayout()
        Me.SplitContainerA.SuspendLayout()
        Me.SplitContainerB.Panel1.SuspendLayout()
        Me.SplitContainerB.Panel2.SuspendLayout()
        Me.SplitContainerB.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SplitContainerC.Panel1.SuspendLayout()
        Me.SplitContainerC.Panel2.SuspendLayout()
        Me.SplitContainerC.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.lblAbsorbance)
        Me.GroupBox5.Controls.Add(Me.textboxAbsorbance)
        Me.GroupBox5.Controls.Add(Me.textboxConcentration)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(3, 443)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(334, 94)
        Me.GroupBox5.TabIndex = 117
        Me.GroupBox5.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(137, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "ug/mL"
        '
        'lblAbsorbance
        '
        Me.lblAbsorbance.AutoSize = True
        Me.lblAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbsorbance.Location = New System.Drawing.Point(90, 22)
        Me.lblAbsorbance.Name = "lblAbsorbance"
        Me.lblAbsorbance.Size = New System.Drawing.Size(97, 16)
        Me.lblAbsorbance.TabIndex = 15
        Me.lblAbsorbance.Text = "Abs (595 nm)"
        Me.lblAbsorbance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textboxAbsorbance
        '
        Me.textboxAbsorbance.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance.Location = New System.Drawing.Point(214, 19)
        Me.textboxAbsorbance.Name = "textboxAbsorbance"
        Me.textboxAbsorbance.ReadOnly = True
        Me.textboxAbsorbance.Size = New System.Drawing.Size(91, 22)
        Me.textboxAbsorbance.TabIndex = 14
        Me.textboxAbsorbance.Text = "0.88888"
        '
        'textboxConcentration
        '
        Me.textboxConcentration.BackColor = System.Drawing.SystemColors.Window
        Me.textboxConcentration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxConcentration.Location = New System.Drawing.Point(214, 59)
        Me.textboxConcentration.Name = "textboxConcentration"
        Me.textboxConcentration.ReadOnly = True
        Me.textboxConcentration.Size = New System.Drawing.Size(91, 22)
        Me.textboxConcentration.TabIndex = 22
        '
        'textboxSampleID
        '
        Me.textboxSampleID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSampleID.Location = New System.Drawing.Point(140, 33)
        Me.textboxSampleID.Name = "textboxSampleID"
        Me.textboxSampleID.Size = New System.Drawing.Size(122, 22)
        Me.textboxSampleID.TabIndex = 0
        Me.textboxSampleID.Text = "My Sample"
        '
        'groupboxStandards
        '
        Me.groupboxStandards.Controls.Add(Me.gridStandards)
        Me.groupboxStandards.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupboxStandards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupboxStandards.ForeColor = System.Drawing.SystemColors.ControlText
        Me.groupboxStandards.Location = New System.Drawing.Point(3, 124)
        Me.groupboxStandards.Name = "groupboxStandards"
        Me.groupboxStandards.Size = New System.Drawing.Size(334, 241)
        Me.groupboxStandards.TabIndex = 111
        Me.groupboxStandards.TabStop = False
        Me.groupboxStandards.Text = "Standards"
        '
        'gridStandards
        '
        Me.gridStandards.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridStandards.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridStandards.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.gridStandards.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.gridStandards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridStandards.Location = New System.Drawing.Point(3, 18)
        Me.gridStandards.Name = "gridStandards"
        Me.gridStandards.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridStandards.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridStandards.RowTemplate.Height = 24
        Me.gridStandards.Size = New System.Drawing.Size(328, 220)
        Me.gridStandards.TabIndex = 0
        '
        'Column2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 90
        '
        'Column3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "Standard conc."
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 104
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "#"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 35
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "Ave. Abs"
        Me.Column5.Name = "Column5"
        '
        'buttonViewDetial
        '
        Me.buttonViewDetial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.buttonViewDetial.Location = New System.Drawing.Point(204, 5)
        Me.buttonViewDetial.Name = "buttonViewDetial"
        Me.buttonViewDetial.Size = New System.Drawing.Size(125, 30)
        Me.buttonViewDetial.TabIndex = 3
        Me.buttonViewDetial.Text = "View Standard Curve"
        Me.buttonViewDetial.UseVisualStyleBackColor = True
        '
        'buttonDeleteSelected
        '
        Me.buttonDeleteSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.buttonDeleteSelected.Location = New System.Drawing.Point(5, 5)
        Me.buttonDeleteSelected.Name = "buttonDeleteSelected"
        Me.buttonDeleteSelected.Size = New System.Drawing.Size(86, 30)
        Me.buttonDeleteSelected.TabIndex = 2
        Me.buttonDeleteSelected.Text = "Del Selected"
        Me.buttonDeleteSelected.UseVisualStyleBackColor = True
        '
        'buttonResetAll
        '
        Me.buttonResetAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.buttonResetAll.Location = New System.Drawing.Point(91, 5)
        Me.buttonResetAll.Name = "buttonResetAll"
        Me.buttonResetAll.Size = New System.Drawing.Size(81, 30)
        Me.buttonResetAll.TabIndex = 1
        Me.buttonResetAll.Text = "Reset All"
        Me.buttonResetAll.UseVisualStyleBackColor = True
        '
        'textboxIDNumber
        '
        Me.textboxIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIDNumber.Location = New System.Drawing.Point(270, 33)
        Me.textboxIDNumber.Name = "textboxIDNumber"
        Me.textboxIDNumber.ReadOnly = True
        Me.textboxIDNumber.Size = New System.Drawing.Size(35, 22)
        Me.textboxIDNumber.TabIndex = 1
        '
        'CheckHelpOn
        '
        Me.CheckHelpOn.AutoSize = True
        Me.CheckHelpOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHelpOn.Location = New System.Drawing.Point(164, 16)
        Me.CheckHelpOn.Name = "CheckHelpOn"
        Me.CheckHelpOn.Size = New System.Drawing.Size(65, 17)
        Me.CheckHelpOn.TabIndex = 108
        Me.CheckHelpOn.Text = "Help On"
        Me.CheckHelpOn.UseVisualStyleBackColor = True
        Me.CheckHelpOn.Visible = False
        '
        'groupboxSample
        '
        Me.groupboxSample.Controls.Add(Me.Label35)
        Me.groupboxSample.Controls.Add(Me.textboxIDNumber)
        Me.groupboxSample.Controls.Add(Me.textboxSampleID)
        Me.groupboxSample.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupboxSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupboxSample.ForeColor = System.Drawing.SystemColors.ControlText
        Me.groupboxSample.Location = New System.Drawing.Point(3, 0)
        Me.groupboxSample.Name = "groupboxSample"
        Me.groupboxSample.Padding = New System.Windows.Forms.Padding(0)
        Me.groupboxSample.Size = New System.Drawing.Size(334, 63)
        Me.groupboxSample.TabIndex = 110
        Me.groupboxSample.TabStop = False
        Me.groupboxSample.Text = "Sample"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(48, 36)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Sample ID"
        '
        'buttonMeasure
        '
        Me.buttonMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.buttonMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonMeasure.Location = New System.Drawing.Point(523, 0)
        Me.buttonMeasure.Name = "buttonMeasure"
        Me.buttonMeasure.Size = New System.Drawing.Size(341, 46)
        Me.buttonMeasure.TabIndex = 6
        Me.buttonMeasure.Text = "Measure"
        Me.buttonMeasure.UseVisualStyleBackColor = True
        '
        'buttonReport
        '
        Me.buttonReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonReport.Enabled = False
        Me.buttonReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonReport.Location = New System.Drawing.Point(389, 0)
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(134, 46)
        Me.buttonReport.TabIndex = 5
        Me.buttonReport.Text = "Export to Excel"
        Me.buttonReport.UseVisualStyleBackColor = True
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonSaveGraphic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonSaveGraphic.Location = New System.Drawing.Point(287, 0)
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(102, 46)
        Me.buttonSaveGraphic.TabIndex = 4
        Me.buttonSaveGraphic.Text = "Save Graph"
        Me.buttonSaveGraphic.UseVisualStyleBackColor = True
        '
        'buttonClearData
        '
        Me.buttonClearData.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonClearData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonClearData.Location = New System.Drawing.Point(161, 0)
        Me.buttonClearData.Name = "buttonClearData"
        Me.buttonClearData.Size = New System.Drawing.Size(126, 46)
        Me.buttonClearData.TabIndex = 3
        Me.buttonClearData.Text = "Clear Data Table"
        Me.buttonClearData.UseVisualStyleBackColor = True
        '
        'buttonBlank
        '
        Me.buttonBlank.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonBlank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonBlank.Location = New System.Drawing.Point(81, 0)
        Me.buttonBlank.Name = "buttonBlank"
        Me.buttonBlank.Size = New System.Drawing.Size(80, 46)
        Me.buttonBlank.TabIndex = 2
        Me.buttonBlank.Text = "Blank"
        Me.buttonBlank.UseVisualStyleBackColor = True
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.BackColor = System.Drawing.SystemColors.Control
        Me.lblClock.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(825, 0)
        Me.lblClock.Margin = New System.Windows.Forms.Padding(0)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Padding = New System.Windows.Forms.Padding(0, 18, 5, 0)
        Me.lblClock.Size = New System.Drawing.Size(39, 31)
        Me.lblClock.TabIndex = 109
        Me.lblClock.Text = "Clock"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.buttonMeasure)
        Me.Panel1.Controls.Add(Me.buttonReport)
        Me.Panel1.Controls.Add(Me.buttonSaveGraphic)
        Me.Panel1.Controls.Add(Me.buttonClearData)
        Me.Panel1.Controls.Add(Me.buttonBlank)
        Me.Panel1.Controls.Add(Me.buttonExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 46)
        Me.Panel1.TabIndex = 113
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonExit.Location = New System.Drawing.Point(0, 0)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(81, 46)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(94, 16)
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(61, 23)
        Me.nmcMaxAbsorbance.TabIndex = 115
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(12, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 17)
        Me.Label36.TabIndex = 112
        Me.Label36.Text = "Abs (1mm)"
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'groupboxMeasureType
        '
        Me.groupboxMeasureType.Controls.Add(Me.radiobuttonStandard)
        Me.groupboxMeasureType.Controls.Add(Me.radiobuttonSample)
        Me.groupboxMeasureType.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupboxMeasureType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupboxMeasureType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.groupboxMeasureType.Location = New System.Drawing.Point(3, 63)
        Me.groupboxMeasureType.Name = "groupboxMeasureType"
        Me.groupboxMeasureType.Size = New System.Drawing.Size(334, 61)
        Me.groupboxMeasureType.TabIndex = 118
        Me.groupboxMeasureType.TabStop = False
        Me.groupboxMeasureType.Text = "Measurement"
        '
        'radiobuttonStandard
        '
        Me.radiobuttonStandard.AutoSize = True
        Me.radiobuttonStandard.Checked = True
        Me.radiobuttonStandard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radiobuttonStandard.Location = New System.Drawing.Point(74, 30)
        Me.radiobuttonStandard.Name = "radiobuttonStandard"
        Me.radiobuttonStandard.Size = New System.Drawing.Size(81, 20)
        Me.radiobuttonStandard.TabIndex = 1
        Me.radiobuttonStandard.TabStop = True
        Me.radiobuttonStandard.Text = "Standard"
        Me.radiobuttonStandard.UseVisualStyleBackColor = True
        '
        'radiobuttonSample
        '
        Me.radiobuttonSample.AutoSize = True
        Me.radiobuttonSample.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radiobuttonSample.Location = New System.Drawing.Point(204, 30)
        Me.radiobuttonSample.Name = "radiobuttonSample"
        Me.radiobuttonSample.Size = New System.Drawing.Size(73, 20)
        Me.radiobuttonSample.TabIndex = 0
        Me.radiobuttonSample.Text = "Sample"
        Me.radiobuttonSample.UseVisualStyleBackColor = True
        '
        'ConnectionMonitor
        '
        Me.ConnectionMonitor.Enabled = True
        '
        'PictureBox_Spectrum
        '
        Me.PictureBox_Spectrum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Spectrum.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Spectrum.Name = "PictureBox_Spectrum"
        Me.PictureBox_Spectrum.Size = New System.Drawing.Size(520, 534)
        Me.PictureBox_Spectrum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Spectrum.TabIndex = 0
        Me.PictureBox_Spectrum.TabStop = False
        '
        'lblRsquared
        '
        Me.lblRsquared.AutoSize = True
        Me.lblRsquared.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRsquared.ForeColor = System.Drawing.Color.Black
        Me.lblRsquared.Location = New System.Drawing.Point(149, 10)
        Me.lblRsquared.Name = "lblRsquared"
        Me.lblRsquared.Size = New System.Drawing.Size(58, 20)
        Me.lblRsquared.TabIndex = 126
        Me.lblRsquared.Text = "0.9999"
        '
        'lblEqual
        '
        Me.lblEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEqual.ForeColor = System.Drawing.Color.Black
        Me.lblEqual.Location = New System.Drawing.Point(126, 10)
        Me.lblEqual.Name = "lblEqual"
        Me.lblEqual.Size = New System.Drawing.Size(26, 19)
        Me.lblEqual.TabIndex = 125
        Me.lblEqual.Text = "="
        '
        'lblR
        '
        Me.lblR.AutoSize = True
        Me.lblR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.Black
        Me.lblR.Location = New System.Drawing.Point(27, 10)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(84, 20)
        Me.lblR.TabIndex = 123
        Me.lblR.Text = "R-squared"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnStandard_Archive)
        Me.Panel2.Controls.Add(Me.btnStandard_Loadting)
        Me.Panel2.Controls.Add(Me.buttonViewDetial)
        Me.Panel2.Controls.Add(Me.buttonResetAll)
        Me.Panel2.Controls.Add(Me.buttonDeleteSelected)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 365)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(334, 78)
        Me.Panel2.TabIndex = 127
        '
        'btnStandard_Archive
        '
        Me.btnStandard_Archive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnStandard_Archive.Location = New System.Drawing.Point(5, 40)
        Me.btnStandard_Archive.Name = "btnStandard_Archive"
        Me.btnStandard_Archive.Size = New System.Drawing.Size(167, 30)
        Me.btnStandard_Archive.TabIndex = 5
        Me.btnStandard_Archive.Text = "Save Standard Curve"
        Me.btnStandard_Archive.UseVisualStyleBackColor = True
        '
        'btnStandard_Loadting
        '
        Me.btnStandard_Loadting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnStandard_Loadting.Location = New System.Drawing.Point(178, 40)
        Me.btnStandard_Loadting.Name = "btnStandard_Loadting"
        Me.btnStandard_Loadting.Size = New System.Drawing.Size(151, 30)
        Me.btnStandard_Loadting.TabIndex = 4
        Me.btnStandard_Loadting.Text = "Load Standard Curve"
        Me.btnStandard_Loadting.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.groupboxStandards)
        Me.Panel3.Controls.Add(Me.groupboxMeasureType)
        Me.Panel3.Controls.Add(Me.groupboxSample)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.Panel3.Size = New System.Drawing.Size(340, 534)
        Me.Panel3.TabIndex = 128
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel4.Controls.Add(Me.lblRsquared)
        Me.Panel4.Controls.Add(Me.lblR)
        Me.Panel4.Controls.Add(Me.lblEqual)
        Me.Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel4.Location = New System.Drawing.Point(287, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(233, 40)
        Me.Panel4.TabIndex = 129
        '
        'NumUpDnBaseL
        '
        Me.NumUpDnBaseL.Location = New System.Drawing.Point(174, 9)
        Me.NumUpDnBaseL.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.NumUpDnBaseL.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumUpDnBaseL.Name = "NumUpDnBaseL"
        Me.NumUpDnBaseL.Size = New System.Drawing.Size(55, 20)
        Me.NumUpDnBaseL.TabIndex = 130
        Me.NumUpDnBaseL.Value = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumUpDnBaseL.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(174, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox1.TabIndex = 131
        Me.CheckBox1.Text = "Baseline"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Panelbasic
        '
        Me.Panelbasic.Controls.Add(Me.SplitContainerA)
        Me.Panelbasic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelbasic.Location = New System.Drawing.Point(2, 2)
        Me.Panelbasic.Name = "Panelbasic"
        Me.Panelbasic.Size = New System.Drawing.Size(864, 636)
        Me.Panelbasic.TabIndex = 132
        '
        'SplitContainerA
        '
        Me.SplitContainerA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerA.IsSplitterFixed = True
        Me.SplitContainerA.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerA.Name = "SplitContainerA"
        Me.SplitContainerA.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerA.Panel1
        '
        Me.SplitContainerA.Panel1.Controls.Add(Me.SplitContainerB)
        '
        'SplitContainerA.Panel2
        '
        Me.SplitContainerA.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerA.Size = New System.Drawing.Size(864, 636)
        Me.SplitContainerA.SplitterDistance = 586
        Me.SplitContainerA.TabIndex = 0
        '
        'SplitContainerB
        '
        Me.SplitContainerB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerB.IsSplitterFixed = True
        Me.SplitContainerB.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerB.Name = "SplitContainerB"
        Me.SplitContainerB.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerB.Panel1
        '
        Me.SplitContainerB.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainerB.Panel2
        '
        Me.SplitContainerB.Panel2.Controls.Add(Me.SplitContainerC)
        Me.SplitContainerB.Size = New System.Drawing.Size(864, 586)
        Me.SplitContainerB.SplitterDistance = 48
        Me.SplitContainerB.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblClock)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.CheckHelpOn)
        Me.Panel5.Controls.Add(Me.nmcMaxAbsorbance)
        Me.Panel5.Controls.Add(Me.NumUpDnBaseL)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(864, 48)
        Me.Panel5.TabIndex = 0
        '
        'SplitContainerC
        '
        Me.SplitContainerC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerC.IsSplitterFixed = True
        Me.SplitContainerC.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerC.Name = "SplitContainerC"
        '
        'SplitContainerC.Panel1
        '
        Me.SplitContainerC.Panel1.Controls.Add(Me.PictureBox_Spectrum)
        '
        'SplitContainerC.Panel2
        '
        Me.SplitContainerC.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainerC.Size = New System.Drawing.Size(864, 534)
        Me.SplitContainerC.SplitterDistance = 520
        Me.SplitContainerC.TabIndex = 0
        '
        'formProteinAssay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(868, 640)
        Me.Controls.Add(Me.Panelbasic)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(884, 679)
        Me.MinimumSize = New System.Drawing.Size(884, 669)
        Me.Name = "formProteinAssay"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Protein Assay"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.groupboxStandards.ResumeLayout(False)
        CType(Me.gridStandards, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxSample.ResumeLayout(False)
        Me.groupboxSample.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupboxMeasureType.ResumeLayout(False)
        Me.groupboxMeasureType.PerformLayout()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumUpDnBaseL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelbasic.ResumeLayout(False)
        Me.SplitContainerA.Panel1.ResumeLayout(False)
        Me.SplitContainerA.Panel2.ResumeLayout(False)
        Me.SplitContainerA.Panel2.PerformLayout()
        Me.SplitContainerA.ResumeLayout(False)
        Me.SplitContainerB.Panel1.ResumeLayout(False)
        Me.SplitContainerB.Panel2.ResumeLayout(False)
        Me.SplitContainerB.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.SplitContainerC.Panel1.ResumeLayout(False)
        Me.SplitContainerC.Panel2.ResumeLayout(False)
        Me.SplitContainerC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textboxConcentration As System.Windows.Forms.TextBox
    Friend WithEvents textboxSampleID As System.Windows.Forms.TextBox
    Friend WithEvents groupboxStandards As System.Windows.Forms.GroupBox
    Friend WithEvents textboxIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents CheckHelpOn As System.Windows.Forms.CheckBox
    Friend WithEvents groupboxSample As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents buttonMeasure As System.Windows.Forms.Button
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents buttonClearData As System.Windows.Forms.Button
    Friend WithEvents buttonBlank As System.Windows.Forms.Button
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents nmcMaxAbsorbance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents groupboxMeasureType As System.Windows.Forms.GroupBox
    Friend WithEvents radiobuttonStandard As System.Windows.Forms.RadioButton
    Friend WithEvents radiobuttonSample As System.Windows.Forms.RadioButton
    Friend WithEvents gridStandards As System.Windows.Forms.DataGridView
    Friend WithEvents buttonResetAll As System.Windows.Forms.Button
    Friend WithEvents buttonViewDetial As System.Windows.Forms.Button
    Friend WithEvents buttonDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents textboxAbsorbance As System.Windows.Forms.TextBox
    Friend WithEvents lblAbsorbance As System.Windows.Forms.Label
    Friend WithEvents ConnectionMonitor As System.Windows.Forms.Timer
    Friend WithEvents bgwMoveBack As System.ComponentModel.BackgroundWorker
    Friend WithEvents PictureBox_Spectrum As System.Windows.Forms.PictureBox
    Friend WithEvents lblRsquared As System.Windows.Forms.Label
    Friend WithEvents lblEqual As System.Windows.Forms.Label
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents NumUpDnBaseL As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panelbasic As System.Windows.Forms.Panel
    Friend WithEvents SplitContainerA As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerC As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerB As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnStandard_Loadting As System.Windows.Forms.Button
    Friend WithEvents btnStandard_Archive As System.Windows.Forms.Button
End Class
