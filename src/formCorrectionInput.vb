''' <summary>
''' Reads a correction code entered twice, as an 8-digit ratio part and a 10-digit time part, and
''' stores it on the connected detector. OK_Click first requires all four boxes to be filled, then
''' checks the format of the first entries and that the repeat entries match them. After the user
''' confirms, it splits the digits into two integration times and two adjustment factors. It copies
''' these into the detector, the system configuration and the shared USB memory array, then writes
''' that array through the wrapper. When gbln_updateCCE is set, closing the form returns to the main
''' menu.
''' </summary>
Public Class formCorrectionInput
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If IsValidData() = True Then
            Dim msg As String
            Dim ret As String

            ' Only the first entries are checked for length and digits; the equality check below
            ' then holds the confirmation entries to the same.
            If Len(textboxRatio1.Text) <> 8 Or Len(textboxTime1.Text) <> 10 _
                Or Not (textboxRatio1.Text Like "########") Or Not (textboxTime1.Text Like "##########") Then
                ' On a format failure all four boxes are cleared and focus goes back to the first
                ' ratio box, so both entries must be typed again.
                msg = "The values entered are incorrect.  "
                msg = msg & "Please check your record and then try again."

                MessageBox.Show(msg, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                textboxRatio1.Text = ""
                textboxRatio2.Text = ""
                textboxTime1.Text = ""
                textboxTime2.Text = ""
                textboxRatio1.Select()
                Exit Sub
            End If

            ' Unlike the format failure above, a mismatch keeps the typed values so the user can
            ' correct them.
            If textboxRatio1.Text = textboxRatio2.Text And textboxTime1.Text = textboxTime2.Text Then
                msg = "" & vbCr & vbTab & "Please chek the values entered are correct."
                msg = msg & vbCr & vbCr & vbCr & vbTab & textboxRatio1.Text & "-" & textboxTime1.Text

                ' CCE_No is assigned before the Yes/No answer, so it holds the entered code even
                ' if the user declines.
                CCE_No = textboxRatio1.Text & "-" & textboxTime1.Text

                ret = MessageBox.Show(msg, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ret = vbYes Then
                    ' The ten time digits split five and five: "0012300456" gives 123 for the 360
                    ' time and 456 for the 850 time.
                    g_detectorConnected.lightIntegrationTime360 = CInt(textboxTime1.Text.Substring(0, 5))
                    g_detectorConnected.lightIntegrationTime850 = CInt(textboxTime1.Text.Substring(5, 5))

                    ' The string is converted to a number before dividing, so "12340987" gives
                    ' 1.234 for the 10 mm factor and 0.987 for the 02 mm factor.
                    g_detectorConnected.valueAdjustment10mm = CSng(textboxRatio1.Text.Substring(0, 4) / 1000)
                    g_detectorConnected.valueAdjustment02mm = CSng(textboxRatio1.Text.Substring(4, 4) / 1000)

                    g_systemConfiguration.integrationTime360 = g_detectorConnected.lightIntegrationTime360
                    g_systemConfiguration.integrationTime850 = g_detectorConnected.lightIntegrationTime850
                    g_systemConfiguration.CCE_1 = g_detectorConnected.valueAdjustment10mm
                    g_systemConfiguration.CCE_2 = g_detectorConnected.valueAdjustment02mm

                    ' Only slots 51, 52, 55 and 56 change; every other element of the array is
                    ' written back to the device unchanged.
                    gdbl_memoryUSB(51) = g_systemConfiguration.integrationTime360
                    gdbl_memoryUSB(52) = g_systemConfiguration.integrationTime850
                    gdbl_memoryUSB(55) = g_systemConfiguration.CCE_1
                    gdbl_memoryUSB(56) = g_systemConfiguration.CCE_2

                    Me.Cursor = Cursors.WaitCursor

                    dlgMessageBoard.lblMeasureType.Visible = False
                    dlgMessageBoard.lblMessage.Text = "Save data. Please wait ..."
                    dlgMessageBoard.lblMessage2.Text = "It may take several seconds."
                    dlgMessageBoard.lblMessage2.Visible = True
                    dlgMessageBoard.TopMost = True
                    dlgMessageBoard.Show()
                    ' Lets the message board paint before the write call below blocks the UI
                    ' thread.
                    Application.DoEvents()

                    wrapper.getFeatureControllerIrradianceCalibrationFactor(0).setIrradianceCalibrationFactors(gdbl_memoryUSB)

                    dlgMessageBoard.lblMessage2.Visible = False
                    dlgMessageBoard.TopMost = False
                    dlgMessageBoard.Close()
                    Me.Cursor = Cursors.Arrow

                    gbln_missingCorrection = False

                    Me.Close()
                End If
            Else
                msg = "The input values do not match.  Please try again."
                MessageBox.Show(msg, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click

        ' When not updating, Cancel ends the whole process with End instead of returning to a
        ' menu.
        If gbln_updateCCE Then
            Me.Close()
            formMainMenu.Show()
        Else
            End
        End If
    End Sub

    Private Function IsValidData() As Boolean
        ' AndAlso stops at the first empty box, so only one message appears and focus lands on
        ' that box.
        Return _
     IsPresent(textboxRatio1, "1st Correction") AndAlso
     IsPresent(textboxTime1, "1st Time") AndAlso
     IsPresent(textboxRatio2, "2nd Correction") AndAlso
     IsPresent(textboxTime2, "2nd Time")
    End Function

    Private Function IsPresent(ByVal textBox As TextBox, _
            ByVal name As String) As Boolean
        ' Only an empty string counts as missing; other text passes here and is left to the digit
        ' checks in OK_Click.
        If textBox.Text = "" Then
            Dim message As String = name & " is a required field."
            MessageBox.Show(message, gstr_modelNumber, MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            textBox.Select()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only FormatException is caught; on success the parsed value is discarded, since this only
    ''' validates.
    ''' </summary>
    Private Function IsDecimal(ByVal textBox As TextBox, ByVal name As String) As Boolean
        Try
            Convert.ToDecimal(textBox.Text)
            Return True
        Catch ex As FormatException
            Dim message As String = name & " must be a decimal value."
            MessageBox.Show(message, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Text that parses but is outside the Int32 range raises OverflowException, which is not
    ''' caught here.
    ''' </summary>
    Private Function IsInt32(ByVal textBox As TextBox, ByVal name As String) As Boolean
        Try
            Convert.ToInt32(textBox.Text)
            Return True
        Catch ex As FormatException
            Dim message As String = name & " must be an integer value."
            MessageBox.Show(message, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

    Private Sub formCorrectionInput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This also runs on the Me.Close calls in OK_Click and Cancel_Click, bringing the main
        ' menu forward when updating.
        If gbln_updateCCE Then
            formMainMenu.Show()
            formMainMenu.BringToFront()
        End If
    End Sub

End Class
