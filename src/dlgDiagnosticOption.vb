''' <summary>
''' A modal dialog that shows the new 10 mm and 0.2 mm targets and the calculated CCE values from
''' globals, and lets the user choose Calibration or Diagnostic mode. OK parses the text boxes and
''' writes the mode, the targets and, in Diagnostic mode only, the CCE values back to the globals.
''' Apply CCE copies the diagnostic CCE values into the current-value boxes and onto the connected
''' detector. Every way of closing re-enables formDiagnostics.
''' </summary>
Public Class dlgDiagnosticOption
    Dim m_Target10mm As String
    Dim m_Target02mm As String
    Dim m_CCE10mm_Diagnostic As String
    Dim m_CCE02mm_Diagnostic As String
    Dim m_Checked_CalibrationCCE As Boolean
    Dim m_Checked_DiagnosticCCE As Boolean
    Dim m_DiagnosticType As String
    Private Sub dlgDiagnosticOption_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' OK and Cancel both call Close, so this handler re-enables formDiagnostics whichever way
        ' the dialog ends.
        formDiagnostics.Enabled = True
    End Sub

    Private Sub dlgDiagnosticOption_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtTarget10mm.Text = String.Format("{0:F4}", gsng_newTarget10mm)
        txtTarget02mm.Text = String.Format("{0:F4}", gsng_newTarget02mm)
        txtCCE_Diagnostic10mm.Text = String.Format("{0:F4}", gsng_calculatedCCE_10mm)
        txtCCE_Diagnostic02mm.Text = String.Format("{0:F4}", gsng_calculatedCCE_02mm)
        txtDetectorModel.Text = wrapper.getName(0)
        txtDetectorSN.Text = g_detectorConnected.serialNumber
        'I need to set the diagnostic type here.
        If gstr_diagnosticType = "Calibration" Then
            optCalibration.Checked = True
        Else
            optDiagnostic.Checked = True
        End If
        Me.Tag = 0
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cce02 As Single, cce10 As Single, target10 As Single
        ' Unparseable text returns silently, leaving the dialog open and the globals unchanged.
        If Not Single.TryParse(txtTarget10mm.Text, target10) Then Return
        ' The CCE boxes are validated only in Diagnostic mode, so Calibration accepts bad CCE
        ' text.
        If optDiagnostic.Checked AndAlso (Not Single.TryParse(txtCCE_Diagnostic02mm.Text, cce02) OrElse Not Single.TryParse(txtCCE_Diagnostic10mm.Text, cce10)) Then Return
        If optDiagnostic.Checked Then
            gstr_diagnosticType = "Diagnostic"
            ' The values were parsed above, before the type is set.
            gsng_calculatedCCE_02mm = cce02
            gsng_calculatedCCE_10mm = cce10
        ElseIf optCalibration.Checked Then
            gstr_diagnosticType = "Calibration"
        End If
        gsng_newTarget10mm = target10
        ' The 0.2 mm target is always a fifth of the 10 mm one, and txtTarget02mm is ignored. For
        ' example, 2.5 gives 0.5.
        gsng_newTarget02mm = gsng_newTarget10mm / 5
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub buttoneApplyCCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttoneApplyCCE.Click
        Dim cce02 As Single, cce10 As Single
        ' Both values must parse before anything changes, so the pair is never half-applied.
        If Not Single.TryParse(txtCCE_Diagnostic02mm.Text, cce02) OrElse Not Single.TryParse(txtCCE_Diagnostic10mm.Text, cce10) Then Return
        txtCCE_Current02mm.Text = txtCCE_Diagnostic02mm.Text
        txtCCE_Current10mm.Text = txtCCE_Diagnostic10mm.Text
        Me.Refresh()
        ' These values go straight to the detector object, and Cancel does not undo them.
        g_detectorConnected.valueAdjustment02mm = cce02
        g_detectorConnected.valueAdjustment10mm = cce10

    End Sub
End Class
