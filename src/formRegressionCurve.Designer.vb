<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formRegressionCurve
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formRegressionCurve))
        Me.picRegressionCurve = New System.Windows.Forms.PictureBox()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.gridAbsorbance = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmWaveLength = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAverageAbsorbance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbsorbance1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbsorbance2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbsorbance3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbsorbance4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAbsorbance5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnIgnoreSelected = New System.Windows.Forms.Button()
        Me.btnDeleteSelected = New System.Windows.Forms.Button()
        Me.buttonSaveGraphic = New System.Windows.Forms.Button()
        Me.textboxIntercept = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textboxSlope = New System.Windows.Forms.TextBox()
        Me.ConnectionMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtCoefficientDetermination = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPoints = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnExportData = New System.Windows.Forms.Button()
        Me.txtRegressionEquation = New System.Windows.Forms.TextBox()
        Me.nmcMaxAbsorbance = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SplitContainerA = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerB = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        CType(Me.picRegressionCurve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SplitContainerA.Panel1.SuspendLayout()
        Me.SplitContainerA.Panel2.SuspendLayout()
        Me.SplitContainerA.SuspendLayout()
        Me.SplitContainerB.Panel1.SuspendLayout()
        Me.SplitContainerB.Panel2.SuspendLayout()
        Me.SplitContainerB.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'picRegressionCurve
        '
        Me.picRegressionCurve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRegressionCurve.Location = New System.Drawing.Point(0, 0)
        Me.picRegressionCurve.Name = "picRegressionCurve"
        Me.picRegressionCurve.Size = New System.Drawing.Size(647, 413)
        Me.picRegressionCurve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRegressionCurve.TabIndex = 1
        Me.picRegressionCurve.TabStop = False
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonExit.Location = New System.Drawing.Point(2, 82)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(210, 40)
        Me.buttonExit.TabIndex = 4
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'gridAbsorbance
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridAbsorbance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridAbsorbance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAbsorbance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.clmNumber, Me.clmWaveLength, Me.clmAverageAbsorbance, Me.clmAbsorbance1, Me.clmAbsorbance2, Me.clmAbsorbance3, Me.clmAbsorbance4, Me.clmAbsorbance5})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridAbsorbance.DefaultCellStyle = DataGridViewCellStyle4
        Me.gridAbsorbance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridAbsorbance.Location = New System.Drawing.Point(0, 0)
        Me.gridAbsorbance.Name = "gridAbsorbance"
        Me.gridAbsorbance.ReadOnly = True
        Me.gridAbsorbance.RowTemplate.Height = 23
        Me.gridAbsorbance.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridAbsorbance.Size = New System.Drawing.Size(647, 220)
        Me.gridAbsorbance.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column1.Width = 20
        '
        'clmNumber
        '
        Me.clmNumber.HeaderText = "Name"
        Me.clmNumber.Name = "clmNumber"
        Me.clmNumber.ReadOnly = True
        Me.clmNumber.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmNumber.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmNumber.Width = 70
        '
        'clmWaveLength
        '
        Me.clmWaveLength.HeaderText = "Concentration"
        Me.clmWaveLength.Name = "clmWaveLength"
        Me.clmWaveLength.ReadOnly = True
        Me.clmWaveLength.Width = 80
        '
        'clmAverageAbsorbance
        '
        Me.clmAverageAbsorbance.HeaderText = "Average Absorbance"
        Me.clmAverageAbsorbance.Name = "clmAverageAbsorbance"
        Me.clmAverageAbsorbance.ReadOnly = True
        Me.clmAverageAbsorbance.Width = 80
        '
        'clmAbsorbance1
        '
        Me.clmAbsorbance1.HeaderText = "Absorbance1"
        Me.clmAbsorbance1.Name = "clmAbsorbance1"
        Me.clmAbsorbance1.ReadOnly = True
        Me.clmAbsorbance1.Width = 80
        '
        'clmAbsorbance2
        '
        Me.clmAbsorbance2.HeaderText = "Absorbance2"
        Me.clmAbsorbance2.Name = "clmAbsorbance2"
        Me.clmAbsorbance2.ReadOnly = True
        Me.clmAbsorbance2.Width = 80
        '
        'clmAbsorbance3
        '
        Me.clmAbsorbance3.HeaderText = "Absorbance3"
        Me.clmAbsorbance3.Name = "clmAbsorbance3"
        Me.clmAbsorbance3.ReadOnly = True
        Me.clmAbsorbance3.Width = 80
        '
        'clmAbsorbance4
        '
        Me.clmAbsorbance4.HeaderText = "Absorbance4"
        Me.clmAbsorbance4.Name = "clmAbsorbance4"
        Me.clmAbsorbance4.ReadOnly = True
        Me.clmAbsorbance4.Width = 80
        '
        'clmAbsorbance5
        '
        Me.clmAbsorbance5.HeaderText = "Absorbance5"
        Me.clmAbsorbance5.Name = "clmAbsorbance5"
        Me.clmAbsorbance5.ReadOnly = True
        Me.clmAbsorbance5.Width = 80
        '
        'btnIgnoreSelected
        '
        Me.btnIgnoreSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnIgnoreSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIgnoreSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIgnoreSelected.Location = New System.Drawing.Point(2, 10)
        Me.btnIgnoreSelected.Name = "btnIgnoreSelected"
        Me.btnIgnoreSelected.Size = New System.Drawing.Size(210, 40)
        Me.btnIgnoreSelected.TabIndex = 8
        Me.btnIgnoreSelected.Text = "Ignore"
        Me.btnIgnoreSelected.UseVisualStyleBackColor = True
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDeleteSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteSelected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteSelected.Location = New System.Drawing.Point(2, 50)
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Size = New System.Drawing.Size(210, 40)
        Me.btnDeleteSelected.TabIndex = 9
        Me.btnDeleteSelected.Text = "Delete"
        Me.btnDeleteSelected.UseVisualStyleBackColor = True
        '
        'buttonSaveGraphic
        '
        Me.buttonSaveGraphic.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttonSaveGraphic.Location = New System.Drawing.Point(2, 42)
        Me.buttonSaveGraphic.Name = "buttonSaveGraphic"
        Me.buttonSaveGraphic.Size = New System.Drawing.Size(210, 40)
        Me.buttonSaveGraphic.TabIndex = 12
        Me.buttonSaveGraphic.Text = "Save Graph"
        Me.buttonSaveGraphic.UseVisualStyleBackColor = True
        '
        'textboxIntercept
        '
        Me.textboxIntercept.BackColor = System.Drawing.SystemColors.Window
        Me.textboxIntercept.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.textboxIntercept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxIntercept.Location = New System.Drawing.Point(5, 32)
        Me.textboxIntercept.Name = "textboxIntercept"
        Me.textboxIntercept.ReadOnly = True
        Me.textboxIntercept.Size = New System.Drawing.Size(197, 22)
        Me.textboxIntercept.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label1.Size = New System.Drawing.Size(59, 21)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Intercept"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label2.Size = New System.Drawing.Size(44, 21)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Slope"
        '
        'textboxSlope
        '
        Me.textboxSlope.BackColor = System.Drawing.SystemColors.Window
        Me.textboxSlope.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.textboxSlope.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxSlope.Location = New System.Drawing.Point(5, 32)
        Me.textboxSlope.Name = "textboxSlope"
        Me.textboxSlope.ReadOnly = True
        Me.textboxSlope.Size = New System.Drawing.Size(197, 22)
        Me.textboxSlope.TabIndex = 15
        '
        'ConnectionMonitor
        '
        Me.ConnectionMonitor.Enabled = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label3.Size = New System.Drawing.Size(72, 21)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "R-squared"
        '
        'txtCoefficientDetermination
        '
        Me.txtCoefficientDetermination.BackColor = System.Drawing.SystemColors.Window
        Me.txtCoefficientDetermination.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtCoefficientDetermination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoefficientDetermination.Location = New System.Drawing.Point(5, 32)
        Me.txtCoefficientDetermination.Name = "txtCoefficientDetermination"
        Me.txtCoefficientDetermination.ReadOnly = True
        Me.txtCoefficientDetermination.Size = New System.Drawing.Size(197, 22)
        Me.txtCoefficientDetermination.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label6.Size = New System.Drawing.Size(45, 21)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Points"
        '
        'txtPoints
        '
        Me.txtPoints.BackColor = System.Drawing.SystemColors.Window
        Me.txtPoints.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoints.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPoints.Location = New System.Drawing.Point(5, 32)
        Me.txtPoints.Name = "txtPoints"
        Me.txtPoints.ReadOnly = True
        Me.txtPoints.Size = New System.Drawing.Size(197, 22)
        Me.txtPoints.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Label5.Size = New System.Drawing.Size(137, 21)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Regression Equation:"
        '
        'btnExportData
        '
        Me.btnExportData.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnExportData.Location = New System.Drawing.Point(2, 2)
        Me.btnExportData.Margin = New System.Windows.Forms.Padding(0)
        Me.btnExportData.Name = "btnExportData"
        Me.btnExportData.Size = New System.Drawing.Size(210, 40)
        Me.btnExportData.TabIndex = 23
        Me.btnExportData.Text = "Export to Excel"
        Me.btnExportData.UseVisualStyleBackColor = True
        '
        'txtRegressionEquation
        '
        Me.txtRegressionEquation.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegressionEquation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtRegressionEquation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegressionEquation.Location = New System.Drawing.Point(5, 32)
        Me.txtRegressionEquation.Name = "txtRegressionEquation"
        Me.txtRegressionEquation.ReadOnly = True
        Me.txtRegressionEquation.Size = New System.Drawing.Size(197, 22)
        Me.txtRegressionEquation.TabIndex = 24
        Me.txtRegressionEquation.Text = "Y = Intercept + Slope + X"
        '
        'nmcMaxAbsorbance
        '
        Me.nmcMaxAbsorbance.DecimalPlaces = 1
        Me.nmcMaxAbsorbance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nmcMaxAbsorbance.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Location = New System.Drawing.Point(10, 3)
        Me.nmcMaxAbsorbance.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nmcMaxAbsorbance.Name = "nmcMaxAbsorbance"
        Me.nmcMaxAbsorbance.Size = New System.Drawing.Size(61, 20)
        Me.nmcMaxAbsorbance.TabIndex = 116
        Me.nmcMaxAbsorbance.Value = New Decimal(New Integer() {20, 0, 0, 65536})
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.btnExportData)
        Me.Panel1.Controls.Add(Me.buttonSaveGraphic)
        Me.Panel1.Controls.Add(Me.buttonExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 515)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2, 2, 5, 5)
        Me.Panel1.Size = New System.Drawing.Size(217, 127)
        Me.Panel1.TabIndex = 117
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.nmcMaxAbsorbance)
        Me.Panel2.Controls.Add(Me.picRegressionCurve)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(647, 413)
        Me.Panel2.TabIndex = 118
        '
        'Panel3
        '
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.btnDeleteSelected)
        Me.Panel3.Controls.Add(Me.btnIgnoreSelected)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(2, 10, 5, 130)
        Me.Panel3.Size = New System.Drawing.Size(217, 220)
        Me.Panel3.TabIndex = 119
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainerA)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(2, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(868, 642)
        Me.Panel4.TabIndex = 120
        '
        'SplitContainerA
        '
        Me.SplitContainerA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerA.IsSplitterFixed = True
        Me.SplitContainerA.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerA.Name = "SplitContainerA"
        '
        'SplitContainerA.Panel1
        '
        Me.SplitContainerA.Panel1.Controls.Add(Me.SplitContainerB)
        '
        'SplitContainerA.Panel2
        '
        Me.SplitContainerA.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainerA.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainerA.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerA.Size = New System.Drawing.Size(868, 642)
        Me.SplitContainerA.SplitterDistance = 647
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
        Me.SplitContainerB.Panel1.Controls.Add(Me.gridAbsorbance)
        '
        'SplitContainerB.Panel2
        '
        Me.SplitContainerB.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainerB.Panel2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.SplitContainerB.Size = New System.Drawing.Size(647, 642)
        Me.SplitContainerB.SplitterDistance = 220
        Me.SplitContainerB.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panel10)
        Me.Panel5.Controls.Add(Me.Panel9)
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 220)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.Panel5.Size = New System.Drawing.Size(217, 295)
        Me.Panel5.TabIndex = 121
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Label5)
        Me.Panel10.Controls.Add(Me.txtRegressionEquation)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(5, 236)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.Panel10.Size = New System.Drawing.Size(207, 59)
        Me.Panel10.TabIndex = 28
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.textboxSlope)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(5, 177)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.Panel9.Size = New System.Drawing.Size(207, 59)
        Me.Panel9.TabIndex = 28
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.textboxIntercept)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(5, 118)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.Panel8.Size = New System.Drawing.Size(207, 59)
        Me.Panel8.TabIndex = 27
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.txtCoefficientDetermination)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(5, 59)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.Panel7.Size = New System.Drawing.Size(207, 59)
        Me.Panel7.TabIndex = 26
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.txtPoints)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(5, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(5, 10, 5, 5)
        Me.Panel6.Size = New System.Drawing.Size(207, 59)
        Me.Panel6.TabIndex = 25
        '
        'formRegressionCurve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(872, 646)
        Me.Controls.Add(Me.Panel4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(888, 711)
        Me.MinimumSize = New System.Drawing.Size(888, 669)
        Me.Name = "formRegressionCurve"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regression Curve"
        CType(Me.picRegressionCurve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmcMaxAbsorbance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainerA.Panel1.ResumeLayout(False)
        Me.SplitContainerA.Panel2.ResumeLayout(False)
        Me.SplitContainerA.Panel2.PerformLayout()
        Me.SplitContainerA.ResumeLayout(False)
        Me.SplitContainerB.Panel1.ResumeLayout(False)
        Me.SplitContainerB.Panel2.ResumeLayout(False)
        Me.SplitContainerB.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picRegressionCurve As System.Windows.Forms.PictureBox
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents gridAbsorbance As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmWaveLength As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAverageAbsorbance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsorbance1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsorbance2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsorbance3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsorbance4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAbsorbance5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnIgnoreSelected As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents buttonSaveGraphic As System.Windows.Forms.Button
    Friend WithEvents textboxIntercept As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxSlope As System.Windows.Forms.TextBox
    Friend WithEvents ConnectionMonitor As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCoefficientDetermination As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPoints As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnExportData As System.Windows.Forms.Button
    Friend WithEvents txtRegressionEquation As System.Windows.Forms.TextBox
    Friend WithEvents nmcMaxAbsorbance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainerA As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerB As System.Windows.Forms.SplitContainer
End Class
