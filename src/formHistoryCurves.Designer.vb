<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formHistoryCurves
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
        Me.cboUSB_List = New System.Windows.Forms.ComboBox()
        Me.cboMethods = New System.Windows.Forms.ComboBox()
        Me.cboApplications = New System.Windows.Forms.ComboBox()
        Me.lblApplications = New System.Windows.Forms.Label()
        Me.lblSystem = New System.Windows.Forms.Label()
        Me.lblMethods = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpBegin = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gridList_FileNames = New System.Windows.Forms.DataGridView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.chkSelectAll = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNumberFiles = New System.Windows.Forms.Label()
        Me.lblTotalFiles = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.gridList_FileNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboUSB_List
        '
        Me.cboUSB_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboUSB_List.FormattingEnabled = True
        Me.cboUSB_List.Location = New System.Drawing.Point(15, 35)
        Me.cboUSB_List.Name = "cboUSB_List"
        Me.cboUSB_List.Size = New System.Drawing.Size(216, 24)
        Me.cboUSB_List.TabIndex = 0
        '
        'cboMethods
        '
        Me.cboMethods.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboMethods.FormattingEnabled = True
        Me.cboMethods.Location = New System.Drawing.Point(140, 81)
        Me.cboMethods.Name = "cboMethods"
        Me.cboMethods.Size = New System.Drawing.Size(91, 24)
        Me.cboMethods.TabIndex = 1
        '
        'cboApplications
        '
        Me.cboApplications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cboApplications.FormattingEnabled = True
        Me.cboApplications.Items.AddRange(New Object() {"Nucleic Acid", "UV-VIS", "Cell Cultures", "Micro Array", "Labeled Proteins", "Protein A280", "Protein BCA", "Protein Loway", "Protein Bradford"})
        Me.cboApplications.Location = New System.Drawing.Point(15, 81)
        Me.cboApplications.Name = "cboApplications"
        Me.cboApplications.Size = New System.Drawing.Size(119, 24)
        Me.cboApplications.TabIndex = 2
        '
        'lblApplications
        '
        Me.lblApplications.AutoSize = True
        Me.lblApplications.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblApplications.Location = New System.Drawing.Point(13, 63)
        Me.lblApplications.Name = "lblApplications"
        Me.lblApplications.Size = New System.Drawing.Size(85, 16)
        Me.lblApplications.TabIndex = 3
        Me.lblApplications.Text = "Applications:"
        '
        'lblSystem
        '
        Me.lblSystem.AutoSize = True
        Me.lblSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblSystem.Location = New System.Drawing.Point(12, 19)
        Me.lblSystem.Name = "lblSystem"
        Me.lblSystem.Size = New System.Drawing.Size(56, 16)
        Me.lblSystem.TabIndex = 4
        Me.lblSystem.Text = "System:"
        '
        'lblMethods
        '
        Me.lblMethods.AutoSize = True
        Me.lblMethods.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblMethods.Location = New System.Drawing.Point(137, 63)
        Me.lblMethods.Name = "lblMethods"
        Me.lblMethods.Size = New System.Drawing.Size(94, 16)
        Me.lblMethods.TabIndex = 5
        Me.lblMethods.Text = "Scan Methods"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(237, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Scan Date Start:"
        '
        'dtpBegin
        '
        Me.dtpBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dtpBegin.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpBegin.Location = New System.Drawing.Point(238, 35)
        Me.dtpBegin.Name = "dtpBegin"
        Me.dtpBegin.Size = New System.Drawing.Size(103, 22)
        Me.dtpBegin.TabIndex = 7
        '
        'dtpEnd
        '
        Me.dtpEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEnd.Location = New System.Drawing.Point(238, 82)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(103, 22)
        Me.dtpEnd.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(237, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Scan Date End:"
        '
        'gridList_FileNames
        '
        Me.gridList_FileNames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridList_FileNames.Location = New System.Drawing.Point(15, 122)
        Me.gridList_FileNames.Name = "gridList_FileNames"
        Me.gridList_FileNames.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridList_FileNames.Size = New System.Drawing.Size(326, 244)
        Me.gridList_FileNames.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnCancel.Location = New System.Drawing.Point(266, 444)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Enabled = False
        Me.btnOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnOpen.Location = New System.Drawing.Point(170, 444)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 23)
        Me.btnOpen.TabIndex = 12
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkSelectAll.Location = New System.Drawing.Point(15, 383)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(83, 20)
        Me.chkSelectAll.TabIndex = 13
        Me.chkSelectAll.Text = "Select All"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(153, 400)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Number of files selected:"
        '
        'lblNumberFiles
        '
        Me.lblNumberFiles.AutoSize = True
        Me.lblNumberFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblNumberFiles.Location = New System.Drawing.Point(313, 400)
        Me.lblNumberFiles.Name = "lblNumberFiles"
        Me.lblNumberFiles.Size = New System.Drawing.Size(15, 16)
        Me.lblNumberFiles.TabIndex = 15
        Me.lblNumberFiles.Text = "0"
        '
        'lblTotalFiles
        '
        Me.lblTotalFiles.AutoSize = True
        Me.lblTotalFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblTotalFiles.Location = New System.Drawing.Point(313, 383)
        Me.lblTotalFiles.Name = "lblTotalFiles"
        Me.lblTotalFiles.Size = New System.Drawing.Size(15, 16)
        Me.lblTotalFiles.TabIndex = 17
        Me.lblTotalFiles.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(153, 383)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Total Number of files:"
        '
        'formHistoryCurves
        '
        Me.AcceptButton = Me.btnOpen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(358, 485)
        Me.Controls.Add(Me.lblTotalFiles)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblNumberFiles)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gridList_FileNames)
        Me.Controls.Add(Me.dtpEnd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpBegin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMethods)
        Me.Controls.Add(Me.lblSystem)
        Me.Controls.Add(Me.lblApplications)
        Me.Controls.Add(Me.cboApplications)
        Me.Controls.Add(Me.cboMethods)
        Me.Controls.Add(Me.cboUSB_List)
        Me.Name = "formHistoryCurves"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "History Curve Selection"
        CType(Me.gridList_FileNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboUSB_List As System.Windows.Forms.ComboBox
    Friend WithEvents cboMethods As System.Windows.Forms.ComboBox
    Friend WithEvents cboApplications As System.Windows.Forms.ComboBox
    Friend WithEvents lblApplications As System.Windows.Forms.Label
    Friend WithEvents lblSystem As System.Windows.Forms.Label
    Friend WithEvents lblMethods As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpBegin As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gridList_FileNames As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNumberFiles As System.Windows.Forms.Label
    Friend WithEvents lblTotalFiles As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
