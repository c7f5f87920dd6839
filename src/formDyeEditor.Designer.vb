<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDyeEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDyeEditor))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textboxDyeName = New System.Windows.Forms.TextBox()
        Me.textboxDyeExtinctionCoefficient = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textboxDye260 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.textboxDyeWaveLength = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.textboxDye280 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.buttonUpdate = New System.Windows.Forms.Button()
        Me.textboxNumber = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'textboxDyeName
        '
        Me.textboxDyeName.Location = New System.Drawing.Point(108, 56)
        Me.textboxDyeName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxDyeName.Name = "textboxDyeName"
        Me.textboxDyeName.Size = New System.Drawing.Size(129, 21)
        Me.textboxDyeName.TabIndex = 1
        '
        'textboxDyeExtinctionCoefficient
        '
        Me.textboxDyeExtinctionCoefficient.Location = New System.Drawing.Point(108, 86)
        Me.textboxDyeExtinctionCoefficient.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxDyeExtinctionCoefficient.Name = "textboxDyeExtinctionCoefficient"
        Me.textboxDyeExtinctionCoefficient.Size = New System.Drawing.Size(129, 21)
        Me.textboxDyeExtinctionCoefficient.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "1/M-cm"
        '
        'textboxDye260
        '
        Me.textboxDye260.Location = New System.Drawing.Point(108, 148)
        Me.textboxDye260.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxDye260.Name = "textboxDye260"
        Me.textboxDye260.Size = New System.Drawing.Size(129, 21)
        Me.textboxDye260.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "260 nm %"
        '
        'textboxDyeWaveLength
        '
        Me.textboxDyeWaveLength.Location = New System.Drawing.Point(108, 118)
        Me.textboxDyeWaveLength.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxDyeWaveLength.Name = "textboxDyeWaveLength"
        Me.textboxDyeWaveLength.Size = New System.Drawing.Size(129, 21)
        Me.textboxDyeWaveLength.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(38, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "nm"
        '
        'textboxDye280
        '
        Me.textboxDye280.Location = New System.Drawing.Point(108, 179)
        Me.textboxDye280.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxDye280.Name = "textboxDye280"
        Me.textboxDye280.Size = New System.Drawing.Size(129, 21)
        Me.textboxDye280.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "280 nm %"
        '
        'buttonCancel
        '
        Me.buttonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.buttonCancel.Location = New System.Drawing.Point(70, 252)
        Me.buttonCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(154, 28)
        Me.buttonCancel.TabIndex = 11
        Me.buttonCancel.Text = "Cancel"
        Me.buttonCancel.UseVisualStyleBackColor = True
        '
        'buttonUpdate
        '
        Me.buttonUpdate.Location = New System.Drawing.Point(69, 214)
        Me.buttonUpdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.buttonUpdate.Name = "buttonUpdate"
        Me.buttonUpdate.Size = New System.Drawing.Size(154, 28)
        Me.buttonUpdate.TabIndex = 10
        Me.buttonUpdate.Text = "Update"
        Me.buttonUpdate.UseVisualStyleBackColor = True
        '
        'textboxNumber
        '
        Me.textboxNumber.Enabled = False
        Me.textboxNumber.Location = New System.Drawing.Point(108, 26)
        Me.textboxNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.textboxNumber.Name = "textboxNumber"
        Me.textboxNumber.Size = New System.Drawing.Size(129, 21)
        Me.textboxNumber.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Number"
        '
        'formDyeEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.buttonCancel
        Me.ClientSize = New System.Drawing.Size(282, 308)
        Me.Controls.Add(Me.textboxNumber)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonUpdate)
        Me.Controls.Add(Me.textboxDye280)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.textboxDye260)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.textboxDyeWaveLength)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.textboxDyeExtinctionCoefficient)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textboxDyeName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(298, 347)
        Me.MinimumSize = New System.Drawing.Size(298, 347)
        Me.Name = "formDyeEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dye Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textboxDyeName As System.Windows.Forms.TextBox
    Friend WithEvents textboxDyeExtinctionCoefficient As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textboxDye260 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents textboxDyeWaveLength As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents textboxDye280 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    Friend WithEvents buttonUpdate As System.Windows.Forms.Button
    Friend WithEvents textboxNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
