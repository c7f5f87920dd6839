''' <summary>
''' Collects product details for a report. OK copies the six text boxes into the shared
''' g_myReportData, stamps testingDate with today's short date, and closes with DialogResult OK.
''' Cancel leaves g_myReportData untouched, sets the shared gbln_ReportCanceled flag and closes with
''' DialogResult Cancel.
''' </summary>
Public Class dlgProductInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With g_myReportData
            .productModel = txtProductModel.Text
            .productSerialNumber = txtProductSerialNumber.Text
            .detectorSerialNumber = txtDetectorSerialNumber.Text
            .lightSerialNumber = txtLightSerialNumber.Text
            .softwareVersion = txtSoftwareVersion.Text
            .operatorName = txtOperator.Text
            .testingDate = String.Format("{0:d}", Today)
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        gbln_ReportCanceled = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
