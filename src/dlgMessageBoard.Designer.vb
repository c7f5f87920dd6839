<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMessageBoard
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
        Me.components = New System.ComponentModel.Container()
        Me.lblMeasureType = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblMessage2 = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.txtNumberMeasured = New System.Windows.Forms.TextBox()
        Me.txtNumberMeasurements = New System.Windows.Forms.TextBox()
        Me.tmrCounter = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblMeasureType
        '
        Me.lblMeasureType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblMeasureType.Location = New System.Drawing.Point(12, 12)
        Me.lblMeasureType.Name = "lblMeasureType"
        Me.lblMeasureType.Size = New System.Drawing.Size(300, 20)
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblMessage.Location = New System.Drawing.Point(12, 40)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(300, 20)
        Me.lblMessage.Text = "Please wait ..."
        '
        'lblMessage2
        '
        Me.lblMessage2.Location = New System.Drawing.Point(12, 66)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(300, 20)
        Me.lblMessage2.Visible = False
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(12, 90)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ReadOnly = True
        Me.txtTime.Size = New System.Drawing.Size(80, 20)
        Me.txtTime.Visible = False
        '
        'txtNumberMeasured
        '
        Me.txtNumberMeasured.Location = New System.Drawing.Point(100, 90)
        Me.txtNumberMeasured.Name = "txtNumberMeasured"
        Me.txtNumberMeasured.ReadOnly = True
        Me.txtNumberMeasured.Size = New System.Drawing.Size(80, 20)
        Me.txtNumberMeasured.Visible = False
        '
        'txtNumberMeasurements
        '
        Me.txtNumberMeasurements.Location = New System.Drawing.Point(188, 90)
        Me.txtNumberMeasurements.Name = "txtNumberMeasurements"
        Me.txtNumberMeasurements.ReadOnly = True
        Me.txtNumberMeasurements.Size = New System.Drawing.Size(80, 20)
        Me.txtNumberMeasurements.Visible = False
        '
        'tmrCounter
        '
        Me.tmrCounter.Interval = 1000
        '
        'dlgMessageBoard
        '
        Me.ClientSize = New System.Drawing.Size(324, 122)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMeasureType)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.txtNumberMeasured)
        Me.Controls.Add(Me.txtNumberMeasurements)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "dlgMessageBoard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please wait"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMeasureType As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberMeasured As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberMeasurements As System.Windows.Forms.TextBox
    Friend WithEvents tmrCounter As System.Windows.Forms.Timer

End Class
