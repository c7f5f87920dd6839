Imports System.IO

Public Class LightIntegrationTests

    'Utilities > Check Intensity, with the reference curves the program ships in its Source folder.
    Private Shared Function Open_Check(ByVal blnEngineer As Boolean) As formLightIntegration
        ' The mode is set before the form opens, since the engineer test below works on the form's
        ' second tab.
        Dim menu As formMainMenu = Engineer_Mode(blnEngineer)
        ' Every Standard*.dat shipped beside the tests is copied into the archive's source folder,
        ' overwriting any earlier copy so each run starts from the same reference curves.
        For Each strFile As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Source"), "Standard*.dat")
            File.Copy(strFile, Path.Combine(gstr_archiveFolder_Source, Path.GetFileName(strFile)), True)
        Next
        ' An empty sample leaves the bare light path for the check to read.
        Instrument.PutSample("")
        menu.buttonCheck.PerformClick()
        Return Q5000.My.MyProject.Forms.formLightIntegration
    End Function

    'The counts of the last check at a wavelength, as the form shows them.
    Private Shared Function Counts(ByVal intWave As Integer) As String
        ' Reads the last curve at the pixel for that wavelength and rounds it to whole counts, so
        ' 12345.6 shows as "12346".
        Return gdbl_myCurveArray(gf_WavelengthToPixel(intWave)).ToString("0")
    End Function

    <Fact>
    Public Sub ACheckPassesOrFailsTheIntensityBandAndTheRepeatability()
        Dim check As formLightIntegration = Open_Check(False)
        Try
            Assert.NotNull(check.PicNucleicAcid.Image)
            check.textboxCurrent360.Text = "10000"
            check.buttonCheck.PerformClick()
            ' At 10000 the 260 nm counts fall inside the band, and the label shows them rounded
            ' the way Counts rounds them.
            Assert.Equal({"Pass", "Pass", Counts(260)}, {check.textboxIntensity.Text, check.textboxReproducibility.Text, check.lblIntensity2.Text})

            'A long integration saturates 260 nm above the band; the spread to the first reading fails.
            check.textboxCurrent360.Text = "30000"
            check.buttonCheck.PerformClick()
            Assert.Equal({"Fail", "Fail", "65535"}, {check.textboxIntensity.Text, check.textboxReproducibility.Text, check.lblIntensity2.Text})

            'Out of the spectrometer's range: refused with a message, nothing measured.
            check.textboxCurrent360.Text = "100"
            ' The refusal box is closed as soon as it appears, so the click can return.
            Instrument.Answer("MessageBoxForm", Sub(box) box.Close())
            check.buttonCheck.PerformClick()
            ' The label still holds the saturated reading from before, so nothing new was taken.
            Assert.Equal("65535", check.lblIntensity2.Text)

            check.buttonClearCheck.PerformClick()
            ' Clear puts both results back to Pass.
            Assert.Equal({"Pass", "Pass"}, {check.textboxIntensity.Text, check.textboxReproducibility.Text})
        Finally
            ' Disposing in Finally means a failed assertion does not leave the form open for later
            ' tests.
            check.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EngineerChecksTheFullRangeAppliesExportsAndSavesTheGraph()
        Dim check As formLightIntegration = Open_Check(True)
        Try
            check.TabControl.SelectedIndex = 1
            check.textboxCurrent850.Text = "12000"
            check.buttonCheck.PerformClick()
            ' Two checks give two records; readings that agree give a spread of 0.00 %.
            check.buttonCheck.PerformClick()
            'Newest first: 260, 280, 350 and 550 nm in whole counts, and the spread.
            Assert.Equal(2, check.gridRecord.Rows.Count)
            ' Row 0 is the newest record; cells 1 and 4 hold the 260 and 550 nm counts cut to
            ' whole numbers by Int, and cell 5 holds the spread.
            Assert.Equal({CStr(Int(gdbl_myCurveArray(gf_WavelengthToPixel(260)))), CStr(Int(gdbl_myCurveArray(gf_WavelengthToPixel(550)))), "0.00 %"}, {CStr(check.gridRecord.Rows(0).Cells(1).Value), CStr(check.gridRecord.Rows(0).Cells(4).Value), CStr(check.gridRecord.Rows(0).Cells(5).Value)})
            check.nmcWave.Value = 600
            Assert.Equal(Counts(600), check.txtIntensity.Text)

            ' Apply copies the typed 850 time into the connected detector and into the box that
            ' shows the current value.
            check.buttonApply850.PerformClick()
            Assert.Equal(12000, g_detectorConnected.lightIntegrationTime850)
            Assert.Equal("12000", check.textbox850.Text)

            check.buttonReport.PerformClick()
            ' Report fills gstr_dataForExport, and its entry (1, 4) matches column 4 of grid row
            ' 1.
            Assert.Equal(check.gridRecord.Rows(1).Cells(4).Value, gstr_dataForExport(1, 4))
            check.buttonGraph.PerformClick()
            Assert.Single(Directory.GetFiles(gstr_archiveFolder_Data, "imgLightIntergration_*.png"))
        Finally
            ' Puts back the 850 time that the start reads from the device, 10000, so that later
            ' tests see the start's value.
            g_detectorConnected.lightIntegrationTime850 = 10000
            check.Dispose()
            Engineer_Mode(False)
        End Try
    End Sub
End Class
