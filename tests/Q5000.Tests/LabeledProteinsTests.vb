''' <summary>
''' Opens the labeled-proteins form from the menu in the constructor and passes its buttons and
''' background worker to Uses from MeasurementTests. The tests then blank and measure, and check the
''' record row, the effect of each sample type, the reading at a high absorbance, the exported table
''' and graph, and the dye choices.
''' </summary>
Public Class LabeledProteinsTests
    Inherits MeasurementTests

    Private ReadOnly mForm As formLabeledProteins

    Public Sub New()
        Menu.buttonLabeledProteins.PerformClick()
        mForm = Q5000.My.MyProject.Forms.formLabeledProteins
        Uses(mForm.buttonBlank, mForm.buttonMeasure, mForm.buttonReport, mForm.buttonSaveGraphic, mForm.bgwMoveBack)
    End Sub

    <Fact>
    Public Sub TheProteinConcentrationFollowsTheSampleType()
        Blank()
        Measure()
        ' At 10 mm: A280 0.4 x 1.025 = 0.410 mg/ml; TestDye 0.820 at 550 nm, 0.082 at 1 mm: 5.467 uM.
        Assert.StartsWith("1|My Sample|1|1Abs=1mg/ml|280|0.410|0.820|0.410|2.00|0.410|TestDye|550|0.820|5.47|", Row(mForm.gridRecord, 0, 8, 13))

        ' Only the concentration column changes with the type: 0.410 becomes 0.615 for BSA, 0.299
        ' for IgG and 0.155 for Lysozyme.
        For Each typeAndConcentration As String() In {New String() {"BSA", "0.615"}, New String() {"IgG", "0.299"}, New String() {"Lysozyme", "0.155"}}
            Boxes(DialogResult.No, AddressOf mForm.buttonClearData.PerformClick)
            ' The combo box is editable, so the type is set through Text, and each change raises
            ' one message, which is answered OK.
            Assert.Equal(ComboBoxStyle.DropDown, mForm.comboboxSampleType.DropDownStyle)
            Assert.Equal({"Warnning"}, Boxes(DialogResult.OK, Sub() mForm.comboboxSampleType.Text = typeAndConcentration(0)))
            Blank()
            Measure()
            Assert.StartsWith("1|My Sample|1|" & typeAndConcentration(0) & "|280|0.410|0.820|0.410|2.00|" & typeAndConcentration(1) & "|", Row(mForm.gridRecord, 0, 8))
        Next

        ' A high drop is read on 0.2 mm and times 50: 16 x 0.980 = 15.68.
        Measure(40)
        ' The value is compared to two decimal places.
        Assert.Equal(15.68, CDbl(mForm.textboxAbsorbance280.Text), 2)
        ' The axis follows the curve's top, 80 x 0.980 = 78.4 at 600 nm, to 79.
        Assert.Equal(79D, mForm.nmcMaxAbsorbance.Value)
    End Sub

    <Fact>
    Public Sub TheTableAndTheGraphAreExported()
        Dim exported As String() = MeasureAndExport()
        Assert.Contains(vbTab & "mg/ml" & vbTab, exported(0))
        Assert.Contains(String.Join(vbTab, {"1", "My Sample", "1", "1Abs=1mg/ml", "280", "0.410", "0.820", "0.410"}), exported(0))
        Assert.Contains(String.Join(vbTab, {"0.410", "TestDye", "550", "0.820"}), exported(0))
        Assert.Contains(vbLf & "1,My Sample,1,1Abs=1mg/ml,280,0.410,0.820,0.410,", exported(1))
        Assert.Contains(",0.410,TestDye,550,0.820,", exported(1))
        Assert.Contains(TextOfFirstRecord(exported(0)), exported(1).Replace(vbCr, ""))
        Assert.StartsWith("imgLabeledProteins_", exported(2))
    End Sub

    <Fact>
    Public Sub Dye1sDyeIsRefusedAsDye2()
        ' Picking Dye 1's entry for Dye 2 leaves Dye 2 at None.
        mForm.comboboxDye2.SelectedIndex = mForm.comboboxDye1.SelectedIndex
        Assert.Equal("None", mForm.comboboxDye2.Text)
    End Sub
End Class
