<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConfiguration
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpCompanyInfo = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtWebSite = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.grpSystemSettings = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDiagnostic = New System.Windows.Forms.TextBox()
        Me.txtArchiveLocation = New System.Windows.Forms.TextBox()
        Me.txtCalibration = New System.Windows.Forms.TextBox()
        Me.txtLogFileName = New System.Windows.Forms.TextBox()
        Me.grpSystemSpecification = New System.Windows.Forms.GroupBox()
        Me.txtStandardDeviation10mm = New System.Windows.Forms.TextBox()
        Me.txtStandardDeviation02mm = New System.Windows.Forms.TextBox()
        Me.txtAccurancy10mm = New System.Windows.Forms.TextBox()
        Me.txtAccurancy02mm = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTarget10mm = New System.Windows.Forms.TextBox()
        Me.txtTarget02mm = New System.Windows.Forms.TextBox()
        Me.grpCompanyInfo.SuspendLayout()
        Me.grpSystemSettings.SuspendLayout()
        Me.grpSystemSpecification.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Location = New System.Drawing.Point(307, 527)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(67, 30)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(380, 527)
        Me.btnCancel.MaximumSize = New System.Drawing.Size(67, 30)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(67, 30)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'grpCompanyInfo
        '
        Me.grpCompanyInfo.Controls.Add(Me.Label5)
        Me.grpCompanyInfo.Controls.Add(Me.Label6)
        Me.grpCompanyInfo.Controls.Add(Me.Label3)
        Me.grpCompanyInfo.Controls.Add(Me.Label4)
        Me.grpCompanyInfo.Controls.Add(Me.Label2)
        Me.grpCompanyInfo.Controls.Add(Me.Label1)
        Me.grpCompanyInfo.Controls.Add(Me.txtEmail)
        Me.grpCompanyInfo.Controls.Add(Me.txtWebSite)
        Me.grpCompanyInfo.Controls.Add(Me.txtFax)
        Me.grpCompanyInfo.Controls.Add(Me.txtPhone)
        Me.grpCompanyInfo.Controls.Add(Me.txtAddress)
        Me.grpCompanyInfo.Controls.Add(Me.txtCompanyName)
        Me.grpCompanyInfo.Location = New System.Drawing.Point(20, 19)
        Me.grpCompanyInfo.MaximumSize = New System.Drawing.Size(440, 170)
        Me.grpCompanyInfo.MinimumSize = New System.Drawing.Size(440, 170)
        Me.grpCompanyInfo.Name = "grpCompanyInfo"
        Me.grpCompanyInfo.Size = New System.Drawing.Size(440, 170)
        Me.grpCompanyInfo.TabIndex = 1
        Me.grpCompanyInfo.TabStop = False
        Me.grpCompanyInfo.Text = "Company Information"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(253, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Fax"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "E-mail"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Web"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(85, 129)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(334, 20)
        Me.txtEmail.TabIndex = 14
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(85, 103)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(334, 20)
        Me.txtWebSite.TabIndex = 12
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(303, 77)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(116, 20)
        Me.txtFax.TabIndex = 10
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(85, 77)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(116, 20)
        Me.txtPhone.TabIndex = 8
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(85, 51)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(334, 20)
        Me.txtAddress.TabIndex = 4
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(85, 25)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(334, 20)
        Me.txtCompanyName.TabIndex = 1
        '
        'grpSystemSettings
        '
        Me.grpSystemSettings.Controls.Add(Me.Label16)
        Me.grpSystemSettings.Controls.Add(Me.Label17)
        Me.grpSystemSettings.Controls.Add(Me.Label18)
        Me.grpSystemSettings.Controls.Add(Me.btnFolder)
        Me.grpSystemSettings.Controls.Add(Me.Label9)
        Me.grpSystemSettings.Controls.Add(Me.Label10)
        Me.grpSystemSettings.Controls.Add(Me.Label11)
        Me.grpSystemSettings.Controls.Add(Me.Label12)
        Me.grpSystemSettings.Controls.Add(Me.txtDiagnostic)
        Me.grpSystemSettings.Controls.Add(Me.txtArchiveLocation)
        Me.grpSystemSettings.Controls.Add(Me.txtCalibration)
        Me.grpSystemSettings.Controls.Add(Me.txtLogFileName)
        Me.grpSystemSettings.Location = New System.Drawing.Point(20, 210)
        Me.grpSystemSettings.MaximumSize = New System.Drawing.Size(440, 140)
        Me.grpSystemSettings.MinimumSize = New System.Drawing.Size(440, 140)
        Me.grpSystemSettings.Name = "grpSystemSettings"
        Me.grpSystemSettings.Size = New System.Drawing.Size(440, 140)
        Me.grpSystemSettings.TabIndex = 2
        Me.grpSystemSettings.TabStop = False
        Me.grpSystemSettings.Text = "Diagnostic Result"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(393, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 13)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = ".png"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(393, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = ".txt"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(393, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = ".xls"
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(393, 102)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(27, 23)
        Me.btnFolder.TabIndex = 18
        Me.btnFolder.Text = "..."
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Archive Location"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Final - Diagnostic Report"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Pre - Diagnostic Report"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Log File Name"
        '
        'txtDiagnostic
        '
        Me.txtDiagnostic.Location = New System.Drawing.Point(150, 77)
        Me.txtDiagnostic.Name = "txtDiagnostic"
        Me.txtDiagnostic.Size = New System.Drawing.Size(241, 20)
        Me.txtDiagnostic.TabIndex = 14
        Me.txtDiagnostic.Text = "diag"
        '
        'txtArchiveLocation
        '
        Me.txtArchiveLocation.Location = New System.Drawing.Point(150, 103)
        Me.txtArchiveLocation.Name = "txtArchiveLocation"
        Me.txtArchiveLocation.Size = New System.Drawing.Size(241, 20)
        Me.txtArchiveLocation.TabIndex = 12
        Me.txtArchiveLocation.Text = "C:\My Log"
        '
        'txtCalibration
        '
        Me.txtCalibration.Location = New System.Drawing.Point(150, 51)
        Me.txtCalibration.Name = "txtCalibration"
        Me.txtCalibration.Size = New System.Drawing.Size(241, 20)
        Me.txtCalibration.TabIndex = 4
        Me.txtCalibration.Text = "calb"
        '
        'txtLogFileName
        '
        Me.txtLogFileName.Location = New System.Drawing.Point(150, 25)
        Me.txtLogFileName.Name = "txtLogFileName"
        Me.txtLogFileName.Size = New System.Drawing.Size(241, 20)
        Me.txtLogFileName.TabIndex = 1
        Me.txtLogFileName.Text = "Calibration Log"
        '
        'grpSystemSpecification
        '
        Me.grpSystemSpecification.Controls.Add(Me.txtStandardDeviation10mm)
        Me.grpSystemSpecification.Controls.Add(Me.txtStandardDeviation02mm)
        Me.grpSystemSpecification.Controls.Add(Me.txtAccurancy10mm)
        Me.grpSystemSpecification.Controls.Add(Me.txtAccurancy02mm)
        Me.grpSystemSpecification.Controls.Add(Me.Label15)
        Me.grpSystemSpecification.Controls.Add(Me.Label7)
        Me.grpSystemSpecification.Controls.Add(Me.Label8)
        Me.grpSystemSpecification.Controls.Add(Me.Label13)
        Me.grpSystemSpecification.Controls.Add(Me.Label14)
        Me.grpSystemSpecification.Controls.Add(Me.txtTarget10mm)
        Me.grpSystemSpecification.Controls.Add(Me.txtTarget02mm)
        Me.grpSystemSpecification.Location = New System.Drawing.Point(20, 371)
        Me.grpSystemSpecification.MaximumSize = New System.Drawing.Size(440, 140)
        Me.grpSystemSpecification.MinimumSize = New System.Drawing.Size(440, 140)
        Me.grpSystemSpecification.Name = "grpSystemSpecification"
        Me.grpSystemSpecification.Size = New System.Drawing.Size(440, 140)
        Me.grpSystemSpecification.TabIndex = 3
        Me.grpSystemSpecification.TabStop = False
        Me.grpSystemSpecification.Text = "System Specification"
        '
        'txtStandardDeviation10mm
        '
        Me.txtStandardDeviation10mm.Location = New System.Drawing.Point(200, 100)
        Me.txtStandardDeviation10mm.Name = "txtStandardDeviation10mm"
        Me.txtStandardDeviation10mm.Size = New System.Drawing.Size(80, 20)
        Me.txtStandardDeviation10mm.TabIndex = 22
        Me.txtStandardDeviation10mm.Text = "0.01"
        '
        'txtStandardDeviation02mm
        '
        Me.txtStandardDeviation02mm.Location = New System.Drawing.Point(300, 100)
        Me.txtStandardDeviation02mm.Name = "txtStandardDeviation02mm"
        Me.txtStandardDeviation02mm.Size = New System.Drawing.Size(80, 20)
        Me.txtStandardDeviation02mm.TabIndex = 21
        Me.txtStandardDeviation02mm.Text = "0.01"
        '
        'txtAccurancy10mm
        '
        Me.txtAccurancy10mm.Location = New System.Drawing.Point(200, 70)
        Me.txtAccurancy10mm.Name = "txtAccurancy10mm"
        Me.txtAccurancy10mm.Size = New System.Drawing.Size(80, 20)
        Me.txtAccurancy10mm.TabIndex = 20
        Me.txtAccurancy10mm.Text = "2"
        '
        'txtAccurancy02mm
        '
        Me.txtAccurancy02mm.Location = New System.Drawing.Point(300, 70)
        Me.txtAccurancy02mm.Name = "txtAccurancy02mm"
        Me.txtAccurancy02mm.Size = New System.Drawing.Size(80, 20)
        Me.txtAccurancy02mm.TabIndex = 19
        Me.txtAccurancy02mm.Text = "2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(300, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 13)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "0.2 mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(200, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "1.0 mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(158, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Acceptable Standard Deviation:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(155, 13)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Absorbance Accurancy (+/- %):"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Target (Absorbance):"
        '
        'txtTarget10mm
        '
        Me.txtTarget10mm.Location = New System.Drawing.Point(200, 40)
        Me.txtTarget10mm.Name = "txtTarget10mm"
        Me.txtTarget10mm.Size = New System.Drawing.Size(80, 20)
        Me.txtTarget10mm.TabIndex = 4
        Me.txtTarget10mm.Text = "0.6740"
        '
        'txtTarget02mm
        '
        Me.txtTarget02mm.Location = New System.Drawing.Point(300, 40)
        Me.txtTarget02mm.Name = "txtTarget02mm"
        Me.txtTarget02mm.Size = New System.Drawing.Size(80, 20)
        Me.txtTarget02mm.TabIndex = 1
        Me.txtTarget02mm.Text = "0.1348"
        '
        'dlgConfiguration
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(474, 568)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpSystemSpecification)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpSystemSettings)
        Me.Controls.Add(Me.grpCompanyInfo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(480, 597)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 597)
        Me.Name = "dlgConfiguration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuration"
        Me.grpCompanyInfo.ResumeLayout(False)
        Me.grpCompanyInfo.PerformLayout()
        Me.grpSystemSettings.ResumeLayout(False)
        Me.grpSystemSettings.PerformLayout()
        Me.grpSystemSpecification.ResumeLayout(False)
        Me.grpSystemSpecification.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCompanyInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtWebSite As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpSystemSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDiagnostic As System.Windows.Forms.TextBox
    Friend WithEvents txtArchiveLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtCalibration As System.Windows.Forms.TextBox
    Friend WithEvents txtLogFileName As System.Windows.Forms.TextBox
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents grpSystemSpecification As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTarget10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtTarget02mm As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtStandardDeviation10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtStandardDeviation02mm As System.Windows.Forms.TextBox
    Friend WithEvents txtAccurancy10mm As System.Windows.Forms.TextBox
    Friend WithEvents txtAccurancy02mm As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
