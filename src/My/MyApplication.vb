 ' Configures the application framework for a single-instance Windows Forms program that opens
 ' formMainMenu as its main form, and turns any unhandled exception into a generic error box
 ' before terminating.
 Namespace My
	Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' A second launch hands control to the instance already running instead of starting a
            ' new process.
            Me.IsSingleInstance = True
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' Closing the main form ends the application, even if other forms are still open.
            Me.ShutdownStyle = Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.formMainMenu
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

	    End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Once the user dismisses the box, End stops the process at once, so normal shutdown
            ' processing is skipped.
            MessageBox.Show("An unexpected error has occurred." & vbCr & vbCr & "Please contact your service representative." & vbCr & vbCr, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End Sub
    End Class
 End Namespace
