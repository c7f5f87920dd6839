<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProductInfo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProductModel = New System.Windows.Forms.Label()
        Me.txtProductModel = New System.Windows.Forms.TextBox()
        Me.lblProductSerialNumber = New System.Windows.Forms.Label()
        Me.txtProductSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblDetectorSerialNumber = New System.Windows.Forms.Label()
        Me.txtDetectorSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblLightSerialNumber = New System.Windows.Forms.Label()
        Me.txtLightSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblSoftwareVersion = New System.Windows.Forms.Label()
        Me.txtSoftwareVersion = New System.Windows.Forms.TextBox()
        Me.lblOperator = New System.Windows.Forms.Label()
        Me.txtOperator = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProductModel
        '
        Me.lblProductModel.AutoSize = True
        Me.lblProductModel.Location = New System.Drawing.Point(12, 15)
        Me.lblProductModel.Name = "lblProductModel"
        Me.lblProductModel.Text = "Product Model:"
        '
        'txtProductModel
        '
        Me.txtProductModel.Location = New System.Drawing.Point(130, 12)
        Me.txtProductModel.Name = "txtProductModel"
        Me.txtProductModel.Size = New System.Drawing.Size(180, 20)
        Me.txtProductModel.TabIndex = 0
        '
        'lblProductSerialNumber
        '
        Me.lblProductSerialNumber.AutoSize = True
        Me.lblProductSerialNumber.Location = New System.Drawing.Point(12, 43)
        Me.lblProductSerialNumber.Name = "lblProductSerialNumber"
        Me.lblProductSerialNumber.Text = "Product Serial No.:"
        '
        'txtProductSerialNumber
        '
        Me.txtProductSerialNumber.Location = New System.Drawing.Point(130, 40)
        Me.txtProductSerialNumber.Name = "txtProductSerialNumber"
        Me.txtProductSerialNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtProductSerialNumber.TabIndex = 1
        '
        'lblDetectorSerialNumber
        '
        Me.lblDetectorSerialNumber.AutoSize = True
        Me.lblDetectorSerialNumber.Location = New System.Drawing.Point(12, 71)
        Me.lblDetectorSerialNumber.Name = "lblDetectorSerialNumber"
        Me.lblDetectorSerialNumber.Text = "Detector Serial No.:"
        '
        'txtDetectorSerialNumber
        '
        Me.txtDetectorSerialNumber.Location = New System.Drawing.Point(130, 68)
        Me.txtDetectorSerialNumber.Name = "txtDetectorSerialNumber"
        Me.txtDetectorSerialNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtDetectorSerialNumber.TabIndex = 2
        '
        'lblLightSerialNumber
        '
        Me.lblLightSerialNumber.AutoSize = True
        Me.lblLightSerialNumber.Location = New System.Drawing.Point(12, 99)
        Me.lblLightSerialNumber.Name = "lblLightSerialNumber"
        Me.lblLightSerialNumber.Text = "Light Serial No.:"
        '
        'txtLightSerialNumber
        '
        Me.txtLightSerialNumber.Location = New System.Drawing.Point(130, 96)
        Me.txtLightSerialNumber.Name = "txtLightSerialNumber"
        Me.txtLightSerialNumber.Size = New System.Drawing.Size(180, 20)
        Me.txtLightSerialNumber.TabIndex = 3
        '
        'lblSoftwareVersion
        '
        Me.lblSoftwareVersion.AutoSize = True
        Me.lblSoftwareVersion.Location = New System.Drawing.Point(12, 127)
        Me.lblSoftwareVersion.Name = "lblSoftwareVersion"
        Me.lblSoftwareVersion.Text = "Software Version:"
        '
        'txtSoftwareVersion
        '
        Me.txtSoftwareVersion.Location = New System.Drawing.Point(130, 124)
        Me.txtSoftwareVersion.Name = "txtSoftwareVersion"
        Me.txtSoftwareVersion.Size = New System.Drawing.Size(180, 20)
        Me.txtSoftwareVersion.TabIndex = 4
        '
        'lblOperator
        '
        Me.lblOperator.AutoSize = True
        Me.lblOperator.Location = New System.Drawing.Point(12, 155)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Text = "Operator:"
        '
        'txtOperator
        '
        Me.txtOperator.Location = New System.Drawing.Point(130, 152)
        Me.txtOperator.Name = "txtOperator"
        Me.txtOperator.Size = New System.Drawing.Size(180, 20)
        Me.txtOperator.TabIndex = 5
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(154, 186)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(235, 186)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "Cancel"
        '
        'dlgProductInfo
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 221)
        Me.Controls.Add(Me.lblProductModel)
        Me.Controls.Add(Me.txtProductModel)
        Me.Controls.Add(Me.lblProductSerialNumber)
        Me.Controls.Add(Me.txtProductSerialNumber)
        Me.Controls.Add(Me.lblDetectorSerialNumber)
        Me.Controls.Add(Me.txtDetectorSerialNumber)
        Me.Controls.Add(Me.lblLightSerialNumber)
        Me.Controls.Add(Me.txtLightSerialNumber)
        Me.Controls.Add(Me.lblSoftwareVersion)
        Me.Controls.Add(Me.txtSoftwareVersion)
        Me.Controls.Add(Me.lblOperator)
        Me.Controls.Add(Me.txtOperator)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgProductInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProductModel As System.Windows.Forms.Label
    Friend WithEvents txtProductModel As System.Windows.Forms.TextBox
    Friend WithEvents lblProductSerialNumber As System.Windows.Forms.Label
    Friend WithEvents txtProductSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDetectorSerialNumber As System.Windows.Forms.Label
    Friend WithEvents txtDetectorSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLightSerialNumber As System.Windows.Forms.Label
    Friend WithEvents txtLightSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSoftwareVersion As System.Windows.Forms.Label
    Friend WithEvents txtSoftwareVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblOperator As System.Windows.Forms.Label
    Friend WithEvents txtOperator As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
