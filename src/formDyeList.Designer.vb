<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDyeList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDyeList))
        Me.gridDyeList = New System.Windows.Forms.DataGridView()
        Me.buttonAdd = New System.Windows.Forms.Button()
        Me.buttonDelete = New System.Windows.Forms.Button()
        Me.buttonEdit = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.buttonSave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.gridDyeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridDyeList
        '
        Me.gridDyeList.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.gridDyeList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDyeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridDyeList.Location = New System.Drawing.Point(0, 0)
        Me.gridDyeList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridDyeList.Name = "gridDyeList"
        Me.gridDyeList.ReadOnly = True
        Me.gridDyeList.RowTemplate.Height = 23
        Me.gridDyeList.Size = New System.Drawing.Size(647, 305)
        Me.gridDyeList.TabIndex = 0
        '
        'buttonAdd
        '
        Me.buttonAdd.Location = New System.Drawing.Point(36, 37)
        Me.buttonAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonAdd.Name = "buttonAdd"
        Me.buttonAdd.Size = New System.Drawing.Size(154, 28)
        Me.buttonAdd.TabIndex = 1
        Me.buttonAdd.Text = "Add New"
        Me.buttonAdd.UseVisualStyleBackColor = True
        '
        'buttonDelete
        '
        Me.buttonDelete.Location = New System.Drawing.Point(36, 72)
        Me.buttonDelete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(154, 28)
        Me.buttonDelete.TabIndex = 2
        Me.buttonDelete.Text = "Delete"
        Me.buttonDelete.UseVisualStyleBackColor = True
        '
        'buttonEdit
        '
        Me.buttonEdit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonEdit.Location = New System.Drawing.Point(36, 106)
        Me.buttonEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonEdit.Name = "buttonEdit"
        Me.buttonEdit.Size = New System.Drawing.Size(154, 28)
        Me.buttonEdit.TabIndex = 3
        Me.buttonEdit.Text = "Edit"
        Me.buttonEdit.UseVisualStyleBackColor = True
        '
        'buttonExit
        '
        Me.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonExit.Location = New System.Drawing.Point(36, 233)
        Me.buttonExit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(154, 28)
        Me.buttonExit.TabIndex = 5
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'buttonSave
        '
        Me.buttonSave.Location = New System.Drawing.Point(36, 199)
        Me.buttonSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonSave.Name = "buttonSave"
        Me.buttonSave.Size = New System.Drawing.Size(154, 28)
        Me.buttonSave.TabIndex = 4
        Me.buttonSave.Text = "Save"
        Me.buttonSave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.Controls.Add(Me.gridDyeList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(647, 305)
        Me.Panel1.TabIndex = 6
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(874, 305)
        Me.SplitContainer1.SplitterDistance = 647
        Me.SplitContainer1.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.buttonDelete)
        Me.Panel2.Controls.Add(Me.buttonAdd)
        Me.Panel2.Controls.Add(Me.buttonExit)
        Me.Panel2.Controls.Add(Me.buttonEdit)
        Me.Panel2.Controls.Add(Me.buttonSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.MaximumSize = New System.Drawing.Size(223, 305)
        Me.Panel2.MinimumSize = New System.Drawing.Size(223, 305)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(223, 305)
        Me.Panel2.TabIndex = 8
        '
        'formDyeList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonExit
        Me.ClientSize = New System.Drawing.Size(874, 305)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(890, 343)
        Me.MinimumSize = New System.Drawing.Size(890, 343)
        Me.Name = "formDyeList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dye List"
        CType(Me.gridDyeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridDyeList As System.Windows.Forms.DataGridView
    Friend WithEvents buttonAdd As System.Windows.Forms.Button
    Friend WithEvents buttonDelete As System.Windows.Forms.Button
    Friend WithEvents buttonEdit As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents buttonSave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
