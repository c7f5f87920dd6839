<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLabeledProteins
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLabeledProteins))
        Me.gridRecord = New System.Windows.Forms.DataGridView()
        Me.lblClock = New System.Windows.Forms.Label()
        Me.buttonMeasure = New System.Windows.Forms.Button()
        Me.buttonReport = New System.Windows.Forms.Button()
        Me.buttonSaveGraphic = New System.Windows.Forms.Button()
        Me.buttonClearData = New System.Windows.Forms.Button()
        Me.buttonBlank = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox_Spectrum = New System.Windows.Forms.PictureBox()
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.textboxIDNumber = New System.Windows.Forms.TextBox()
        Me.textboxSampleID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboboxSampleType = New System.Windows.Forms.ComboBox()
        Me.CheckHelpOn = New System.Windows.Forms.CheckBox()
        Me.nmcWave = New System.Windows.Forms.NumericUpDown()
        Me.textboxAbsorbance = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.textboxAbsorbance260vs280 = New System.Windows.Forms.TextBox()
        Me.textboxAbsorbance280 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textboxAbsorbance260 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.textboxConcentration = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblBlank_TimeOut = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.textboxConcentrationDye2 = New System.Windows.Forms.TextBox()
        Me.comboboxDye2 = New System.Windows.Forms.ComboBox()
        Me.textboxAbsorbanceDye2 = New System.Windows.Forms.TextBox()
        Me.textboxWaveDye2 = New System.Windows.Forms.TextBox()
        Me.textboxConcentrationDye1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboboxDye1 = New System.Windows.Forms.ComboBox()
        Me.textboxAbsorbanceDye1 = New System.Windows.Forms.TextBox()
        Me.textboxWaveDye1 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferencToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintainonceAndCalobrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bgwMoveBack = New System.ComponentModel.BackgroundWorker()
        Me.tmrBlank_TimeOut = New System.Windows.Forms.Timer(Me.components)
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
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
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridRecord
        '
        Me.gridRecord.AllowDrop = True
        Me.gridRecord.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecord.Location = New System.Drawing.Point(0, 0)
        Me.gridRecord.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.RowTemplate.Height = 23
        Me.gridRecord.Size = New System.Drawing.Size(928, 103)
        Me.gridRecord.TabIndex = 103
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(500, 5)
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
        Me.buttonMeasure.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.buttonReport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.buttonSaveGraphic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.buttonClearData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.buttonBlank.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.buttonExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(110, 36)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(118, 103)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 16)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "SW nm"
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
        Me.PictureBox_Spectrum.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PictureBox_Spectrum.Name = "PictureBox_Spectrum"
        Me.PictureBox_Spectrum.Size = New System.Drawing.Size(649, 495)
        Me.PictureBox_Spectrum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_Spectrum.TabIndex = 0
        Me.PictureBox_Spectrum.TabStop = False
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(27, 5)
        Me.nmcMaxAbsorbance.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(48, 20)
        Me.nmcMaxAbsorbance.TabIndex = 105
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(28, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Sample ID"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(66, 130)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "SW Abs (10mm)"
        '
        'textboxIDNumber
        '
        Me.textboxIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIDNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIDNumber.Location = New System.Drawing.Point(222, 21)
        Me.textboxIDNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxIDNumber.Name = "textboxIDNumber"
        Me.textboxIDNumber.ReadOnly = True
        Me.textboxIDNumber.Size = New System.Drawing.Size(35, 22)
        Me.textboxIDNumber.TabIndex = 1
        '
        'textboxSampleID
        '
        Me.textboxSampleID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSampleID.Location = New System.Drawing.Point(105, 21)
        Me.textboxSampleID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxSampleID.Name = "textboxSampleID"
        Me.textboxSampleID.Size = New System.Drawing.Size(111, 22)
        Me.textboxSampleID.TabIndex = 0
        Me.textboxSampleID.Text = "My Sample"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(53, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Sample type"
        '
        'comboboxSampleType
        '
        Me.comboboxSampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboboxSampleType.FormattingEnabled = True
        Me.comboboxSampleType.Items.AddRange(New Object() {"1Abs=1mg/ml", "BSA", "IgG", "Lysozyme"})
        Me.comboboxSampleType.Location = New System.Drawing.Point(143, 50)
        Me.comboboxSampleType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.comboboxSampleType.Name = "comboboxSampleType"
        Me.comboboxSampleType.Size = New System.Drawing.Size(114, 23)
        Me.comboboxSampleType.TabIndex = 17
        Me.comboboxSampleType.Text = "1Abs=1mg/ml"
        '
        'CheckHelpOn
        '
        Me.CheckHelpOn.AutoSize = True
        Me.CheckHelpOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckHelpOn.Location = New System.Drawing.Point(27, 33)
        Me.CheckHelpOn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.nmcWave.Location = New System.Drawing.Point(175, 100)
        Me.nmcWave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.nmcWave.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nmcWave.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcWave.Name = "nmcWave"
        Me.nmcWave.Size = New System.Drawing.Size(82, 22)
        Me.nmcWave.TabIndex = 12
        Me.nmcWave.Value = New Decimal(New Integer() {280, 0, 0, 0})
        '
        'textboxAbsorbance
        '
        Me.textboxAbsorbance.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance.Font = New System.Drawing.Font("SimSun", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.textboxAbsorbance.Location = New System.Drawing.Point(175, 129)
        Me.textboxAbsorbance.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbance.Name = "textboxAbsorbance"
        Me.textboxAbsorbance.ReadOnly = True
        Me.textboxAbsorbance.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance.TabIndex = 8
        Me.textboxAbsorbance.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(49, 178)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(121, 16)
        Me.Label43.TabIndex = 5
        Me.Label43.Text = "260nm Abs (10mm)"
        '
        'textboxAbsorbance260vs280
        '
        Me.textboxAbsorbance260vs280.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance260vs280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance260vs280.Location = New System.Drawing.Point(175, 232)
        Me.textboxAbsorbance260vs280.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbance260vs280.Name = "textboxAbsorbance260vs280"
        Me.textboxAbsorbance260vs280.ReadOnly = True
        Me.textboxAbsorbance260vs280.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance260vs280.TabIndex = 18
        Me.textboxAbsorbance260vs280.TabStop = False
        '
        'textboxAbsorbance280
        '
        Me.textboxAbsorbance280.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance280.Location = New System.Drawing.Point(175, 203)
        Me.textboxAbsorbance280.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbance280.Name = "textboxAbsorbance280"
        Me.textboxAbsorbance280.ReadOnly = True
        Me.textboxAbsorbance280.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance280.TabIndex = 17
        Me.textboxAbsorbance280.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(115, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "260/280"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(49, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "280nm Abs (10mm)"
        '
        'textboxAbsorbance260
        '
        Me.textboxAbsorbance260.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance260.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbance260.Location = New System.Drawing.Point(175, 176)
        Me.textboxAbsorbance260.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbance260.Name = "textboxAbsorbance260"
        Me.textboxAbsorbance260.ReadOnly = True
        Me.textboxAbsorbance260.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance260.TabIndex = 10
        Me.textboxAbsorbance260.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(88, 265)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Conc. mg/ml"
        '
        'textboxConcentration
        '
        Me.textboxConcentration.BackColor = System.Drawing.SystemColors.Window
        Me.textboxConcentration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxConcentration.Location = New System.Drawing.Point(175, 260)
        Me.textboxConcentration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxConcentration.Name = "textboxConcentration"
        Me.textboxConcentration.ReadOnly = True
        Me.textboxConcentration.Size = New System.Drawing.Size(82, 22)
        Me.textboxConcentration.TabIndex = 22
        Me.textboxConcentration.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.Controls.Add(Me.lblBlank_TimeOut)
        Me.Panel3.Controls.Add(Me.nmcMaxAbsorbance)
        Me.Panel3.Controls.Add(Me.CheckHelpOn)
        Me.Panel3.Controls.Add(Me.lblClock)
        Me.Panel3.Controls.Add(Me.PictureBox_Spectrum)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(649, 495)
        Me.Panel3.TabIndex = 109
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
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.textboxConcentration)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.textboxSampleID)
        Me.Panel4.Controls.Add(Me.textboxAbsorbance260vs280)
        Me.Panel4.Controls.Add(Me.comboboxSampleType)
        Me.Panel4.Controls.Add(Me.textboxAbsorbance280)
        Me.Panel4.Controls.Add(Me.textboxIDNumber)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.nmcWave)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.textboxAbsorbance260)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.textboxAbsorbance)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 4)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(265, 289)
        Me.Panel4.TabIndex = 110
        '
        'textboxConcentrationDye2
        '
        Me.textboxConcentrationDye2.BackColor = System.Drawing.SystemColors.Window
        Me.textboxConcentrationDye2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxConcentrationDye2.Location = New System.Drawing.Point(151, 143)
        Me.textboxConcentrationDye2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxConcentrationDye2.Name = "textboxConcentrationDye2"
        Me.textboxConcentrationDye2.ReadOnly = True
        Me.textboxConcentrationDye2.Size = New System.Drawing.Size(92, 22)
        Me.textboxConcentrationDye2.TabIndex = 34
        '
        'comboboxDye2
        '
        Me.comboboxDye2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboboxDye2.FormattingEnabled = True
        Me.comboboxDye2.Location = New System.Drawing.Point(152, 50)
        Me.comboboxDye2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.comboboxDye2.Name = "comboboxDye2"
        Me.comboboxDye2.Size = New System.Drawing.Size(91, 23)
        Me.comboboxDye2.TabIndex = 33
        Me.comboboxDye2.Text = "Dye2"
        '
        'textboxAbsorbanceDye2
        '
        Me.textboxAbsorbanceDye2.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbanceDye2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbanceDye2.Location = New System.Drawing.Point(152, 115)
        Me.textboxAbsorbanceDye2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbanceDye2.Name = "textboxAbsorbanceDye2"
        Me.textboxAbsorbanceDye2.ReadOnly = True
        Me.textboxAbsorbanceDye2.Size = New System.Drawing.Size(91, 22)
        Me.textboxAbsorbanceDye2.TabIndex = 32
        '
        'textboxWaveDye2
        '
        Me.textboxWaveDye2.BackColor = System.Drawing.SystemColors.Window
        Me.textboxWaveDye2.Font = New System.Drawing.Font("SimSun", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.textboxWaveDye2.Location = New System.Drawing.Point(152, 86)
        Me.textboxWaveDye2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxWaveDye2.Name = "textboxWaveDye2"
        Me.textboxWaveDye2.ReadOnly = True
        Me.textboxWaveDye2.Size = New System.Drawing.Size(91, 22)
        Me.textboxWaveDye2.TabIndex = 31
        '
        'textboxConcentrationDye1
        '
        Me.textboxConcentrationDye1.BackColor = System.Drawing.SystemColors.Window
        Me.textboxConcentrationDye1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxConcentrationDye1.Location = New System.Drawing.Point(48, 143)
        Me.textboxConcentrationDye1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxConcentrationDye1.Name = "textboxConcentrationDye1"
        Me.textboxConcentrationDye1.ReadOnly = True
        Me.textboxConcentrationDye1.Size = New System.Drawing.Size(89, 22)
        Me.textboxConcentrationDye1.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "uM"
        '
        'comboboxDye1
        '
        Me.comboboxDye1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboboxDye1.FormattingEnabled = True
        Me.comboboxDye1.Location = New System.Drawing.Point(48, 50)
        Me.comboboxDye1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.comboboxDye1.Name = "comboboxDye1"
        Me.comboboxDye1.Size = New System.Drawing.Size(89, 23)
        Me.comboboxDye1.TabIndex = 28
        Me.comboboxDye1.Text = "Dye1"
        '
        'textboxAbsorbanceDye1
        '
        Me.textboxAbsorbanceDye1.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbanceDye1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxAbsorbanceDye1.Location = New System.Drawing.Point(48, 115)
        Me.textboxAbsorbanceDye1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxAbsorbanceDye1.Name = "textboxAbsorbanceDye1"
        Me.textboxAbsorbanceDye1.ReadOnly = True
        Me.textboxAbsorbanceDye1.Size = New System.Drawing.Size(89, 22)
        Me.textboxAbsorbanceDye1.TabIndex = 27
        '
        'textboxWaveDye1
        '
        Me.textboxWaveDye1.BackColor = System.Drawing.SystemColors.Window
        Me.textboxWaveDye1.Font = New System.Drawing.Font("SimSun", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.textboxWaveDye1.Location = New System.Drawing.Point(48, 86)
        Me.textboxWaveDye1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxWaveDye1.Name = "textboxWaveDye1"
        Me.textboxWaveDye1.ReadOnly = True
        Me.textboxWaveDye1.Size = New System.Drawing.Size(89, 22)
        Me.textboxWaveDye1.TabIndex = 26
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(64, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(147, 15)
        Me.Label42.TabIndex = 25
        Me.Label42.Text = "Dye 1                 Dye 2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Abs"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "nm"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.SplitContainer1.Size = New System.Drawing.Size(928, 648)
        Me.SplitContainer1.SplitterDistance = 540
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 111
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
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
        Me.SplitContainer2.Size = New System.Drawing.Size(928, 540)
        Me.SplitContainer2.SplitterDistance = 497
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer3.Size = New System.Drawing.Size(928, 497)
        Me.SplitContainer3.SplitterDistance = 651
        Me.SplitContainer3.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(271, 495)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.textboxConcentrationDye2)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.comboboxDye2)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.textboxAbsorbanceDye2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.textboxWaveDye2)
        Me.Panel2.Controls.Add(Me.textboxWaveDye1)
        Me.Panel2.Controls.Add(Me.textboxConcentrationDye1)
        Me.Panel2.Controls.Add(Me.textboxAbsorbanceDye1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.comboboxDye1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 301)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(265, 190)
        Me.Panel2.TabIndex = 110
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
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(926, 36)
        Me.Panel1.TabIndex = 102
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ReferencToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 4)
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
        'ReferencToolStripMenuItem
        '
        Me.ReferencToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickReferenceToolStripMenuItem, Me.UserManualToolStripMenuItem, Me.MaintainonceAndCalobrationToolStripMenuItem})
        Me.ReferencToolStripMenuItem.Enabled = False
        Me.ReferencToolStripMenuItem.Name = "ReferencToolStripMenuItem"
        Me.ReferencToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ReferencToolStripMenuItem.Text = "Reference"
        '
        'QuickReferenceToolStripMenuItem
        '
        Me.QuickReferenceToolStripMenuItem.Name = "QuickReferenceToolStripMenuItem"
        Me.QuickReferenceToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.UserManualToolStripMenuItem.Text = "User Manual"
        '
        'MaintainonceAndCalobrationToolStripMenuItem
        '
        Me.MaintainonceAndCalobrationToolStripMenuItem.Name = "MaintainonceAndCalobrationToolStripMenuItem"
        Me.MaintainonceAndCalobrationToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.MaintainonceAndCalobrationToolStripMenuItem.Text = "Maintainonce and Calobration"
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
        'formLabeledProteins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(934, 680)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(950, 719)
        Me.MinimumSize = New System.Drawing.Size(950, 719)
        Me.Name = "formLabeledProteins"
        Me.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Labeled Proteins"
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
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
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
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
    Friend WithEvents textboxAbsorbance As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance260 As System.Windows.Forms.TextBox
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboboxSampleType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance260vs280 As System.Windows.Forms.TextBox
    Friend WithEvents textboxAbsorbance280 As System.Windows.Forms.TextBox
    Friend WithEvents textboxConcentration As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReferencToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintainonceAndCalobrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents textboxConcentrationDye1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboboxDye1 As System.Windows.Forms.ComboBox
    Friend WithEvents textboxAbsorbanceDye1 As System.Windows.Forms.TextBox
    Friend WithEvents textboxWaveDye1 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents textboxConcentrationDye2 As System.Windows.Forms.TextBox
    Friend WithEvents comboboxDye2 As System.Windows.Forms.ComboBox
    Friend WithEvents textboxAbsorbanceDye2 As System.Windows.Forms.TextBox
    Friend WithEvents textboxWaveDye2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MainMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwMoveBack As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrBlank_TimeOut As System.Windows.Forms.Timer
    Private WithEvents lblBlank_TimeOut As System.Windows.Forms.Label

End Class
