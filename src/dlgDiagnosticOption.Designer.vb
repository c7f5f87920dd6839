<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDiagnosticOption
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpDiagnostic = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCCE_Diagnostic10mm = New System.Windows.Forms.TextBox()
        Me.txtCCE_Diagnostic02mm = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCCE_Calibration10mm = New System.Windows.Forms.TextBox()
        Me.optDiagnostic = New System.Windows.Forms.RadioButton()
        Me.txtCCE_Calibration02mm = New System.Windows.Forms.TextBox()
        Me.optCalibration = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.buttoneApplyCCE = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCCE_Current10mm = New System.Windows.Forms.TextBox()
        Me.txtCCE_Current02mm = New System.Windows.Forms.TextBox()
        Me.txtTarget10mm = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTarget02mm = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDetectorModel = New System.Windows.Forms.TextBox()
        Me.txtDetectorSN = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpDiagnostic.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(187, 552)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(170, 34)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(3, 4)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(78, 26)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(88, 4)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 26)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'grpDiagnostic
        '
        Me.grpDiagnostic.Controls.Add(Me.Label6)
        Me.grpDiagnostic.Controls.Add(Me.Label4)
        Me.grpDiagnostic.Controls.Add(Me.Label7)
        Me.grpDiagnostic.Controls.Add(Me.txtCCE_Diagnostic10mm)
        Me.grpDiagnostic.Controls.Add(Me.txtCCE_Diagnostic02mm)
        Me.grpDiagnostic.Controls.Add(Me.Label5)
        Me.grpDiagnostic.Controls.Add(Me.txtCCE_Calibration10mm)
        Me.grpDiagnostic.Controls.Add(Me.optDiagnostic)
        Me.grpDiagnostic.Controls.Add(Me.txtCCE_Calibration02mm)
        Me.grpDiagnostic.Controls.Add(Me.optCalibration)
        Me.grpDiagnostic.Location = New System.Drawing.Point(14, 14)
        Me.grpDiagnostic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpDiagnostic.Name = "grpDiagnostic"
        Me.grpDiagnostic.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpDiagnostic.Size = New System.Drawing.Size(339, 239)
        Me.grpDiagnostic.TabIndex = 2
        Me.grpDiagnostic.TabStop = False
        Me.grpDiagnostic.Text = "Diagnostic Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(63, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 15)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "CCE @ 0.2 mm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(63, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "CCE @ 0.2 mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(63, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 15)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "CCE @ 1.0 mm"
        '
        'txtCCE_Diagnostic10mm
        '
        Me.txtCCE_Diagnostic10mm.Location = New System.Drawing.Point(160, 165)
        Me.txtCCE_Diagnostic10mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Diagnostic10mm.Name = "txtCCE_Diagnostic10mm"
        Me.txtCCE_Diagnostic10mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Diagnostic10mm.TabIndex = 18
        Me.txtCCE_Diagnostic10mm.Text = "1.0000"
        '
        'txtCCE_Diagnostic02mm
        '
        Me.txtCCE_Diagnostic02mm.Location = New System.Drawing.Point(160, 195)
        Me.txtCCE_Diagnostic02mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Diagnostic02mm.Name = "txtCCE_Diagnostic02mm"
        Me.txtCCE_Diagnostic02mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Diagnostic02mm.TabIndex = 16
        Me.txtCCE_Diagnostic02mm.Text = "1.0000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(63, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "CCE @ 1.0 mm"
        '
        'txtCCE_Calibration10mm
        '
        Me.txtCCE_Calibration10mm.Enabled = False
        Me.txtCCE_Calibration10mm.Location = New System.Drawing.Point(160, 56)
        Me.txtCCE_Calibration10mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Calibration10mm.Name = "txtCCE_Calibration10mm"
        Me.txtCCE_Calibration10mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Calibration10mm.TabIndex = 18
        Me.txtCCE_Calibration10mm.Text = "1.0000"
        '
        'optDiagnostic
        '
        Me.optDiagnostic.AutoSize = True
        Me.optDiagnostic.Location = New System.Drawing.Point(29, 130)
        Me.optDiagnostic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optDiagnostic.Name = "optDiagnostic"
        Me.optDiagnostic.Size = New System.Drawing.Size(84, 19)
        Me.optDiagnostic.TabIndex = 0
        Me.optDiagnostic.Text = "Diagnostic"
        Me.optDiagnostic.UseVisualStyleBackColor = True
        '
        'txtCCE_Calibration02mm
        '
        Me.txtCCE_Calibration02mm.Enabled = False
        Me.txtCCE_Calibration02mm.Location = New System.Drawing.Point(160, 86)
        Me.txtCCE_Calibration02mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Calibration02mm.Name = "txtCCE_Calibration02mm"
        Me.txtCCE_Calibration02mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Calibration02mm.TabIndex = 16
        Me.txtCCE_Calibration02mm.Text = "1.0000"
        '
        'optCalibration
        '
        Me.optCalibration.AutoSize = True
        Me.optCalibration.Checked = True
        Me.optCalibration.Location = New System.Drawing.Point(29, 30)
        Me.optCalibration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.optCalibration.Name = "optCalibration"
        Me.optCalibration.Size = New System.Drawing.Size(87, 19)
        Me.optCalibration.TabIndex = 5
        Me.optCalibration.TabStop = True
        Me.optCalibration.Text = "Calibration"
        Me.optCalibration.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 353)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 15)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Current CCE @ 0.2 mm"
        '
        'buttoneApplyCCE
        '
        Me.buttoneApplyCCE.Location = New System.Drawing.Point(174, 270)
        Me.buttoneApplyCCE.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttoneApplyCCE.Name = "buttoneApplyCCE"
        Me.buttoneApplyCCE.Size = New System.Drawing.Size(164, 32)
        Me.buttoneApplyCCE.TabIndex = 22
        Me.buttoneApplyCCE.Text = "Apply CCE to Current"
        Me.buttoneApplyCCE.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Current CCE @ 1.0 mm"
        '
        'txtCCE_Current10mm
        '
        Me.txtCCE_Current10mm.Enabled = False
        Me.txtCCE_Current10mm.Location = New System.Drawing.Point(174, 320)
        Me.txtCCE_Current10mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Current10mm.Name = "txtCCE_Current10mm"
        Me.txtCCE_Current10mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Current10mm.TabIndex = 26
        Me.txtCCE_Current10mm.Text = "1.0000"
        '
        'txtCCE_Current02mm
        '
        Me.txtCCE_Current02mm.Enabled = False
        Me.txtCCE_Current02mm.Location = New System.Drawing.Point(174, 350)
        Me.txtCCE_Current02mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCCE_Current02mm.Name = "txtCCE_Current02mm"
        Me.txtCCE_Current02mm.Size = New System.Drawing.Size(164, 21)
        Me.txtCCE_Current02mm.TabIndex = 25
        Me.txtCCE_Current02mm.Text = "1.0000"
        '
        'txtTarget10mm
        '
        Me.txtTarget10mm.Location = New System.Drawing.Point(174, 398)
        Me.txtTarget10mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTarget10mm.Name = "txtTarget10mm"
        Me.txtTarget10mm.Size = New System.Drawing.Size(164, 21)
        Me.txtTarget10mm.TabIndex = 4
        Me.txtTarget10mm.Text = "0.6740"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(62, 401)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Target @ 1.0 mm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(62, 431)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Target @ 0.2 mm"
        '
        'txtTarget02mm
        '
        Me.txtTarget02mm.Enabled = False
        Me.txtTarget02mm.Location = New System.Drawing.Point(174, 428)
        Me.txtTarget02mm.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTarget02mm.Name = "txtTarget02mm"
        Me.txtTarget02mm.Size = New System.Drawing.Size(164, 21)
        Me.txtTarget02mm.TabIndex = 7
        Me.txtTarget02mm.Text = "0.1348"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(70, 491)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 15)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Detector S/N"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(70, 461)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Detector Model"
        '
        'txtDetectorModel
        '
        Me.txtDetectorModel.Enabled = False
        Me.txtDetectorModel.Location = New System.Drawing.Point(174, 458)
        Me.txtDetectorModel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDetectorModel.Name = "txtDetectorModel"
        Me.txtDetectorModel.Size = New System.Drawing.Size(164, 21)
        Me.txtDetectorModel.TabIndex = 22
        Me.txtDetectorModel.Text = "Detector Model Number"
        '
        'txtDetectorSN
        '
        Me.txtDetectorSN.Enabled = False
        Me.txtDetectorSN.Location = New System.Drawing.Point(174, 488)
        Me.txtDetectorSN.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDetectorSN.Name = "txtDetectorSN"
        Me.txtDetectorSN.Size = New System.Drawing.Size(164, 21)
        Me.txtDetectorSN.TabIndex = 21
        Me.txtDetectorSN.Text = "Detector S/N"
        '
        'dlgDiagnosticOption
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(371, 600)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.buttoneApplyCCE)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDetectorModel)
        Me.Controls.Add(Me.txtCCE_Current10mm)
        Me.Controls.Add(Me.txtDetectorSN)
        Me.Controls.Add(Me.txtCCE_Current02mm)
        Me.Controls.Add(Me.grpDiagnostic)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.txtTarget02mm)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTarget10mm)
        Me.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDiagnosticOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpDiagnostic.ResumeLayout(False)
        Me.grpDiagnostic.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpDiagnostic As System.Windows.Forms.GroupBox
    Friend WithEvents txtTarget02mm As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTarget10mm As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optDiagnostic As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCCE_Diagnostic10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtCCE_Diagnostic02mm As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCCE_Calibration10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtCCE_Calibration02mm As System.Windows.Forms.TextBox
    Friend WithEvents optCalibration As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDetectorModel As System.Windows.Forms.TextBox
    Friend WithEvents txtDetectorSN As System.Windows.Forms.TextBox
    Friend WithEvents buttoneApplyCCE As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCCE_Current10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtCCE_Current02mm As System.Windows.Forms.TextBox
End Class
