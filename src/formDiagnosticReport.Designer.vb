<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDiagnosticReport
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
        Me.pnlReport = New System.Windows.Forms.Panel()
        Me.txtTester = New System.Windows.Forms.TextBox()
        Me.txtTestDate = New System.Windows.Forms.TextBox()
        Me.txtSoftwareVersion = New System.Windows.Forms.TextBox()
        Me.txtCCE = New System.Windows.Forms.TextBox()
        Me.txtDetectorSN = New System.Windows.Forms.TextBox()
        Me.lblTester = New System.Windows.Forms.Label()
        Me.lblTestDate = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtProductSN = New System.Windows.Forms.TextBox()
        Me.picSignature = New System.Windows.Forms.PictureBox()
        Me.cboProductModel = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridProductInfo = New System.Windows.Forms.DataGridView()
        Me.gridDiagnosticSummary = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pic02mm = New System.Windows.Forms.PictureBox()
        Me.pic10mm = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.pnlReport.SuspendLayout()
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridProductInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridDiagnosticSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic02mm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic10mm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlReport
        '
        Me.pnlReport.BackColor = System.Drawing.Color.White
        Me.pnlReport.Controls.Add(Me.txtTester)
        Me.pnlReport.Controls.Add(Me.txtTestDate)
        Me.pnlReport.Controls.Add(Me.txtSoftwareVersion)
        Me.pnlReport.Controls.Add(Me.txtCCE)
        Me.pnlReport.Controls.Add(Me.txtDetectorSN)
        Me.pnlReport.Controls.Add(Me.lblTester)
        Me.pnlReport.Controls.Add(Me.lblTestDate)
        Me.pnlReport.Controls.Add(Me.Label7)
        Me.pnlReport.Controls.Add(Me.Label6)
        Me.pnlReport.Controls.Add(Me.txtProductSN)
        Me.pnlReport.Controls.Add(Me.picSignature)
        Me.pnlReport.Controls.Add(Me.cboProductModel)
        Me.pnlReport.Controls.Add(Me.btnCancel)
        Me.pnlReport.Controls.Add(Me.btnPrint)
        Me.pnlReport.Controls.Add(Me.Label2)
        Me.pnlReport.Controls.Add(Me.gridProductInfo)
        Me.pnlReport.Controls.Add(Me.gridDiagnosticSummary)
        Me.pnlReport.Controls.Add(Me.Label5)
        Me.pnlReport.Controls.Add(Me.Label4)
        Me.pnlReport.Controls.Add(Me.Label3)
        Me.pnlReport.Controls.Add(Me.pic02mm)
        Me.pnlReport.Controls.Add(Me.pic10mm)
        Me.pnlReport.Controls.Add(Me.Label1)
        Me.pnlReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReport.Location = New System.Drawing.Point(0, 0)
        Me.pnlReport.Name = "pnlReport"
        Me.pnlReport.Size = New System.Drawing.Size(694, 760)
        Me.pnlReport.TabIndex = 0
        '
        'txtTester
        '
        Me.txtTester.Location = New System.Drawing.Point(226, 687)
        Me.txtTester.Multiline = True
        Me.txtTester.Name = "txtTester"
        Me.txtTester.Size = New System.Drawing.Size(108, 21)
        Me.txtTester.TabIndex = 149
        Me.txtTester.Text = "Jane Doe"
        '
        'txtTestDate
        '
        Me.txtTestDate.Location = New System.Drawing.Point(226, 648)
        Me.txtTestDate.Multiline = True
        Me.txtTestDate.Name = "txtTestDate"
        Me.txtTestDate.Size = New System.Drawing.Size(108, 21)
        Me.txtTestDate.TabIndex = 146
        Me.txtTestDate.Text = "Test Date"
        '
        'txtSoftwareVersion
        '
        Me.txtSoftwareVersion.Location = New System.Drawing.Point(523, 208)
        Me.txtSoftwareVersion.Multiline = True
        Me.txtSoftwareVersion.Name = "txtSoftwareVersion"
        Me.txtSoftwareVersion.Size = New System.Drawing.Size(146, 21)
        Me.txtSoftwareVersion.TabIndex = 145
        Me.txtSoftwareVersion.Text = "Software Version"
        '
        'txtCCE
        '
        Me.txtCCE.Location = New System.Drawing.Point(523, 242)
        Me.txtCCE.Multiline = True
        Me.txtCCE.Name = "txtCCE"
        Me.txtCCE.Size = New System.Drawing.Size(146, 21)
        Me.txtCCE.TabIndex = 144
        Me.txtCCE.Text = "CCE"
        '
        'txtDetectorSN
        '
        Me.txtDetectorSN.Location = New System.Drawing.Point(523, 181)
        Me.txtDetectorSN.Multiline = True
        Me.txtDetectorSN.Name = "txtDetectorSN"
        Me.txtDetectorSN.Size = New System.Drawing.Size(146, 21)
        Me.txtDetectorSN.TabIndex = 143
        Me.txtDetectorSN.Text = "Detector Serial Number"
        '
        'lblTester
        '
        Me.lblTester.AutoSize = True
        Me.lblTester.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTester.Location = New System.Drawing.Point(239, 709)
        Me.lblTester.Name = "lblTester"
        Me.lblTester.Size = New System.Drawing.Size(80, 16)
        Me.lblTester.TabIndex = 142
        Me.lblTester.Text = "Jane Doe"
        Me.lblTester.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTestDate
        '
        Me.lblTestDate.AutoSize = True
        Me.lblTestDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestDate.Location = New System.Drawing.Point(239, 668)
        Me.lblTestDate.Name = "lblTestDate"
        Me.lblTestDate.Size = New System.Drawing.Size(82, 16)
        Me.lblTestDate.TabIndex = 141
        Me.lblTestDate.Text = "04-18-2012"
        Me.lblTestDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(55, 709)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 16)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "Calibrated by:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(54, 668)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 16)
        Me.Label6.TabIndex = 139
        Me.Label6.Text = "Date Calibrated:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtProductSN
        '
        Me.txtProductSN.Location = New System.Drawing.Point(523, 154)
        Me.txtProductSN.Multiline = True
        Me.txtProductSN.Name = "txtProductSN"
        Me.txtProductSN.Size = New System.Drawing.Size(146, 21)
        Me.txtProductSN.TabIndex = 138
        Me.txtProductSN.Text = "Product Serial Number"
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(394, 675)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(100, 50)
        Me.picSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSignature.TabIndex = 137
        Me.picSignature.TabStop = False
        '
        'cboProductModel
        '
        Me.cboProductModel.FormattingEnabled = True
        Me.cboProductModel.ItemHeight = 13
        Me.cboProductModel.Items.AddRange(New Object() {"ASP3700", "BD1000", "BD1000+", "BD2000", "BD2000+", "Q5000", "SMA4000", "SMA4000+"})
        Me.cboProductModel.Location = New System.Drawing.Point(523, 127)
        Me.cboProductModel.MaximumSize = New System.Drawing.Size(300, 0)
        Me.cboProductModel.Name = "cboProductModel"
        Me.cboProductModel.Size = New System.Drawing.Size(146, 21)
        Me.cboProductModel.TabIndex = 136
        Me.cboProductModel.Text = "Product Model"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(586, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(83, 29)
        Me.btnCancel.TabIndex = 135
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(586, 37)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 29)
        Me.btnPrint.TabIndex = 134
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(55, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 16)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Product Information"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gridProductInfo
        '
        Me.gridProductInfo.AllowUserToAddRows = False
        Me.gridProductInfo.AllowUserToDeleteRows = False
        Me.gridProductInfo.AllowUserToResizeColumns = False
        Me.gridProductInfo.AllowUserToResizeRows = False
        Me.gridProductInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridProductInfo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridProductInfo.Enabled = false
        Me.gridProductInfo.Location = New System.Drawing.Point(57, 127)
        Me.gridProductInfo.Name = "gridProductInfo"
        Me.gridProductInfo.ReadOnly = true
        Me.gridProductInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridProductInfo.Size = New System.Drawing.Size(428, 110)
        Me.gridProductInfo.TabIndex = 132
        Me.gridProductInfo.TabStop = false
        '
        'gridDiagnosticSummary
        '
        Me.gridDiagnosticSummary.AllowUserToAddRows = False
        Me.gridDiagnosticSummary.AllowUserToDeleteRows = False
        Me.gridDiagnosticSummary.AllowUserToResizeColumns = False
        Me.gridDiagnosticSummary.AllowUserToResizeRows = False
        Me.gridDiagnosticSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDiagnosticSummary.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridDiagnosticSummary.Enabled = false
        Me.gridDiagnosticSummary.Location = New System.Drawing.Point(57, 495)
        Me.gridDiagnosticSummary.Name = "gridDiagnosticSummary"
        Me.gridDiagnosticSummary.ReadOnly = true
        Me.gridDiagnosticSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.gridDiagnosticSummary.Size = New System.Drawing.Size(583, 133)
        Me.gridDiagnosticSummary.TabIndex = 131
        Me.gridDiagnosticSummary.TabStop = false
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(54, 476)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Diagnostic Summary"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(361, 271)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(233, 16)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Measurement Variation ( 0.2 mm)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 271)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 16)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Measurement Variation ( 1.0 mm)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic02mm
        '
        Me.pic02mm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic02mm.Location = New System.Drawing.Point(364, 294)
        Me.pic02mm.Name = "pic02mm"
        Me.pic02mm.Size = New System.Drawing.Size(276, 157)
        Me.pic02mm.TabIndex = 127
        Me.pic02mm.TabStop = False
        '
        'pic10mm
        '
        Me.pic10mm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic10mm.Location = New System.Drawing.Point(58, 294)
        Me.pic10mm.Name = "pic10mm"
        Me.pic10mm.Size = New System.Drawing.Size(276, 157)
        Me.pic10mm.TabIndex = 126
        Me.pic10mm.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(167, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 39)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Diagnostic Report"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'formDiagnosticReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 760)
        Me.Controls.Add(Me.pnlReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "formDiagnosticReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnostic Report"
        Me.pnlReport.ResumeLayout(false)
        Me.pnlReport.PerformLayout
        CType(Me.picSignature,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.gridProductInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.gridDiagnosticSummary,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pic02mm,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pic10mm,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pnlReport As System.Windows.Forms.Panel
    Friend WithEvents cboProductModel As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gridProductInfo As System.Windows.Forms.DataGridView
    Friend WithEvents gridDiagnosticSummary As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pic02mm As System.Windows.Forms.PictureBox
    Friend WithEvents pic10mm As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents txtProductSN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTester As System.Windows.Forms.Label
    Friend WithEvents lblTestDate As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDetectorSN As System.Windows.Forms.TextBox
    Friend WithEvents txtCCE As System.Windows.Forms.TextBox
    Friend WithEvents txtSoftwareVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtTestDate As System.Windows.Forms.TextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents txtTester As System.Windows.Forms.TextBox
End Class
