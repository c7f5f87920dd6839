Partial Class formMainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMainMenu))
        Me.buttonCheck = New System.Windows.Forms.Button()
        Me.buttonDyeEditor = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.buttonProteinBradford = New System.Windows.Forms.Button()
        Me.buttonProteinLowry = New System.Windows.Forms.Button()
        Me.LabelVersion1 = New System.Windows.Forms.Label()
        Me.PanelBD1 = New System.Windows.Forms.Panel()
        Me.lblBD = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PanelLanmelio1 = New System.Windows.Forms.Panel()
        Me.lblLanmelio = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelSMA1 = New System.Windows.Forms.Panel()
        Me.lblSMA = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelBelbedor1 = New System.Windows.Forms.Panel()
        Me.lblBelbedor = New System.Windows.Forms.Label()
        Me.PanelJalvaTor1 = New System.Windows.Forms.Panel()
        Me.lblJalvaTor = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelGaltadex = New System.Windows.Forms.Panel()
        Me.lblGaltadex = New System.Windows.Forms.Label()
        Me.PictureQw1 = New System.Windows.Forms.PictureBox()
        Me.buttonDNA = New System.Windows.Forms.Button()
        Me.buttonProA280 = New System.Windows.Forms.Button()
        Me.buttonMicroArray = New System.Windows.Forms.Button()
        Me.buttonProteinBCA = New System.Windows.Forms.Button()
        Me.buttonUV_VIS = New System.Windows.Forms.Button()
        Me.buttonLabeledProteins = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.buttonCell = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnSystemConfig = New System.Windows.Forms.Button()
        Me.buttonReport = New System.Windows.Forms.Button()
        Me.buttonDiagnostics = New System.Windows.Forms.Button()
        Me.LabelVersion2 = New System.Windows.Forms.Label()
        Me.PanelBD2 = New System.Windows.Forms.Panel()
        Me.lblBD2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PanelLanmelio2 = New System.Windows.Forms.Panel()
        Me.lblLanmelio2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PanelSMA2 = New System.Windows.Forms.Panel()
        Me.lblSMA2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelBelbedor2 = New System.Windows.Forms.Panel()
        Me.lblBelbedor2 = New System.Windows.Forms.Label()
        Me.PanelJalvaTor2 = New System.Windows.Forms.Panel()
        Me.lblJalvaTor2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.buttonChangePassword = New System.Windows.Forms.Button()
        Me.buttonUpdateCCE = New System.Windows.Forms.Button()
        Me.PanelGaltadex2 = New System.Windows.Forms.Panel()
        Me.lblGaltadex2 = New System.Windows.Forms.Label()
        Me.PictureQw2 = New System.Windows.Forms.PictureBox()
        Me.buttonExit2 = New System.Windows.Forms.Button()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefernceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeantainensAndCalibrateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareVersionInformateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpTipsOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpTipsOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlStarting = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.buttonOK = New System.Windows.Forms.Button()
        Me.gpbxPathControlMode = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.gpbxWarningBoard = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pgbInitialization = New System.Windows.Forms.ProgressBar()
        Me.lblMessageBar = New System.Windows.Forms.Label()
        Me.bgwDataScan = New System.ComponentModel.BackgroundWorker()
        Me.tmrProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.bgwGPIO = New System.ComponentModel.BackgroundWorker()
        Me.tmrLoading = New System.Windows.Forms.Timer(Me.components)
        Me.tmrInitialization = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelBD1.SuspendLayout()
        Me.PanelLanmelio1.SuspendLayout()
        Me.PanelSMA1.SuspendLayout()
        Me.PanelBelbedor1.SuspendLayout()
        Me.PanelJalvaTor1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGaltadex.SuspendLayout()
        CType(Me.PictureQw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelBD2.SuspendLayout()
        Me.PanelLanmelio2.SuspendLayout()
        Me.PanelSMA2.SuspendLayout()
        Me.PanelBelbedor2.SuspendLayout()
        Me.PanelJalvaTor2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGaltadex2.SuspendLayout()
        CType(Me.PictureQw2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlStarting.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gpbxPathControlMode.SuspendLayout()
        Me.gpbxWarningBoard.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonCheck
        '
        Me.buttonCheck.Location = New System.Drawing.Point(149, 30)
        Me.buttonCheck.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonCheck.Name = "buttonCheck"
        Me.buttonCheck.Size = New System.Drawing.Size(115, 40)
        Me.buttonCheck.TabIndex = 0
        Me.buttonCheck.Text = "Check Intensity"
        Me.buttonCheck.UseVisualStyleBackColor = True
        '
        'buttonDyeEditor
        '
        Me.buttonDyeEditor.Location = New System.Drawing.Point(276, 30)
        Me.buttonDyeEditor.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonDyeEditor.Name = "buttonDyeEditor"
        Me.buttonDyeEditor.Size = New System.Drawing.Size(115, 40)
        Me.buttonDyeEditor.TabIndex = 28
        Me.buttonDyeEditor.Text = "Dye Editor"
        Me.buttonDyeEditor.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(430, 441)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(422, 415)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Measurement"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.buttonProteinBradford)
        Me.Panel2.Controls.Add(Me.buttonProteinLowry)
        Me.Panel2.Controls.Add(Me.LabelVersion1)
        Me.Panel2.Controls.Add(Me.PanelBD1)
        Me.Panel2.Controls.Add(Me.PanelLanmelio1)
        Me.Panel2.Controls.Add(Me.PanelSMA1)
        Me.Panel2.Controls.Add(Me.PanelBelbedor1)
        Me.Panel2.Controls.Add(Me.PanelJalvaTor1)
        Me.Panel2.Controls.Add(Me.PanelGaltadex)
        Me.Panel2.Controls.Add(Me.buttonDNA)
        Me.Panel2.Controls.Add(Me.buttonProA280)
        Me.Panel2.Controls.Add(Me.buttonMicroArray)
        Me.Panel2.Controls.Add(Me.buttonProteinBCA)
        Me.Panel2.Controls.Add(Me.buttonUV_VIS)
        Me.Panel2.Controls.Add(Me.buttonLabeledProteins)
        Me.Panel2.Controls.Add(Me.buttonExit)
        Me.Panel2.Controls.Add(Me.buttonCell)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 407)
        Me.Panel2.TabIndex = 0
        '
        'buttonProteinBradford
        '
        Me.buttonProteinBradford.Location = New System.Drawing.Point(276, 180)
        Me.buttonProteinBradford.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonProteinBradford.Name = "buttonProteinBradford"
        Me.buttonProteinBradford.Size = New System.Drawing.Size(115, 40)
        Me.buttonProteinBradford.TabIndex = 47
        Me.buttonProteinBradford.Text = "Protein Bradford"
        Me.buttonProteinBradford.UseVisualStyleBackColor = True
        '
        'buttonProteinLowry
        '
        Me.buttonProteinLowry.Location = New System.Drawing.Point(276, 130)
        Me.buttonProteinLowry.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonProteinLowry.Name = "buttonProteinLowry"
        Me.buttonProteinLowry.Size = New System.Drawing.Size(115, 40)
        Me.buttonProteinLowry.TabIndex = 46
        Me.buttonProteinLowry.Text = "Protein Lowry"
        Me.buttonProteinLowry.UseVisualStyleBackColor = True
        '
        'LabelVersion1
        '
        Me.LabelVersion1.AutoSize = True
        Me.LabelVersion1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion1.Location = New System.Drawing.Point(191, 145)
        Me.LabelVersion1.Name = "LabelVersion1"
        Me.LabelVersion1.Size = New System.Drawing.Size(35, 12)
        Me.LabelVersion1.TabIndex = 42
        Me.LabelVersion1.Text = "V 5.0.1"
        '
        'PanelBD1
        '
        Me.PanelBD1.Controls.Add(Me.lblBD)
        Me.PanelBD1.Controls.Add(Me.Label14)
        Me.PanelBD1.Location = New System.Drawing.Point(233, 180)
        Me.PanelBD1.Name = "PanelBD1"
        Me.PanelBD1.Size = New System.Drawing.Size(36, 40)
        Me.PanelBD1.TabIndex = 45
        Me.PanelBD1.Visible = False
        '
        'lblBD
        '
        Me.lblBD.AutoSize = True
        Me.lblBD.Location = New System.Drawing.Point(140, 61)
        Me.lblBD.Name = "lblBD"
        Me.lblBD.Size = New System.Drawing.Size(253, 13)
        Me.lblBD.TabIndex = 1
        Me.lblBD.Text = "BD2000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.Label14.Location = New System.Drawing.Point(205, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 39)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Zenlavel"
        '
        'PanelLanmelio1
        '
        Me.PanelLanmelio1.Controls.Add(Me.lblLanmelio)
        Me.PanelLanmelio1.Controls.Add(Me.Label9)
        Me.PanelLanmelio1.Location = New System.Drawing.Point(191, 180)
        Me.PanelLanmelio1.Name = "PanelLanmelio1"
        Me.PanelLanmelio1.Size = New System.Drawing.Size(36, 40)
        Me.PanelLanmelio1.TabIndex = 44
        '
        'lblLanmelio
        '
        Me.lblLanmelio.AutoSize = True
        Me.lblLanmelio.Location = New System.Drawing.Point(138, 60)
        Me.lblLanmelio.Name = "lblLanmelio"
        Me.lblLanmelio.Size = New System.Drawing.Size(261, 13)
        Me.lblLanmelio.TabIndex = 1
        Me.lblLanmelio.Text = "SMA4000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label9.Location = New System.Drawing.Point(249, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 39)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "LanmelioDx"
        '
        'PanelSMA1
        '
        Me.PanelSMA1.Controls.Add(Me.lblSMA)
        Me.PanelSMA1.Controls.Add(Me.Label3)
        Me.PanelSMA1.Location = New System.Drawing.Point(149, 180)
        Me.PanelSMA1.Name = "PanelSMA1"
        Me.PanelSMA1.Size = New System.Drawing.Size(36, 40)
        Me.PanelSMA1.TabIndex = 43
        Me.PanelSMA1.Visible = False
        '
        'lblSMA
        '
        Me.lblSMA.AutoSize = True
        Me.lblSMA.Location = New System.Drawing.Point(138, 60)
        Me.lblSMA.Name = "lblSMA"
        Me.lblSMA.Size = New System.Drawing.Size(258, 13)
        Me.lblSMA.TabIndex = 1
        Me.lblSMA.Text = "SMA4000 Micro-Volume DNA/RNA/Proteins Analizer"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(242, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 39)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Alrevex"
        '
        'PanelBelbedor1
        '
        Me.PanelBelbedor1.Controls.Add(Me.lblBelbedor)
        Me.PanelBelbedor1.Location = New System.Drawing.Point(106, 178)
        Me.PanelBelbedor1.Name = "PanelBelbedor1"
        Me.PanelBelbedor1.Size = New System.Drawing.Size(37, 42)
        Me.PanelBelbedor1.TabIndex = 38
        '
        'lblBelbedor
        '
        Me.lblBelbedor.AutoSize = True
        Me.lblBelbedor.Location = New System.Drawing.Point(148, 60)
        Me.lblBelbedor.Name = "lblBelbedor"
        Me.lblBelbedor.Size = New System.Drawing.Size(246, 13)
        Me.lblBelbedor.TabIndex = 37
        Me.lblBelbedor.Text = "Q5000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'PanelJalvaTor1
        '
        Me.PanelJalvaTor1.Controls.Add(Me.lblJalvaTor)
        Me.PanelJalvaTor1.Controls.Add(Me.PictureBox1)
        Me.PanelJalvaTor1.Location = New System.Drawing.Point(64, 180)
        Me.PanelJalvaTor1.Name = "PanelJalvaTor1"
        Me.PanelJalvaTor1.Size = New System.Drawing.Size(36, 40)
        Me.PanelJalvaTor1.TabIndex = 37
        Me.PanelJalvaTor1.Visible = False
        '
        'lblJalvaTor
        '
        Me.lblJalvaTor.AutoSize = True
        Me.lblJalvaTor.Location = New System.Drawing.Point(310, 65)
        Me.lblJalvaTor.Name = "lblJalvaTor"
        Me.lblJalvaTor.Size = New System.Drawing.Size(34, 13)
        Me.lblJalvaTor.TabIndex = 1
        Me.lblJalvaTor.Text = "M600"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(175, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(207, 49)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PanelGaltadex
        '
        Me.PanelGaltadex.Controls.Add(Me.lblGaltadex)
        Me.PanelGaltadex.Controls.Add(Me.PictureQw1)
        Me.PanelGaltadex.Location = New System.Drawing.Point(22, 180)
        Me.PanelGaltadex.Name = "PanelGaltadex"
        Me.PanelGaltadex.Size = New System.Drawing.Size(36, 40)
        Me.PanelGaltadex.TabIndex = 36
        '
        'lblGaltadex
        '
        Me.lblGaltadex.AutoSize = True
        Me.lblGaltadex.Location = New System.Drawing.Point(148, 60)
        Me.lblGaltadex.Name = "lblGaltadex"
        Me.lblGaltadex.Size = New System.Drawing.Size(246, 13)
        Me.lblGaltadex.TabIndex = 37
        Me.lblGaltadex.Text = "Q5000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'PictureQw1
        '
        Me.PictureQw1.Image = My.Resources.Resources.logo
        Me.PictureQw1.Location = New System.Drawing.Point(211, 8)
        Me.PictureQw1.Name = "PictureQw1"
        Me.PictureQw1.Size = New System.Drawing.Size(210, 70)
        Me.PictureQw1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureQw1.TabIndex = 0
        Me.PictureQw1.TabStop = False
        '
        'buttonDNA
        '
        Me.buttonDNA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonDNA.Location = New System.Drawing.Point(22, 30)
        Me.buttonDNA.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonDNA.Name = "buttonDNA"
        Me.buttonDNA.Size = New System.Drawing.Size(115, 40)
        Me.buttonDNA.TabIndex = 27
        Me.buttonDNA.Text = "Nucleic Acid"
        Me.buttonDNA.UseVisualStyleBackColor = True
        '
        'buttonProA280
        '
        Me.buttonProA280.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonProA280.Location = New System.Drawing.Point(276, 30)
        Me.buttonProA280.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonProA280.Name = "buttonProA280"
        Me.buttonProA280.Size = New System.Drawing.Size(115, 40)
        Me.buttonProA280.TabIndex = 30
        Me.buttonProA280.Text = "Protein A280"
        Me.buttonProA280.UseVisualStyleBackColor = True
        '
        'buttonMicroArray
        '
        Me.buttonMicroArray.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonMicroArray.Location = New System.Drawing.Point(149, 30)
        Me.buttonMicroArray.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonMicroArray.Name = "buttonMicroArray"
        Me.buttonMicroArray.Size = New System.Drawing.Size(115, 40)
        Me.buttonMicroArray.TabIndex = 26
        Me.buttonMicroArray.Text = "Micro Array"
        Me.buttonMicroArray.UseVisualStyleBackColor = True
        '
        'buttonProteinBCA
        '
        Me.buttonProteinBCA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonProteinBCA.Location = New System.Drawing.Point(276, 80)
        Me.buttonProteinBCA.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonProteinBCA.Name = "buttonProteinBCA"
        Me.buttonProteinBCA.Size = New System.Drawing.Size(115, 40)
        Me.buttonProteinBCA.TabIndex = 31
        Me.buttonProteinBCA.Text = "Protein BCA"
        Me.buttonProteinBCA.UseVisualStyleBackColor = True
        '
        'buttonUV_VIS
        '
        Me.buttonUV_VIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonUV_VIS.Location = New System.Drawing.Point(22, 80)
        Me.buttonUV_VIS.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonUV_VIS.Name = "buttonUV_VIS"
        Me.buttonUV_VIS.Size = New System.Drawing.Size(115, 40)
        Me.buttonUV_VIS.TabIndex = 2
        Me.buttonUV_VIS.Text = "UV-Vis"
        Me.buttonUV_VIS.UseVisualStyleBackColor = True
        '
        'buttonLabeledProteins
        '
        Me.buttonLabeledProteins.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonLabeledProteins.Location = New System.Drawing.Point(149, 80)
        Me.buttonLabeledProteins.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonLabeledProteins.Name = "buttonLabeledProteins"
        Me.buttonLabeledProteins.Size = New System.Drawing.Size(115, 40)
        Me.buttonLabeledProteins.TabIndex = 32
        Me.buttonLabeledProteins.Text = "Labeled Proteins"
        Me.buttonLabeledProteins.UseVisualStyleBackColor = True
        '
        'buttonExit
        '
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonExit.Location = New System.Drawing.Point(22, 241)
        Me.buttonExit.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(115, 40)
        Me.buttonExit.TabIndex = 33
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'buttonCell
        '
        Me.buttonCell.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonCell.Location = New System.Drawing.Point(22, 130)
        Me.buttonCell.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonCell.Name = "buttonCell"
        Me.buttonCell.Size = New System.Drawing.Size(115, 40)
        Me.buttonCell.TabIndex = 29
        Me.buttonCell.Text = "Cell Cultures"
        Me.buttonCell.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(422, 415)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Utilities"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnHistory)
        Me.Panel1.Controls.Add(Me.btnAbout)
        Me.Panel1.Controls.Add(Me.btnSystemConfig)
        Me.Panel1.Controls.Add(Me.buttonReport)
        Me.Panel1.Controls.Add(Me.buttonDiagnostics)
        Me.Panel1.Controls.Add(Me.LabelVersion2)
        Me.Panel1.Controls.Add(Me.PanelBD2)
        Me.Panel1.Controls.Add(Me.PanelLanmelio2)
        Me.Panel1.Controls.Add(Me.PanelSMA2)
        Me.Panel1.Controls.Add(Me.PanelBelbedor2)
        Me.Panel1.Controls.Add(Me.PanelJalvaTor2)
        Me.Panel1.Controls.Add(Me.buttonChangePassword)
        Me.Panel1.Controls.Add(Me.buttonUpdateCCE)
        Me.Panel1.Controls.Add(Me.PanelGaltadex2)
        Me.Panel1.Controls.Add(Me.buttonExit2)
        Me.Panel1.Controls.Add(Me.buttonDyeEditor)
        Me.Panel1.Controls.Add(Me.buttonCheck)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(414, 407)
        Me.Panel1.TabIndex = 43
        '
        'btnHistory
        '
        Me.btnHistory.Location = New System.Drawing.Point(276, 80)
        Me.btnHistory.Margin = New System.Windows.Forms.Padding(5)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(115, 40)
        Me.btnHistory.TabIndex = 56
        Me.btnHistory.Text = "History Data"
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(22, 131)
        Me.btnAbout.Margin = New System.Windows.Forms.Padding(5)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(115, 40)
        Me.btnAbout.TabIndex = 55
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnSystemConfig
        '
        Me.btnSystemConfig.Location = New System.Drawing.Point(276, 131)
        Me.btnSystemConfig.Margin = New System.Windows.Forms.Padding(5)
        Me.btnSystemConfig.Name = "btnSystemConfig"
        Me.btnSystemConfig.Size = New System.Drawing.Size(115, 40)
        Me.btnSystemConfig.TabIndex = 54
        Me.btnSystemConfig.Text = "System Config"
        Me.btnSystemConfig.UseVisualStyleBackColor = True
        Me.btnSystemConfig.Visible = False
        '
        'buttonReport
        '
        Me.buttonReport.Location = New System.Drawing.Point(149, 131)
        Me.buttonReport.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(115, 40)
        Me.buttonReport.TabIndex = 53
        Me.buttonReport.Text = "Diagnostic Report"
        Me.buttonReport.UseVisualStyleBackColor = True
        '
        'buttonDiagnostics
        '
        Me.buttonDiagnostics.Location = New System.Drawing.Point(149, 80)
        Me.buttonDiagnostics.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonDiagnostics.Name = "buttonDiagnostics"
        Me.buttonDiagnostics.Size = New System.Drawing.Size(115, 40)
        Me.buttonDiagnostics.TabIndex = 52
        Me.buttonDiagnostics.Text = "Diagnostics"
        Me.buttonDiagnostics.UseVisualStyleBackColor = True
        '
        'LabelVersion2
        '
        Me.LabelVersion2.AutoSize = True
        Me.LabelVersion2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion2.Location = New System.Drawing.Point(358, 256)
        Me.LabelVersion2.Name = "LabelVersion2"
        Me.LabelVersion2.Size = New System.Drawing.Size(35, 12)
        Me.LabelVersion2.TabIndex = 43
        Me.LabelVersion2.Text = "V 5.0.1"
        '
        'PanelBD2
        '
        Me.PanelBD2.Controls.Add(Me.lblBD2)
        Me.PanelBD2.Controls.Add(Me.Label16)
        Me.PanelBD2.Location = New System.Drawing.Point(106, 192)
        Me.PanelBD2.Name = "PanelBD2"
        Me.PanelBD2.Size = New System.Drawing.Size(31, 35)
        Me.PanelBD2.TabIndex = 51
        Me.PanelBD2.Visible = False
        '
        'lblBD2
        '
        Me.lblBD2.AutoSize = True
        Me.lblBD2.Location = New System.Drawing.Point(140, 61)
        Me.lblBD2.Name = "lblBD2"
        Me.lblBD2.Size = New System.Drawing.Size(253, 13)
        Me.lblBD2.TabIndex = 1
        Me.lblBD2.Text = "BD2000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.Label16.Location = New System.Drawing.Point(205, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 39)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Zenlavel"
        '
        'PanelLanmelio2
        '
        Me.PanelLanmelio2.Controls.Add(Me.lblLanmelio2)
        Me.PanelLanmelio2.Controls.Add(Me.Label12)
        Me.PanelLanmelio2.Location = New System.Drawing.Point(64, 192)
        Me.PanelLanmelio2.Name = "PanelLanmelio2"
        Me.PanelLanmelio2.Size = New System.Drawing.Size(30, 35)
        Me.PanelLanmelio2.TabIndex = 50
        '
        'lblLanmelio2
        '
        Me.lblLanmelio2.AutoSize = True
        Me.lblLanmelio2.Location = New System.Drawing.Point(138, 60)
        Me.lblLanmelio2.Name = "lblLanmelio2"
        Me.lblLanmelio2.Size = New System.Drawing.Size(261, 13)
        Me.lblLanmelio2.TabIndex = 1
        Me.lblLanmelio2.Text = "SMA4000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label12.Location = New System.Drawing.Point(249, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 39)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "LanmelioDx"
        '
        'PanelSMA2
        '
        Me.PanelSMA2.Controls.Add(Me.lblSMA2)
        Me.PanelSMA2.Controls.Add(Me.Label8)
        Me.PanelSMA2.Location = New System.Drawing.Point(143, 192)
        Me.PanelSMA2.Name = "PanelSMA2"
        Me.PanelSMA2.Size = New System.Drawing.Size(31, 34)
        Me.PanelSMA2.TabIndex = 49
        Me.PanelSMA2.Visible = False
        '
        'lblSMA2
        '
        Me.lblSMA2.AutoSize = True
        Me.lblSMA2.Location = New System.Drawing.Point(138, 60)
        Me.lblSMA2.Name = "lblSMA2"
        Me.lblSMA2.Size = New System.Drawing.Size(258, 13)
        Me.lblSMA2.TabIndex = 1
        Me.lblSMA2.Text = "SMA4000 Micro-Volume DNA/RNA/Proteins Analizer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(242, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 39)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Alrevex"
        '
        'PanelBelbedor2
        '
        Me.PanelBelbedor2.Controls.Add(Me.lblBelbedor2)
        Me.PanelBelbedor2.Location = New System.Drawing.Point(180, 193)
        Me.PanelBelbedor2.Name = "PanelBelbedor2"
        Me.PanelBelbedor2.Size = New System.Drawing.Size(30, 34)
        Me.PanelBelbedor2.TabIndex = 48
        '
        'lblBelbedor2
        '
        Me.lblBelbedor2.AutoSize = True
        Me.lblBelbedor2.Location = New System.Drawing.Point(196, 60)
        Me.lblBelbedor2.Name = "lblBelbedor2"
        Me.lblBelbedor2.Size = New System.Drawing.Size(246, 13)
        Me.lblBelbedor2.TabIndex = 37
        Me.lblBelbedor2.Text = "Q5000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'PanelJalvaTor2
        '
        Me.PanelJalvaTor2.Controls.Add(Me.lblJalvaTor2)
        Me.PanelJalvaTor2.Controls.Add(Me.PictureBox2)
        Me.PanelJalvaTor2.Location = New System.Drawing.Point(216, 192)
        Me.PanelJalvaTor2.Name = "PanelJalvaTor2"
        Me.PanelJalvaTor2.Size = New System.Drawing.Size(31, 34)
        Me.PanelJalvaTor2.TabIndex = 47
        Me.PanelJalvaTor2.Visible = False
        '
        'lblJalvaTor2
        '
        Me.lblJalvaTor2.AutoSize = True
        Me.lblJalvaTor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJalvaTor2.Location = New System.Drawing.Point(310, 65)
        Me.lblJalvaTor2.Name = "lblJalvaTor2"
        Me.lblJalvaTor2.Size = New System.Drawing.Size(34, 13)
        Me.lblJalvaTor2.TabIndex = 1
        Me.lblJalvaTor2.Text = "M600"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(175, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(207, 49)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'buttonChangePassword
        '
        Me.buttonChangePassword.Location = New System.Drawing.Point(22, 80)
        Me.buttonChangePassword.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonChangePassword.Name = "buttonChangePassword"
        Me.buttonChangePassword.Size = New System.Drawing.Size(115, 40)
        Me.buttonChangePassword.TabIndex = 46
        Me.buttonChangePassword.Text = "Change Password"
        Me.buttonChangePassword.UseVisualStyleBackColor = True
        '
        'buttonUpdateCCE
        '
        Me.buttonUpdateCCE.Location = New System.Drawing.Point(22, 30)
        Me.buttonUpdateCCE.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonUpdateCCE.Name = "buttonUpdateCCE"
        Me.buttonUpdateCCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.buttonUpdateCCE.Size = New System.Drawing.Size(115, 40)
        Me.buttonUpdateCCE.TabIndex = 45
        Me.buttonUpdateCCE.Text = "Edit CCE No."
        Me.buttonUpdateCCE.UseVisualStyleBackColor = True
        '
        'PanelGaltadex2
        '
        Me.PanelGaltadex2.Controls.Add(Me.lblGaltadex2)
        Me.PanelGaltadex2.Controls.Add(Me.PictureQw2)
        Me.PanelGaltadex2.Location = New System.Drawing.Point(26, 192)
        Me.PanelGaltadex2.Name = "PanelGaltadex2"
        Me.PanelGaltadex2.Size = New System.Drawing.Size(32, 35)
        Me.PanelGaltadex2.TabIndex = 43
        Me.PanelGaltadex2.Visible = False
        '
        'lblGaltadex2
        '
        Me.lblGaltadex2.AutoSize = True
        Me.lblGaltadex2.Location = New System.Drawing.Point(148, 60)
        Me.lblGaltadex2.Name = "lblGaltadex2"
        Me.lblGaltadex2.Size = New System.Drawing.Size(246, 13)
        Me.lblGaltadex2.TabIndex = 38
        Me.lblGaltadex2.Text = "Q5000 Micro-Volume DNA/RNA/Proteins Analyzer"
        '
        'PictureQw2
        '
        Me.PictureQw2.ErrorImage = Nothing
        Me.PictureQw2.Image = My.Resources.Resources.logo
        Me.PictureQw2.Location = New System.Drawing.Point(211, 8)
        Me.PictureQw2.Name = "PictureQw2"
        Me.PictureQw2.Size = New System.Drawing.Size(210, 70)
        Me.PictureQw2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureQw2.TabIndex = 0
        Me.PictureQw2.TabStop = False
        '
        'buttonExit2
        '
        Me.buttonExit2.Location = New System.Drawing.Point(22, 241)
        Me.buttonExit2.Margin = New System.Windows.Forms.Padding(5)
        Me.buttonExit2.Name = "buttonExit2"
        Me.buttonExit2.Size = New System.Drawing.Size(115, 40)
        Me.buttonExit2.TabIndex = 42
        Me.buttonExit2.Text = "Exit"
        Me.buttonExit2.UseVisualStyleBackColor = True
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'RefernceToolStripMenuItem
        '
        Me.RefernceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickReferenceToolStripMenuItem, Me.UserManueToolStripMenuItem, Me.MeantainensAndCalibrateToolStripMenuItem})
        Me.RefernceToolStripMenuItem.Enabled = False
        Me.RefernceToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefernceToolStripMenuItem.Name = "RefernceToolStripMenuItem"
        Me.RefernceToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.RefernceToolStripMenuItem.Text = "Reference"
        '
        'QuickReferenceToolStripMenuItem
        '
        Me.QuickReferenceToolStripMenuItem.Name = "QuickReferenceToolStripMenuItem"
        Me.QuickReferenceToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.QuickReferenceToolStripMenuItem.Text = "Quick reference"
        '
        'UserManueToolStripMenuItem
        '
        Me.UserManueToolStripMenuItem.Name = "UserManueToolStripMenuItem"
        Me.UserManueToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.UserManueToolStripMenuItem.Text = "User Manue"
        '
        'MeantainensAndCalibrateToolStripMenuItem
        '
        Me.MeantainensAndCalibrateToolStripMenuItem.Name = "MeantainensAndCalibrateToolStripMenuItem"
        Me.MeantainensAndCalibrateToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.MeantainensAndCalibrateToolStripMenuItem.Text = "Meantainens and Calibrate"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SoftwareVersionInformateToolStripMenuItem, Me.HelpTipsOnToolStripMenuItem, Me.HelpTipsOffToolStripMenuItem})
        Me.HelpToolStripMenuItem.Enabled = False
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'SoftwareVersionInformateToolStripMenuItem
        '
        Me.SoftwareVersionInformateToolStripMenuItem.Name = "SoftwareVersionInformateToolStripMenuItem"
        Me.SoftwareVersionInformateToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SoftwareVersionInformateToolStripMenuItem.Text = "Software Version Informate"
        '
        'HelpTipsOnToolStripMenuItem
        '
        Me.HelpTipsOnToolStripMenuItem.Name = "HelpTipsOnToolStripMenuItem"
        Me.HelpTipsOnToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HelpTipsOnToolStripMenuItem.Text = "Help tips on"
        '
        'HelpTipsOffToolStripMenuItem
        '
        Me.HelpTipsOffToolStripMenuItem.Name = "HelpTipsOffToolStripMenuItem"
        Me.HelpTipsOffToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HelpTipsOffToolStripMenuItem.Text = "Help tips off"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RefernceToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(430, 24)
        Me.MenuStrip1.TabIndex = 36
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.MenuStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(430, 467)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 37
        '
        'pnlStarting
        '
        Me.pnlStarting.BackColor = System.Drawing.SystemColors.Window
        Me.pnlStarting.Controls.Add(Me.btnClose)
        Me.pnlStarting.Controls.Add(Me.lblWarning)
        Me.pnlStarting.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlStarting.Controls.Add(Me.gpbxPathControlMode)
        Me.pnlStarting.Controls.Add(Me.gpbxWarningBoard)
        Me.pnlStarting.Controls.Add(Me.pgbInitialization)
        Me.pnlStarting.Controls.Add(Me.lblMessageBar)
        Me.pnlStarting.Location = New System.Drawing.Point(507, 0)
        Me.pnlStarting.Name = "pnlStarting"
        Me.pnlStarting.Size = New System.Drawing.Size(430, 468)
        Me.pnlStarting.TabIndex = 39
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(180, 394)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Visible = False
        '
        'lblWarning
        '
        Me.lblWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.Location = New System.Drawing.Point(323, 348)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWarning.Size = New System.Drawing.Size(88, 111)
        Me.lblWarning.TabIndex = 7
        Me.lblWarning.Text = resources.GetString("lblWarning.Text")
        Me.lblWarning.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.buttonCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.buttonOK, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(16, 18)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 6
        Me.TableLayoutPanel1.Visible = False
        '
        'buttonCancel
        '
        Me.buttonCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(76, 3)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(67, 23)
        Me.buttonCancel.TabIndex = 1
        Me.buttonCancel.Text = "Cancel"
        '
        'buttonOK
        '
        Me.buttonOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.buttonOK.Location = New System.Drawing.Point(3, 3)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(67, 23)
        Me.buttonOK.TabIndex = 0
        Me.buttonOK.Text = "OK"
        '
        'gpbxPathControlMode
        '
        Me.gpbxPathControlMode.Controls.Add(Me.RadioButton2)
        Me.gpbxPathControlMode.Controls.Add(Me.RadioButton1)
        Me.gpbxPathControlMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxPathControlMode.Location = New System.Drawing.Point(3, 54)
        Me.gpbxPathControlMode.Name = "gpbxPathControlMode"
        Me.gpbxPathControlMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gpbxPathControlMode.Size = New System.Drawing.Size(424, 114)
        Me.gpbxPathControlMode.TabIndex = 4
        Me.gpbxPathControlMode.TabStop = False
        Me.gpbxPathControlMode.Text = "Please make your selection"
        Me.gpbxPathControlMode.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(150, 78)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(131, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Electromagnet"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(150, 35)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(68, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Motor"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'gpbxWarningBoard
        '
        Me.gpbxWarningBoard.Controls.Add(Me.Label17)
        Me.gpbxWarningBoard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpbxWarningBoard.ForeColor = System.Drawing.Color.Red
        Me.gpbxWarningBoard.Location = New System.Drawing.Point(45, 290)
        Me.gpbxWarningBoard.Name = "gpbxWarningBoard"
        Me.gpbxWarningBoard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gpbxWarningBoard.Size = New System.Drawing.Size(337, 87)
        Me.gpbxWarningBoard.TabIndex = 5
        Me.gpbxWarningBoard.TabStop = False
        Me.gpbxWarningBoard.Text = "Warning :"
        Me.gpbxWarningBoard.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(34, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(286, 37)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Application will be closed without selection!"
        '
        'pgbInitialization
        '
        Me.pgbInitialization.Location = New System.Drawing.Point(41, 244)
        Me.pgbInitialization.Maximum = 200
        Me.pgbInitialization.Name = "pgbInitialization"
        Me.pgbInitialization.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pgbInitialization.Size = New System.Drawing.Size(353, 15)
        Me.pgbInitialization.TabIndex = 3
        Me.pgbInitialization.Value = 1
        Me.pgbInitialization.Visible = False
        '
        'lblMessageBar
        '
        Me.lblMessageBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageBar.Location = New System.Drawing.Point(41, 171)
        Me.lblMessageBar.Name = "lblMessageBar"
        Me.lblMessageBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessageBar.Size = New System.Drawing.Size(353, 38)
        Me.lblMessageBar.TabIndex = 2
        Me.lblMessageBar.Text = "Initializing, please wait ......"
        Me.lblMessageBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'formMainMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(430, 467)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlStarting)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(446, 506)
        Me.MinimumSize = New System.Drawing.Size(446, 506)
        Me.Name = "formMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MainMenu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelBD1.ResumeLayout(False)
        Me.PanelBD1.PerformLayout()
        Me.PanelLanmelio1.ResumeLayout(False)
        Me.PanelLanmelio1.PerformLayout()
        Me.PanelSMA1.ResumeLayout(False)
        Me.PanelSMA1.PerformLayout()
        Me.PanelBelbedor1.ResumeLayout(False)
        Me.PanelBelbedor1.PerformLayout()
        Me.PanelJalvaTor1.ResumeLayout(False)
        Me.PanelJalvaTor1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGaltadex.ResumeLayout(False)
        Me.PanelGaltadex.PerformLayout()
        CType(Me.PictureQw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelBD2.ResumeLayout(False)
        Me.PanelBD2.PerformLayout()
        Me.PanelLanmelio2.ResumeLayout(False)
        Me.PanelLanmelio2.PerformLayout()
        Me.PanelSMA2.ResumeLayout(False)
        Me.PanelSMA2.PerformLayout()
        Me.PanelBelbedor2.ResumeLayout(False)
        Me.PanelBelbedor2.PerformLayout()
        Me.PanelJalvaTor2.ResumeLayout(False)
        Me.PanelJalvaTor2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGaltadex2.ResumeLayout(False)
        Me.PanelGaltadex2.PerformLayout()
        CType(Me.PictureQw2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlStarting.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gpbxPathControlMode.ResumeLayout(False)
        Me.gpbxPathControlMode.PerformLayout()
        Me.gpbxWarningBoard.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
