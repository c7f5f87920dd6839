<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLightIntegration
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLightIntegration))
        Me.lblClock = New System.Windows.Forms.Label
        Me.buttonCheck = New System.Windows.Forms.Button
        Me.buttonGraph = New System.Windows.Forms.Button
        Me.buttonClearCheck = New System.Windows.Forms.Button
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.tabNucleic = New System.Windows.Forms.TabPage
        Me.pnl360 = New System.Windows.Forms.Panel
        Me.LabelLowTarget = New System.Windows.Forms.Label
        Me.pnl360Time = New System.Windows.Forms.Panel
        Me.textboxCurrent360 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.buttonApply360 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.textbox360 = New System.Windows.Forms.TextBox
        Me.PicNucleicAcid = New System.Windows.Forms.PictureBox
        Me.tabUV_VIS = New System.Windows.Forms.TabPage
        Me.LabelFullReference = New System.Windows.Forms.Label
        Me.LabelFullTarget = New System.Windows.Forms.Label
        Me.pnl850Time = New System.Windows.Forms.Panel
        Me.chkNoise = New System.Windows.Forms.CheckBox
        Me.buttonApply850 = New System.Windows.Forms.Button
        Me.textboxCurrent850 = New System.Windows.Forms.TextBox
        Me.textbox850 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PicUV_VIS = New System.Windows.Forms.PictureBox
        Me.textboxReproducibility = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.textboxIntensity = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetupPasswordRequiredToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefernceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.buttonExit = New System.Windows.Forms.Button
        Me.buttonReport = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.grpScanParameter = New System.Windows.Forms.GroupBox
        Me.nmcBoxcarWidth = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nmcScanToAverage = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpIntensity_Engineer = New System.Windows.Forms.GroupBox
        Me.txtIntensity = New System.Windows.Forms.TextBox
        Me.nmcWave = New System.Windows.Forms.NumericUpDown
        Me.Label39 = New System.Windows.Forms.Label
        Me.grpIntensity_Customer = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblIntensity5 = New System.Windows.Forms.Label
        Me.lblIntensity4 = New System.Windows.Forms.Label
        Me.lblWaveI2 = New System.Windows.Forms.Label
        Me.lblIntensity3 = New System.Windows.Forms.Label
        Me.lblIntensity1 = New System.Windows.Forms.Label
        Me.lblIntensity2 = New System.Windows.Forms.Label
        Me.lblWaveI5 = New System.Windows.Forms.Label
        Me.lblWaveI1 = New System.Windows.Forms.Label
        Me.lblWaveI4 = New System.Windows.Forms.Label
        Me.lblWaveI3 = New System.Windows.Forms.Label
        Me.grpCheckingResults = New System.Windows.Forms.GroupBox
        Me.grpWavelengthAccuracy = New System.Windows.Forms.GroupBox
        Me.TableWavelengthAccuracy = New System.Windows.Forms.TableLayoutPanel
        Me.lblWave5 = New System.Windows.Forms.Label
        Me.lblWave4 = New System.Windows.Forms.Label
        Me.lblWaveA2 = New System.Windows.Forms.Label
        Me.lblWave3 = New System.Windows.Forms.Label
        Me.lblWave1 = New System.Windows.Forms.Label
        Me.lblWave2 = New System.Windows.Forms.Label
        Me.lblWaveA5 = New System.Windows.Forms.Label
        Me.lblWaveA1 = New System.Windows.Forms.Label
        Me.lblWaveA4 = New System.Windows.Forms.Label
        Me.lblWaveA3 = New System.Windows.Forms.Label
        Me.grpIntensity = New System.Windows.Forms.GroupBox
        Me.gridRecord = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl.SuspendLayout()
        Me.tabNucleic.SuspendLayout()
        Me.pnl360.SuspendLayout()
        Me.pnl360Time.SuspendLayout()
        CType(Me.PicNucleicAcid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUV_VIS.SuspendLayout()
        Me.pnl850Time.SuspendLayout()
        CType(Me.PicUV_VIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.grpScanParameter.SuspendLayout()
        CType(Me.nmcBoxcarWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcScanToAverage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIntensity_Engineer.SuspendLayout()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIntensity_Customer.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpCheckingResults.SuspendLayout()
        Me.grpWavelengthAccuracy.SuspendLayout()
        Me.TableWavelengthAccuracy.SuspendLayout()
        Me.grpIntensity.SuspendLayout()
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClock.Location = New System.Drawing.Point(6, 8)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(34, 13)
        Me.lblClock.TabIndex = 4
        Me.lblClock.Text = "Clock"
        Me.lblClock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'buttonCheck
        '
        Me.buttonCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonCheck.Location = New System.Drawing.Point(0, 143)
        Me.buttonCheck.Name = "buttonCheck"
        Me.buttonCheck.Size = New System.Drawing.Size(329, 35)
        Me.buttonCheck.TabIndex = 6
        Me.buttonCheck.Text = "Check"
        Me.buttonCheck.UseVisualStyleBackColor = True
        '
        'buttonGraph
        '
        Me.buttonGraph.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonGraph.Location = New System.Drawing.Point(0, 108)
        Me.buttonGraph.Name = "buttonGraph"
        Me.buttonGraph.Size = New System.Drawing.Size(329, 35)
        Me.buttonGraph.TabIndex = 4
        Me.buttonGraph.Text = "Save Graph"
        Me.buttonGraph.UseVisualStyleBackColor = True
        '
        'buttonClearCheck
        '
        Me.buttonClearCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonClearCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonClearCheck.Location = New System.Drawing.Point(0, 38)
        Me.buttonClearCheck.Name = "buttonClearCheck"
        Me.buttonClearCheck.Size = New System.Drawing.Size(329, 35)
        Me.buttonClearCheck.TabIndex = 2
        Me.buttonClearCheck.Text = "Clear Check"
        Me.buttonClearCheck.UseVisualStyleBackColor = True
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.tabNucleic)
        Me.TabControl.Controls.Add(Me.tabUV_VIS)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Padding = New System.Drawing.Point(10, 5)
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(595, 672)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 107
        '
        'tabNucleic
        '
        Me.tabNucleic.Controls.Add(Me.pnl360)
        Me.tabNucleic.Location = New System.Drawing.Point(4, 26)
        Me.tabNucleic.Name = "tabNucleic"
        Me.tabNucleic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNucleic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabNucleic.Size = New System.Drawing.Size(587, 642)
        Me.tabNucleic.TabIndex = 5
        Me.tabNucleic.Text = "220 - 360 nm"
        Me.tabNucleic.UseVisualStyleBackColor = True
        '
        'pnl360
        '
        Me.pnl360.Controls.Add(Me.LabelLowTarget)
        Me.pnl360.Controls.Add(Me.pnl360Time)
        Me.pnl360.Controls.Add(Me.PicNucleicAcid)
        Me.pnl360.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl360.Location = New System.Drawing.Point(3, 3)
        Me.pnl360.Name = "pnl360"
        Me.pnl360.Size = New System.Drawing.Size(581, 636)
        Me.pnl360.TabIndex = 24
        '
        'LabelLowTarget
        '
        Me.LabelLowTarget.AutoSize = True
        Me.LabelLowTarget.Location = New System.Drawing.Point(331, 43)
        Me.LabelLowTarget.Name = "LabelLowTarget"
        Me.LabelLowTarget.Size = New System.Drawing.Size(244, 13)
        Me.LabelLowTarget.TabIndex = 24
        Me.LabelLowTarget.Text = "Targer Intensity Value ( @ 260 )  :  29000 -- 33000"
        Me.LabelLowTarget.Visible = False
        '
        'pnl360Time
        '
        Me.pnl360Time.Controls.Add(Me.textboxCurrent360)
        Me.pnl360Time.Controls.Add(Me.Label15)
        Me.pnl360Time.Controls.Add(Me.buttonApply360)
        Me.pnl360Time.Controls.Add(Me.Label16)
        Me.pnl360Time.Controls.Add(Me.textbox360)
        Me.pnl360Time.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl360Time.Location = New System.Drawing.Point(0, 0)
        Me.pnl360Time.Name = "pnl360Time"
        Me.pnl360Time.Size = New System.Drawing.Size(581, 22)
        Me.pnl360Time.TabIndex = 24
        '
        'textboxCurrent360
        '
        Me.textboxCurrent360.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxCurrent360.ForeColor = System.Drawing.SystemColors.WindowText
        Me.textboxCurrent360.Location = New System.Drawing.Point(518, 1)
        Me.textboxCurrent360.Name = "textboxCurrent360"
        Me.textboxCurrent360.Size = New System.Drawing.Size(60, 20)
        Me.textboxCurrent360.TabIndex = 21
        Me.textboxCurrent360.TabStop = False
        Me.textboxCurrent360.Text = "0"
        Me.textboxCurrent360.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(454, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "New Time:"
        '
        'buttonApply360
        '
        Me.buttonApply360.BackColor = System.Drawing.Color.LightSalmon
        Me.buttonApply360.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonApply360.Location = New System.Drawing.Point(188, -1)
        Me.buttonApply360.Name = "buttonApply360"
        Me.buttonApply360.Size = New System.Drawing.Size(67, 22)
        Me.buttonApply360.TabIndex = 23
        Me.buttonApply360.Text = "< Apply <"
        Me.buttonApply360.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(290, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Current Time:"
        '
        'textbox360
        '
        Me.textbox360.Enabled = False
        Me.textbox360.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textbox360.ForeColor = System.Drawing.SystemColors.WindowText
        Me.textbox360.Location = New System.Drawing.Point(366, 1)
        Me.textbox360.Name = "textbox360"
        Me.textbox360.Size = New System.Drawing.Size(60, 20)
        Me.textbox360.TabIndex = 22
        Me.textbox360.TabStop = False
        Me.textbox360.Text = "0"
        Me.textbox360.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PicNucleicAcid
        '
        Me.PicNucleicAcid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicNucleicAcid.Location = New System.Drawing.Point(0, 29)
        Me.PicNucleicAcid.Name = "PicNucleicAcid"
        Me.PicNucleicAcid.Size = New System.Drawing.Size(581, 607)
        Me.PicNucleicAcid.TabIndex = 16
        Me.PicNucleicAcid.TabStop = False
        '
        'tabUV_VIS
        '
        Me.tabUV_VIS.Controls.Add(Me.LabelFullReference)
        Me.tabUV_VIS.Controls.Add(Me.LabelFullTarget)
        Me.tabUV_VIS.Controls.Add(Me.pnl850Time)
        Me.tabUV_VIS.Controls.Add(Me.PicUV_VIS)
        Me.tabUV_VIS.Location = New System.Drawing.Point(4, 26)
        Me.tabUV_VIS.Name = "tabUV_VIS"
        Me.tabUV_VIS.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUV_VIS.Size = New System.Drawing.Size(587, 642)
        Me.tabUV_VIS.TabIndex = 2
        Me.tabUV_VIS.Text = "200 - 850 nm"
        Me.tabUV_VIS.UseVisualStyleBackColor = True
        '
        'LabelFullReference
        '
        Me.LabelFullReference.AutoSize = True
        Me.LabelFullReference.Location = New System.Drawing.Point(315, 65)
        Me.LabelFullReference.Name = "LabelFullReference"
        Me.LabelFullReference.Size = New System.Drawing.Size(236, 13)
        Me.LabelFullReference.TabIndex = 18
        Me.LabelFullReference.Text = "Reference Intensity Value ( @ 350 )  :  >  10000 "
        Me.LabelFullReference.Visible = False
        '
        'LabelFullTarget
        '
        Me.LabelFullTarget.AutoSize = True
        Me.LabelFullTarget.Location = New System.Drawing.Point(334, 46)
        Me.LabelFullTarget.Name = "LabelFullTarget"
        Me.LabelFullTarget.Size = New System.Drawing.Size(244, 13)
        Me.LabelFullTarget.TabIndex = 17
        Me.LabelFullTarget.Text = "Targer Intensity Value ( @ 260 )  :  29000 -- 33000"
        Me.LabelFullTarget.Visible = False
        '
        'pnl850Time
        '
        Me.pnl850Time.Controls.Add(Me.chkNoise)
        Me.pnl850Time.Controls.Add(Me.buttonApply850)
        Me.pnl850Time.Controls.Add(Me.textboxCurrent850)
        Me.pnl850Time.Controls.Add(Me.textbox850)
        Me.pnl850Time.Controls.Add(Me.Label7)
        Me.pnl850Time.Controls.Add(Me.Label8)
        Me.pnl850Time.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl850Time.Location = New System.Drawing.Point(3, 3)
        Me.pnl850Time.Name = "pnl850Time"
        Me.pnl850Time.Size = New System.Drawing.Size(581, 22)
        Me.pnl850Time.TabIndex = 17
        '
        'chkNoise
        '
        Me.chkNoise.AutoSize = True
        Me.chkNoise.Location = New System.Drawing.Point(95, 3)
        Me.chkNoise.Name = "chkNoise"
        Me.chkNoise.Size = New System.Drawing.Size(87, 17)
        Me.chkNoise.TabIndex = 19
        Me.chkNoise.Text = "Check Noise"
        Me.chkNoise.UseVisualStyleBackColor = True
        '
        'buttonApply850
        '
        Me.buttonApply850.BackColor = System.Drawing.Color.LightSalmon
        Me.buttonApply850.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonApply850.Location = New System.Drawing.Point(188, -1)
        Me.buttonApply850.Name = "buttonApply850"
        Me.buttonApply850.Size = New System.Drawing.Size(67, 22)
        Me.buttonApply850.TabIndex = 16
        Me.buttonApply850.Text = "< Apply <"
        Me.buttonApply850.UseVisualStyleBackColor = False
        '
        'textboxCurrent850
        '
        Me.textboxCurrent850.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.textboxCurrent850.ForeColor = System.Drawing.SystemColors.WindowText
        Me.textboxCurrent850.Location = New System.Drawing.Point(518, 1)
        Me.textboxCurrent850.Name = "textboxCurrent850"
        Me.textboxCurrent850.Size = New System.Drawing.Size(60, 20)
        Me.textboxCurrent850.TabIndex = 14
        Me.textboxCurrent850.TabStop = False
        Me.textboxCurrent850.Text = "0"
        Me.textboxCurrent850.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textbox850
        '
        Me.textbox850.Enabled = False
        Me.textbox850.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.textbox850.ForeColor = System.Drawing.SystemColors.WindowText
        Me.textbox850.Location = New System.Drawing.Point(366, 1)
        Me.textbox850.Name = "textbox850"
        Me.textbox850.Size = New System.Drawing.Size(60, 20)
        Me.textbox850.TabIndex = 15
        Me.textbox850.TabStop = False
        Me.textbox850.Text = "0"
        Me.textbox850.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(454, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "New Time:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(290, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Current Time:"
        '
        'PicUV_VIS
        '
        Me.PicUV_VIS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicUV_VIS.Location = New System.Drawing.Point(3, 32)
        Me.PicUV_VIS.Name = "PicUV_VIS"
        Me.PicUV_VIS.Size = New System.Drawing.Size(581, 607)
        Me.PicUV_VIS.TabIndex = 9
        Me.PicUV_VIS.TabStop = False
        '
        'textboxReproducibility
        '
        Me.textboxReproducibility.BackColor = System.Drawing.Color.LightGreen
        Me.textboxReproducibility.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxReproducibility.Location = New System.Drawing.Point(104, 22)
        Me.textboxReproducibility.Name = "textboxReproducibility"
        Me.textboxReproducibility.ReadOnly = True
        Me.textboxReproducibility.Size = New System.Drawing.Size(46, 20)
        Me.textboxReproducibility.TabIndex = 18
        Me.textboxReproducibility.TabStop = False
        Me.textboxReproducibility.Text = "Pass"
        Me.textboxReproducibility.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(24, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(79, 13)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "Reproducibility:"
        '
        'textboxIntensity
        '
        Me.textboxIntensity.BackColor = System.Drawing.Color.LightGreen
        Me.textboxIntensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIntensity.Location = New System.Drawing.Point(241, 22)
        Me.textboxIntensity.Name = "textboxIntensity"
        Me.textboxIntensity.ReadOnly = True
        Me.textboxIntensity.Size = New System.Drawing.Size(46, 20)
        Me.textboxIntensity.TabIndex = 16
        Me.textboxIntensity.TabStop = False
        Me.textboxIntensity.Text = "Pass"
        Me.textboxIntensity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(186, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Intensity:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RefernceToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(928, 24)
        Me.MenuStrip1.TabIndex = 108
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseAppToolStripMenuItem, Me.SetupPasswordRequiredToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CloseAppToolStripMenuItem
        '
        Me.CloseAppToolStripMenuItem.Name = "CloseAppToolStripMenuItem"
        Me.CloseAppToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.CloseAppToolStripMenuItem.Text = "Close App"
        '
        'SetupPasswordRequiredToolStripMenuItem
        '
        Me.SetupPasswordRequiredToolStripMenuItem.Enabled = False
        Me.SetupPasswordRequiredToolStripMenuItem.Name = "SetupPasswordRequiredToolStripMenuItem"
        Me.SetupPasswordRequiredToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.SetupPasswordRequiredToolStripMenuItem.Text = "Setup (Password required)"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'RefernceToolStripMenuItem
        '
        Me.RefernceToolStripMenuItem.Enabled = False
        Me.RefernceToolStripMenuItem.Name = "RefernceToolStripMenuItem"
        Me.RefernceToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.RefernceToolStripMenuItem.Text = "Refernce"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Enabled = False
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.buttonExit)
        Me.Panel4.Controls.Add(Me.buttonClearCheck)
        Me.Panel4.Controls.Add(Me.buttonReport)
        Me.Panel4.Controls.Add(Me.buttonGraph)
        Me.Panel4.Controls.Add(Me.buttonCheck)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 494)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(329, 178)
        Me.Panel4.TabIndex = 109
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonExit.Location = New System.Drawing.Point(0, 3)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(329, 35)
        Me.buttonExit.TabIndex = 7
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'buttonReport
        '
        Me.buttonReport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonReport.Location = New System.Drawing.Point(0, 73)
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(329, 35)
        Me.buttonReport.TabIndex = 0
        Me.buttonReport.Text = "Export Data"
        Me.buttonReport.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblClock)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(928, 672)
        Me.SplitContainer1.SplitterDistance = 595
        Me.SplitContainer1.TabIndex = 110
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.grpScanParameter)
        Me.Panel6.Controls.Add(Me.grpIntensity_Engineer)
        Me.Panel6.Controls.Add(Me.grpIntensity_Customer)
        Me.Panel6.Controls.Add(Me.grpCheckingResults)
        Me.Panel6.Controls.Add(Me.grpWavelengthAccuracy)
        Me.Panel6.Controls.Add(Me.grpIntensity)
        Me.Panel6.Location = New System.Drawing.Point(0, 26)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel6.Size = New System.Drawing.Size(327, 471)
        Me.Panel6.TabIndex = 110
        '
        'grpScanParameter
        '
        Me.grpScanParameter.Controls.Add(Me.nmcBoxcarWidth)
        Me.grpScanParameter.Controls.Add(Me.Label2)
        Me.grpScanParameter.Controls.Add(Me.nmcScanToAverage)
        Me.grpScanParameter.Controls.Add(Me.Label1)
        Me.grpScanParameter.Location = New System.Drawing.Point(154, 366)
        Me.grpScanParameter.Name = "grpScanParameter"
        Me.grpScanParameter.Size = New System.Drawing.Size(162, 75)
        Me.grpScanParameter.TabIndex = 115
        Me.grpScanParameter.TabStop = False
        Me.grpScanParameter.Text = "Scan Parameter"
        Me.grpScanParameter.Visible = False
        '
        'nmcBoxcarWidth
        '
        Me.nmcBoxcarWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcBoxcarWidth.Location = New System.Drawing.Point(116, 21)
        Me.nmcBoxcarWidth.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nmcBoxcarWidth.Name = "nmcBoxcarWidth"
        Me.nmcBoxcarWidth.Size = New System.Drawing.Size(46, 22)
        Me.nmcBoxcarWidth.TabIndex = 116
        Me.nmcBoxcarWidth.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 16)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "boxcarWidth"
        '
        'nmcScanToAverage
        '
        Me.nmcScanToAverage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcScanToAverage.Location = New System.Drawing.Point(115, 45)
        Me.nmcScanToAverage.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nmcScanToAverage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmcScanToAverage.Name = "nmcScanToAverage"
        Me.nmcScanToAverage.Size = New System.Drawing.Size(46, 22)
        Me.nmcScanToAverage.TabIndex = 114
        Me.nmcScanToAverage.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 16)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "scansToAverage"
        '
        'grpIntensity_Engineer
        '
        Me.grpIntensity_Engineer.Controls.Add(Me.txtIntensity)
        Me.grpIntensity_Engineer.Controls.Add(Me.nmcWave)
        Me.grpIntensity_Engineer.Controls.Add(Me.Label39)
        Me.grpIntensity_Engineer.Location = New System.Drawing.Point(12, 366)
        Me.grpIntensity_Engineer.Name = "grpIntensity_Engineer"
        Me.grpIntensity_Engineer.Size = New System.Drawing.Size(136, 75)
        Me.grpIntensity_Engineer.TabIndex = 114
        Me.grpIntensity_Engineer.TabStop = False
        Me.grpIntensity_Engineer.Text = "Intensity"
        '
        'txtIntensity
        '
        Me.txtIntensity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntensity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIntensity.Location = New System.Drawing.Point(23, 19)
        Me.txtIntensity.Name = "txtIntensity"
        Me.txtIntensity.ReadOnly = True
        Me.txtIntensity.Size = New System.Drawing.Size(104, 20)
        Me.txtIntensity.TabIndex = 116
        Me.txtIntensity.TabStop = False
        Me.txtIntensity.Text = "0"
        Me.txtIntensity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nmcWave
        '
        Me.nmcWave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcWave.Location = New System.Drawing.Point(81, 45)
        Me.nmcWave.Maximum = New Decimal(New Integer() {800, 0, 0, 0})
        Me.nmcWave.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nmcWave.Name = "nmcWave"
        Me.nmcWave.Size = New System.Drawing.Size(46, 22)
        Me.nmcWave.TabIndex = 114
        Me.nmcWave.Value = New Decimal(New Integer() {350, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(23, 48)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 16)
        Me.Label39.TabIndex = 113
        Me.Label39.Text = "(λ1) nm"
        '
        'grpIntensity_Customer
        '
        Me.grpIntensity_Customer.Controls.Add(Me.TableLayoutPanel1)
        Me.grpIntensity_Customer.Location = New System.Drawing.Point(9, 10)
        Me.grpIntensity_Customer.Name = "grpIntensity_Customer"
        Me.grpIntensity_Customer.Size = New System.Drawing.Size(305, 75)
        Me.grpIntensity_Customer.TabIndex = 113
        Me.grpIntensity_Customer.TabStop = False
        Me.grpIntensity_Customer.Text = "Intensity"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntensity5, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntensity4, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWaveI2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntensity3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntensity1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblIntensity2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWaveI5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWaveI1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWaveI4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblWaveI3, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(299, 56)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'lblIntensity5
        '
        Me.lblIntensity5.AutoSize = True
        Me.lblIntensity5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntensity5.Location = New System.Drawing.Point(237, 28)
        Me.lblIntensity5.Name = "lblIntensity5"
        Me.lblIntensity5.Size = New System.Drawing.Size(53, 22)
        Me.lblIntensity5.TabIndex = 9
        Me.lblIntensity5.Text = "Label13"
        Me.lblIntensity5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIntensity4
        '
        Me.lblIntensity4.AutoSize = True
        Me.lblIntensity4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntensity4.Location = New System.Drawing.Point(180, 28)
        Me.lblIntensity4.Name = "lblIntensity4"
        Me.lblIntensity4.Size = New System.Drawing.Size(50, 22)
        Me.lblIntensity4.TabIndex = 8
        Me.lblIntensity4.Text = "Label14"
        Me.lblIntensity4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveI2
        '
        Me.lblWaveI2.AutoSize = True
        Me.lblWaveI2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveI2.Location = New System.Drawing.Point(66, 6)
        Me.lblWaveI2.Name = "lblWaveI2"
        Me.lblWaveI2.Size = New System.Drawing.Size(50, 21)
        Me.lblWaveI2.TabIndex = 1
        Me.lblWaveI2.Text = "260"
        Me.lblWaveI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIntensity3
        '
        Me.lblIntensity3.AutoSize = True
        Me.lblIntensity3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntensity3.Location = New System.Drawing.Point(123, 28)
        Me.lblIntensity3.Name = "lblIntensity3"
        Me.lblIntensity3.Size = New System.Drawing.Size(50, 22)
        Me.lblIntensity3.TabIndex = 7
        Me.lblIntensity3.Text = "Label20"
        Me.lblIntensity3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIntensity1
        '
        Me.lblIntensity1.AutoSize = True
        Me.lblIntensity1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntensity1.Location = New System.Drawing.Point(9, 28)
        Me.lblIntensity1.Name = "lblIntensity1"
        Me.lblIntensity1.Size = New System.Drawing.Size(50, 22)
        Me.lblIntensity1.TabIndex = 5
        Me.lblIntensity1.Text = "Label21"
        Me.lblIntensity1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIntensity2
        '
        Me.lblIntensity2.AutoSize = True
        Me.lblIntensity2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIntensity2.Location = New System.Drawing.Point(66, 28)
        Me.lblIntensity2.Name = "lblIntensity2"
        Me.lblIntensity2.Size = New System.Drawing.Size(50, 22)
        Me.lblIntensity2.TabIndex = 6
        Me.lblIntensity2.Text = "Label22"
        Me.lblIntensity2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveI5
        '
        Me.lblWaveI5.AutoSize = True
        Me.lblWaveI5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveI5.Location = New System.Drawing.Point(237, 6)
        Me.lblWaveI5.Name = "lblWaveI5"
        Me.lblWaveI5.Size = New System.Drawing.Size(53, 21)
        Me.lblWaveI5.TabIndex = 4
        Me.lblWaveI5.Text = "350"
        Me.lblWaveI5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveI1
        '
        Me.lblWaveI1.AutoSize = True
        Me.lblWaveI1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveI1.Location = New System.Drawing.Point(9, 6)
        Me.lblWaveI1.Name = "lblWaveI1"
        Me.lblWaveI1.Size = New System.Drawing.Size(50, 21)
        Me.lblWaveI1.TabIndex = 0
        Me.lblWaveI1.Text = "230"
        Me.lblWaveI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveI4
        '
        Me.lblWaveI4.AutoSize = True
        Me.lblWaveI4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveI4.Location = New System.Drawing.Point(180, 6)
        Me.lblWaveI4.Name = "lblWaveI4"
        Me.lblWaveI4.Size = New System.Drawing.Size(50, 21)
        Me.lblWaveI4.TabIndex = 3
        Me.lblWaveI4.Text = "340"
        Me.lblWaveI4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveI3
        '
        Me.lblWaveI3.AutoSize = True
        Me.lblWaveI3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveI3.Location = New System.Drawing.Point(123, 6)
        Me.lblWaveI3.Name = "lblWaveI3"
        Me.lblWaveI3.Size = New System.Drawing.Size(50, 21)
        Me.lblWaveI3.TabIndex = 2
        Me.lblWaveI3.Text = "280"
        Me.lblWaveI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpCheckingResults
        '
        Me.grpCheckingResults.Controls.Add(Me.Label17)
        Me.grpCheckingResults.Controls.Add(Me.textboxReproducibility)
        Me.grpCheckingResults.Controls.Add(Me.textboxIntensity)
        Me.grpCheckingResults.Controls.Add(Me.Label18)
        Me.grpCheckingResults.Location = New System.Drawing.Point(8, 176)
        Me.grpCheckingResults.Name = "grpCheckingResults"
        Me.grpCheckingResults.Size = New System.Drawing.Size(311, 55)
        Me.grpCheckingResults.TabIndex = 106
        Me.grpCheckingResults.TabStop = False
        Me.grpCheckingResults.Text = "Checking Results"
        '
        'grpWavelengthAccuracy
        '
        Me.grpWavelengthAccuracy.Controls.Add(Me.TableWavelengthAccuracy)
        Me.grpWavelengthAccuracy.Location = New System.Drawing.Point(8, 93)
        Me.grpWavelengthAccuracy.Name = "grpWavelengthAccuracy"
        Me.grpWavelengthAccuracy.Size = New System.Drawing.Size(311, 75)
        Me.grpWavelengthAccuracy.TabIndex = 107
        Me.grpWavelengthAccuracy.TabStop = False
        Me.grpWavelengthAccuracy.Text = "Wavelength Accuracy"
        '
        'TableWavelengthAccuracy
        '
        Me.TableWavelengthAccuracy.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableWavelengthAccuracy.ColumnCount = 5
        Me.TableWavelengthAccuracy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableWavelengthAccuracy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableWavelengthAccuracy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableWavelengthAccuracy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableWavelengthAccuracy.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWave5, 4, 1)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWave4, 3, 1)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWaveA2, 1, 0)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWave3, 2, 1)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWave1, 0, 1)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWave2, 1, 1)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWaveA5, 4, 0)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWaveA1, 0, 0)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWaveA4, 3, 0)
        Me.TableWavelengthAccuracy.Controls.Add(Me.lblWaveA3, 2, 0)
        Me.TableWavelengthAccuracy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableWavelengthAccuracy.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableWavelengthAccuracy.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TableWavelengthAccuracy.Location = New System.Drawing.Point(3, 16)
        Me.TableWavelengthAccuracy.Name = "TableWavelengthAccuracy"
        Me.TableWavelengthAccuracy.Padding = New System.Windows.Forms.Padding(5)
        Me.TableWavelengthAccuracy.RowCount = 2
        Me.TableWavelengthAccuracy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableWavelengthAccuracy.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableWavelengthAccuracy.Size = New System.Drawing.Size(305, 56)
        Me.TableWavelengthAccuracy.TabIndex = 0
        '
        'lblWave5
        '
        Me.lblWave5.AutoSize = True
        Me.lblWave5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWave5.Location = New System.Drawing.Point(241, 28)
        Me.lblWave5.Name = "lblWave5"
        Me.lblWave5.Size = New System.Drawing.Size(55, 22)
        Me.lblWave5.TabIndex = 9
        Me.lblWave5.Text = "Label12"
        Me.lblWave5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWave4
        '
        Me.lblWave4.AutoSize = True
        Me.lblWave4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWave4.Location = New System.Drawing.Point(183, 28)
        Me.lblWave4.Name = "lblWave4"
        Me.lblWave4.Size = New System.Drawing.Size(51, 22)
        Me.lblWave4.TabIndex = 8
        Me.lblWave4.Text = "Label11"
        Me.lblWave4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveA2
        '
        Me.lblWaveA2.AutoSize = True
        Me.lblWaveA2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveA2.Location = New System.Drawing.Point(67, 6)
        Me.lblWaveA2.Name = "lblWaveA2"
        Me.lblWaveA2.Size = New System.Drawing.Size(51, 21)
        Me.lblWaveA2.TabIndex = 1
        Me.lblWaveA2.Text = "260"
        Me.lblWaveA2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWave3
        '
        Me.lblWave3.AutoSize = True
        Me.lblWave3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWave3.Location = New System.Drawing.Point(125, 28)
        Me.lblWave3.Name = "lblWave3"
        Me.lblWave3.Size = New System.Drawing.Size(51, 22)
        Me.lblWave3.TabIndex = 7
        Me.lblWave3.Text = "Label10"
        Me.lblWave3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWave1
        '
        Me.lblWave1.AutoSize = True
        Me.lblWave1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWave1.Location = New System.Drawing.Point(9, 28)
        Me.lblWave1.Name = "lblWave1"
        Me.lblWave1.Size = New System.Drawing.Size(51, 22)
        Me.lblWave1.TabIndex = 5
        Me.lblWave1.Text = "Label6"
        Me.lblWave1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWave2
        '
        Me.lblWave2.AutoSize = True
        Me.lblWave2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWave2.Location = New System.Drawing.Point(67, 28)
        Me.lblWave2.Name = "lblWave2"
        Me.lblWave2.Size = New System.Drawing.Size(51, 22)
        Me.lblWave2.TabIndex = 6
        Me.lblWave2.Text = "Label9"
        Me.lblWave2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveA5
        '
        Me.lblWaveA5.AutoSize = True
        Me.lblWaveA5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveA5.Location = New System.Drawing.Point(241, 6)
        Me.lblWaveA5.Name = "lblWaveA5"
        Me.lblWaveA5.Size = New System.Drawing.Size(55, 21)
        Me.lblWaveA5.TabIndex = 4
        Me.lblWaveA5.Text = "550"
        Me.lblWaveA5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveA1
        '
        Me.lblWaveA1.AutoSize = True
        Me.lblWaveA1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveA1.Location = New System.Drawing.Point(9, 6)
        Me.lblWaveA1.Name = "lblWaveA1"
        Me.lblWaveA1.Size = New System.Drawing.Size(51, 21)
        Me.lblWaveA1.TabIndex = 0
        Me.lblWaveA1.Text = "230"
        Me.lblWaveA1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveA4
        '
        Me.lblWaveA4.AutoSize = True
        Me.lblWaveA4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveA4.Location = New System.Drawing.Point(183, 6)
        Me.lblWaveA4.Name = "lblWaveA4"
        Me.lblWaveA4.Size = New System.Drawing.Size(51, 21)
        Me.lblWaveA4.TabIndex = 3
        Me.lblWaveA4.Text = "350"
        Me.lblWaveA4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWaveA3
        '
        Me.lblWaveA3.AutoSize = True
        Me.lblWaveA3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWaveA3.Location = New System.Drawing.Point(125, 6)
        Me.lblWaveA3.Name = "lblWaveA3"
        Me.lblWaveA3.Size = New System.Drawing.Size(51, 21)
        Me.lblWaveA3.TabIndex = 2
        Me.lblWaveA3.Text = "280"
        Me.lblWaveA3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpIntensity
        '
        Me.grpIntensity.Controls.Add(Me.gridRecord)
        Me.grpIntensity.Location = New System.Drawing.Point(9, 238)
        Me.grpIntensity.Name = "grpIntensity"
        Me.grpIntensity.Padding = New System.Windows.Forms.Padding(5)
        Me.grpIntensity.Size = New System.Drawing.Size(311, 100)
        Me.grpIntensity.TabIndex = 105
        Me.grpIntensity.TabStop = False
        Me.grpIntensity.Text = "Intensity value"
        '
        'gridRecord
        '
        Me.gridRecord.AllowDrop = True
        Me.gridRecord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridRecord.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.gridRecord.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridRecord.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Column5})
        Me.gridRecord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRecord.Location = New System.Drawing.Point(5, 18)
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.RowTemplate.Height = 23
        Me.gridRecord.Size = New System.Drawing.Size(301, 77)
        Me.gridRecord.TabIndex = 104
        '
        'Column1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "230"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "260"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "280"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column4.HeaderText = "350"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "550"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Error"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'formLightIntegration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 702)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(950, 740)
        Me.MinimumSize = New System.Drawing.Size(950, 726)
        Me.Name = "formLightIntegration"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Light Intergration"
        Me.TabControl.ResumeLayout(False)
        Me.tabNucleic.ResumeLayout(False)
        Me.pnl360.ResumeLayout(False)
        Me.pnl360.PerformLayout()
        Me.pnl360Time.ResumeLayout(False)
        Me.pnl360Time.PerformLayout()
        CType(Me.PicNucleicAcid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUV_VIS.ResumeLayout(False)
        Me.tabUV_VIS.PerformLayout()
        Me.pnl850Time.ResumeLayout(False)
        Me.pnl850Time.PerformLayout()
        CType(Me.PicUV_VIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.grpScanParameter.ResumeLayout(False)
        Me.grpScanParameter.PerformLayout()
        CType(Me.nmcBoxcarWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcScanToAverage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIntensity_Engineer.ResumeLayout(False)
        Me.grpIntensity_Engineer.PerformLayout()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIntensity_Customer.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.grpCheckingResults.ResumeLayout(False)
        Me.grpCheckingResults.PerformLayout()
        Me.grpWavelengthAccuracy.ResumeLayout(False)
        Me.TableWavelengthAccuracy.ResumeLayout(False)
        Me.TableWavelengthAccuracy.PerformLayout()
        Me.grpIntensity.ResumeLayout(False)
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents buttonCheck As System.Windows.Forms.Button
    Friend WithEvents buttonGraph As System.Windows.Forms.Button
    Friend WithEvents buttonClearCheck As System.Windows.Forms.Button
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabUV_VIS As System.Windows.Forms.TabPage
    Friend WithEvents tabNucleic As System.Windows.Forms.TabPage
    Friend WithEvents textboxCurrent850 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PicUV_VIS As System.Windows.Forms.PictureBox
    Friend WithEvents textboxCurrent360 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PicNucleicAcid As System.Windows.Forms.PictureBox
    Friend WithEvents textbox360 As System.Windows.Forms.TextBox
    Friend WithEvents textbox850 As System.Windows.Forms.TextBox
    Friend WithEvents buttonApply850 As System.Windows.Forms.Button
    Friend WithEvents buttonApply360 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefernceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents pnl360 As System.Windows.Forms.Panel
    Friend WithEvents textboxIntensity As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pnl360Time As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents textboxReproducibility As System.Windows.Forms.TextBox
    Friend WithEvents pnl850Time As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents gridRecord As System.Windows.Forms.DataGridView
    Friend WithEvents SetupPasswordRequiredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents grpIntensity As System.Windows.Forms.GroupBox
    Friend WithEvents TableWavelengthAccuracy As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblWave5 As System.Windows.Forms.Label
    Friend WithEvents lblWave4 As System.Windows.Forms.Label
    Friend WithEvents lblWave3 As System.Windows.Forms.Label
    Friend WithEvents lblWave2 As System.Windows.Forms.Label
    Friend WithEvents lblWave1 As System.Windows.Forms.Label
    Friend WithEvents lblWaveA5 As System.Windows.Forms.Label
    Friend WithEvents lblWaveA4 As System.Windows.Forms.Label
    Friend WithEvents lblWaveA3 As System.Windows.Forms.Label
    Friend WithEvents lblWaveA2 As System.Windows.Forms.Label
    Friend WithEvents lblWaveA1 As System.Windows.Forms.Label
    Friend WithEvents grpWavelengthAccuracy As System.Windows.Forms.GroupBox
    Friend WithEvents grpCheckingResults As System.Windows.Forms.GroupBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelLowTarget As System.Windows.Forms.Label
    Friend WithEvents LabelFullTarget As System.Windows.Forms.Label
    Friend WithEvents LabelFullReference As System.Windows.Forms.Label
    Friend WithEvents grpIntensity_Customer As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblIntensity5 As System.Windows.Forms.Label
    Friend WithEvents lblIntensity4 As System.Windows.Forms.Label
    Friend WithEvents lblWaveI2 As System.Windows.Forms.Label
    Friend WithEvents lblIntensity3 As System.Windows.Forms.Label
    Friend WithEvents lblIntensity1 As System.Windows.Forms.Label
    Friend WithEvents lblIntensity2 As System.Windows.Forms.Label
    Friend WithEvents lblWaveI5 As System.Windows.Forms.Label
    Friend WithEvents lblWaveI1 As System.Windows.Forms.Label
    Friend WithEvents lblWaveI4 As System.Windows.Forms.Label
    Friend WithEvents lblWaveI3 As System.Windows.Forms.Label
    Friend WithEvents grpIntensity_Engineer As System.Windows.Forms.GroupBox
    Friend WithEvents txtIntensity As System.Windows.Forms.TextBox
    Friend WithEvents nmcWave As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents grpScanParameter As System.Windows.Forms.GroupBox
    Friend WithEvents nmcScanToAverage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nmcBoxcarWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkNoise As System.Windows.Forms.CheckBox

End Class
