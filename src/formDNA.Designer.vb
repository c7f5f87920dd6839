<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDNA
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDNA))
        Me.gridRecord = New System.Windows.Forms.DataGridView
        Me.lblClock = New System.Windows.Forms.Label
        Me.buttonMeasure = New System.Windows.Forms.Button
        Me.buttonReport = New System.Windows.Forms.Button
        Me.buttonSaveGraphic = New System.Windows.Forms.Button
        Me.buttonClearData = New System.Windows.Forms.Button
        Me.buttonBlank = New System.Windows.Forms.Button
        Me.buttonExit = New System.Windows.Forms.Button
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown
        Me.CheckHelpOn = New System.Windows.Forms.CheckBox
        Me.PanelChart = New System.Windows.Forms.Panel
        Me.lblBlank_TimeOut = New System.Windows.Forms.Label
        Me.PictureBox_Spectrum = New System.Windows.Forms.PictureBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelConcentration = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.textboxConcentration = New System.Windows.Forms.TextBox
        Me.PanelData = New System.Windows.Forms.Panel
        Me.txtSampleTypeValue = New System.Windows.Forms.TextBox
        Me.nmcBaseline = New System.Windows.Forms.NumericUpDown
        Me.ckBaseline = New System.Windows.Forms.CheckBox
        Me.buttonExportFullData = New System.Windows.Forms.Button
        Me.chkMultiLine = New System.Windows.Forms.CheckBox
        Me.textboxAbsorbance260vs280 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.comboboxSampleType = New System.Windows.Forms.ComboBox
        Me.textboxIDNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.textboxSampleID = New System.Windows.Forms.TextBox
        Me.textboxAbsorbance260vs230 = New System.Windows.Forms.TextBox
        Me.textboxAbsorbance280 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.textboxAbsorbance = New System.Windows.Forms.TextBox
        Me.nmcWave = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.textboxAbsorbance260 = New System.Windows.Forms.TextBox
        Me.PanelButton = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MainManueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NucleaAcidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProteinA280ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UVVisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CellCultureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MicroarrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProteinLabeledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllProteinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReferencToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuickReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MaintainonceAndCalobrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SigalModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpectrumsModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpectrumsModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MultySpectrums12ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnLineHelpOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoftwareVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.bgwMoveBack = New System.ComponentModel.BackgroundWorker
        Me.tmrBlank_TimeOut = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChart.SuspendLayout()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelConcentration.SuspendLayout()
        Me.PanelData.SuspendLayout()
        CType(Me.nmcBaseline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButton.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridRecord
        '
        Me.gridRecord.AllowDrop = True
        Me.gridRecord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridRecord.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridRecord.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridRecord.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecord.Location = New System.Drawing.Point(0, 0)
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.RowTemplate.Height = 23
        Me.gridRecord.Size = New System.Drawing.Size(928, 99)
        Me.gridRecord.TabIndex = 103
        Me.gridRecord.TabStop = False
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(510, 7)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(34, 13)
        Me.lblClock.TabIndex = 4
        Me.lblClock.Text = "Clock"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'buttonMeasure
        '
        Me.buttonMeasure.BackColor = System.Drawing.SystemColors.Control
        Me.buttonMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonMeasure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonMeasure.Location = New System.Drawing.Point(653, 0)
        Me.buttonMeasure.Name = "buttonMeasure"
        Me.buttonMeasure.Size = New System.Drawing.Size(273, 36)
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
        Me.buttonReport.Size = New System.Drawing.Size(145, 36)
        Me.buttonReport.TabIndex = 5
        Me.buttonReport.Text = "Export to Excel "
        Me.buttonReport.UseVisualStyleBackColor = False
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.BackColor = System.Drawing.SystemColors.Control
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonSaveGraphic.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSaveGraphic.Location = New System.Drawing.Point(368, 0)
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(140, 36)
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
        Me.buttonClearData.Size = New System.Drawing.Size(148, 36)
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
        Me.buttonBlank.Size = New System.Drawing.Size(110, 36)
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
        Me.buttonExit.Size = New System.Drawing.Size(110, 36)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = False
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(27, 4)
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(48, 20)
        Me.nmcMaxAbsorbance.TabIndex = 105
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'CheckHelpOn
        '
        Me.CheckHelpOn.AutoSize = True
        Me.CheckHelpOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHelpOn.Location = New System.Drawing.Point(27, 30)
        Me.CheckHelpOn.Name = "CheckHelpOn"
        Me.CheckHelpOn.Size = New System.Drawing.Size(76, 20)
        Me.CheckHelpOn.TabIndex = 0
        Me.CheckHelpOn.Text = "Help On"
        Me.CheckHelpOn.UseVisualStyleBackColor = True
        Me.CheckHelpOn.Visible = False
        '
        'PanelChart
        '
        Me.PanelChart.BackColor = System.Drawing.SystemColors.Window
        Me.PanelChart.Controls.Add(Me.lblBlank_TimeOut)
        Me.PanelChart.Controls.Add(Me.lblClock)
        Me.PanelChart.Controls.Add(Me.CheckHelpOn)
        Me.PanelChart.Controls.Add(Me.nmcMaxAbsorbance)
        Me.PanelChart.Controls.Add(Me.PictureBox_Spectrum)
        Me.PanelChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChart.Location = New System.Drawing.Point(0, 0)
        Me.PanelChart.Name = "PanelChart"
        Me.PanelChart.Size = New System.Drawing.Size(648, 469)
        Me.PanelChart.TabIndex = 109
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
        'PictureBox_Spectrum
        '
        Me.PictureBox_Spectrum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Spectrum.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Spectrum.Name = "PictureBox_Spectrum"
        Me.PictureBox_Spectrum.Size = New System.Drawing.Size(648, 469)
        Me.PictureBox_Spectrum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Spectrum.TabIndex = 0
        Me.PictureBox_Spectrum.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 27)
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
        Me.SplitContainer1.Size = New System.Drawing.Size(928, 616)
        Me.SplitContainer1.SplitterDistance = 513
        Me.SplitContainer1.TabIndex = 111
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelButton)
        Me.SplitContainer2.Size = New System.Drawing.Size(928, 513)
        Me.SplitContainer2.SplitterDistance = 471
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
        Me.SplitContainer3.Panel1.Controls.Add(Me.PanelChart)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer3.Size = New System.Drawing.Size(928, 471)
        Me.SplitContainer3.SplitterDistance = 650
        Me.SplitContainer3.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PanelConcentration, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelData, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 82.89738!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.10262!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(272, 469)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PanelConcentration
        '
        Me.PanelConcentration.Controls.Add(Me.Label5)
        Me.PanelConcentration.Controls.Add(Me.textboxConcentration)
        Me.PanelConcentration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelConcentration.Location = New System.Drawing.Point(3, 391)
        Me.PanelConcentration.Name = "PanelConcentration"
        Me.PanelConcentration.Size = New System.Drawing.Size(266, 75)
        Me.PanelConcentration.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 25)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Conc. ng/ul"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'textboxConcentration
        '
        Me.textboxConcentration.BackColor = System.Drawing.SystemColors.Window
        Me.textboxConcentration.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxConcentration.Location = New System.Drawing.Point(125, 27)
        Me.textboxConcentration.Name = "textboxConcentration"
        Me.textboxConcentration.ReadOnly = True
        Me.textboxConcentration.Size = New System.Drawing.Size(132, 26)
        Me.textboxConcentration.TabIndex = 22
        Me.textboxConcentration.TabStop = False
        '
        'PanelData
        '
        Me.PanelData.Controls.Add(Me.txtSampleTypeValue)
        Me.PanelData.Controls.Add(Me.nmcBaseline)
        Me.PanelData.Controls.Add(Me.ckBaseline)
        Me.PanelData.Controls.Add(Me.buttonExportFullData)
        Me.PanelData.Controls.Add(Me.chkMultiLine)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance260vs280)
        Me.PanelData.Controls.Add(Me.Label3)
        Me.PanelData.Controls.Add(Me.Label4)
        Me.PanelData.Controls.Add(Me.Label35)
        Me.PanelData.Controls.Add(Me.comboboxSampleType)
        Me.PanelData.Controls.Add(Me.textboxIDNumber)
        Me.PanelData.Controls.Add(Me.Label1)
        Me.PanelData.Controls.Add(Me.textboxSampleID)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance260vs230)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance280)
        Me.PanelData.Controls.Add(Me.Label43)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance)
        Me.PanelData.Controls.Add(Me.nmcWave)
        Me.PanelData.Controls.Add(Me.Label40)
        Me.PanelData.Controls.Add(Me.Label39)
        Me.PanelData.Controls.Add(Me.Label2)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance260)
        Me.PanelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelData.Location = New System.Drawing.Point(3, 3)
        Me.PanelData.MaximumSize = New System.Drawing.Size(266, 385)
        Me.PanelData.MinimumSize = New System.Drawing.Size(266, 385)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(266, 385)
        Me.PanelData.TabIndex = 1
        '
        'txtSampleTypeValue
        '
        Me.txtSampleTypeValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtSampleTypeValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSampleTypeValue.Location = New System.Drawing.Point(212, 43)
        Me.txtSampleTypeValue.Name = "txtSampleTypeValue"
        Me.txtSampleTypeValue.ReadOnly = True
        Me.txtSampleTypeValue.Size = New System.Drawing.Size(45, 22)
        Me.txtSampleTypeValue.TabIndex = 30
        Me.txtSampleTypeValue.Text = "0"
        '
        'nmcBaseline
        '
        Me.nmcBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcBaseline.Location = New System.Drawing.Point(175, 71)
        Me.nmcBaseline.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nmcBaseline.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcBaseline.Name = "nmcBaseline"
        Me.nmcBaseline.Size = New System.Drawing.Size(82, 22)
        Me.nmcBaseline.TabIndex = 29
        Me.nmcBaseline.Value = New Decimal(New Integer() {340, 0, 0, 0})
        '
        'ckBaseline
        '
        Me.ckBaseline.AutoSize = True
        Me.ckBaseline.Checked = True
        Me.ckBaseline.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckBaseline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBaseline.Location = New System.Drawing.Point(88, 71)
        Me.ckBaseline.Name = "ckBaseline"
        Me.ckBaseline.Size = New System.Drawing.Size(80, 20)
        Me.ckBaseline.TabIndex = 28
        Me.ckBaseline.Text = "Baseline"
        Me.ckBaseline.UseVisualStyleBackColor = True
        '
        'buttonExportFullData
        '
        Me.buttonExportFullData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.buttonExportFullData.Location = New System.Drawing.Point(7, 340)
        Me.buttonExportFullData.Name = "buttonExportFullData"
        Me.buttonExportFullData.Size = New System.Drawing.Size(250, 35)
        Me.buttonExportFullData.TabIndex = 27
        Me.buttonExportFullData.Text = "Save Selected Spectrum Data"
        Me.buttonExportFullData.UseVisualStyleBackColor = True
        '
        'chkMultiLine
        '
        Me.chkMultiLine.AutoSize = True
        Me.chkMultiLine.BackColor = System.Drawing.SystemColors.Control
        Me.chkMultiLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkMultiLine.Location = New System.Drawing.Point(46, 316)
        Me.chkMultiLine.Name = "chkMultiLine"
        Me.chkMultiLine.Size = New System.Drawing.Size(211, 20)
        Me.chkMultiLine.TabIndex = 26
        Me.chkMultiLine.Text = "Multi Sample Spectrum display"
        Me.chkMultiLine.UseVisualStyleBackColor = False
        '
        'textboxAbsorbance260vs280
        '
        Me.textboxAbsorbance260vs280.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance260vs280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance260vs280.Location = New System.Drawing.Point(175, 242)
        Me.textboxAbsorbance260vs280.Name = "textboxAbsorbance260vs280"
        Me.textboxAbsorbance260vs280.ReadOnly = True
        Me.textboxAbsorbance260vs280.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance260vs280.TabIndex = 18
        Me.textboxAbsorbance260vs280.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(112, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "260/280"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(112, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "260/230"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(21, 17)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Sample ID"
        '
        'comboboxSampleType
        '
        Me.comboboxSampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboboxSampleType.FormattingEnabled = True
        Me.comboboxSampleType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.comboboxSampleType.Items.AddRange(New Object() {"dsDNA", "ssDNA", "RNA", "Other"})
        Me.comboboxSampleType.Location = New System.Drawing.Point(98, 42)
        Me.comboboxSampleType.Name = "comboboxSampleType"
        Me.comboboxSampleType.Size = New System.Drawing.Size(108, 23)
        Me.comboboxSampleType.TabIndex = 17
        '
        'textboxIDNumber
        '
        Me.textboxIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIDNumber.Location = New System.Drawing.Point(212, 14)
        Me.textboxIDNumber.Name = "textboxIDNumber"
        Me.textboxIDNumber.ReadOnly = True
        Me.textboxIDNumber.Size = New System.Drawing.Size(45, 22)
        Me.textboxIDNumber.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Sample type"
        '
        'textboxSampleID
        '
        Me.textboxSampleID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSampleID.Location = New System.Drawing.Point(98, 14)
        Me.textboxSampleID.Name = "textboxSampleID"
        Me.textboxSampleID.Size = New System.Drawing.Size(108, 22)
        Me.textboxSampleID.TabIndex = 0
        Me.textboxSampleID.Text = "My Sample"
        '
        'textboxAbsorbance260vs230
        '
        Me.textboxAbsorbance260vs230.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance260vs230.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance260vs230.Location = New System.Drawing.Point(175, 270)
        Me.textboxAbsorbance260vs230.Name = "textboxAbsorbance260vs230"
        Me.textboxAbsorbance260vs230.ReadOnly = True
        Me.textboxAbsorbance260vs230.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance260vs230.TabIndex = 19
        Me.textboxAbsorbance260vs230.TabStop = False
        '
        'textboxAbsorbance280
        '
        Me.textboxAbsorbance280.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance280.Location = New System.Drawing.Point(175, 213)
        Me.textboxAbsorbance280.Name = "textboxAbsorbance280"
        Me.textboxAbsorbance280.ReadOnly = True
        Me.textboxAbsorbance280.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance280.TabIndex = 17
        Me.textboxAbsorbance280.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(45, 189)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(121, 16)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "260nm Abs (10mm)"
        '
        'textboxAbsorbance
        '
        Me.textboxAbsorbance.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance.Location = New System.Drawing.Point(175, 142)
        Me.textboxAbsorbance.Name = "textboxAbsorbance"
        Me.textboxAbsorbance.ReadOnly = True
        Me.textboxAbsorbance.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance.TabIndex = 8
        Me.textboxAbsorbance.TabStop = False
        '
        'nmcWave
        '
        Me.nmcWave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcWave.Location = New System.Drawing.Point(175, 114)
        Me.nmcWave.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nmcWave.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcWave.Name = "nmcWave"
        Me.nmcWave.Size = New System.Drawing.Size(82, 22)
        Me.nmcWave.TabIndex = 12
        Me.nmcWave.Value = New Decimal(New Integer() {260, 0, 0, 0})
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(62, 145)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "SW Abs (10mm)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(115, 116)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 16)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "SW nm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(45, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "280nm Abs (10mm)"
        '
        'textboxAbsorbance260
        '
        Me.textboxAbsorbance260.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance260.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance260.Location = New System.Drawing.Point(175, 186)
        Me.textboxAbsorbance260.Name = "textboxAbsorbance260"
        Me.textboxAbsorbance260.ReadOnly = True
        Me.textboxAbsorbance260.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance260.TabIndex = 10
        Me.textboxAbsorbance260.TabStop = False
        '
        'PanelButton
        '
        Me.PanelButton.Controls.Add(Me.buttonMeasure)
        Me.PanelButton.Controls.Add(Me.buttonReport)
        Me.PanelButton.Controls.Add(Me.buttonSaveGraphic)
        Me.PanelButton.Controls.Add(Me.buttonClearData)
        Me.PanelButton.Controls.Add(Me.buttonBlank)
        Me.PanelButton.Controls.Add(Me.buttonExit)
        Me.PanelButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelButton.Location = New System.Drawing.Point(0, 0)
        Me.PanelButton.Name = "PanelButton"
        Me.PanelButton.Size = New System.Drawing.Size(926, 36)
        Me.PanelButton.TabIndex = 102
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.ReferenceToolStripMenuItem, Me.HelpToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(928, 24)
        Me.MenuStrip1.TabIndex = 112
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainManueToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'MainManueToolStripMenuItem
        '
        Me.MainManueToolStripMenuItem.Name = "MainManueToolStripMenuItem"
        Me.MainManueToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MainManueToolStripMenuItem.Text = "Main Menu"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(135, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit "
        '
        'ReferenceToolStripMenuItem
        '
        Me.ReferenceToolStripMenuItem.Enabled = False
        Me.ReferenceToolStripMenuItem.Name = "ReferenceToolStripMenuItem"
        Me.ReferenceToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ReferenceToolStripMenuItem.Text = "Reference"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Enabled = False
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NucleaAcidToolStripMenuItem, Me.ProteinA280ToolStripMenuItem, Me.UVVisToolStripMenuItem, Me.CellCultureToolStripMenuItem, Me.MicroarrayToolStripMenuItem, Me.ProteinLabeledToolStripMenuItem, Me.AllProteinToolStripMenuItem})
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'NucleaAcidToolStripMenuItem
        '
        Me.NucleaAcidToolStripMenuItem.Name = "NucleaAcidToolStripMenuItem"
        Me.NucleaAcidToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NucleaAcidToolStripMenuItem.Text = "Nuclea Acid"
        '
        'ProteinA280ToolStripMenuItem
        '
        Me.ProteinA280ToolStripMenuItem.Name = "ProteinA280ToolStripMenuItem"
        Me.ProteinA280ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ProteinA280ToolStripMenuItem.Text = "Protein A280"
        '
        'UVVisToolStripMenuItem
        '
        Me.UVVisToolStripMenuItem.Name = "UVVisToolStripMenuItem"
        Me.UVVisToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.UVVisToolStripMenuItem.Text = "UV-Vis"
        '
        'CellCultureToolStripMenuItem
        '
        Me.CellCultureToolStripMenuItem.Name = "CellCultureToolStripMenuItem"
        Me.CellCultureToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.CellCultureToolStripMenuItem.Text = "Cell Culture"
        '
        'MicroarrayToolStripMenuItem
        '
        Me.MicroarrayToolStripMenuItem.Name = "MicroarrayToolStripMenuItem"
        Me.MicroarrayToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.MicroarrayToolStripMenuItem.Text = "Microarray"
        '
        'ProteinLabeledToolStripMenuItem
        '
        Me.ProteinLabeledToolStripMenuItem.Name = "ProteinLabeledToolStripMenuItem"
        Me.ProteinLabeledToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ProteinLabeledToolStripMenuItem.Text = "Protein labeled"
        '
        'AllProteinToolStripMenuItem
        '
        Me.AllProteinToolStripMenuItem.Name = "AllProteinToolStripMenuItem"
        Me.AllProteinToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AllProteinToolStripMenuItem.Text = "All Protein"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ReferencToolStripMenuItem
        '
        Me.ReferencToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickReferenceToolStripMenuItem, Me.UserManualToolStripMenuItem, Me.MaintainonceAndCalobrationToolStripMenuItem, Me.CaloToolStripMenuItem})
        Me.ReferencToolStripMenuItem.Name = "ReferencToolStripMenuItem"
        Me.ReferencToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ReferencToolStripMenuItem.Text = "Reference"
        '
        'QuickReferenceToolStripMenuItem
        '
        Me.QuickReferenceToolStripMenuItem.Name = "QuickReferenceToolStripMenuItem"
        Me.QuickReferenceToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.UserManualToolStripMenuItem.Text = "User Manual"
        '
        'MaintainonceAndCalobrationToolStripMenuItem
        '
        Me.MaintainonceAndCalobrationToolStripMenuItem.Name = "MaintainonceAndCalobrationToolStripMenuItem"
        Me.MaintainonceAndCalobrationToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.MaintainonceAndCalobrationToolStripMenuItem.Text = "Maintainonc"
        '
        'CaloToolStripMenuItem
        '
        Me.CaloToolStripMenuItem.Name = "CaloToolStripMenuItem"
        Me.CaloToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CaloToolStripMenuItem.Text = "Calobration"
        '
        'DisplayModeToolStripMenuItem
        '
        Me.DisplayModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SigalModeToolStripMenuItem, Me.SpectrumsModeToolStripMenuItem, Me.SpectrumsModeToolStripMenuItem1, Me.MultySpectrums12ModeToolStripMenuItem})
        Me.DisplayModeToolStripMenuItem.Enabled = False
        Me.DisplayModeToolStripMenuItem.Name = "DisplayModeToolStripMenuItem"
        Me.DisplayModeToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.DisplayModeToolStripMenuItem.Text = "Display Mode"
        '
        'SigalModeToolStripMenuItem
        '
        Me.SigalModeToolStripMenuItem.Name = "SigalModeToolStripMenuItem"
        Me.SigalModeToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SigalModeToolStripMenuItem.Text = "Sigal mode"
        '
        'SpectrumsModeToolStripMenuItem
        '
        Me.SpectrumsModeToolStripMenuItem.Name = "SpectrumsModeToolStripMenuItem"
        Me.SpectrumsModeToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SpectrumsModeToolStripMenuItem.Text = "2 Spectrums mode"
        '
        'SpectrumsModeToolStripMenuItem1
        '
        Me.SpectrumsModeToolStripMenuItem1.Name = "SpectrumsModeToolStripMenuItem1"
        Me.SpectrumsModeToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.SpectrumsModeToolStripMenuItem1.Text = "5 Spectrums Mode"
        '
        'MultySpectrums12ModeToolStripMenuItem
        '
        Me.MultySpectrums12ModeToolStripMenuItem.Name = "MultySpectrums12ModeToolStripMenuItem"
        Me.MultySpectrums12ModeToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MultySpectrums12ModeToolStripMenuItem.Text = "Multy Spectrums (12) Mode"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnLineToolStripMenuItem, Me.OnLineHelpOffToolStripMenuItem, Me.SoftwareVersionToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'OnLineToolStripMenuItem
        '
        Me.OnLineToolStripMenuItem.Name = "OnLineToolStripMenuItem"
        Me.OnLineToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.OnLineToolStripMenuItem.Text = "On Line Help On"
        '
        'OnLineHelpOffToolStripMenuItem
        '
        Me.OnLineHelpOffToolStripMenuItem.Name = "OnLineHelpOffToolStripMenuItem"
        Me.OnLineHelpOffToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.OnLineHelpOffToolStripMenuItem.Text = "On Line Help Off"
        '
        'SoftwareVersionToolStripMenuItem
        '
        Me.SoftwareVersionToolStripMenuItem.Name = "SoftwareVersionToolStripMenuItem"
        Me.SoftwareVersionToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SoftwareVersionToolStripMenuItem.Text = "Software Version"
        '
        'bgwMoveBack
        '
        '
        'tmrBlank_TimeOut
        '
        Me.tmrBlank_TimeOut.Interval = 1000
        '
        'formDNA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(934, 646)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(950, 685)
        Me.MinimumSize = New System.Drawing.Size(950, 685)
        Me.Name = "formDNA"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nucleic Acid"
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChart.ResumeLayout(False)
        Me.PanelChart.PerformLayout()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanelConcentration.ResumeLayout(False)
        Me.PanelConcentration.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        CType(Me.nmcBaseline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButton.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridRecord As System.Windows.Forms.DataGridView
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents buttonMeasure As System.Windows.Forms.Button
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents buttonClearData As System.Windows.Forms.Button
    Friend WithEvents buttonBlank As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents nmcMaxAbsorbance As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckHelpOn As System.Windows.Forms.CheckBox
    Friend WithEvents PanelChart As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferencToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintainonceAndCalobrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NucleaAcidToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProteinA280ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UVVisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellCultureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MicroarrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProteinLabeledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllProteinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaloToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SigalModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpectrumsModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpectrumsModeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultySpectrums12ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnLineHelpOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelButton As System.Windows.Forms.Panel
    Friend WithEvents PictureBox_Spectrum As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents textboxConcentration As System.Windows.Forms.TextBox
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents textboxAbsorbance260vs280 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents textboxIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textboxSampleID As System.Windows.Forms.TextBox
    Friend WithEvents textboxAbsorbance260vs230 As System.Windows.Forms.TextBox
    Friend WithEvents textboxAbsorbance280 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance As System.Windows.Forms.TextBox
    Friend WithEvents nmcWave As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance260 As System.Windows.Forms.TextBox
    Friend WithEvents comboboxSampleType As System.Windows.Forms.ComboBox
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainManueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelConcentration As System.Windows.Forms.Panel
    Friend WithEvents buttonExportFullData As System.Windows.Forms.Button
    Friend WithEvents chkMultiLine As System.Windows.Forms.CheckBox
    Friend WithEvents bgwMoveBack As System.ComponentModel.BackgroundWorker
    Friend WithEvents nmcBaseline As System.Windows.Forms.NumericUpDown
    Friend WithEvents ckBaseline As System.Windows.Forms.CheckBox
    Friend WithEvents txtSampleTypeValue As System.Windows.Forms.TextBox
    Friend WithEvents tmrBlank_TimeOut As System.Windows.Forms.Timer
    Private WithEvents lblBlank_TimeOut As System.Windows.Forms.Label
End Class
