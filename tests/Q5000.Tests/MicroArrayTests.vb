''' <summary>
''' Runs the microarray form on the shared measurement base. The constructor adds Cy5 as a second
''' dye, opens the form from the menu and hands its buttons and holder worker to Uses. Dispose
''' clears the dye slot after the base has closed the forms. The tests check a measured row's
''' nucleic acid and dye columns, the switch to the short path for a strong drop, the export, and
''' the refusal of dye 1's dye as dye 2.
''' </summary>
Public Class MicroArrayTests
    Inherits MeasurementTests

    Private ReadOnly mForm As formMicroArray

    Public Sub New()
        ' A second dye next to the instrument's TestDye.
        g_strDye(1).name = "Cy5"
        g_strDye(1).wave = 650
        g_strDye(1).extinction = 250000
        Menu.buttonMicroArray.PerformClick()
        mForm = Q5000.My.MyProject.Forms.formMicroArray
        Uses(mForm.buttonBlank, mForm.buttonMeasure, mForm.buttonReport, mForm.buttonSaveGraphic, mForm.bgwMoveBack)
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' Emptying slot 1 leaves later tests with only TestDye.
        g_strDye(1) = Nothing
    End Sub

    <Fact>
    Public Sub MeasureGivesTheNucleicAcidAndTheTwoDyes()
        ' Index 1 is Cy5, the dye added in the constructor.
        mForm.comboboxDye2.SelectedIndex = 1
        Blank()
        Measure()

        ' At 1 mm: A260 0.8 / 10 x 1.025 = 0.082, 50 x 10 x 0.082 = 41 ng/ul; the dyes at 1 mm:
        ' 0.082 / 150000 = 5.467 uM and 0.041 / 250000 = 1.640 uM.
        Assert.Equal("1|My Sample|1|dsDNA|260|0.082|0.082|0.041|2.00|41.000|TestDye|550|0.082|5.47|Cy5|650|0.041|1.64", Row(mForm.gridRecord, 0, 8, 13, 17))

        ' A high drop is read on 0.2 mm and times 5: 1.6 x 0.980 = 1.568.
        Measure(20)
        Assert.Equal(1.568, CDbl(mForm.textboxAbsorbance260.Text), 2)

        mForm.gridRecord.CurrentCell = mForm.gridRecord.Rows(1).Cells(1)
        ' Selecting row 1 brings back that record's dye and its concentration.
        Assert.Equal("Cy5", mForm.comboboxDye2.Text)
        Assert.Equal(1.64, CDbl(mForm.textboxConcentrationDye2.Text), 2)

        ' The axis rises above 5 for a stronger drop, 1.6 x 0.980 x 5 = 7.84 at 600 nm.
        Measure(40)
        ' The axis maximum rises to 8, the first whole number above 7.84.
        Assert.Equal(8D, mForm.nmcMaxAbsorbance.Value)
    End Sub

    <Fact>
    Public Sub TheTableAndTheGraphAreExported()
        Dim exported As String() = MeasureAndExport()
        Assert.Contains(String.Join(vbTab, {"1", "My Sample", "1", "dsDNA", "260", "0.082", "0.082", "0.041"}), exported(0))
        Assert.Contains(String.Join(vbTab, {"41.000", "TestDye", "550", "0.082"}), exported(0))
        Assert.Contains(vbLf & "1,My Sample,1,dsDNA,260,0.082,0.082,0.041,", exported(1))
        Assert.Contains(",41.000,TestDye,550,0.082,", exported(1))
        ' The text report's line for record 1 is the sheet's line with every tab turned into a
        ' comma and a comma at the end.
        Assert.Contains(TextOfFirstRecord(exported(0)), exported(1).Replace(vbCr, ""))
        Assert.StartsWith("imgMicroArray_", exported(2))
    End Sub

    <Fact>
    Public Sub Dye1sDyeIsRefusedAsDye2()
        mForm.comboboxDye2.SelectedIndex = mForm.comboboxDye1.SelectedIndex
        ' Choosing dye 1's dye as dye 2 sets the box back to "None".
        Assert.Equal("None", mForm.comboboxDye2.Text)
    End Sub
End Class
