''' <summary>
''' Opens the UV-Vis form from the main menu, takes a blank and a sample through the program's
''' button handlers, and checks what each measuring method records and exports, what clearing the
''' table does, and the saved picture of the form. Open and Measure are shared so other test classes
''' can use them too. xUnit disposes the class after each test, and Dispose calls
''' ProteinA280Tests.CloseForms so that no form stays open for the next test.
''' </summary>
Public Class UVVisTests
    Implements IDisposable

    'Opens UV-Vis from the main menu.
    Friend Shared Function Open() As formUV_VIS
        Dim menu As formMainMenu = Instrument.Start()
        menu.TabControl1.SelectedIndex = 0
        menu.buttonUV_VIS.PerformClick()
        Return Q5000.My.MyProject.Forms.formUV_VIS
    End Function

    'Takes a blank and measures A 1.0 at 260 nm (10 mm) with the method.
    Friend Shared Function Measure(ByVal method As String) As formUV_VIS
        Dim form As formUV_VIS = Open()
        form.comboboxMethod.SelectedItem = method
        Instrument.PutSample("")
        form.buttonBlank.PerformClick()
        ' The spectrum is flat at 1 from 250 to 270 nm, so 260 nm reads on the flat part.
        Instrument.PutSample("220 3" & vbLf & "250 1" & vbLf & "270 1" & vbLf & "850 0")
        form.buttonMeasure.PerformClick()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ProteinA280Tests.CloseForms()
    End Sub

    <Theory>
    <InlineData("Both", 2, ".uv", "0.096", "0.018", "Absorbance @ 1.0 mm" & vbTab & "Absorbance @ 0.2 mm", "0.0956" & vbTab & "0.0184")>
    <InlineData("1 mm", 4, ".uv1", "0.096", "", "Absorbance @ 1.0 mm", "0.0956")>
    <InlineData("0.2 mm", 3, ".uv2", "", "0.018", "Absorbance @ 0.2 mm", "0.0184")>
    Public Sub EachMethodScansItsPathsAndExportsItsSpectrum(ByVal method As String, ByVal scanType As Integer, ByVal extension As String,
                                                            ByVal abs10 As String, ByVal abs02 As String, ByVal title As String, ByVal values As String)
        Dim form As formUV_VIS = Measure(method)
        Dim screen As New IO.StringWriter
        Dim standardOutput As IO.TextWriter = Console.Out
        ' Console output is captured during the export, which is where the spectrum text appears.
        Console.SetOut(screen)

        form.buttonExportFullData.PerformClick()

        Console.SetOut(standardOutput)
        Assert.Equal(scanType, gint_scanType)
        Assert.Equal(extension, IO.Path.GetExtension(g_listFileName(0)))
        ' The first seven record cells must match exactly, with the wavelength as an unsigned
        ' integer and an empty text for a path the method does not use.
        Assert.Equal(New Object() {1, "My Sample", "1", method, 260UI, abs10, abs02}, form.gridRecord.Rows(0).Cells.Cast(Of DataGridViewCell).Take(7).Select(Function(c) c.Value).ToArray())
        Dim lines() As String = screen.ToString().Split(New String() {vbLf}, StringSplitOptions.None)
        Assert.Contains("WaveLength" & vbTab & title, lines)
        Assert.Contains("260" & vbTab & values, lines)
        ' The spectrum rows are counted as the lines whose first character is a digit and whose
        ' fourth character is a tab.
        Assert.Equal(631, lines.Count(Function(l) l.Length > 3 AndAlso Char.IsDigit(l(0)) AndAlso l(3) = vbTab))
    End Sub

    <Fact>
    Public Sub TheMethodStaysWhileTheTableHasCurves()
        Dim form As formUV_VIS = Measure("1 mm")
        Assert.False(form.comboboxMethod.Enabled)
        ' The answer is registered before the clear, which asks before emptying the table.
        ProteinA280Tests.Answer("No")

        form.buttonClearData.PerformClick()

        Assert.True(form.comboboxMethod.Enabled)
        Assert.Null(gdbl_myCurveArray)
    End Sub

    <Fact>
    Public Sub SaveGraphPutsAPictureOfTheFormInTheDataFolder()
        Dim form As formUV_VIS = Open()
        ' The images are counted beforehand, so pictures from earlier runs do not matter.
        Dim before As Integer = IO.Directory.GetFiles(gstr_archiveFolder_Data, "imgUV-Vis_*.png").Length

        form.buttonSaveGraphic.PerformClick()

        Dim pictures() As String = IO.Directory.GetFiles(gstr_archiveFolder_Data, "imgUV-Vis_*.png")
        Assert.Equal(before + 1, pictures.Length)
        ' The file name that sorts last is checked, and the picture must be as wide as the form.
        Using picture As New Drawing.Bitmap(pictures.Max())
            Assert.Equal(form.Width, picture.Width)
        End Using
    End Sub
End Class
