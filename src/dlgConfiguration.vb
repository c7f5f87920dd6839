' A settings dialog that fills its text boxes from the shared g_MySystemInfo record on load and
' lets the user edit company details, file prefixes and spec limits. On save it copies the boxes
' back into that record and writes the whole record to Config.pht. The key handlers limit the
' numeric boxes to digits, one point and backspace. Typing a 10 mm target fills the disabled 0.2
' mm target with a fifth of that value.
Imports System.IO


Public Class dlgConfiguration
    Dim m_blnSaveFailed As Boolean

    ''' <summary>
    ''' The path is fixed when the dialog is constructed, so a later change to
    ''' gstr_archiveFolder_Source only affects dialogs created afterwards.
    ''' </summary>
    Dim mstr_filePath = gstr_archiveFolder_Source & "\Config.pht"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim sngCheck As Single
        ' Each numeric box must parse as a Single, and the parsed value is thrown away. An empty
        ' box fails TryParse, so saving with any numeric box blank shows the warning and changes
        ' nothing.
        If Not (Single.TryParse(txtTarget10mm.Text, sngCheck) AndAlso Single.TryParse(txtTarget02mm.Text, sngCheck) _
                AndAlso Single.TryParse(txtAccurancy10mm.Text, sngCheck) AndAlso Single.TryParse(txtAccurancy02mm.Text, sngCheck) _
                AndAlso Single.TryParse(txtStandardDeviation10mm.Text, sngCheck) AndAlso Single.TryParse(txtStandardDeviation02mm.Text, sngCheck)) Then
            MessageBox.Show("Please enter a numeric value in every box.", gstr_modelNumber, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The shared record is updated in place before the write below, so code reading
        ' g_MySystemInfo sees the new values even if writing the file fails.
        With g_MySystemInfo
            .Company.Name = txtCompanyName.Text
            .Company.Address = txtAddress.Text
            .Company.Phone = txtPhone.Text
            .Company.Fax = txtFax.Text
            .Company.WebSite = txtWebSite.Text
            .Company.Email = txtEmail.Text
            .LogFileName = txtLogFileName.Text
            .CalibrationPrefix = txtCalibration.Text
            .DiagnosticPrefix = txtDiagnostic.Text
            .Location = txtArchiveLocation.Text
            ' Every numeric box was checked above, so CType does not throw here.
            .SpecValue.Target10mm = CType(txtTarget10mm.Text, Single)
            .SpecValue.Target02mm = CType(txtTarget02mm.Text, Single)
            .SpecValue.AbsAccurancy10mm = CType(txtAccurancy10mm.Text, Single)
            .SpecValue.AbsAccurancy02mm = CType(txtAccurancy02mm.Text, Single)
            .SpecValue.AcceptableStdDev10mm = CType(txtStandardDeviation10mm.Text, Single)
            .SpecValue.AcceptableStdDev02mm = CType(txtStandardDeviation02mm.Text, Single)
        End With

        ' The report copy of the two deviation limits is kept in step with the spec values just
        ' saved.
        g_myReportData.acceptableStdDeviation10mm = g_MySystemInfo.SpecValue.AcceptableStdDev10mm
        g_myReportData.acceptableStdDeviation02mm = g_MySystemInfo.SpecValue.AcceptableStdDev02mm

        Try
            ' FreeFile gives an unused file number, FilePut in binary mode writes the whole
            ' structure, and LockRead stops others from reading the file while it is open here.
            Dim filNumber As Integer = FreeFile()
            FileOpen(filNumber, mstr_filePath, OpenMode.Binary, OpenAccess.Write, OpenShare.LockRead)
            FilePut(filNumber, g_MySystemInfo)

        Catch ex As Exception
            Dim strMsg As String
            strMsg = "Require Administrator for running the program!"
            MessageBox.Show(strMsg, gstr_modelNumber, _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' close file
            FileClose()
        End Try

        ' The dialog closes whether or not the write succeeded, after the message box if one was
        ' shown.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is copied back to g_MySystemInfo on cancel, so all edits are discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LOG(Now(), Reflection.MethodBase.GetCurrentMethod.Name)

        txtCompanyName.Text = g_MySystemInfo.Company.Name
        txtAddress.Text = g_MySystemInfo.Company.Address
        txtPhone.Text = g_MySystemInfo.Company.Phone
        txtFax.Text = g_MySystemInfo.Company.Fax
        txtWebSite.Text = g_MySystemInfo.Company.WebSite
        txtEmail.Text = g_MySystemInfo.Company.Email

        txtLogFileName.Text = g_MySystemInfo.LogFileName
        txtCalibration.Text = g_MySystemInfo.CalibrationPrefix
        txtDiagnostic.Text = g_MySystemInfo.DiagnosticPrefix
        txtArchiveLocation.Text = g_MySystemInfo.Location
        ' The archive location can only be changed through btnFolder, not by typing.
        txtArchiveLocation.Enabled = False

        ' The Single values reach the Text properties through implicit conversion to string,
        ' formatted by the current culture.
        txtTarget10mm.Text = g_MySystemInfo.SpecValue.Target10mm
        txtTarget02mm.Text = g_MySystemInfo.SpecValue.Target02mm
        ' The 0.2 mm target is never typed; MixTextBox_TextChanged derives it from the 10 mm
        ' target.
        txtTarget02mm.Enabled = False

        txtAccurancy10mm.Text = g_MySystemInfo.SpecValue.AbsAccurancy10mm
        txtAccurancy02mm.Text = g_MySystemInfo.SpecValue.AbsAccurancy02mm

        txtStandardDeviation10mm.Text = g_MySystemInfo.SpecValue.AcceptableStdDev10mm
        txtStandardDeviation02mm.Text = g_MySystemInfo.SpecValue.AcceptableStdDev02mm

    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        ' Create the FolderBrowserDialog object.
        Dim fbd As New FolderBrowserDialog

        ' The browser opens at the current archive location, and cancelling it leaves the box
        ' unchanged.
        With fbd
            ' Set the RootFolder property.
            .RootFolder = Environment.SpecialFolder.Desktop

            ' Specify the selected path.
            .SelectedPath = txtArchiveLocation.Text

            ' Sets the descriptive text.
            .Description = "Select the source directory"

            ' Show the dialog and get the result.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Pass the selected path to the TextBox.
                txtArchiveLocation.Text = .SelectedPath
            End If

        End With
    End Sub

    ''' <summary>
    ''' Rejects any key that is not a digit, a point or backspace, and rejects a second point when
    ''' the box already has one. Pasted text is not filtered here, but Save's TryParse check still
    ''' catches it.
    ''' </summary>
    Private Sub MixTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccurancy10mm.KeyPress, txtAccurancy02mm.KeyPress, _
                                                                                                         txtTarget10mm.KeyPress, txtStandardDeviation10mm.KeyPress, txtStandardDeviation02mm.KeyPress
        If Not IsNumeric(e.KeyChar) AndAlso CStr(e.KeyChar) <> "." AndAlso e.KeyChar <> "."c AndAlso e.KeyChar <> Chr(8) Then
            e.Handled = True
        End If
        If CStr(e.KeyChar) = "." Then
            If sender.Text.IndexOf(".") <> -1 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub MixTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccurancy10mm.TextChanged, txtAccurancy02mm.TextChanged, _
                                                                                                        txtTarget10mm.TextChanged, txtStandardDeviation10mm.TextChanged, txtStandardDeviation02mm.TextChanged

        ' A leading point gets a zero in front, so ".5" becomes "0.5", and the caret moves past
        ' "0." so typing continues. Setting Text raises this event again, but the new text no
        ' longer starts with a point, so it runs once.
        If sender.Text.IndexOf(".") = 0 Then
            sender.Text = "0" & sender.Text
            sender.SelectionStart = 2
        End If

        ' For example, 2.5 in the 10 mm box gives 0.5 in the 0.2 mm box. Text that does not parse,
        ' such as an empty box, leaves the 0.2 mm value as it was.
        If sender.Name = txtTarget10mm.Name Then
            Dim decTarget As Decimal
            If Decimal.TryParse(txtTarget10mm.Text, decTarget) Then
                txtTarget02mm.Text = decTarget / 5
            End If
        End If

    End Sub


End Class
