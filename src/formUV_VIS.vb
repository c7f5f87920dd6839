Imports System.Reflection
Public Class formUV_VIS

#Region "Module Level Variables"
    Dim mint_Records As Integer                              'How many curves have been collected '
    Dim m_measureTime As Date
    ''' <summary>
    ''' Scan type of gf_dataScan_Measure and archive name ending of each method, in the order of
    ''' comboboxMethod and of formHistoryCurves' method list: "Both", "1 mm", "0.2 mm".
    ''' </summary>
    ReadOnly mint_scanTypes() As Integer = {2, 4, 3}
    ReadOnly mstr_fileNames() As String = {"5.uv", "5.uv1", "5.uv2"}
#End Region

    ''' <summary>
    ''' Runs after the form closes. It clears this form's data and history list, then returns to the
    ''' main menu.
    ''' </summary>
    Private Sub formUV_VIS_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        formInitialization()
        g_listFileName.Clear()

        'use the retrieved options if view history'
        If gbln_viewHistory Then
            Get_Control_Coefficient()
        End If
        gbln_viewHistory = False
        gf_Array_Clean(0)

        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub

    Private Sub formUV_VIS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = MessageBox.Show("Are you sure to exit " & Me.Text & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub formUV_VIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        lblClock.Text = Now()

        'set  for PictureBox_Spectrum
        g_MyWindow.Width = PictureBox_Spectrum.Width
        g_MyWindow.Height = PictureBox_Spectrum.Height
        g_MyWindow.MinWave = 220
        g_MyWindow.MaxWave = 850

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

        ' Column indices used across this form: 0 curve number (No.), 1 Sample ID, 2 ID#, 3 Method,
        ' 4 SW nm, 5 SW Abs at 1.0 mm, 6 SW Abs at 0.2 mm, 7 Time.
        gf_Grid_Setup(gridRecord, New String() {"No.", "Sample ID", "ID#", "Method", "SW (nm)", "Abs (1.0 mm)", "Abs (0.2 mm)", "Time"})

        Window_Layout()
        formInitialization()

        If gbln_viewHistory Then
            buttonBlank.Enabled = False
            buttonClearData.Enabled = False
            textboxSampleID.ReadOnly = True
            ' formHistoryCurves sets gint_scanType from the method whose files were chosen.
            comboboxMethod.SelectedIndex = Array.IndexOf(mint_scanTypes, gint_scanType)
            comboboxMethod.Enabled = False

            ' History files load in list order and each is inserted at the top, so the last file
            ' ends in row 0 with the highest curve number.
            For i As Integer = 0 To g_listFileName.Count - 1
                If gf_CurveData_Retrieve(mint_Records + 1, g_listFileName(i)) Then
                    mint_Records += 1
                    g_numberOfPixels = g_curveInfo.dataSize
                    gridRecord.Rows.Insert(0)
                    Update_Displaying(mint_Records)
                End If
            Next
        Else
            comboboxMethod.SelectedIndex = 0
        End If

        ' Value-changed handlers skip their work while this is True. It is cleared only after the
        ' grid and curves exist.
        g_isFormLoading = False
        If mint_Records > 0 Then
            gridRecord.CurrentCell = gridRecord.Rows(0).Cells(0)
            Set_MaxAbsorbance()
        End If
    End Sub

    Private Sub buttonBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBlank.Click
        'makesure the measure can start befor blank finished'
        If Not gbln_isScanFinished Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gf_Scan_Begin(Me, bgwMoveBack, "Type: Blank", "Blank Scan ...")
        buttonMeasure.Enabled = False
        gf_Array_Clean(1)

        ' Type 1 is the blank scan; it stores the blank of both paths, so it serves every method.
        gint_scanType = 1
        buttonMeasure.Enabled = gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, False)
        gf_Scan_End(Me, bgwMoveBack)
    End Sub

    Private Sub buttonClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClearData.Click
        'If data is ready, highlight and exit'
        If mint_Records = 0 Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        Select Case gf_Clear_Confirm()
            Case Windows.Forms.DialogResult.Yes
                buttonReport_Click(sender, e)
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select
        formInitialization()
        g_listFileName.Clear()
        ' formInitialization disables Measure; here it is enabled again without a new blank.
        buttonMeasure.Enabled = True
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Close()
    End Sub

    Private Sub buttonExportFullData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExportFullData.Click
        If 0 = mint_Records OrElse 0 = gridRecord.SelectedRows.Count Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        ' Excel first; without it, or when it fails, the spectrum goes to a text file the user names.
        Dim intCurve As Integer = mint_Records - gridRecord.SelectedRows(0).Index
        If gbln_noExcel OrElse Not gf_CurveData_To_Excel(intCurve) Then
            Dim filename As String = gf_fileSaveAs(gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt", gstr_archiveFolder_Data)
            If filename <> "" Then gf_CurveData_To_Text(filename, intCurve)
        End If
    End Sub

#Region "Measure Data Collection and Displaying"
    Private Sub buttonMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMeasure.Click

        If Not gbln_isScanFinished Then Exit Sub
        ' In VB string comparison Nothing equals "", so this catches both empty and all-blank IDs.
        If Trim(textboxSampleID.Text) = Nothing Then
            MessageBox.Show("Please enter the Sample ID.", gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            textboxSampleID.Select()
            Exit Sub
        End If

        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gf_Scan_Begin(Me, bgwMoveBack, "Type: Measure", "Measure Scan ...")
        buttonMeasure.Enabled = False
        ' Every curve of the table has the method of the first, which the exports read from
        ' g_listFileName(0).
        comboboxMethod.Enabled = False
        gf_Array_Clean(2)

        m_measureTime = Now()
        gint_scanType = mint_scanTypes(comboboxMethod.SelectedIndex)
        gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, False)

        ' The layout gf_CurveData_To_Text and gf_CurveData_To_Excel read: data_1 holds the 1.0 mm
        ' curve, or with "0.2 mm" the 0.2 mm curve; data_2 holds the 0.2 mm curve, which ".uv"
        ' files export as the second one.
        If gint_scanType = 3 Then
            g_curveInfo.data_1 = gdbl_tempDataAbsorbance_02mm.Clone()
        Else
            g_curveInfo.data_1 = gdbl_tempDataAbsorbance_10mm.Clone()
        End If
        g_curveInfo.data_2 = gdbl_tempDataAbsorbance_02mm.Clone()

        mint_Records += 1
        ' The ID# continues the run when the Sample ID matches the newest row, else starts at 1.
        If mint_Records > 1 AndAlso gridRecord.Rows(0).Cells(1).Value = textboxSampleID.Text Then
            textboxIDNumber.Text = CInt(gridRecord.Rows(0).Cells(2).Value) + 1
        Else
            textboxIDNumber.Text = 1
        End If
        g_curveInfo.acquisitionDate = m_measureTime
        g_curveInfo.sampleName = textboxSampleID.Text
        g_curveInfo.sampleID = textboxIDNumber.Text

        ' Update_Displaying reads g_curveDictionary(mint_Records), so the curve has to be stored
        ' under that key before the row is filled.
        gf_CurveData_Archive(mint_Records, mstr_fileNames(comboboxMethod.SelectedIndex))
        gridRecord.Rows.Insert(0)
        Update_Displaying(mint_Records)
        gridRecord.CurrentCell = gridRecord.Rows(0).Cells(0)
        Set_MaxAbsorbance()

        ' Marks the table as unsaved so Clear Data Table offers to save first.
        gbln_graphicArchived = False
        gbln_measuredDataArchived = False
        buttonMeasure.Enabled = True
        gf_Scan_End(Me, bgwMoveBack)
    End Sub

#End Region

#Region "Menu Strip Operation"
    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click
        If mint_Records = 0 Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gf_Export_Table(gridRecord, mint_Records)
    End Sub

    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSaveGraphic.Click
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gf_Save_Graphic(Me)
    End Sub
#End Region

#Region "Control Panel Items Operation"
    Private Sub gridRecord_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged
        If 0 = mint_Records OrElse 0 = gridRecord.SelectedRows.Count Then Exit Sub
        Prepare_Spectrum_Curve(mint_Records - gridRecord.SelectedRows(0).Index)
        nmcWave_ValueChanged(sender, e)
    End Sub

    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If g_isFormLoading Then Exit Sub
        ' Rebuilds the axes for the new maximum before the curve is drawn on them.
        Window_Layout()
        gridRecord_SelectionChanged(sender, e)
    End Sub

    Private Sub nmcWave_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        If g_isFormLoading OrElse 0 = mint_Records OrElse 0 = gridRecord.SelectedRows.Count Then Exit Sub

        ' Writes the chosen wavelength and its absorbances to the selected row.
        Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
        Show_Absorbance(mint_Records - intIndex)
        gridRecord.Rows(intIndex).Cells(4).Value = CUInt(nmcWave.Value)
        gridRecord.Rows(intIndex).Cells(5).Value = textboxAbsorbance.Text
        gridRecord.Rows(intIndex).Cells(6).Value = textboxAbsorbance02.Text
        PictureBox_Spectrum.Refresh()
    End Sub
#End Region

#Region "Graphic"
    Private Sub PictureBox_Spectrum_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseMove
        ' Before a drag, the cursor only checks whether it is over the wavelength marker; during a
        ' drag it moves the marker.
        If gbln_isInNavigationMode Then
            nmcWave.Value = Get_Wavelength(e.Location)
        Else
            gbln_isNavigationAvailable = MouseOnIndication(e.Location, CType(nmcWave.Value, Single), "")
        End If
        PictureBox_Spectrum.Cursor = If(gbln_isNavigationAvailable, Cursors.VSplit, Cursors.Default)
    End Sub
    Private Sub PictureBox_Spectrum_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseDown
        ' A drag starts only with the left button over the marker, and MouseUp ends it.
        gbln_isInNavigationMode = (e.Button = Windows.Forms.MouseButtons.Left) AndAlso gbln_isNavigationAvailable
    End Sub
    Private Sub PictureBox_Spectrum_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseUp
        gbln_isInNavigationMode = False
    End Sub

    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint
        ' The turn applies before the shift, so the label reads bottom to top along the Y axis.
        e.Graphics.TranslateTransform(8, 100)
        e.Graphics.RotateTransform(270)
        Using labelFont As New Font("Serif", 8, FontStyle.Regular)
            e.Graphics.DrawString("Absorbance", labelFont, Brushes.Black, -200, 2)
        End Using
        CrossIndication(e.Graphics, CInt(nmcWave.Value), CType(nmcMaxAbsorbance.Value, Single), "", 0)
    End Sub
#End Region

    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = Now()
    End Sub

#Region "Moveback Function"
    Private Sub bgwMoveBack_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        ' Runs on a worker thread. The scan handlers wait on IsBusy before scanning.
        GPIO_MoveTo(position._x02mm)
    End Sub

    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted
        gbln_isScanFinished = True
    End Sub
#End Region

    ''' <summary>
    ''' Resets records, grid, curves and plot. Measure ends disabled, so a new blank is needed
    ''' unless the caller enables it.
    ''' </summary>
    Private Sub formInitialization()
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        textboxIDNumber.Text = 0
        mint_Records = 0
        gridRecord.Rows.Clear()
        gf_Array_Clean(2)
        gstr_dataForExport = Nothing
        g_curveDictionary.Clear()
        ' No curve is left for the wavelength cursor to read.
        gdbl_myCurveArray = Nothing

        textboxAbsorbance.Text = ""
        textboxAbsorbance02.Text = ""

        buttonBlank.Enabled = True
        buttonClearData.Enabled = True
        buttonMeasure.Enabled = False
        comboboxMethod.Enabled = True

        gbln_graphicArchived = True
        gbln_measuredDataArchived = True
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
    End Sub

    ''' <summary>
    ''' Draws curve curveID on a fresh copy of the blank background, with "Both" its 0.2 mm curve in
    ''' blue under the 1.0 mm one, and leaves data_1 in gdbl_myCurveArray for the wavelength cursor.
    ''' </summary>
    Private Sub Prepare_Spectrum_Curve(ByVal curveID As Integer)
        Dim chartBitmap As New Bitmap(gimg_bgImage_Blank)
        Dim g As Graphics = Graphics.FromImage(chartBitmap)
        g.ScaleTransform(0.001F, 0.001F)
        If comboboxMethod.SelectedIndex = 0 Then
            gdbl_myCurveArray = g_curveDictionary(curveID).data_2
            Using curvePen As New Pen(Color.Blue)
                gf_drawCurve_Absorbance(g, CType(nmcMaxAbsorbance.Value, Single), curvePen, 30)
            End Using
        End If
        gdbl_myCurveArray = g_curveDictionary(curveID).data_1
        Using curvePen As New Pen(Color.Black)
            gf_drawCurve_Absorbance(g, CType(nmcMaxAbsorbance.Value, Single), curvePen, 30)
        End Using

        gf_Show_Chart(PictureBox_Spectrum, chartBitmap)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Shows curve curveID's absorbance at the chosen wavelength on each path the method measured.
    ''' </summary>
    Private Sub Show_Absorbance(ByVal curveID As Integer)
        Dim intPixel As Integer = gf_WavelengthToPixel(CInt(nmcWave.Value))
        Dim myCurveInfo As CurveInfo = g_curveDictionary(curveID)
        textboxAbsorbance.Text = If(comboboxMethod.SelectedIndex = 2, "", String.Format("{0:F3}", myCurveInfo.data_1(intPixel)))
        textboxAbsorbance02.Text = If(comboboxMethod.SelectedIndex = 1, "", String.Format("{0:F3}", myCurveInfo.data_2(intPixel)))
    End Sub

    ''' <summary>
    ''' Fills row 0 from curve curveID, so the caller must insert the new row at index 0 first.
    ''' Newest curves sit on top: the curve number of row r is mint_Records - r.
    ''' </summary>
    Private Sub Update_Displaying(ByVal curveID As Integer)
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Dim myCurveInfo As CurveInfo = g_curveDictionary(curveID)
        Show_Absorbance(curveID)
        If gbln_viewHistory Then
            textboxSampleID.Text = myCurveInfo.sampleName
            textboxIDNumber.Text = myCurveInfo.sampleID
        End If
        gridRecord.Rows(0).SetValues(curveID, textboxSampleID.Text, textboxIDNumber.Text, comboboxMethod.Text, CUInt(nmcWave.Value), _
                                     textboxAbsorbance.Text, textboxAbsorbance02.Text, myCurveInfo.acquisitionDate.ToString("HH:mm:ss"))
    End Sub

    ''' <summary>
    ''' The Y axis goes to the newest curve's peak inside the window rounded up to a tenth, held
    ''' between the control's limits. Setting it fires nmcMaxAbsorbance_ValueChanged, which redraws.
    ''' </summary>
    Private Sub Set_MaxAbsorbance()
        Dim dblMax As Double = Math.Ceiling(gf_Get_MaxAbsorbance(mint_Records, g_curveDictionary(mint_Records).data_1) * 10) / 10
        nmcMaxAbsorbance.Value = CDec(Math.Min(Math.Max(dblMax, nmcMaxAbsorbance.Minimum), nmcMaxAbsorbance.Maximum))
    End Sub

    ''' <summary>
    ''' Rebuilds the empty axes at the current maximum. Prepare_Spectrum_Curve copies this image, so
    ''' this must run before redrawing at a new scale.
    ''' </summary>
    Private Sub Window_Layout()
        Dim blankBitmap As New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        Using g As Graphics = Graphics.FromImage(blankBitmap)
            gf_BGW_Absorbance(g, CType(nmcMaxAbsorbance.Value, Single), False)
        End Using
        gf_Show_Blank(PictureBox_Spectrum, blankBitmap)
    End Sub

End Class
