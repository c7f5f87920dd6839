<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCell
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formCell))
        Me.gridRecord = New System.Windows.Forms.DataGridView
        Me.lblClock = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.buttonMeasure = New System.Windows.Forms.Button
        Me.buttonReport = New System.Windows.Forms.Button
        Me.buttonSaveGraphic = New System.Windows.Forms.Button
        Me.buttonClearData = New System.Windows.Forms.Button
        Me.buttonBlank = New System.Windows.Forms.Button
        Me.buttonExit = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox_Spectrum = New System.Windows.Forms.PictureBox
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.textboxIDNumber = New System.Windows.Forms.TextBox
        Me.textboxSampleID = New System.Windows.Forms.TextBox
        Me.CheckHelpOn = New System.Windows.Forms.CheckBox
        Me.nmcWave = New System.Windows.Forms.NumericUpDown
        Me.txtAbsorbance1 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtAbsorbance2 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.lblBlank_TimeOut = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.bgwMoveBack = New System.ComponentModel.BackgroundWorker
        Me.tmrBlank_TimeOut = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridRecord
        '
        Me.gridRecord.AllowDrop = True
        Me.gridRecord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridRecord.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridRecord.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridRecord.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecord.Location = New System.Drawing.Point(0, 0)
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.RowTemplate.Height = 23
        Me.gridRecord.Size = New System.Drawing.Size(928, 103)
        Me.gridRecord.TabIndex = 103
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(500, 4)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(34, 13)
        Me.lblClock.TabIndex = 4
        Me.lblClock.Text = "Clock"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.buttonMeasure)
        Me.Panel1.Controls.Add(Me.buttonReport)
        Me.Panel1.Controls.Add(Me.buttonSaveGraphic)
        Me.Panel1.Controls.Add(Me.buttonClearData)
        Me.Panel1.Controls.Add(Me.buttonBlank)
        Me.Panel1.Controls.Add(Me.buttonExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(926, 33)
        Me.Panel1.TabIndex = 102
        '
        'buttonMeasure
        '
        Me.buttonMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.buttonMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonMeasure.Location = New System.Drawing.Point(653, 0)
        Me.buttonMeasure.Name = "buttonMeasure"
        Me.buttonMeasure.Size = New System.Drawing.Size(273, 33)
        Me.buttonMeasure.TabIndex = 6
        Me.buttonMeasure.Text = "Measure"
        Me.buttonMeasure.UseVisualStyleBackColor = False
        '
        'buttonReport
        '
        Me.buttonReport.BackColor = System.Drawing.SystemColors.Control
        Me.buttonReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonReport.Location = New System.Drawing.Point(508, 0)
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(145, 33)
        Me.buttonReport.TabIndex = 5
        Me.buttonReport.Text = "Export to Excel"
        Me.buttonReport.UseVisualStyleBackColor = False
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.BackColor = System.Drawing.SystemColors.Control
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonSaveGraphic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSaveGraphic.Location = New System.Drawing.Point(368, 0)
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(140, 33)
        Me.buttonSaveGraphic.TabIndex = 4
        Me.buttonSaveGraphic.Text = "Save Graph"
        Me.buttonSaveGraphic.UseVisualStyleBackColor = False
        '
        'buttonClearData
        '
        Me.buttonClearData.BackColor = System.Drawing.SystemColors.Control
        Me.buttonClearData.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonClearData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonClearData.Location = New System.Drawing.Point(220, 0)
        Me.buttonClearData.Name = "buttonClearData"
        Me.buttonClearData.Size = New System.Drawing.Size(148, 33)
        Me.buttonClearData.TabIndex = 3
        Me.buttonClearData.Text = "Clear Data Table"
        Me.buttonClearData.UseVisualStyleBackColor = False
        '
        'buttonBlank
        '
        Me.buttonBlank.BackColor = System.Drawing.SystemColors.Control
        Me.buttonBlank.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonBlank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonBlank.Location = New System.Drawing.Point(110, 0)
        Me.buttonBlank.Name = "buttonBlank"
        Me.buttonBlank.Size = New System.Drawing.Size(110, 33)
        Me.buttonBlank.TabIndex = 2
        Me.buttonBlank.Text = "Blank"
        Me.buttonBlank.UseVisualStyleBackColor = False
        '
        'buttonExit
        '
        Me.buttonExit.BackColor = System.Drawing.SystemColors.Control
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonExit.Location = New System.Drawing.Point(0, 0)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(110, 33)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(117, 101)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 16)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "(λ1) nm"
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'PictureBox_Spectrum
        '
        Me.PictureBox_Spectrum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Spectrum.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Spectrum.Name = "PictureBox_Spectrum"
        Me.PictureBox_Spectrum.Size = New System.Drawing.Size(650, 500)
        Me.PictureBox_Spectrum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Spectrum.TabIndex = 0
        Me.PictureBox_Spectrum.TabStop = False
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(27, 4)
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(51, 20)
        Me.nmcMaxAbsorbance.TabIndex = 105
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(16, 27)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Sample ID"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(90, 128)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Abs1 (1mm)"
        '
        'textboxIDNumber
        '
        Me.textboxIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIDNumber.Location = New System.Drawing.Point(212, 25)
        Me.textboxIDNumber.Name = "textboxIDNumber"
        Me.textboxIDNumber.ReadOnly = True
        Me.textboxIDNumber.Size = New System.Drawing.Size(45, 22)
        Me.textboxIDNumber.TabIndex = 1
        '
        'textboxSampleID
        '
        Me.textboxSampleID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSampleID.Location = New System.Drawing.Point(98, 24)
        Me.textboxSampleID.Name = "textboxSampleID"
        Me.textboxSampleID.Size = New System.Drawing.Size(108, 22)
        Me.textboxSampleID.TabIndex = 0
        Me.textboxSampleID.Text = "My Sample"
        '
        'CheckHelpOn
        '
        Me.CheckHelpOn.AutoSize = True
        Me.CheckHelpOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHelpOn.Location = New System.Drawing.Point(27, 27)
        Me.CheckHelpOn.Name = "CheckHelpOn"
        Me.CheckHelpOn.Size = New System.Drawing.Size(76, 20)
        Me.CheckHelpOn.TabIndex = 0
        Me.CheckHelpOn.Text = "Help On"
        Me.CheckHelpOn.UseVisualStyleBackColor = True
        Me.CheckHelpOn.Visible = False
        '
        'nmcWave
        '
        Me.nmcWave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcWave.Location = New System.Drawing.Point(175, 99)
        Me.nmcWave.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.nmcWave.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcWave.Name = "nmcWave"
        Me.nmcWave.Size = New System.Drawing.Size(82, 22)
        Me.nmcWave.TabIndex = 12
        Me.nmcWave.Value = New Decimal(New Integer() {600, 0, 0, 0})
        '
        'txtAbsorbance1
        '
        Me.txtAbsorbance1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAbsorbance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbsorbance1.Location = New System.Drawing.Point(175, 127)
        Me.txtAbsorbance1.Name = "txtAbsorbance1"
        Me.txtAbsorbance1.ReadOnly = True
        Me.txtAbsorbance1.Size = New System.Drawing.Size(82, 22)
        Me.txtAbsorbance1.TabIndex = 8
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(55, 196)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(114, 16)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "Abs 600nm (1mm)"
        '
        'txtAbsorbance2
        '
        Me.txtAbsorbance2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAbsorbance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAbsorbance2.Location = New System.Drawing.Point(175, 192)
        Me.txtAbsorbance2.Name = "txtAbsorbance2"
        Me.txtAbsorbance2.ReadOnly = True
        Me.txtAbsorbance2.Size = New System.Drawing.Size(82, 22)
        Me.txtAbsorbance2.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.nmcWave)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.txtAbsorbance2)
        Me.Panel2.Controls.Add(Me.textboxIDNumber)
        Me.Panel2.Controls.Add(Me.txtAbsorbance1)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.textboxSampleID)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(270, 500)
        Me.Panel2.TabIndex = 106
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 27)
        Me.SplitContainer1.MaximumSize = New System.Drawing.Size(928, 650)
        Me.SplitContainer1.MinimumSize = New System.Drawing.Size(928, 650)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.gridRecord)
        Me.SplitContainer1.Size = New System.Drawing.Size(928, 650)
        Me.SplitContainer1.SplitterDistance = 543
        Me.SplitContainer1.TabIndex = 111
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.MaximumSize = New System.Drawing.Size(928, 541)
        Me.SplitContainer2.MinimumSize = New System.Drawing.Size(928, 541)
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
        Me.SplitContainer2.Size = New System.Drawing.Size(928, 541)
        Me.SplitContainer2.SplitterDistance = 502
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblBlank_TimeOut)
        Me.SplitContainer3.Panel1.Controls.Add(Me.CheckHelpOn)
        Me.SplitContainer3.Panel1.Controls.Add(Me.nmcMaxAbsorbance)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblClock)
        Me.SplitContainer3.Panel1.Controls.Add(Me.PictureBox_Spectrum)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer3.Size = New System.Drawing.Size(928, 502)
        Me.SplitContainer3.SplitterDistance = 652
        Me.SplitContainer3.TabIndex = 0
        '
        'lblBlank_TimeOut
        '
        Me.lblBlank_TimeOut.AutoSize = True
        Me.lblBlank_TimeOut.BackColor = System.Drawing.Color.Aqua
        Me.lblBlank_TimeOut.Location = New System.Drawing.Point(160, 7)
        Me.lblBlank_TimeOut.Name = "lblBlank_TimeOut"
        Me.lblBlank_TimeOut.Size = New System.Drawing.Size(306, 13)
        Me.lblBlank_TimeOut.TabIndex = 129
        Me.lblBlank_TimeOut.Text = "It is recommended that a new blank be taken every 30 minutes."
        Me.lblBlank_TimeOut.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ReferenceToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(928, 24)
        Me.MenuStrip1.TabIndex = 112
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'MainMenuToolStripMenuItem
        '
        Me.MainMenuToolStripMenuItem.Name = "MainMenuToolStripMenuItem"
        Me.MainMenuToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MainMenuToolStripMenuItem.Text = "Main Menu"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ReferenceToolStripMenuItem
        '
        Me.ReferenceToolStripMenuItem.Enabled = False
        Me.ReferenceToolStripMenuItem.Name = "ReferenceToolStripMenuItem"
        Me.ReferenceToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ReferenceToolStripMenuItem.Text = "Reference"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Enabled = False
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'tmrBlank_TimeOut
        '
        Me.tmrBlank_TimeOut.Interval = 1000
        '
        'formCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(934, 646)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(950, 718)
        Me.MinimumSize = New System.Drawing.Size(950, 669)
        Me.Name = "formCell"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cell Culture"
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridRecord As System.Windows.Forms.DataGridView
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents buttonMeasure As System.Windows.Forms.Button
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents buttonClearData As System.Windows.Forms.Button
    Friend WithEvents buttonBlank As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents PictureBox_Spectrum As System.Windows.Forms.PictureBox
    Friend WithEvents nmcMaxAbsorbance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents textboxIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents textboxSampleID As System.Windows.Forms.TextBox
    Friend WithEvents CheckHelpOn As System.Windows.Forms.CheckBox
    Friend WithEvents nmcWave As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAbsorbance1 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtAbsorbance2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwMoveBack As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrBlank_TimeOut As System.Windows.Forms.Timer
    Private WithEvents lblBlank_TimeOut As System.Windows.Forms.Label
End Class
