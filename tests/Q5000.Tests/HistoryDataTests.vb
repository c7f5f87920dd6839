Imports System.IO

''' <summary>
''' Dispose runs after each test and leaves the closing of forms to ProteinA280Tests.CloseForms.
''' </summary>
Public Class HistoryDataTests
    Implements IDisposable

    'Opens History Data from the main menu.
    Private Shared Function Open() As formHistoryCurves
        ' Start resets the shared state and returns the single menu, and History is clicked with
        ' tab 1 selected.
        Dim menu As formMainMenu = Instrument.Start()
        menu.TabControl1.SelectedIndex = 1
        menu.btnHistory.PerformClick()
        Return Q5000.My.MyProject.Forms.formHistoryCurves
    End Function

    'Ticks every listed curve and opens them.
    Private Shared Sub OpenAll(ByVal history As formHistoryCurves)
        ' A CheckBox has no PerformClick, so reflection calls the protected Control.OnClick, which
        ' ticks the box and raises Click as a user's click would.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(history.chkSelectAll, New Object() {EventArgs.Empty})
        history.btnOpen.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProteinA280Tests.CloseForms()
    End Sub

    <Fact>
    Public Sub TheListFollowsFolderApplicationMethodAndDates()
        ' This creates the current instrument's folder, which must appear as item 0 marked
        ' (Current).
        Directory.CreateDirectory(Path.Combine(gstr_archiveFolder_Data, g_systemConfiguration.serialNumber))
        Dim folder As String = Path.Combine(gstr_archiveFolder_Data, "TEST01")
        Directory.CreateDirectory(folder)
        ' Each name starts with a time, and 20240105120000 is shown as 05/01/2024 12:00:00. The
        ' extension picks the application. Since Nucleic Acid lists one file, a.dna, the name with
        ' x and the 2010 name are all dropped.
        For Each name As String In New String() {"202401051200005.dna", "202401051200005.uv", "202401051200005.uv1", "202401061200005.bca",
                                                 "a.dna", "20240105120000x.dna", "201001051200005.dna"}
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Dim history As formHistoryCurves = Open()
        ' Each call changes the application, which refreshes the grid, and returns the rows for
        ' the folder and method selected at that moment.
        Dim count As Func(Of String, Integer) = Function(application)
                                                     history.cboApplications.SelectedItem = application
                                                     Return history.gridList_FileNames.Rows.Count
                                                 End Function

        Assert.Equal(g_systemConfiguration.serialNumber & " (Current)", history.cboUSB_List.Items(0))
        history.cboUSB_List.SelectedItem = "TEST01"

        Assert.Equal(1, count("Nucleic Acid"))
        Assert.Equal("05/01/2024 12:00:00", history.gridList_FileNames.Rows(0).Cells(1).Value)
        Assert.Equal(1, count("Protein BCA"))
        Assert.Equal(0, count("Protein A280"))
        ' Both .uv and .uv1 are UV-VIS, but the default method lists only .uv. Choosing 1 mm lists
        ' the .uv1 file and sets gint_scanType to 4.
        Assert.Equal(1, count("UV-VIS"))
        history.cboMethods.SelectedItem = "1 mm"
        Assert.EndsWith("5.uv1", history.gridList_FileNames.Rows(0).Cells(2).Value)
        Assert.Equal(4, gint_scanType)
        ' With the begin date at 6 January, the 5 January curve drops out while the 6 January BCA
        ' file stays.
        history.dtpBegin.Value = New Date(2024, 1, 6)
        Assert.Equal(0, history.gridList_FileNames.Rows.Count)
        Assert.Equal(1, count("Protein BCA"))
    End Sub

    <Fact>
    Public Sub TheNewestCurveIsListedFirst()
        Dim folder As String = Path.Combine(gstr_archiveFolder_Data, "TEST02")
        Directory.CreateDirectory(folder)
        ' The files are written out of order, so the listed order can only come from the times in
        ' their names, which puts the newest day first.
        For Each day As String In New String() {"03", "11", "07", "01", "09", "05"}
            File.WriteAllText(Path.Combine(folder, "202402" & day & "1200005.dna"), "")
        Next
        Dim history As formHistoryCurves = Open()
        history.cboApplications.SelectedItem = "Nucleic Acid"
        history.cboUSB_List.SelectedItem = "TEST02"

        Assert.Equal({"11", "09", "07", "05", "03", "01"}, history.gridList_FileNames.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells(1).Value).Substring(0, 2)))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadIsLeftOut()
        ' Start runs first so that gstr_archiveFolder_Data is set before any file is written.
        Instrument.Start()
        Dim folder As String = Path.Combine(gstr_archiveFolder_Data, "TEST03")
        Directory.CreateDirectory(folder)
        ' A single character cannot be read as a curve. The OK queued below answers the message
        ' this raises, and only the two curves written next are shown.
        File.WriteAllText(Path.Combine(folder, "202403011200005.dna"), "x")
        For Each name As String In New String() {"Older", "Newer"}
            ' Each curve is written whole with FilePut, Older at 12:10 and Newer at 12:20, with
            ' arrays sized to g_numberOfPixels.
            Dim curve As New CurveInfo With {.sampleName = name, .sampleType = "dsDNA", .dataSize = g_numberOfPixels,
                                             .data_1 = New Double(g_numberOfPixels - 1) {}, .data_2 = New Double(g_numberOfPixels - 1) {}}
            Dim file As Integer = FreeFile()
            FileOpen(file, Path.Combine(folder, "2024030112" & If(name = "Older", "1", "2") & "0005.dna"), OpenMode.Binary)
            FilePut(file, curve)
            FileClose(file)
        Next
        Dim history As formHistoryCurves = Open()
        history.cboApplications.SelectedItem = "Nucleic Acid"
        history.cboUSB_List.SelectedItem = "TEST03"
        Instrument.Answer("MessageBoxForm", Sub(box) box.DialogResult = DialogResult.OK)

        OpenAll(history)

        Dim form As formDNA = Q5000.My.MyProject.Forms.formDNA
        ' Newer comes first, so the newest-first order of the list carries into the opened form.
        Assert.Equal({"Newer", "Older"}, {form.gridRecord.Rows(0).Cells(3).Value, form.gridRecord.Rows(1).Cells(3).Value})
    End Sub

    <Fact>
    Public Sub OpenShowsTheChosenCurvesWithTheirValues()
        UVVisTests.Measure("1 mm").Dispose()
        Dim history As formHistoryCurves = Open()
        history.cboApplications.SelectedItem = "UV-VIS"
        history.cboMethods.SelectedItem = "1 mm"
        ' The files are counted after choosing UV-VIS and 1 mm, so the opened form must show one
        ' record for each listed file.
        Dim files As Integer = history.gridList_FileNames.Rows.Count

        OpenAll(history)

        Dim form As formUV_VIS = Q5000.My.MyProject.Forms.formUV_VIS
        Assert.True(form.Visible)
        ' While a history view is open the flag is set and Blank and Clear Data are off. Disposing
        ' the form clears the flag and g_listFileName.
        Assert.True(gbln_viewHistory)
        Assert.False(form.buttonBlank.Enabled)
        Assert.False(form.buttonClearData.Enabled)
        Assert.Equal("1 mm", form.comboboxMethod.Text)
        Assert.Equal(files, form.gridRecord.Rows.Count)
        Assert.All(form.gridRecord.Rows.Cast(Of DataGridViewRow), Sub(row) Assert.Equal(New Object() {"My Sample", "1", "1 mm", 260UI, "0.096", ""},
                                                                                             row.Cells.Cast(Of DataGridViewCell).Skip(1).Take(6).Select(Function(c) c.Value).ToArray()))
        form.Dispose()
        Assert.False(gbln_viewHistory)
        Assert.Empty(g_listFileName)
    End Sub

    <Fact>
    Public Sub ProteinAssaySamplesAreArchivedAndOpenAgain()
        Dim menu As formMainMenu = Instrument.Start()
        menu.TabControl1.SelectedIndex = 0
        menu.buttonProteinBCA.PerformClick()
        Dim assay As formProteinAssay = Q5000.My.MyProject.Forms.formProteinAssay
        Instrument.PutSample("")
        assay.buttonBlank.PerformClick()
        'Standards of 0, 100 and 200 at A562 0, 0.5 and 1.0, then a sample at 0.75.
        For row As Integer = 0 To 2
            assay.gridStandards.Rows(row).Cells(1).Value = (row * 100).ToString
            assay.gridStandards.CurrentCell = assay.gridStandards.Rows(row).Cells(0)
            ' The standards lie on concentration = 200 × A, so the sample's 0.75 gives 150, which
            ' is checked to within one.
            Instrument.PutSample("400 " & row * 0.5 & vbLf & "750 " & row * 0.5)
            assay.buttonMeasure.PerformClick()
        Next
        assay.radiobuttonSample.PerformClick()
        assay.textboxSampleID.Text = "S"
        Instrument.PutSample("400 0.75" & vbLf & "750 0.75")
        assay.buttonMeasure.PerformClick()
        ' Row 0 is copied before the form is disposed so that it can be compared with the row
        ' restored from the archive.
        Dim measured() As Object = assay.gridStandards.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray()
        Assert.EndsWith("5.bca", g_listFileName(0))
        assay.Dispose()

        Dim history As formHistoryCurves = Open()
        history.cboApplications.SelectedItem = "Protein BCA"
        'Earlier tests may have archived BCA samples too: the newest, on top, is this one.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(history.gridList_FileNames, New Object() {New DataGridViewCellEventArgs(0, 0)})
        history.btnOpen.PerformClick()

        assay = Q5000.My.MyProject.Forms.formProteinAssay
        Assert.Equal("Protein BCA Assay", assay.Text)
        Assert.Equal("Sample", assay.groupboxStandards.Text)
        Assert.False(assay.buttonClearData.Enabled)
        Assert.Equal("S -1", measured(0))
        Assert.InRange(CDbl(measured(1)), 149.0, 151.0)
        Assert.Equal(measured, assay.gridStandards.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray())
        ' Only the single sample row comes back, and no standards are restored.
        Assert.Null(assay.gridStandards.Rows(1).Cells(0).Value)
    End Sub

    <Fact>
    Public Sub CancelGoesBackToTheMenu()
        Dim history As formHistoryCurves = Open()
        ' The menu hides while History Data is open, and Cancel disposes the form and shows the
        ' menu again.
        Assert.False(Instrument.Start().Visible)

        history.btnCancel.PerformClick()

        Assert.True(history.IsDisposed)
        Assert.True(Instrument.Start().Visible)
    End Sub
End Class
