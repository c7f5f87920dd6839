''' <summary>
''' Runs a spectrum measurement screen. A blank scan comes first, then sample scans whose absorbance
''' curves are stored by record number in the shared g_curveDictionary, listed newest-first in
''' gridRecord and drawn in PictureBox_Spectrum. The grid row at index r shows curve mint_Records -
''' r, so row selection, the wavelength spin box and the scale spin box all use that mapping before
''' redrawing. Blank and Measure share gbln_isScanFinished as a guard, wait for the bgwMoveBack
''' motor move, and may start it again afterwards. In history mode the curves are loaded from the
''' files in g_listFileName and scanning is disabled. Results leave through an Excel or
''' comma-separated text report and a PNG screen capture, and disposal resets shared state and
''' returns to formMainMenu.
''' </summary>
Public Class formCell
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Number of curves held in g_curveDictionary, which are keyed 1 to mint_Records, so it is also
    ''' the ID of the newest curve and of grid row 0.
    ''' </summary>
    Private mint_Records As Int32
    ''' <summary>
    ''' Set when a blank scan finishes; tmrBlank_TimeOut compares the current time against it.
    ''' </summary>
    Private m_blankTime As DateTime
    ''' <summary>
    ''' Stamped before the pre-scan, so the Time column shows when a measurement started, not when
    ''' it ended.
    ''' </summary>
    Private m_measureTime As DateTime
    ''' <summary>
    ''' Largest rounded-up peak among measurements since the form opened; formInitialization does
    ''' not reset it.
    ''' </summary>
    Private mdbl_maxAbsorbanceValue As Double = 0

#Region "Form Initialization"
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Runs after the form is gone. It empties the record list and file list, leaves history mode,
    ''' and shows the main menu again. Get_Control_Coefficient is called only when leaving history
    ''' mode, before the flag is cleared.
    ''' </summary>
    Private Sub formCell_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        formInitialization()
        g_listFileName.Clear()
        If gbln_viewHistory = True Then Get_Control_Coefficient()
        gbln_viewHistory = False
        gf_Array_Clean(0)

        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub

    ''' <summary>
    ''' buttonExit, both menu items and the window close box all pass through this confirmation;
    ''' answering No cancels the close, so Disposed never runs.
    ''' </summary>
    Private Sub formCell_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure to exit " & Me.Text & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Sets up the plot window, the shared curve template and the grid, then either waits for scans
    ''' or, in history mode, loads saved curves from g_listFileName.
    ''' </summary>
    Private Sub formCell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LOG(Now(), System.Reflection.MethodInfo.GetCurrentMethod.Name)

        lblClock.Text = Now()
        nmcMaxAbsorbance.Value = 10
        textboxSampleID.ReadOnly = False
        g_MyWindow.Width = PictureBox_Spectrum.Width
        g_MyWindow.Height = PictureBox_Spectrum.Height
        g_MyWindow.MinWave = 220
        g_MyWindow.MaxWave = 850
        ' Centres the timeout warning horizontally over the spectrum picture.
        lblBlank_TimeOut.Left = PictureBox_Spectrum.Left + (PictureBox_Spectrum.Width - lblBlank_TimeOut.Width) / 2
        lblBlank_TimeOut.BackColor = Color.LightBlue
        g_isBlankData = False
        nmcMaxAbsorbance.Maximum = 500
        nmcWave.Minimum = g_MyWindow.MinWave
        nmcWave.Maximum = g_MyWindow.MaxWave
        ' g_curveInfo is a shared template. Measure later fills in the date, curve data, sample
        ' name and ID before each archive, and the fields set here carry over unchanged.
        g_curveInfo.acquisitionMod = "Normal"
        g_curveInfo.acquisitionModule = Me.Text
        g_curveInfo.baseLine = 0
        g_curveInfo.dataSize = gDataSize
        g_curveInfo.intercept = gIntercept
        g_curveInfo.coeffcient_1 = gCoefficient_1
        g_curveInfo.coeffcient_2 = gCoefficient_2
        g_curveInfo.coeffcient_3 = gCoefficient_3
        g_curveInfo.sampleType = String.Empty
        g_curveInfo.sampleTypeValue = 0
        g_curveInfo.serialNumber = g_systemConfiguration.serialNumber
        g_curveInfo.wavelengthBegin = g_MyWindow.MinWave
        g_curveInfo.wavelengthEnd = g_MyWindow.MaxWave

        With gridRecord
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Other methods address these columns by index: 1 sample name, 2 ID#, 3 the chosen
            ' wavelength, 4 absorbance there, 5 absorbance at 600 nm, 6 time.
            .Columns.Add("abc1", "No.")                           ' 0
            .Columns.Add("abc2", "Sample ID")                     ' 1
            .Columns.Add("abc3", "ID#")                           ' 2
            .Columns.Add("abc4", "WaveLength - 1 (nm)")           ' 3
            .Columns.Add("abc5", "Absorbance - 1 (1 mm)")         ' 4
            .Columns.Add("abc6", "Abs 600 nm")                    ' 5
            .Columns.Add("abc7", "Time")                          ' 6

            .Columns(0).Width = 35
            .Columns(1).Width = 120
            .Columns(2).Width = 120
            .Columns(3).Width = 120
            .Columns(4).Width = 120
            .Columns(5).Width = 120
            .Columns(6).Width = 50
            For i As Integer = 0 To 6
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        Window_Layout()
        formInitialization()

        ' Four empty rows act as placeholders. Update_Displaying trims the grid back so it always
        ' holds max(4, mint_Records) rows, with the placeholders at the bottom.
        With gridRecord
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            ' Removes the default highlight from the first placeholder row.
            .CurrentRow.Selected = False
        End With

        If gbln_viewHistory = True Then
            buttonBlank.Enabled = False
            buttonClearData.Enabled = False
            textboxSampleID.ReadOnly = True

            ' Each file that loads becomes the next record number. A file that fails is skipped
            ' without using up a number. Rows are inserted at the top, so the last file listed
            ' ends up in row 0.
            For i As Integer = 0 To g_listFileName.Count - 1
                If gf_CurveData_Retrieve(mint_Records + 1, g_listFileName(i)) = True Then
                    mint_Records += 1
                    ' Takes the pixel count stored with the curve, so the wavelength-to-pixel
                    ' lookups in Update_Displaying index within that curve's array.
                    g_numberOfPixels = g_curveInfo.dataSize
                    gridRecord.Rows.Insert(0)
                    Update_Displaying(mint_Records)
                End If
            Next
        End If

        ' Both spin-box handlers return early while g_isFormLoading is True. Clearing it here lets
        ' the selection and scale change below redraw the graph.
        g_isFormLoading = False
        gridRecord.Rows(0).Selected = True
        If mint_Records > 0 Then
            ' Scales the graph from the last loaded curve's reading at the current wavelength,
            ' rounded and plus one; for example "2.345" gives CInt 2, so the scale becomes 3.
            nmcMaxAbsorbance.Value = CInt(txtAbsorbance1.Text) + 1
        End If
    End Sub
#End Region

#Region "Controls Click"
    Private Sub buttonBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBlank.Click
        ' gbln_isScanFinished works as a lock shared with Measure, so a second click during a scan
        ' does nothing.
        If gbln_isScanFinished = False Then Exit Sub
        gbln_isScanFinished = False
        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"

        g_isBlankData = True

        ' Spins the message loop until the background move back to the 0.2 mm position ends, so
        ' the scan never starts while the motor is moving.
        While bgwMoveBack.IsBusy = True
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        End While

        dlgMessageBoard.lblMessage.Text = "Blank Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        ' Puts the empty background back, because the blank scan has no curve to show.
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
        tmrBlank_TimeOut.Enabled = False
        lblBlank_TimeOut.Visible = False

        ' Clears the old readouts; gridRecord and the stored curves are left as they are.
        gf_Array_Clean(1)
        txtAbsorbance1.Text = ""
        txtAbsorbance2.Text = ""
        Me.Refresh()

        gint_scanType = 1
        ' Measure stays disabled unless the blank scan reports success, so a sample scan always
        ' follows a good blank.
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, False) = True Then
            buttonMeasure.Enabled = True
        End If
        Me.Enabled = True

        ' Restarts the 30-minute blank timeout from now and hides the warning label until it fires
        ' again.
        m_blankTime = Now()
        tmrBlank_TimeOut.Enabled = True

        dlgMessageBoard.Close()
        gbln_isScanFinished = True

        ' The return move runs only when motor control is on and high speed is off.
        If gbln_isMotorControl = False OrElse gbln_isMotor_HighSpeed = True Then
            Exit Sub
        End If
        If gbln_isMotorControl = True Then bgwMoveBack.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Does nothing with no records. Otherwise it asks first, and may export a report before
    ''' clearing.
    ''' </summary>
    Private Sub buttonClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClearData.Click
        If mint_Records = 0 Then Exit Sub

        Dim bln_clearData As Boolean = False
        Dim strMessage1 As String = "Are you sure you want to clear the list?"
        Dim strMessage2 As String = "The data  in the table has not been saved."
        strMessage2 += vbCr
        strMessage2 += vbCr & "Yes = save and clear,   No = clear without save,   Cancel = no action."
        strMessage2 += vbCr

        ' A simple Yes/No is shown only when the report is already exported (measured flag True)
        ' but the graphic flag is False. In every other case a three-way prompt offers to save
        ' first.
        If gbln_measuredDataArchived = True AndAlso gbln_graphicArchived = False Then
            If MessageBox.Show(strMessage1, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bln_clearData = True
            End If
        Else
            Select Case MessageBox.Show(strMessage2, gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    ' Yes exports the report before clearing; the export sets
                    ' gbln_measuredDataArchived.
                    buttonReport_Click(sender, e)
                    bln_clearData = True
                Case Windows.Forms.DialogResult.No
                    bln_clearData = True
                Case Windows.Forms.DialogResult.Cancel
                    bln_clearData = False
            End Select
        End If

        If bln_clearData = True Then
            ' formInitialization disables Measure, but the earlier blank still stands, so Measure
            ' is re-enabled below after the placeholder rows are restored.
            formInitialization()
            g_listFileName.Clear()
            With gridRecord
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
            End With
            buttonMeasure.Enabled = True
            bln_clearData = False
        End If
    End Sub
    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Needs a non-blank Sample ID. It runs a pre-scan to choose the path length, then a full scan.
    ''' It stores the curve under the next record number, adds it as grid row 0 and rescales the
    ''' graph to its peak.
    ''' </summary>
    Private Sub buttonMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMeasure.Click
        If gbln_isScanFinished = False Then Exit Sub
        ' A Sample ID of spaces alone is rejected, and the box is emptied.
        If Trim(textboxSampleID.Text) = vbNullString Then
            Dim strMessage As String = "Please enter the Sample ID."
            MessageBox.Show(strMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            textboxSampleID.Text = ""
            textboxSampleID.Select()
            Exit Sub
        End If

        Dim int_idNumber As Integer
        Dim dbl_absorbance1 As Double = 0
        Dim int_Wavelength1 As Integer
        Dim i As Integer

        LOG(Now(), System.Reflection.MethodInfo.GetCurrentMethod.Name)
        gbln_isScanFinished = False
        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Measure"

        While bgwMoveBack.IsBusy = True
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        End While

        dlgMessageBoard.lblMessage.Text = "Measure Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        gf_Array_Clean(2)
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
        txtAbsorbance1.Text = ""
        txtAbsorbance2.Text = ""
        Me.Refresh()

        dbl_absorbance1 = 0
        ' A fresh array per measurement, sized to the current pixel count; indexes 0 to
        ' g_numberOfPixels - 1 are filled below.
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)

        int_Wavelength1 = gf_WavelengthToPixel(nmcWave.Value)
        gint_scanType = 5
        m_measureTime = Now()

        LOG(Now(), "Measurement Pre-Scan")
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_preMeasure, True) = True Then
            ' The pre-scan decides the path. If the 0.2 mm reading at 600 nm, times 5, exceeds 1,
            ' type 3 uses the 0.2 mm data; otherwise type 4 uses the 10 mm data. For example, 0.3
            ' gives 1.5, so type 3.
            If gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(600)) * 5 > 1 Then
                gint_scanType = 3
            Else
                gint_scanType = 4
            End If

            LOG(Now(), "Measurement Scan")
            If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, True) = False Then Exit Sub
        Else
            Exit Sub
        End If

        ' Builds the stored curve from the path chosen above. Scan type 3 takes the 0.2 mm data
        ' times 5, matching the 1 mm column header.
        For i = 0 To g_numberOfPixels - 1
            If gint_scanType = 4 Then
                gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_10mm(i)
            Else
                gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_02mm(i) * 5
            End If
            ' Tracks a whole-number ceiling over the peak inside 220 to 850 nm. A pixel counts
            ' only if it exceeds the current ceiling, which then becomes CInt(value) + 1. For
            ' example, 2.3 gives 3; a later 2.8 is ignored; 3.6 gives 5.
            If dbl_absorbance1 < gdbl_myCurveArray(i) AndAlso gf_PixelToWavelength(i) >= g_MyWindow.MinWave AndAlso gf_PixelToWavelength(i) <= g_MyWindow.MaxWave Then
                dbl_absorbance1 = CInt(gdbl_myCurveArray(i)) + 1
            End If
        Next i

        ' Incremented first, so the archive and the dictionary entry use the new record's number.
        mint_Records += 1
        int_idNumber = 0
        Try
            ' Repeating the sample name of the top row continues its ID# (A, A gives 1, 2; then B
            ' gives 1). A placeholder row has an empty cell, which throws here and counts as 0.
            If gridRecord.Rows(0).Cells(1).Value.ToString = textboxSampleID.Text Then
                int_idNumber = CType(gridRecord.Rows(0).Cells(2).Value, Integer)
            Else
                int_idNumber = 0
            End If
        Catch ex As Exception
            int_idNumber = 0
        End Try
        textboxIDNumber.Text = int_idNumber + 1

        g_curveInfo.acquisitionDate = m_measureTime
        ' Each curve keeps its own array, so older rows keep their curves.
        g_curveInfo.data_1 = gdbl_myCurveArray
        g_curveInfo.sampleName = textboxSampleID.Text
        g_curveInfo.sampleID = textboxIDNumber.Text
        ' The curve is archived under mint_Records, and Update_Displaying reads g_curveDictionary
        ' under that same number.
        gf_CurveData_Archive(mint_Records, "5.cell")
        ' The new row goes on top, because Update_Displaying always writes row 0.
        gridRecord.Rows.Insert(0)
        Update_Displaying(mint_Records)
        gridRecord.Rows(0).Selected = True

        If mdbl_maxAbsorbanceValue < dbl_absorbance1 Then mdbl_maxAbsorbanceValue = dbl_absorbance1
        ' The peak is capped at the spin box maximum. A peak under 5 sets the scale to 5, otherwise
        ' the scale is set to the peak. Either raises ValueChanged only if the value actually
        ' changes; selecting row 0 above has already redrawn the graph.
        If dbl_absorbance1 > nmcMaxAbsorbance.Maximum Then dbl_absorbance1 = CType(nmcMaxAbsorbance.Maximum, Double)

        If dbl_absorbance1 < 5 Then
            nmcMaxAbsorbance.Value = 5
        Else
            nmcMaxAbsorbance.Value = dbl_absorbance1
        End If

        ' Marks the new data as unsaved, so Clear Data offers to save it first.
        gbln_graphicArchived = False
        gbln_measuredDataArchived = False
        buttonMeasure.Enabled = True
        Me.Enabled = True
        dlgMessageBoard.Close()
        gbln_isScanFinished = True

        If gbln_isMotorControl = False OrElse gbln_isMotor_HighSpeed = True Then
            Exit Sub
        End If
        If gbln_isMotorControl = True Then bgwMoveBack.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Exports the records oldest first, with a header line. It uses Excel when allowed and
    ''' working, and otherwise a comma-separated text file opened in Notepad. Either way the data
    ''' counts as archived.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click
        If mint_Records = 0 Then Exit Sub

        Dim col As Integer
        Dim row As Integer
        Dim j As Integer
        Dim bln_exportToText As Boolean
        Dim strFileName As String
        Dim objXls As Microsoft.Office.Interop.Excel.Application
        Dim strExceptionMessage As String
        Dim ex As System.Exception
        Dim sLine As String
        Dim myWriter As System.IO.StreamWriter

        Me.Enabled = False
        Application.DoEvents()

        col = gridRecord.Columns.Count
        row = mint_Records
        bln_exportToText = False
        ' Row 0 of the export array holds the headers, and rows 1 to mint_Records hold the data.
        ReDim gstr_dataForExport(row, col - 1)
        For i As Integer = 0 To col - 1
            gstr_dataForExport(0, i) = gridRecord.Columns(i).HeaderText
        Next
        For j = 1 To row
            For i As Integer = 0 To col - 1
                ' Data row j comes from grid row (mint_Records - j), which reverses the
                ' newest-first grid. With 3 records, j = 1 reads grid row 2, which is curve 1.
                ' Placeholder rows lie beyond mint_Records and are never read.
                gstr_dataForExport(j, i) = gridRecord.Rows(row - j).Cells(i).Value
            Next i
        Next j

        strFileName = ""
        ' With gbln_noExcel set, Excel is skipped entirely and the text path below is used.
        If gbln_noExcel = True Then
            bln_exportToText = True
            GoTo ExcelExitPoint
        End If

        Try
            strFileName = gstr_fileNameReport & "_" & Me.Text
            objXls = New Microsoft.Office.Interop.Excel.Application()
            objXls.Workbooks.Add()
            For j = 0 To row
                For i As Integer = 0 To col - 1
                    ' Excel cells are 1-based, so each index is shifted by one.
                    objXls.Cells(j + 1, i + 1) = gstr_dataForExport(j, i)
                Next
            Next
            objXls.Visible = True
            objXls = Nothing

        Catch ex
            gf_Quit_Excel(objXls)
            strExceptionMessage = "Error was occured when export data to Excel." & vbCr
            strExceptionMessage += "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & vbCr
            strExceptionMessage += vbCrLf
            strExceptionMessage += "Click on 'OK' to save your data in txt file."
            MessageBox.Show(strExceptionMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Any Excel failure falls through to the text export, so the data is still written
            ' out.
            bln_exportToText = True
        End Try

ExcelExitPoint:
        If bln_exportToText = True Then
            ' The timestamp in the name keeps each export in its own file.
            strFileName = gstr_fileNameReport & "_" & Now().ToString("yyyyMMddHHmmss") & ".txt"
            myWriter = New System.IO.StreamWriter(strFileName)

            sLine = ""
            For j = 0 To row
                sLine = ""
                ' Every column is written, and every line ends with a comma.
                For i As Integer = 0 To col - 1
                    sLine = sLine & gstr_dataForExport(j, i).ToString & ","
                Next i
                myWriter.WriteLine(sLine)
            Next j
            myWriter.Close()
            Process.Start("notepad.exe", """" & strFileName & """")
            myWriter.Dispose()
        End If

        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies the screen pixels inside the form's bounds, so anything covering the form appears
    ''' too. The image goes to the clipboard and to a PNG under gstr_archiveFolder_Data, named from
    ''' the form title with spaces removed, and is then opened in Paint.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSaveGraphic.Click
        Dim bmpScreenCapture As New Bitmap(Me.Bounds.Width, Me.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bmpScreenCapture)
        g.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        Dim strFile As String
        strFile = Me.Text
        strFile = Join(Split(strFile, " "), "")

        strFile = gstr_fileNameScreenCapture & strFile & "_" & Now().ToString("yyyyMMddHHmmss") & ".png"
        Clipboard.SetDataObject(bmpScreenCapture, True)

        strFile = IO.Path.Combine(gstr_archiveFolder_Data, strFile)
        bmpScreenCapture.Save(strFile, System.Drawing.Imaging.ImageFormat.Png)

        'Attention: need to first open a graphic software
        Process.Start("mspaint.exe", """" & strFile & """")
        bmpScreenCapture.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Redraws the graph and readouts for the chosen row. Placeholder rows give curveID 0 or less
    ''' and only refresh the picture. An empty selection or a missing curve throws inside the Try,
    ''' and the exception is ignored.
    ''' </summary>
    Private Sub gridRecord_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged
        If 0 = mint_Records Then Exit Sub

        ' Leaving the blank display lets nmcWave_ValueChanged update the readouts again.
        g_isBlankData = False
        Try
            Dim int_rowSeleted As Integer
            int_rowSeleted = gridRecord.SelectedRows(0).Index
            Dim curveID As Integer = mint_Records - int_rowSeleted
            If curveID > 0 Then
                Prepare_Spectrum_Curve(curveID)
                Dim myCurveInfo As CurveInfo = g_curveDictionary.Item(curveID)
                gdbl_myCurveArray = myCurveInfo.data_1
                ' Each row keeps its own wavelength. The handler is called directly because
                ' setting Value raises ValueChanged only when the value changes.
                nmcWave.Value = CType(gridRecord.Rows(int_rowSeleted).Cells(3).Value, Decimal)
                nmcWave_ValueChanged(sender, e)
            End If
            PictureBox_Spectrum.Refresh()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "nmC"
    ''' <summary>
    ''' A new scale needs a new background grid, so the axes are redrawn first and the selected
    ''' curve is then drawn over them. The row check keeps placeholder rows from mapping to a curve.
    ''' </summary>
    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If g_isFormLoading = True Then Exit Sub

        Window_Layout()
        Dim int_rowSeleted As Integer = gridRecord.SelectedRows(0).Index
        Dim curveID As Integer = 0
        If int_rowSeleted < mint_Records Then
            curveID = mint_Records - int_rowSeleted
            Prepare_Spectrum_Curve(curveID)
            Dim myCurveInfo As CurveInfo = g_curveDictionary.Item(curveID)
            gdbl_myCurveArray = myCurveInfo.data_1
        End If
        PictureBox_Spectrum.Refresh()
    End Sub
    ''' <summary>
    ''' Reads the selected curve at the new wavelength and writes the wavelength and reading back
    ''' into that row. It is skipped while the blank is displayed or on placeholder rows.
    ''' </summary>
    Private Sub nmcWave_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        If g_isFormLoading = True Then Exit Sub

        If 0 < mint_Records AndAlso g_isBlankData = False Then
            Dim int_rowSeleted As Integer = gridRecord.SelectedRows(0).Index
            Dim curveID As Integer = mint_Records - int_rowSeleted
            If curveID > 0 Then
                Dim int_PixelAbsorbance1 As Integer = gf_WavelengthToPixel(nmcWave.Value)
                Dim myCurveInfo As CurveInfo = g_curveDictionary.Item(curveID)
                Dim float_619Absorbance1 As Double = myCurveInfo.data_1(int_PixelAbsorbance1)
                txtAbsorbance1.Text = String.Format("{0:F3}", float_619Absorbance1)

                ' Setting the Sample ID fires textboxSampleID_TextChanged, which overwrites the
                ' ID# box. The ID# is therefore set after it, from the row itself.
                textboxSampleID.Text = gridRecord.Rows(int_rowSeleted).Cells(1).Value
                textboxIDNumber.Text = gridRecord.Rows(int_rowSeleted).Cells(2).Value
                gridRecord.Rows(int_rowSeleted).Cells(3).Value = CUInt(nmcWave.Value)
                gridRecord.Rows(int_rowSeleted).Cells(4).Value = txtAbsorbance1.Text
                ' The 600 nm value is fixed when the row is created, so it is copied from the grid
                ' instead of being read again.
                txtAbsorbance2.Text = gridRecord.Rows(int_rowSeleted).Cells(5).Value
            End If
        End If
        PictureBox_Spectrum.Refresh()
    End Sub
#End Region

#Region "Mouse Events"
    ''' <summary>
    ''' Until the left button is pressed, this only checks whether the pointer is on the wavelength
    ''' marker and shows a split cursor there. During a drag, it moves nmcWave to the pointer, which
    ''' updates the readouts.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseMove
        Dim myPoint As New Point(e.X, e.Y)

        If gbln_isInNavigationMode = False Then
            gbln_isNavigationAvailable = MouseOnIndication(myPoint, nmcWave.Value, "")
        Else
            nmcWave.Value = Get_Wavelength(myPoint)
        End If

        If gbln_isNavigationAvailable = True Then
            PictureBox_Spectrum.Cursor = Cursors.VSplit
        Else
            PictureBox_Spectrum.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' A drag starts only when the press lands on the marker found by MouseMove.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left AndAlso gbln_isNavigationAvailable = True Then
            gbln_isLeftButtonDown = True
            gbln_isInNavigationMode = True
        End If
    End Sub
    Private Sub PictureBox_Spectrum_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseUp
        gbln_isLeftButtonDown = False
        gbln_isInNavigationMode = False
    End Sub
    ''' <summary>
    ''' Turning the frame by 270 degrees makes the axis label read bottom to top along the left
    ''' edge. The marker is then drawn at the current wavelength and scale.
    ''' </summary>
    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint
        e.Graphics.TranslateTransform(8, 100)
        e.Graphics.RotateTransform(270)
        Using labelFont As New Font("Serif", 8, FontStyle.Regular)
            e.Graphics.DrawString("1mm Absorbance", labelFont, Brushes.Black, -200, 2)
        End Using
        CrossIndication(e.Graphics, nmcWave.Value, nmcMaxAbsorbance.Value, "", 0)
    End Sub
#End Region

#Region "Displaying"
    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = Now()
    End Sub
    ''' <summary>
    ''' Previews the ID# the next measurement will build on: the top row's ID# if the name matches
    ''' it, otherwise 0. Measure adds 1 to it.
    ''' </summary>
    Private Sub textboxSampleID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textboxSampleID.TextChanged
        If gridRecord.Rows.Count = 0 OrElse mint_Records = 0 OrElse (gbln_viewHistory = True) Then Exit Sub

        If textboxSampleID.Text = gridRecord.Rows(0).Cells(1).Value Then
            textboxIDNumber.Text = gridRecord.Rows(0).Cells(2).Value
        Else
            textboxIDNumber.Text = 0
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Runs on the worker thread, so the UI stays responsive. Blank and Measure wait on IsBusy
    ''' before scanning.
    ''' </summary>
    Private Sub bgwMoveBack_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        GPIO_MoveTo(position._x02mm)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        buttonExit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Goes through the same exit confirmation as the Exit button.
    ''' </summary>
    Private Sub MainMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the form to an empty state. The grid is left with no rows, so callers add the four
    ''' placeholders themselves. Measure stays disabled until a blank succeeds, and both archived
    ''' flags are True because nothing is unsaved.
    ''' </summary>
    Private Sub formInitialization()
        textboxIDNumber.Text = 0
        mint_Records = 0
        gridRecord.Rows.Clear()

        gf_Array_Clean(2)
        gstr_dataForExport = Nothing
        g_curveDictionary.Clear()
        txtAbsorbance1.Text = ""
        txtAbsorbance2.Text = ""
        buttonBlank.Enabled = True
        buttonClearData.Enabled = True
        buttonMeasure.Enabled = False
        gbln_graphicArchived = True
        gbln_measuredDataArchived = True
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
    End Sub
    ''' <summary>
    ''' Draws one stored curve over a copy of the blank background at the current scale and shows
    ''' it. With On Error Resume Next, any failing statement is skipped and the next one runs.
    ''' </summary>
    Private Sub Prepare_Spectrum_Curve(ByVal curveID As Integer)
        LOG(Now(), "Prepare_Spectrum_Curve()")

        On Error Resume Next
        If mint_Records = 0 Then Exit Sub

        Dim float_maxAbsorbance As Single = nmcMaxAbsorbance.Value
        Dim tempImage As New Bitmap(gimg_bgImage_Blank)
        Dim tempGraphics As Graphics = Graphics.FromImage(tempImage)
        tempGraphics.ResetTransform()
        tempGraphics.ScaleTransform(0.001, 0.001)

        Dim myPen1 As New Pen(Brushes.Blue)
        myPen1.Color = Color.Black
        Dim myCurveInfo As CurveInfo = g_curveDictionary.Item(curveID)
        ' gf_drawCurve_Absorbance is given no curve argument, so gdbl_myCurveArray is pointed at
        ' the selected curve before the call.
        gdbl_myCurveArray = myCurveInfo.data_1
        gf_drawCurve_Absorbance(tempGraphics, float_maxAbsorbance, myPen1, 30)
        gf_Show_Chart(PictureBox_Spectrum, tempImage)
        tempGraphics.Dispose()
        myPen1.Dispose()
    End Sub
    ''' <summary>
    ''' Fills grid row 0 for the given curve: readings at the chosen wavelength and at 600 nm,
    ''' sample name, ID# and time. It then trims trailing placeholder rows.
    ''' </summary>
    Private Sub Update_Displaying(ByVal curveID As Integer)
        LOG(Now(), "Update_Displaying()")

        Dim myCurveInfo As CurveInfo = g_curveDictionary.Item(curveID)
        gdbl_myCurveArray = myCurveInfo.data_1

        Dim int_Pixel1 As Integer = gf_WavelengthToPixel(nmcWave.Value)
        Dim int_Pixel2 As Integer = gf_WavelengthToPixel(600)
        Dim float_Absorbance1 As Double = gdbl_myCurveArray(int_Pixel1)
        txtAbsorbance1.Text = String.Format("{0:F3}", float_Absorbance1)
        Dim float_Absorbance2 As Double = gdbl_myCurveArray(int_Pixel2)
        txtAbsorbance2.Text = String.Format("{0:F3}", float_Absorbance2)

        With gridRecord
            .Rows(0).Cells(0).Value = curveID
            ' In history mode the name and ID come from the stored curve. In live mode they come
            ' from the text boxes Measure has just filled.
            If gbln_viewHistory = True Then
                textboxSampleID.Text = g_curveDictionary.Item(curveID).sampleName
                textboxIDNumber.Text = g_curveDictionary.Item(curveID).sampleID
            End If
            .Rows(0).Cells(1).Value = textboxSampleID.Text
            .Rows(0).Cells(2).Value = textboxIDNumber.Text
            .Rows(0).Cells(3).Value = CUInt(nmcWave.Value)
            .Rows(0).Cells(4).Value = txtAbsorbance1.Text
            .Rows(0).Cells(5).Value = txtAbsorbance2.Text
            .Rows(0).Cells(6).Value = g_curveDictionary.Item(curveID).acquisitionDate.ToString("HH:mm:ss")
            ' Removes bottom rows only while the grid is over 4 rows and holds more rows than
            ' records. For example, the first record makes 5 rows, which are trimmed to 4; the
            ' fifth record makes 5 rows, which are kept.
            While .Rows.Count <> 4
                If gridRecord.Rows.Count > mint_Records Then
                    gridRecord.Rows.RemoveAt(gridRecord.Rows.Count - 1)
                Else
                    Exit While
                End If
            End While
        End With
    End Sub

    ''' <summary>
    ''' Redraws the empty axes at the current scale into a bitmap the size of the picture box and
    ''' shows it as the background. The axes are drawn only once MinWave is non-zero, which Load
    ''' sets to 220 before its first call.
    ''' </summary>
    Private Sub Window_Layout()
        Dim tempImage As New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        Dim tempGraphics As Graphics = Graphics.FromImage(tempImage)
        If g_MyWindow.MinWave <> 0 Then gf_BGW_Absorbance(tempGraphics, nmcMaxAbsorbance.Value, False)
        tempGraphics.Dispose()

        gf_Show_Blank(PictureBox_Spectrum, tempImage)
    End Sub

    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted

    End Sub

    ''' <summary>
    ''' Once 30 minutes have passed since the last blank, the timer stops and the warning stays
    ''' visible until the next blank scan.
    ''' </summary>
    Private Sub tmrBlank_TimeOut_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrBlank_TimeOut.Tick
        If DateDiff(DateInterval.Minute, m_blankTime, Now) >= 30 Then
            tmrBlank_TimeOut.Enabled = False
            lblBlank_TimeOut.Visible = True
        End If
    End Sub
End Class
