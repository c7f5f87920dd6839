Public Class CellTests
    Inherits MeasurementTests

    Private ReadOnly mForm As formCell

    Public Sub New()
        Menu.buttonCell.PerformClick()
        mForm = Q5000.My.MyProject.Forms.formCell
        Uses(mForm.buttonBlank, mForm.buttonMeasure, mForm.buttonReport, mForm.buttonSaveGraphic, mForm.bgwMoveBack)
    End Sub

    <Fact>
    Public Sub MeasureReadsTheChosenWavelengthAnd600AndOlderRowsKeepTheirCurves()
        Blank()
        ' The holder is back at 0.2 mm after the blank, so the pre-scan reads 0.4 x 0.980 x 5 at
        ' 600 nm, below 1, and the drop is read on 1.0 mm: 4.0 / 10 x 1.025 = 0.410.
        Measure(2)
        Assert.Equal("1|My Sample|1|600|0.410|0.410", Row(mForm.gridRecord, 0))

        mForm.textboxSampleID.Text = "B"
        Measure()
        mForm.nmcWave.Value = 550
        Assert.Equal("2|B|1|550|0.082|0.205", Row(mForm.gridRecord, 0))

        mForm.gridRecord.CurrentCell = mForm.gridRecord.Rows(1).Cells(1)
        Assert.Equal("0.410", mForm.txtAbsorbance1.Text)

        ' A curve above 5 lifts the axis over its top, about 1.6 x 5 at 600 nm.
        mForm.nmcWave.Value = 600
        Measure(40)
        Dim reading As Double = CDbl(mForm.txtAbsorbance1.Text)
        Assert.InRange(reading, 5.0, 500.0)
        Assert.InRange(CDbl(mForm.nmcMaxAbsorbance.Value), reading, reading + 1)
    End Sub

    <Fact>
    Public Sub TheTableAndTheGraphAreExported()
        Dim exported As String() = MeasureAndExport()
        Assert.Contains(String.Join(vbTab, {"1", "My Sample", "1", "600", "0.205", "0.205"}), exported(0))
        Assert.Contains(TextOfFirstRecord(exported(0)), exported(1).Replace(vbCr, ""))
        Assert.StartsWith("imgCellCulture_", exported(2))
    End Sub

    <Fact>
    Public Sub ClearAndExitAskFirst()
        Blank()
        Measure()

        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.Cancel, AddressOf mForm.buttonClearData.PerformClick))
        Assert.Equal(1, mForm.gridRecord.Rows(0).Cells(0).Value)
        Assert.Equal({gstr_modelNumber}, Boxes(DialogResult.No, AddressOf mForm.buttonClearData.PerformClick))
        Assert.Null(mForm.gridRecord.Rows(0).Cells(0).Value)

        ' Here File > Exit closes this form only.
        Assert.Equal({"Exit"}, Boxes(DialogResult.Yes, AddressOf mForm.ExitToolStripMenuItem.PerformClick))
        Assert.True(mForm.IsDisposed)
        Assert.True(Menu.Visible)
    End Sub
End Class
