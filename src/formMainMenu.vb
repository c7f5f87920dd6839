<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every WithEvents control below is Nothing
    ''' and any use of one throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose. When called from a finalizer,
            ' disposing is False and managed objects must not be touched. The Nothing check covers
            ' a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its window handle when
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Cell App Seals

    'DNA seals
    Friend WithEvents PanelSMA1 As System.Windows.Forms.Panel
    Friend WithEvents lblSMA As System.Windows.Forms.Label
    Friend WithEvents PanelSMA2 As System.Windows.Forms.Panel
    Friend WithEvents lblSMA2 As System.Windows.Forms.Label
    Friend WithEvents lblBD2 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents buttonDiagnostics As System.Windows.Forms.Button
    Friend WithEvents pnlStarting As System.Windows.Forms.Panel
    Friend WithEvents gpbxPathControlMode As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents gpbxWarningBoard As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pgbInitialization As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessageBar As System.Windows.Forms.Label
    ''' <summary>
    ''' Its DoWork handler runs off the UI thread, so progress and messages must reach
    ''' pgbInitialization and lblMessageBar through ReportProgress or RunWorkerCompleted, which run
    ''' on the thread that started the worker.
    ''' </summary>
    Friend WithEvents bgwDataScan As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may update controls
    ''' directly, but a slow handler freezes the whole form.
    ''' </summary>
    Friend WithEvents tmrProgressBar As System.Windows.Forms.Timer
    Friend WithEvents buttonReport As System.Windows.Forms.Button
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The same threading rule as bgwDataScan applies here. Calling RunWorkerAsync again while the
    ''' worker is busy throws InvalidOperationException, so IsBusy must be false before a restart.
    ''' </summary>
    Friend WithEvents bgwGPIO As System.ComponentModel.BackgroundWorker
    Friend WithEvents buttonProteinBradford As System.Windows.Forms.Button
    Friend WithEvents buttonProteinLowry As System.Windows.Forms.Button
    Friend WithEvents btnSystemConfig As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    ''' <summary>
    ''' This timer also ticks on the UI thread. It raises nothing until Enabled is set or Start is
    ''' called.
    ''' </summary>
    Friend WithEvents tmrLoading As System.Windows.Forms.Timer
    ''' <summary>
    ''' The same UI-thread rule as tmrProgressBar applies. Stopping it before the form is disposed
    ''' keeps Tick from reaching controls that are already gone.
    ''' </summary>
    Friend WithEvents tmrInitialization As System.Windows.Forms.Timer
    Friend WithEvents btnHistory As System.Windows.Forms.Button

#Region "Member Variables Declaration"
    ''' <summary>
    ''' If True: Means no any detector is connected
    ''' If False: At least one detector is connected
    ''' 
    ''' if false, the system can not allow analysis 
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_noDetector As Boolean = False

    ''' <summary>
    ''' GPIO ENUM 
    ''' </summary>
    ''' <remarks></remarks>
    Private m_statusUSB As Integer = 0

#End Region

#Region "Private Variable Declaration"
    ''' <summary>
    ''' If True, the Scan has been completed.
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isScanCompleted As Boolean = False

    ''' <summary>
    '''  If True, GPIO has been completed
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isGPIOCompleted As Boolean = False

    ''' <summary>
    ''' Message 
    ''' </summary>
    ''' <remarks></remarks>
    Private mstr_Message As String

    ''' <summary>
    ''' If false when manual control mode
    ''' obj_Detector.measureIntenisty must be false
    ''' </summary>
    ''' <remarks></remarks>
    Private mbln_isValidIntensity As Boolean = True

#End Region

    ''' <summary>
    ''' Shows on both tabs the brand panels of gstr_modelName and hides the others.
    ''' </summary>
    Public Sub ModelNumber_Selection()
        For Each myPanel As Panel In New Panel() {PanelGaltadex, PanelGaltadex2, PanelJalvaTor1, PanelJalvaTor2, PanelBelbedor1, PanelBelbedor2, _
                                                  PanelLanmelio1, PanelLanmelio2, PanelSMA1, PanelSMA2, PanelBD1, PanelBD2}
            myPanel.Visible = (myPanel.Name.Substring(5).TrimEnd("1"c, "2"c) = gstr_modelName)
        Next
    End Sub
End Class
