<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formUV_VIS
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
        Me.gridRecord = New System.Windows.Forms.DataGridView
        Me.PanelChart = New System.Windows.Forms.Panel
        Me.lblClock = New System.Windows.Forms.Label
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown
        Me.PictureBox_Spectrum = New System.Windows.Forms.PictureBox
        Me.PanelData = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.textboxSampleID = New System.Windows.Forms.TextBox
        Me.textboxIDNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comboboxMethod = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.nmcWave = New System.Windows.Forms.NumericUpDown
        Me.Label40 = New System.Windows.Forms.Label
        Me.textboxAbsorbance = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.textboxAbsorbance02 = New System.Windows.Forms.TextBox
        Me.buttonExportFullData = New System.Windows.Forms.Button
        Me.PanelButton = New System.Windows.Forms.Panel
        Me.buttonMeasure = New System.Windows.Forms.Button
        Me.buttonReport = New System.Windows.Forms.Button
        Me.buttonSaveGraphic = New System.Windows.Forms.Button
        Me.buttonClearData = New System.Windows.Forms.Button
        Me.buttonBlank = New System.Windows.Forms.Button
        Me.buttonExit = New System.Windows.Forms.Button
        Me.SystemTimer = New System.Windows.Forms.Timer(Me.components)
        Me.bgwMoveBack = New System.ComponentModel.BackgroundWorker
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChart.SuspendLayout()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelData.SuspendLayout()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridRecord
        '
        Me.gridRecord.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridRecord.Location = New System.Drawing.Point(3, 517)
        Me.gridRecord.Name = "gridRecord"
        Me.gridRecord.Size = New System.Drawing.Size(928, 126)
        Me.gridRecord.TabIndex = 103
        Me.gridRecord.TabStop = False
        '
        'PanelChart
        '
        Me.PanelChart.BackColor = System.Drawing.SystemColors.Window
        Me.PanelChart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelChart.Controls.Add(Me.lblClock)
        Me.PanelChart.Controls.Add(Me.nmcMaxAbsorbance)
        Me.PanelChart.Controls.Add(Me.PictureBox_Spectrum)
        Me.PanelChart.Location = New System.Drawing.Point(3, 3)
        Me.PanelChart.Name = "PanelChart"
        Me.PanelChart.Size = New System.Drawing.Size(650, 471)
        Me.PanelChart.TabIndex = 109
        '
        'lblClock
        '
        Me.lblClock.AutoSize = True
        Me.lblClock.Location = New System.Drawing.Point(510, 7)
        Me.lblClock.Name = "lblClock"
        Me.lblClock.Size = New System.Drawing.Size(34, 13)
        Me.lblClock.TabIndex = 4
        Me.lblClock.Text = "Clock"
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(27, 4)
        Me.nmcMaxAbsorbance.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(48, 20)
        Me.nmcMaxAbsorbance.TabIndex = 105
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {1, 0, 0, 0})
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
        'PanelData
        '
        Me.PanelData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelData.Controls.Add(Me.Label35)
        Me.PanelData.Controls.Add(Me.textboxSampleID)
        Me.PanelData.Controls.Add(Me.textboxIDNumber)
        Me.PanelData.Controls.Add(Me.Label1)
        Me.PanelData.Controls.Add(Me.comboboxMethod)
        Me.PanelData.Controls.Add(Me.Label39)
        Me.PanelData.Controls.Add(Me.nmcWave)
        Me.PanelData.Controls.Add(Me.Label40)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance)
        Me.PanelData.Controls.Add(Me.Label2)
        Me.PanelData.Controls.Add(Me.textboxAbsorbance02)
        Me.PanelData.Controls.Add(Me.buttonExportFullData)
        Me.PanelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.PanelData.Location = New System.Drawing.Point(655, 3)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(276, 471)
        Me.PanelData.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(21, 17)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 16)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Sample ID"
        '
        'textboxSampleID
        '
        Me.textboxSampleID.Location = New System.Drawing.Point(98, 14)
        Me.textboxSampleID.Name = "textboxSampleID"
        Me.textboxSampleID.Size = New System.Drawing.Size(108, 22)
        Me.textboxSampleID.TabIndex = 0
        Me.textboxSampleID.Text = "My Sample"
        '
        'textboxIDNumber
        '
        Me.textboxIDNumber.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIDNumber.Location = New System.Drawing.Point(212, 14)
        Me.textboxIDNumber.Name = "textboxIDNumber"
        Me.textboxIDNumber.ReadOnly = True
        Me.textboxIDNumber.Size = New System.Drawing.Size(45, 22)
        Me.textboxIDNumber.TabIndex = 1
        Me.textboxIDNumber.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Method"
        '
        'comboboxMethod
        '
        Me.comboboxMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboboxMethod.FormattingEnabled = True
        Me.comboboxMethod.Items.AddRange(New Object() {"Both", "1 mm", "0.2 mm"})
        Me.comboboxMethod.Location = New System.Drawing.Point(98, 42)
        Me.comboboxMethod.Name = "comboboxMethod"
        Me.comboboxMethod.Size = New System.Drawing.Size(159, 24)
        Me.comboboxMethod.TabIndex = 2
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(115, 116)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 16)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "SW nm"
        '
        'nmcWave
        '
        Me.nmcWave.Location = New System.Drawing.Point(175, 114)
        Me.nmcWave.Maximum = New Decimal(New Integer() {850, 0, 0, 0})
        Me.nmcWave.Minimum = New Decimal(New Integer() {220, 0, 0, 0})
        Me.nmcWave.Name = "nmcWave"
        Me.nmcWave.Size = New System.Drawing.Size(82, 22)
        Me.nmcWave.TabIndex = 12
        Me.nmcWave.Value = New Decimal(New Integer() {260, 0, 0, 0})
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(62, 145)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(104, 16)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "SW Abs (1.0 mm)"
        '
        'textboxAbsorbance
        '
        Me.textboxAbsorbance.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance.Location = New System.Drawing.Point(175, 142)
        Me.textboxAbsorbance.Name = "textboxAbsorbance"
        Me.textboxAbsorbance.ReadOnly = True
        Me.textboxAbsorbance.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance.TabIndex = 8
        Me.textboxAbsorbance.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "SW Abs (0.2 mm)"
        '
        'textboxAbsorbance02
        '
        Me.textboxAbsorbance02.BackColor = System.Drawing.SystemColors.Window
        Me.textboxAbsorbance02.Location = New System.Drawing.Point(175, 186)
        Me.textboxAbsorbance02.Name = "textboxAbsorbance02"
        Me.textboxAbsorbance02.ReadOnly = True
        Me.textboxAbsorbance02.Size = New System.Drawing.Size(82, 22)
        Me.textboxAbsorbance02.TabIndex = 17
        Me.textboxAbsorbance02.TabStop = False
        '
        'buttonExportFullData
        '
        Me.buttonExportFullData.Location = New System.Drawing.Point(7, 420)
        Me.buttonExportFullData.Name = "buttonExportFullData"
        Me.buttonExportFullData.Size = New System.Drawing.Size(250, 35)
        Me.buttonExportFullData.TabIndex = 27
        Me.buttonExportFullData.Text = "Save Selected Spectrum Data"
        '
        'PanelButton
        '
        Me.PanelButton.Controls.Add(Me.buttonMeasure)
        Me.PanelButton.Controls.Add(Me.buttonReport)
        Me.PanelButton.Controls.Add(Me.buttonSaveGraphic)
        Me.PanelButton.Controls.Add(Me.buttonClearData)
        Me.PanelButton.Controls.Add(Me.buttonBlank)
        Me.PanelButton.Controls.Add(Me.buttonExit)
        Me.PanelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.PanelButton.Location = New System.Drawing.Point(3, 477)
        Me.PanelButton.Name = "PanelButton"
        Me.PanelButton.Size = New System.Drawing.Size(928, 36)
        Me.PanelButton.TabIndex = 102
        '
        'buttonMeasure
        '
        Me.buttonMeasure.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonMeasure.Name = "buttonMeasure"
        Me.buttonMeasure.TabIndex = 6
        Me.buttonMeasure.Text = "Measure"
        '
        'buttonReport
        '
        Me.buttonReport.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonReport.Name = "buttonReport"
        Me.buttonReport.Size = New System.Drawing.Size(145, 36)
        Me.buttonReport.TabIndex = 5
        Me.buttonReport.Text = "Export to Excel "
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(140, 36)
        Me.buttonSaveGraphic.TabIndex = 4
        Me.buttonSaveGraphic.Text = "Save Graph"
        '
        'buttonClearData
        '
        Me.buttonClearData.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonClearData.Name = "buttonClearData"
        Me.buttonClearData.Size = New System.Drawing.Size(148, 36)
        Me.buttonClearData.TabIndex = 3
        Me.buttonClearData.Text = "Clear Data Table"
        '
        'buttonBlank
        '
        Me.buttonBlank.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonBlank.Name = "buttonBlank"
        Me.buttonBlank.Size = New System.Drawing.Size(110, 36)
        Me.buttonBlank.TabIndex = 2
        Me.buttonBlank.Text = "Blank"
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Left
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(110, 36)
        Me.buttonExit.TabIndex = 0
        Me.buttonExit.Text = "Exit"
        '
        'SystemTimer
        '
        Me.SystemTimer.Enabled = True
        Me.SystemTimer.Interval = 1000
        '
        'formUV_VIS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(934, 646)
        Me.Controls.Add(Me.gridRecord)
        Me.Controls.Add(Me.PanelButton)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.PanelChart)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "formUV_VIS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UV-Vis"
        CType(Me.gridRecord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelChart.ResumeLayout(False)
        Me.PanelChart.PerformLayout()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Spectrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        CType(Me.nmcWave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridRecord As System.Windows.Forms.DataGridView
    Friend WithEvents PanelChart As System.Windows.Forms.Panel
    Friend WithEvents lblClock As System.Windows.Forms.Label
    Friend WithEvents nmcMaxAbsorbance As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox_Spectrum As System.Windows.Forms.PictureBox
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents textboxSampleID As System.Windows.Forms.TextBox
    Friend WithEvents textboxIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboboxMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents nmcWave As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxAbsorbance02 As System.Windows.Forms.TextBox
    Friend WithEvents buttonExportFullData As System.Windows.Forms.Button
    Friend WithEvents PanelButton As System.Windows.Forms.Panel
    Friend WithEvents buttonMeasure As System.Windows.Forms.Button
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents buttonClearData As System.Windows.Forms.Button
    Friend WithEvents buttonBlank As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents SystemTimer As System.Windows.Forms.Timer
    Friend WithEvents bgwMoveBack As System.ComponentModel.BackgroundWorker
End Class
