<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCorrectionInput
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
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents textboxRatio1 As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formCorrectionInput))
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.textboxRatio1 = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.textboxRatio2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.textboxTime1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.textboxTime2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.labelOldCCE = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(41, 50)
        Me.UsernameLabel.MaximumSize = New System.Drawing.Size(94, 26)
        Me.UsernameLabel.MinimumSize = New System.Drawing.Size(94, 26)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UsernameLabel.Size = New System.Drawing.Size(94, 26)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "Input CCE No.:"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textboxRatio1
        '
        Me.textboxRatio1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxRatio1.Location = New System.Drawing.Point(138, 50)
        Me.textboxRatio1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxRatio1.MaxLength = 8
        Me.textboxRatio1.Name = "textboxRatio1"
        Me.textboxRatio1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textboxRatio1.Size = New System.Drawing.Size(60, 22)
        Me.textboxRatio1.TabIndex = 1
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(154, 142)
        Me.OK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 28)
        Me.OK.TabIndex = 5
        Me.OK.Text = "&OK"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(233, 142)
        Me.Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 28)
        Me.Cancel.TabIndex = 6
        Me.Cancel.Text = "&Cancel"
        '
        'textboxRatio2
        '
        Me.textboxRatio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxRatio2.Location = New System.Drawing.Point(138, 88)
        Me.textboxRatio2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxRatio2.MaxLength = 8
        Me.textboxRatio2.Name = "textboxRatio2"
        Me.textboxRatio2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textboxRatio2.Size = New System.Drawing.Size(60, 22)
        Me.textboxRatio2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(108, 26)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Confirm CCE No.:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textboxTime1
        '
        Me.textboxTime1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTime1.Location = New System.Drawing.Point(236, 50)
        Me.textboxTime1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxTime1.MaxLength = 10
        Me.textboxTime1.Name = "textboxTime1"
        Me.textboxTime1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textboxTime1.Size = New System.Drawing.Size(72, 22)
        Me.textboxTime1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(206, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 26)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "_"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'textboxTime2
        '
        Me.textboxTime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textboxTime2.Location = New System.Drawing.Point(236, 88)
        Me.textboxTime2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxTime2.MaxLength = 10
        Me.textboxTime2.Name = "textboxTime2"
        Me.textboxTime2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textboxTime2.Size = New System.Drawing.Size(72, 22)
        Me.textboxTime2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(206, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 26)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "_"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelOldCCE
        '
        Me.labelOldCCE.AutoSize = True
        Me.labelOldCCE.Location = New System.Drawing.Point(52, 9)
        Me.labelOldCCE.MaximumSize = New System.Drawing.Size(500, 15)
        Me.labelOldCCE.MinimumSize = New System.Drawing.Size(227, 15)
        Me.labelOldCCE.Name = "labelOldCCE"
        Me.labelOldCCE.Size = New System.Drawing.Size(227, 15)
        Me.labelOldCCE.TabIndex = 21
        Me.labelOldCCE.Text = "Please input CCE No. for first time use"
        '
        'formCorrectionInput
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(353, 199)
        Me.ControlBox = False
        Me.Controls.Add(Me.labelOldCCE)
        Me.Controls.Add(Me.textboxTime2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textboxTime1)
        Me.Controls.Add(Me.textboxRatio2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.textboxRatio1)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(359, 227)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(359, 227)
        Me.Name = "formCorrectionInput"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Value Input"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents textboxRatio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents textboxTime1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxTime2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents labelOldCCE As System.Windows.Forms.Label

End Class
