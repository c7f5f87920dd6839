' Runs the labeled-protein measurement screen. A blank scan and a two-stage sample scan fill a
' shared spectrum array. Each measured curve is stored in g_curveDictionary under a running record
' number, and a row for it is inserted at the top of gridRecord. Update_Displaying derives the
' 260/280 readings, the protein concentration and up to two dye concentrations from the curve and
' writes them into row 0; selection, wavelength and scale changes redraw the chart from the stored
' curve through Prepare_Spectrum_Curve and Window_Layout, with grid row i showing record
' mint_Records - i. Measure starts disabled, a successful blank enables it, and results leave
' through an Excel or comma-separated text report, a screen capture or, in history mode, are
' reloaded from archived files at load.
Imports Microsoft.Office.Interop

Public Class formLabeledProteins
    ''' <summary>
    ''' Number of records measured or loaded, and also the dictionary key of the newest curve, which
    ''' sits in grid row 0. Row i therefore holds record mint_Records - i: with 3 records, row 2
    ''' shows record 1. Placeholder rows give zero or negative record numbers, which the handlers
    ''' skip.
    ''' </summary>
    Private mint_Records As Integer

    ''' <summary>
    ''' When the last blank finished; tmrBlank_TimeOut compares it with the current time to flag a
    ''' blank older than 30 minutes.
    ''' </summary>
    Private m_blankTime As Date
    ''' <summary>
    ''' Taken just before the pre-measure scan and stored as the record's acquisition date, which
    ''' the Time column shows as HH:mm:ss.
    ''' </summary>
    Private m_measureTime As Date
    ''' <summary>
    ''' Sample type shown when the last blank succeeded. Later type changes are checked against it,
    ''' and leaving the type box with text outside the list falls back to it.
    ''' </summary>
    Private strSampleType_Blank As String = ""
    ''' <summary>
    ''' The index fields hold the last accepted list index of each dye box; a rejected duplicate
    ''' choice or typed text puts the box back to that index.
    ''' </summary>
    Private indexDye1 As Integer, indexDye2 As Integer, nameDye1 As String, nameDye2 As String
    ''' <summary>
    ''' Set after the first blank attempt; until then, sample type changes leave the Measure button
    ''' alone.
    ''' </summary>
    Private m_blankDone As Boolean = False

    ''' <summary>
    ''' Runs once the form is gone. It clears all records and the file list, and calls
    ''' Get_Control_Coefficient only when the form was opened to view history. It then leaves
    ''' history mode and returns to the main menu.
    ''' </summary>
    Private Sub formLabeledProteins_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        formInitialization()
        g_listFileName.Clear()
        If gbln_viewHistory Then Get_Control_Coefficient()
        gbln_viewHistory = False
        Call gf_Array_Clean(0)
        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub

    Private Sub formLabeledProteins_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the form open with its records; answering Yes lets the close go on, and
        ' the Disposed handler then does the cleanup.
        If MessageBox.Show("Are you sure to exit " & [Text] & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the spectrum window for 220–750 nm and seeds g_curveInfo with calibration values and
    ''' the first sample type. It then lays out the 19-column grid, fills both dye lists and, in
    ''' history mode, reloads archived curves.
    ''' </summary>
    Private Sub formLabeledProteins_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LOG(Now(), System.Reflection.MethodInfo.GetCurrentMethod.Name)

        lblClock.Text = Now()
        nmcMaxAbsorbance.Value = 10
        textboxSampleID.ReadOnly = False
        comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
        comboboxSampleType.SelectedIndex = 0
        comboboxSampleType.Enabled = True

        ' The chart window takes the picture box size; the wavelength range set here also bounds
        ' nmcWave and fills the g_curveInfo range fields.
        g_MyWindow.Width = PictureBox_Spectrum.Width
        g_MyWindow.Height = PictureBox_Spectrum.Height
        g_MyWindow.MinWave = 220
        g_MyWindow.MaxWave = 750

        ' Centers the blank time-out label horizontally over the chart; it stays hidden until the
        ' timer shows it.
        lblBlank_TimeOut.Left = PictureBox_Spectrum.Left + (PictureBox_Spectrum.Width - lblBlank_TimeOut.Width) / 2
        lblBlank_TimeOut.BackColor = Color.LightBlue

        g_isBlankData = False
        nmcMaxAbsorbance.Maximum = 500
        nmcWave.Minimum = g_MyWindow.MinWave
        nmcWave.Maximum = g_MyWindow.MaxWave

        ' g_curveInfo is shared state: these defaults travel with every curve archived from this
        ' form, and buttonMeasure_Click overwrites only the per-measurement fields. These lines
        ' run after the type box was set to index 0, so they override what its
        ' SelectedIndexChanged handler wrote.
        g_curveInfo.acquisitionMod = "Normal"
        g_curveInfo.acquisitionModule = Me.Text
        g_curveInfo.baseLine = 0.0
        g_curveInfo.dataSize = gDataSize
        g_curveInfo.intercept = gIntercept
        g_curveInfo.coeffcient_1 = gCoefficient_1
        g_curveInfo.coeffcient_2 = gCoefficient_2
        g_curveInfo.coeffcient_3 = gCoefficient_3
        g_curveInfo.sampleType = comboboxSampleType.Items.Item(0).ToString
        g_curveInfo.sampleTypeValue = 10.0
        g_curveInfo.serialNumber = g_systemConfiguration.serialNumber
        g_curveInfo.wavelengthBegin = g_MyWindow.MinWave
        g_curveInfo.wavelengthEnd = g_MyWindow.MaxWave

        Dim i, iRow As Integer
        ' Cells are written only by code. Every Cells(n) index in this form relies on the column
        ' order fixed here: 4 is the wavelength, 9 is mg/ml, 10–13 are Dye 1, 14–17 are Dye 2 and
        ' 18 is the time.
        With Me.gridRecord
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Add("abc1", "No.")
            .Columns.Add("abc2", "Sample ID")
            .Columns.Add("abc3", "ID#")
            .Columns.Add("abc4", "Sample Type")
            .Columns.Add("abc5", "SW nm")
            .Columns.Add("abc6", "SWAbs(10mm)")
            .Columns.Add("abc7", "260A(10mm)")
            .Columns.Add("abc8", "280A(10mm)")
            .Columns.Add("abc9", "260/280")
            .Columns.Add("abc10", "mg/ml")
            .Columns.Add("abc11", "Dye 1")
            .Columns.Add("abc12", "WL(nm)")
            .Columns.Add("abc13", "Abs(10mm)")
            .Columns.Add("abc14", "Con. uM")
            .Columns.Add("abc15", "Dye 2")
            .Columns.Add("abc16", "WL(nm)")
            .Columns.Add("abc17", "Abs(10mm)")
            .Columns.Add("abc18", "Conc. uM")
            .Columns.Add("abc19", "Time")
            .Columns.Item(0).Width = 35
            .Columns.Item(1).Width = 130
            .Columns.Item(2).Width = 40
            .Columns.Item(3).Width = 130
            .Columns.Item(4).Width = 70
            .Columns.Item(5).Width = 80
            .Columns.Item(6).Width = 90
            .Columns.Item(7).Width = 90
            .Columns.Item(8).Width = 50
            .Columns.Item(9).Width = 50
            .Columns.Item(10).Width = 50
            .Columns.Item(11).Width = 80
            .Columns.Item(12).Width = 80
            .Columns.Item(13).Width = 80
            .Columns.Item(14).Width = 50
            .Columns.Item(15).Width = 80
            .Columns.Item(16).Width = 80
            .Columns.Item(17).Width = 80
            .Columns.Item(18).Width = 50
            ' Sorting stays off because a row's position encodes its record number; a sorted grid
            ' would break the mint_Records - index mapping used by every handler.
            For i = 0 To 18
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

        ' The axis background is drawn first. formInitialization then resets everything, and the
        ' four rows added next are placeholders that stay until real records outnumber them (see
        ' Update_Displaying).
        Call Window_Layout()
        Call formInitialization()
        With Me.gridRecord
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            ' Drops the default selection of the placeholder rows so that no row is active during
            ' loading; row 0 is selected once loading ends.
            .CurrentRow.Selected = False
        End With

        comboboxDye1.Items.Clear()
        comboboxDye2.Items.Clear()
        '----- populate the dye combobox with names stored in the dye array
        iRow = 0
        ' Walks g_strDye up to the first entry with an empty name, adding each name to both lists,
        ' then appends None, so None's index equals the number of dyes. Dye 1 starts on the first
        ' entry; Dye 2 takes the second entry only when more than three dyes exist. With no dyes
        ' at all, Dye 1 lands on None at index 0.
        While iRow <> -1
            If Not g_strDye(iRow).name = "" Then
                comboboxDye1.Items.Add(g_strDye(iRow).name)
                comboboxDye2.Items.Add(g_strDye(iRow).name)
                iRow += 1
            Else
                comboboxDye1.Items.Add("None")
                comboboxDye2.Items.Add("None")
                comboboxDye1.SelectedIndex = 0
                indexDye1 = comboboxDye1.SelectedIndex
                textboxWaveDye1.Text = g_strDye(comboboxDye1.SelectedIndex).wave
                nameDye1 = g_strDye(comboboxDye1.SelectedIndex).name
                If iRow > 3 Then
                    comboboxDye2.SelectedIndex = 1
                    indexDye2 = comboboxDye2.SelectedIndex
                    textboxWaveDye2.Text = g_strDye(comboboxDye2.SelectedIndex).wave
                    nameDye2 = g_strDye(comboboxDye2.SelectedIndex).name
                Else
                    ' A refused Dye 2 goes back to "None", not to Dye 1's dye.
                    indexDye2 = iRow
                End If
                iRow = -1
            End If
        End While

        ' List view
        If gbln_viewHistory Then ' If view files in list view
            ' History mode is read-only: Blank and Clear are disabled, the sample ID is fixed, and
            ' the type box switches to Simple style, as it does during a measurement.
            buttonBlank.Enabled = False
            buttonClearData.Enabled = False
            textboxSampleID.ReadOnly = True
            textboxSampleID.BackColor = Color.White
            comboboxSampleType.DropDownStyle = ComboBoxStyle.Simple
            ' Files read are numbered 1..n in list order. Each is inserted at the top, so the last file
            ' ends in row 0.
            For iRow = 0 To g_listFileName.Count - 1 ' Read in measured curve from list view 
                ' Only files that load are counted. The number handed to the retrieve call is the
                ' next record number, and Update_Displaying then reads g_curveDictionary under
                ' that same number. g_numberOfPixels follows each file's stored data size.
                If gf_CurveData_Retrieve(mint_Records + 1, g_listFileName.Item(iRow)) Then
                    mint_Records = mint_Records + 1
                    g_numberOfPixels = g_curveInfo.dataSize
                    Call gridRecord.Rows.Insert(0)
                    Call Update_Displaying(mint_Records)
                End If
            Next
        End If

        ' From here on the wavelength and scale handlers stop ignoring changes. Selecting row 0
        ' raises SelectionChanged, which draws the newest curve when one exists.
        g_isFormLoading = False
        gridRecord.Rows.Item(0).Selected = True
        If mint_Records > 0 Then
            ' Scales the chart to one above the absorbance shown for the last loaded curve at the
            ' current wavelength; CInt rounds, so 2.6 gives 4. The type box then shows the newest
            ' record's sample type.
            nmcMaxAbsorbance.Value = CInt(textboxAbsorbance.Text) + 1
            Dim object_SampleType As CurveInfo = g_curveDictionary.Item(mint_Records)
            Dim str_SampleType As String = object_SampleType.sampleType
            comboboxSampleType.SelectedIndex = comboboxSampleType.Items.IndexOf(str_SampleType)
        End If
    End Sub

    ''' <summary>
    ''' Ignores clicks while a scan or a motor move is pending. It waits for any running move,
    ''' clears the readouts and runs scan type 1. Only a successful scan records the blank's sample
    ''' type and enables Measure, but the blank time and the time-out timer restart either way.
    ''' </summary>
    Private Sub buttonBlank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonBlank.Click
        If Not gbln_isScanFinished Then Return
        gbln_isScanFinished = False
        Call LOG(Now(), "Blank - LabeledProteins")

        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"
        g_isBlankData = True
        ' Pumps messages while the background move finishes, so the message board stays responsive
        ' and the scan does not start before the move ends.
        While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        End While

        dlgMessageBoard.lblMessage.Text = "Blank Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
        tmrBlank_TimeOut.Enabled = False
        lblBlank_TimeOut.Visible = False

        ' Clears array set 1 before the blank scan; buttonMeasure_Click and formInitialization
        ' clear set 2 instead.
        Call gf_Array_Clean(1)

        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxConcentration.Text = ""
        textboxAbsorbanceDye1.Text = ""
        textboxConcentrationDye1.Text = ""
        textboxAbsorbanceDye2.Text = ""
        textboxConcentrationDye2.Text = ""

        Refresh()

        gint_scanType = 1
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, False) Then
            strSampleType_Blank = comboboxSampleType.Text
            buttonMeasure.Enabled = True ' Make sure the blank is down before measurement.
        End If
        Me.Enabled = True
        m_blankTime = Now()
        tmrBlank_TimeOut.Enabled = True

        dlgMessageBoard.Close()
        m_blankDone = True
        gbln_isScanFinished = True
        ' Together with the next line, starts the move back to position._x02mm only when motor
        ' control is on and high-speed mode is off. The worker's completion handler sets
        ' gbln_isScanFinished again.
        If Not (gbln_isMotorControl AndAlso (Not gbln_isMotor_HighSpeed)) Then Return
        If gbln_isMotorControl Then bgwMoveBack.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Asks for one of two confirmations. A plain Yes/No appears when the measured data was
    ''' reported but the graphic flag is still unset; otherwise a three-way prompt offers to run the
    ''' report first. Clearing resets everything through formInitialization, restores the four
    ''' placeholder rows and re-enables Measure.
    ''' </summary>
    Private Sub buttonClearData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonClearData.Click
        If mint_Records = 0 Then Return
        Dim dlgResult As DialogResult, bln_toClear As Boolean = False, strMessage As String
        strMessage = "Are you sure you want to clear the list?"
        Dim strMessageSave As String = "The data  in the table has not been saved."
        strMessageSave += Chr(13)
        strMessageSave += Chr(13) & "Yes = save and clear,   No = clear without save,   Cancel = no action."
        strMessageSave += Chr(13)
        If gbln_measuredDataArchived = True AndAlso gbln_graphicArchived = False Then
            If MessageBox.Show(strMessage, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then bln_toClear = True
        Else
            dlgResult = MessageBox.Show(strMessageSave, gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case dlgResult
                Case Windows.Forms.DialogResult.No
                    bln_toClear = True
                Case Windows.Forms.DialogResult.Cancel
                    bln_toClear = False
                Case Windows.Forms.DialogResult.Yes
                    ' Yes runs the report as if its button were pressed and then clears; the
                    ' report sets gbln_measuredDataArchived itself.
                    buttonReport_Click(sender, e)
                    bln_toClear = True
            End Select
        End If
        If bln_toClear Then
            formInitialization()
            g_listFileName.Clear()
            ' Re-enables type editing that a measurement froze, as in formDNA.
            comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
            With Me.gridRecord
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
            End With

            buttonMeasure.Enabled = True
            bln_toClear = False
        End If
    End Sub

    Private Sub buttonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Requires a sample ID that is not blank. It runs a pre-measure scan (type 5), picks scan type
    ''' 3 or 4 from its 280 nm reading and runs that scan. It then turns the result into one
    ''' absorbance curve and archives it as the next record before inserting its grid row.
    ''' </summary>
    Private Sub buttonMeasure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonMeasure.Click
        If Not gbln_isScanFinished Then Return
        Dim strMessage As String = ""

        If Trim(textboxSampleID.Text) = vbNullString Then
            strMessage = "Please enter the Sample ID."
            MessageBox.Show(strMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            textboxSampleID.Text = ""
            textboxSampleID.Select()
            Return
        End If
        Call LOG(Now(), System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Dim p_Absorb As Double, curveIndex As Integer
        Dim pIndex As Integer

        gbln_isScanFinished = False
        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Measure"
        While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        End While

        dlgMessageBoard.lblMessage.Text = "Measure Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        Call gf_Array_Clean(2)
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage

        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxConcentration.Text = ""
        comboboxSampleType.DropDownStyle = ComboBoxStyle.Simple
        textboxAbsorbanceDye1.Text = ""
        textboxConcentrationDye1.Text = ""
        textboxAbsorbanceDye2.Text = ""
        textboxConcentrationDye2.Text = ""

        Refresh()
        ' Pre-measurement to find out the maximum absorbance
        p_Absorb = 0
        ' ReDim without Preserve gives gdbl_myCurveArray a new array, so an array that a stored
        ' record still references is not touched by the loop below.
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)
        pIndex = gf_WavelengthToPixel(CInt(nmcWave.Value))
        Dim absor_1 As Double
        gint_scanType = 5
        m_measureTime = Now()
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_preMeasure, True) Then
            ' The pre-measure 0.2 mm reading at 280 nm is multiplied by 5; a result above 1
            ' selects scan type 3, otherwise type 4. For example, 0.3 becomes 1.5 and selects type
            ' 3, while 0.15 becomes 0.75 and selects type 4.
            absor_1 = gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(280)) * 5
            If absor_1 > 1 Then ' If Abs > 1, use shorter cuvette and then switch to reference pre-measured data
                gint_scanType = 3
            Else
                gint_scanType = 4
            End If
            If Not gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, True) Then Exit Sub
        Else
            Exit Sub
        End If
        Dim nIndex As Integer

        ' Builds the stored curve: type 4 scales the 10 mm data by 10, and type 3 scales the 0.2
        ' mm data by 50. p_Absorb tracks the peak inside 220–750 nm as its rounded value plus one,
        ' so a peak of 12.3 gives 13, and a later 12.8 does not replace it.
        For nIndex = 0 To g_numberOfPixels - 1
            If gint_scanType = 4 Then
                gdbl_myCurveArray(nIndex) = gdbl_tempDataAbsorbance_10mm(nIndex) * 10
            Else
                gdbl_myCurveArray(nIndex) = gdbl_tempDataAbsorbance_02mm(nIndex) * 50
            End If
            If (p_Absorb < gdbl_myCurveArray(nIndex)) AndAlso (gf_PixelToWavelength(nIndex) >= g_MyWindow.MinWave) AndAlso (gf_PixelToWavelength(nIndex) <= g_MyWindow.MaxWave) Then
                p_Absorb = CInt(gdbl_myCurveArray(nIndex)) + 1
            End If
        Next
        ' End For Pre-measurement
        mint_Records = mint_Records + 1
        curveIndex = 0


        ' ID# counts repeated measurements of one sample: if the newest row has the same Sample
        ' ID, the new one gets that row's ID# plus one, otherwise 1. A placeholder row holds no
        ' value, so ToString throws, and the catch also gives 1.
        Try
            If gridRecord.Rows.Item(0).Cells(1).Value.ToString = textboxSampleID.Text Then
                curveIndex = CInt(gridRecord.Rows.Item(0).Cells(2).Value)
            Else
                curveIndex = 0
            End If
        Catch ex As Exception
            curveIndex = 0
        End Try
        textboxIDNumber.Text = curveIndex + 1
        ' These per-measurement fields complete the shared g_curveInfo before it is archived under
        ' the new record number; Update_Displaying reads the curve back from g_curveDictionary
        ' under that same number.
        g_curveInfo.acquisitionDate = m_measureTime
        g_curveInfo.data_1 = gdbl_myCurveArray
        g_curveInfo.sampleName = textboxSampleID.Text
        g_curveInfo.sampleID = textboxIDNumber.Text
        Dim tempStr As String = "5.labeled"
        Call gf_CurveData_Archive(mint_Records, tempStr)

        ' The new record always takes row 0, which Update_Displaying fills. Selecting it raises
        ' SelectionChanged, which redraws the chart at the current scale.
        gridRecord.Rows.Insert(0)
        Call Update_Displaying(mint_Records)
        gridRecord.Rows.Item(0).Selected = True
        ' The ceiling is capped at the control's Maximum of 500. Below 5 the scale is set to 5;
        ' otherwise it is set to the ceiling. Only a changed value raises ValueChanged; selecting
        ' row 0 above has already redrawn the graph.
        If p_Absorb > nmcMaxAbsorbance.Maximum Then p_Absorb = nmcMaxAbsorbance.Maximum
        If p_Absorb < 5 Then
            nmcMaxAbsorbance.Value = 5
        Else
            nmcMaxAbsorbance.Value = p_Absorb
        End If
        ' Both flags are cleared so that Clear asks before discarding data that has not been
        ' reported.
        gbln_graphicArchived = False
        gbln_measuredDataArchived = False

        buttonMeasure.Enabled = True
        Me.Enabled = True

        dlgMessageBoard.Close()
        gbln_isScanFinished = True
        If Not (gbln_isMotorControl AndAlso (Not gbln_isMotor_HighSpeed)) Then Return
        If gbln_isMotorControl Then bgwMoveBack.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Copies the grid into gstr_dataForExport: row 0 holds the headers, and rows 1..n hold the
    ''' records oldest first, because grid row mint_Records - r holds record r. With 3 records,
    ''' export rows 1, 2 and 3 come from grid rows 2, 1 and 0. The table goes to a new visible Excel
    ''' workbook, or to a comma-separated text file when Excel is switched off or fails.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonReport.Click
        If mint_Records = 0 Then Exit Sub
        Me.Enabled = False
        Application.DoEvents()

        Dim iColNo, iColCount, iRowNo, iRowCount As Integer, bln_isNOTExcel As Boolean = False

        iColCount = gridRecord.Columns.Count
        iRowCount = mint_Records
        bln_isNOTExcel = False
        ' VB array bounds are inclusive, so this holds mint_Records + 1 rows and exactly one slot
        ' per grid column.
        ReDim gstr_dataForExport(iRowCount, iColCount - 1)
        For iColNo = 0 To iColCount - 1
            gstr_dataForExport(0, iColNo) = gridRecord.Columns(iColNo).HeaderText
        Next

        For iRowNo = 1 To iRowCount
            For iColNo = 0 To iColCount - 1
                gstr_dataForExport(iRowNo, iColNo) = gridRecord.Rows(iRowCount - iRowNo).Cells(iColNo).Value
            Next
        Next

        Dim str_SaveFileName As String = ""
        If gbln_noExcel Then
            bln_isNOTExcel = True
        Else
            Dim xlApp As Excel.ApplicationClass = Nothing
            Try
                str_SaveFileName = gstr_fileNameReport & "_" & Me.Text

                ' Cells are written one at a time with 1-based indexes, and the workbook is then
                ' made visible so the user can save it.
                xlApp = New Excel.ApplicationClass
                xlApp.Workbooks.Add()

                For iRowNo = 0 To iRowCount
                    For iColNo = 0 To iColCount - 1
                        xlApp.Cells(iRowNo + 1, iColNo + 1) = gstr_dataForExport(iRowNo, iColNo)
                    Next
                Next
                xlApp.Visible = True
                xlApp = Nothing
            Catch ex As Exception
                ' On any Excel error the instance is passed to gf_Quit_Excel, and the export falls
                ' back to the text path below.
                gf_Quit_Excel(xlApp)
                Dim str_ExcelNotOK As String = "Error was occured when export data to Excel." & Chr(13)
                str_ExcelNotOK += "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & Chr(13)
                str_ExcelNotOK += Chr(13) & Chr(10)
                str_ExcelNotOK += "Click on 'OK' to save your data in txt file."
                MessageBox.Show(str_ExcelNotOK, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bln_isNOTExcel = True
            End Try
        End If

        If bln_isNOTExcel Then
            ' The text file is named from the report prefix and a timestamp to the second. Every
            ' field, the last one in a line included, is followed by a comma, and Notepad opens
            ' the file after it is closed.
            str_SaveFileName = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
            Dim textFile__1 As New IO.StreamWriter(str_SaveFileName)
            Dim txtLine As String = ""
            For iRowNo = 0 To iRowCount
                txtLine = ""
                For iColNo = 0 To iColCount - 1
                    txtLine += gstr_dataForExport(iRowNo, iColNo).ToString & ","
                Next
                textFile__1.WriteLine(txtLine)
            Next
            textFile__1.Close()
            System.Diagnostics.Process.Start("notepad.exe", str_SaveFileName)
            textFile__1.Dispose()
        End If
        ' Set on both paths, so Clear treats the data as reported even when the Excel workbook was
        ' only shown and not saved.
        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the screen area under the form, including anything that overlaps it, into a 32-bit
    ''' bitmap and puts it on the clipboard. It then saves it as a PNG in the data archive folder,
    ''' named from the screen-capture prefix, the form title without spaces and a timestamp. Paint
    ''' is started with the file path, so the bitmap can be disposed afterwards.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonSaveGraphic.Click
        Dim bmp_Snapshot As New Bitmap(Bounds.Width, Bounds.Height, _
          Imaging.PixelFormat.Format32bppArgb)

        Dim gr_Snapshot As Graphics = Graphics.FromImage(bmp_Snapshot)
        gr_Snapshot.CopyFromScreen(Bounds.X, Bounds.Y, 0, 0, Size, CopyPixelOperation.SourceCopy)

        Dim str_formatFileName As String = [Text]
        str_formatFileName = Join(Split(str_formatFileName, " "), "")
        str_formatFileName = gstr_fileNameScreenCapture + str_formatFileName + "_" & Now.ToString("yyyyMMddHHmmss") & ".png"

        Clipboard.SetDataObject(bmp_Snapshot, True)
        str_formatFileName = IO.Path.Combine(gstr_archiveFolder_Data, str_formatFileName)
        bmp_Snapshot.Save(str_formatFileName, Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("mspaint.exe", str_formatFileName)
        bmp_Snapshot.Dispose()
        gr_Snapshot.Dispose()
    End Sub

    ''' <summary>
    ''' Rejects the dye that Dye 2 already shows (None may repeat) by reselecting the last accepted
    ''' index, which raises this handler again with that index. An accepted choice updates the dye
    ''' wavelength. When curves exist, the absorbance at that wavelength is divided by 10 and turned
    ''' into a concentration by gf_GetFluorescence with the dye's extinction value, and all four Dye
    ''' 1 cells of the selected row are rewritten.
    ''' </summary>
    Private Sub comboboxDye1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye1.SelectedIndexChanged
        If (comboboxDye1.SelectedIndex = comboboxDye2.SelectedIndex) AndAlso (comboboxDye1.Text <> "None") Then
            comboboxDye1.SelectedIndex = indexDye1
        Else
            textboxWaveDye1.Text = g_strDye(comboboxDye1.SelectedIndex).wave
            indexDye1 = comboboxDye1.SelectedIndex
        End If

        Dim wavelength As Integer, absorbance As Double, extinction As Long, concentration As Single, pIndex As Integer

        If g_curveDictionary.Count = 0 Then
            Return
        End If

        If comboboxDye1.Text = "None" Then
            textboxAbsorbanceDye1.Text = String.Empty
            textboxConcentrationDye1.Text = String.Empty
        Else
            ' gdbl_myCurveArray holds the curve that was drawn or loaded last, which after a
            ' selection change is the selected record's curve.
            wavelength = Convert.ToInt32(textboxWaveDye1.Text)
            pIndex = gf_WavelengthToPixel(wavelength)
            absorbance = gdbl_myCurveArray(pIndex)
            textboxAbsorbanceDye1.Text = String.Format("{0:F3}", absorbance)

            extinction = g_strDye(comboboxDye1.SelectedIndex).extinction
            concentration = gf_GetFluorescence(absorbance / 10, extinction)
            textboxConcentrationDye1.Text = String.Format("{0:F3}", concentration)
        End If

        Dim index As Integer = gridRecord.SelectedRows(0).Index
        gridRecord.Rows.Item(index).Cells(10).Value = comboboxDye1.Text
        gridRecord.Rows.Item(index).Cells(11).Value = textboxWaveDye1.Text
        gridRecord.Rows.Item(index).Cells(12).Value = textboxAbsorbanceDye1.Text
        gridRecord.Rows.Item(index).Cells(13).Value = textboxConcentrationDye1.Text

    End Sub

    ''' <summary>
    ''' Mirrors the Dye 1 handler for cells 14–17. It reverts to indexDye2 when the new index equals
    ''' Dye 1's index and Dye 1 is not None.
    ''' </summary>
    Private Sub comboboxDye2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye2.SelectedIndexChanged
        If (comboboxDye2.SelectedIndex = comboboxDye1.SelectedIndex) AndAlso (comboboxDye1.Text <> "None") Then
            comboboxDye2.SelectedIndex = indexDye2
        Else
            textboxWaveDye2.Text = g_strDye(comboboxDye2.SelectedIndex).wave
            indexDye2 = comboboxDye2.SelectedIndex
        End If

        Dim wavelength As Integer, absorbance As Double, extinction As Long, concentration As Single, pIndex As Integer

        If g_curveDictionary.Count = 0 Then
            Return
        End If

        If comboboxDye2.Text = "None" Then
            textboxAbsorbanceDye2.Text = String.Empty
            textboxConcentrationDye2.Text = String.Empty
        Else
            wavelength = Convert.ToInt32(textboxWaveDye2.Text)
            pIndex = gf_WavelengthToPixel(wavelength)
            absorbance = gdbl_myCurveArray(pIndex)
            textboxAbsorbanceDye2.Text = String.Format("{0:F3}", absorbance)

            extinction = g_strDye(comboboxDye2.SelectedIndex).extinction
            concentration = gf_GetFluorescence(absorbance / 10, extinction)
            textboxConcentrationDye2.Text = String.Format("{0:F3}", concentration)
        End If

        Dim index As Integer = gridRecord.SelectedRows(0).Index
        gridRecord.Rows.Item(index).Cells(14).Value = comboboxDye2.Text
        gridRecord.Rows.Item(index).Cells(15).Value = textboxWaveDye2.Text
        gridRecord.Rows.Item(index).Cells(16).Value = textboxAbsorbanceDye2.Text
        gridRecord.Rows.Item(index).Cells(17).Value = textboxConcentrationDye2.Text
    End Sub

    Private Sub comboboxDye1_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye1.TextUpdate
        ' Typing is undone at once by restoring the entry at the last accepted index, so only list
        ' choices reach SelectedIndexChanged.
        comboboxDye1.Text = comboboxDye1.Items(indexDye1)
    End Sub

    Private Sub comboboxDye2_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye2.TextUpdate
        comboboxDye2.Text = comboboxDye2.Items(indexDye2)
    End Sub

    Private Sub comboboxSampleType_Leave(sender As System.Object, e As System.EventArgs) Handles comboboxSampleType.Leave
        ' Leaving the type box with text that is not a list entry restores strSampleType_Blank.
        Dim str_SampleType As String = comboboxSampleType.Text
        If Not comboboxSampleType.Items.Contains(str_SampleType) Then
            comboboxSampleType.Text = strSampleType_Blank
        End If
    End Sub

    ''' <summary>
    ''' Maps the chosen type to the factor that Update_Displaying multiplies A280 by before dividing
    ''' by 10: 10 for 1Abs=1mg/ml, 15 for BSA, 7.3 for IgG and 3.79 for Lysozyme. Any other entry
    ''' keeps the previous factor. For example, A280 0.500 with BSA gives 0.500 × 15 / 10 = 0.750
    ''' mg/ml. History mode leaves the shared g_curveInfo untouched.
    ''' </summary>
    Private Sub comboboxSampleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.SelectedIndexChanged
        If (gbln_viewHistory) Then Return
        g_curveInfo.sampleType = comboboxSampleType.Text
        Select Case g_curveInfo.sampleType
            Case "1Abs=1mg/ml"
                g_curveInfo.sampleTypeValue = 10.0
            Case "BSA"
                g_curveInfo.sampleTypeValue = 15.0
            Case "IgG"
                g_curveInfo.sampleTypeValue = 7.3
            Case "Lysozyme"
                g_curveInfo.sampleTypeValue = 3.79
        End Select
        ' After a blank, Measure stays allowed only while the type equals the blank's type;
        ' switching back re-enables it without a new blank.
        If m_blankDone Then
            If (g_curveInfo.sampleType <> strSampleType_Blank) Then
                buttonMeasure.Enabled = False
                MessageBox.Show("SampleType has been changed, please re-do Blank", "Warnning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                buttonMeasure.Enabled = True
            End If
        End If
    End Sub

    Private Sub comboboxSampleType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.TextChanged
        ' Text outside the list is replaced at once with the type last stored in g_curveInfo;
        ' together with the Leave handler, this keeps the box on list entries.
        If Not comboboxSampleType.Items.Contains(comboboxSampleType.Text) Then
            comboboxSampleType.Text = g_curveInfo.sampleType
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the curve for the selected row: row i maps to record mint_Records - i, and placeholder
    ''' rows map to zero or less and only refresh the chart. The row's wavelength is pushed into
    ''' nmcWave and its handler is called directly, because ValueChanged fires only when the value
    ''' actually changes. Any exception, such as having no selected row, is swallowed.
    ''' </summary>
    Private Sub gridRecord_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged
        If 0 = mint_Records Then Exit Sub
        Dim curveIndex As Integer
        Dim index As Integer
        ' Clearing the blank flag lets nmcWave_ValueChanged fill the readouts for the selected
        ' record.
        g_isBlankData = False
        Try
            index = gridRecord.SelectedRows(0).Index
            curveIndex = mint_Records - index

            If curveIndex > 0 Then
                Call Prepare_Spectrum_Curve(curveIndex)
                Dim myTmpCurve As CurveInfo = g_curveDictionary.Item(curveIndex)
                gdbl_myCurveArray = myTmpCurve.data_1

                nmcWave.Value = gridRecord.Rows.Item(index).Cells(4).Value
                nmcWave_ValueChanged(sender, e)
            End If
            PictureBox_Spectrum.Refresh()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If g_isFormLoading Then Return
        ' A new scale redraws the axis background first and then the selected record's curve on
        ' top of it.
        Call Window_Layout()

        Dim index As Integer = gridRecord.SelectedRows(0).Index
        Dim curveIndex As Integer = 0

        ' index < mint_Records is the same test as a record number above zero, so placeholder rows
        ' draw no curve.
        If index < mint_Records Then
            curveIndex = mint_Records - index
            Call Prepare_Spectrum_Curve(curveIndex)
            Dim myTmpCurve As CurveInfo = g_curveDictionary.Item(curveIndex)
            gdbl_myCurveArray = myTmpCurve.data_1
        End If


        PictureBox_Spectrum.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the selected record's absorbance at the new wavelength from its stored curve rather
    ''' than from gdbl_myCurveArray, and writes the wavelength and absorbance into the row. It then
    ''' copies the row's other cells back into the controls so that they show that record. It is
    ''' skipped during load, with no records, or while blank data is flagged.
    ''' </summary>
    Private Sub nmcWave_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        If g_isFormLoading Then Return
        If 0 < mint_Records AndAlso Not g_isBlankData Then
            Dim curveIndex As Integer, wavelength As Integer, index As Integer, absorbance As Double
            Dim tmpCurve As CurveInfo
            index = gridRecord.SelectedRows(0).Index
            curveIndex = mint_Records - index
            If curveIndex > 0 Then
                ' This variable receives the pixel index for the chosen nm value, and the stored
                ' curve is indexed by it.
                wavelength = gf_WavelengthToPixel(CInt(nmcWave.Value))
                tmpCurve = g_curveDictionary.Item(curveIndex)
                absorbance = tmpCurve.data_1(wavelength)
                textboxAbsorbance.Text = String.Format("{0:F3}", absorbance)

                textboxSampleID.Text = gridRecord.Rows.Item(index).Cells(1).Value
                textboxIDNumber.Text = gridRecord.Rows.Item(index).Cells(2).Value
                comboboxSampleType.Text = gridRecord.Rows.Item(index).Cells(3).Value
                gridRecord.Rows.Item(index).Cells(4).Value = CUInt(nmcWave.Value)
                gridRecord.Rows.Item(index).Cells(5).Value = textboxAbsorbance.Text
                textboxAbsorbance260.Text = gridRecord.Rows.Item(index).Cells(6).Value
                textboxAbsorbance280.Text = gridRecord.Rows.Item(index).Cells(7).Value
                textboxAbsorbance260vs280.Text = gridRecord.Rows.Item(index).Cells(8).Value
                textboxConcentration.Text = gridRecord.Rows.Item(index).Cells(9).Value
                ' Dye 2 is set to "None" first. Otherwise, loading Dye 1 with the dye that Dye 2
                ' still shows would be rejected by the duplicate check in
                ' comboboxDye1_SelectedIndexChanged. That writes "None" into the row, so the row's
                ' Dye 2 is read before.
                Dim str_RowDye2 As String = gridRecord.Rows.Item(index).Cells(14).Value
                comboboxDye2.Text = "None"
                comboboxDye1.Text = gridRecord.Rows.Item(index).Cells(10).Value
                textboxWaveDye1.Text = gridRecord.Rows.Item(index).Cells(11).Value
                textboxAbsorbanceDye1.Text = gridRecord.Rows.Item(index).Cells(12).Value
                textboxConcentrationDye1.Text = gridRecord.Rows.Item(index).Cells(13).Value
                comboboxDye2.Text = str_RowDye2
                textboxWaveDye2.Text = gridRecord.Rows.Item(index).Cells(15).Value
                textboxAbsorbanceDye2.Text = gridRecord.Rows.Item(index).Cells(16).Value
                textboxConcentrationDye2.Text = gridRecord.Rows.Item(index).Cells(17).Value
            End If
        End If ' the first if
        PictureBox_Spectrum.Refresh()
    End Sub

    ''' <summary>
    ''' Outside navigation mode, MouseOnIndication reports whether the pointer is over the
    ''' wavelength marker, and the cursor becomes VSplit there. While dragging, the wavelength under
    ''' the pointer goes into nmcWave, whose handler updates the readouts and redraws.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseMove
        Dim curMousePosition As Point = New Point(e.X, e.Y)

        If Not gbln_isInNavigationMode Then
            gbln_isNavigationAvailable = MouseOnIndication(curMousePosition, CSng(nmcWave.Value), "")
        Else
            nmcWave.Value = Get_Wavelength(curMousePosition)
        End If

        If gbln_isNavigationAvailable Then
            PictureBox_Spectrum.Cursor = Cursors.VSplit
        Else
            PictureBox_Spectrum.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub PictureBox_Spectrum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseDown
        ' A left press over the marker starts dragging; MouseUp ends it whatever button is
        ' released.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso gbln_isNavigationAvailable Then
            gbln_isLeftButtonDown = True
            gbln_isInNavigationMode = True
        End If
    End Sub

    Private Sub PictureBox_Spectrum_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseUp
        gbln_isLeftButtonDown = False
        gbln_isInNavigationMode = False
    End Sub

    ''' <summary>
    ''' Moving the origin to (8, 100) and rotating by 270 degrees writes the axis title upward along
    ''' the left edge, with x = -200 placing it along the rotated axis. The wavelength cross marker
    ''' is then drawn for the current scale.
    ''' </summary>
    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint

        Dim MaxAbsorb As Single
        e.Graphics.TranslateTransform(8, 100)
        e.Graphics.RotateTransform(270)
        Using labelFont As New Font("Serif", 8, FontStyle.Regular)
            e.Graphics.DrawString("10mm Absorbance", labelFont, Brushes.Black, -200, 2)
        End Using
        MaxAbsorb = CSng(nmcMaxAbsorbance.Value)
        Call CrossIndication(e.Graphics, Convert.ToInt32(nmcWave.Value), MaxAbsorb, "", 0)
    End Sub

    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = Now
    End Sub

    Private Sub textboxSampleID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles textboxSampleID.TextChanged
        ' Previews the ID# rule of buttonMeasure_Click while typing: a Sample ID equal to the
        ' newest row's shows that row's ID#, otherwise 0. It is skipped in history mode and when
        ' there are no records.
        If gridRecord.Rows.Count = 0 OrElse mint_Records = 0 OrElse gbln_viewHistory = True Then Return
        If textboxSampleID.Text = gridRecord.Rows.Item(0).Cells(1).Value Then
            textboxIDNumber.Text = gridRecord.Rows.Item(0).Cells(2).Value
        Else
            textboxIDNumber.Text = 0
        End If
    End Sub

    Private Sub bgwMoveBack_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        ' Runs on the worker thread and moves to position._x02mm; Blank and Measure wait while it
        ' is busy.
        GPIO_MoveTo(position._x02mm)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closes the main menu form, not only this one.
        formMainMenu.Close()
    End Sub

    Private Sub MainMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the records, the grid, array set 2, the export buffer and the curve dictionary, and
    ''' clears the readouts. It marks everything as archived so that Clear sees nothing to save.
    ''' Measure is disabled here: after Load it waits for a blank, while Clear re-enables it itself.
    ''' </summary>
    Private Sub formInitialization()
        textboxIDNumber.Text = 0
        mint_Records = 0
        gridRecord.Rows.Clear()
        gf_Array_Clean(2)
        gstr_dataForExport = Nothing
        g_curveDictionary.Clear()

        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxConcentration.Text = ""
        textboxConcentrationDye1.Text = ""
        textboxAbsorbanceDye1.Text = ""
        textboxConcentrationDye2.Text = ""
        textboxAbsorbanceDye2.Text = ""

        buttonBlank.Enabled = True
        buttonClearData.Enabled = True
        buttonMeasure.Enabled = False
        gbln_graphicArchived = True
        gbln_measuredDataArchived = True
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
    End Sub

    ''' <summary>
    ''' Draws one stored curve onto a copy of the blank background and hands it to gf_Show_Chart.
    ''' Under On Error Resume Next a failing step, such as a missing key, is skipped and drawing
    ''' goes on. The 0.001 scale transform draws gf_drawCurve_Absorbance's coordinates at one
    ''' thousandth of their value. gdbl_myCurveArray is left pointing at the drawn record's curve,
    ''' which the dye handlers then read.
    ''' </summary>
    Private Sub Prepare_Spectrum_Curve(ByVal curveID As Integer)
        On Error Resume Next
        If mint_Records = 0 Then Return
        Dim MaxAbsorb As Single = CSng(nmcMaxAbsorbance.Value)
        Dim chartBitmap As Bitmap = New Bitmap(gimg_bgImage_Blank)

        Dim myGraphic As Graphics = Graphics.FromImage(chartBitmap)
        myGraphic.ResetTransform()
        myGraphic.ScaleTransform(0.001, 0.001)
        Dim myCurvePen As New Pen(Brushes.Blue)
        myCurvePen.Color = Color.Black

        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)

        Dim tmpCurve As CurveInfo = g_curveDictionary.Item(curveID)
        gdbl_myCurveArray = tmpCurve.data_1

        Call gf_drawCurve_Absorbance(myGraphic, MaxAbsorb, myCurvePen, 30)

        gf_Show_Chart(PictureBox_Spectrum, chartBitmap)
        myGraphic.Dispose()
        myCurvePen.Dispose()
    End Sub

    ''' <summary>
    ''' Computes every readout for one record from its stored curve and writes them into grid row 0,
    ''' so the caller must insert row 0 first. Dye absorbances are read at each dye's stored
    ''' wavelength and divided by 10 for gf_GetFluorescence. The main readout uses nmcWave, and the
    ''' ratio and the concentration use 260 and 280 nm.
    ''' </summary>
    Private Sub Update_Displaying(ByVal curveID As Integer)
        Dim wavelength As Integer, absorbance As Double, extinction_1 As Long, extinction_2 As Long, concentration_1 As Single, concentration_2 As Single, pIndex As Integer
        Dim waveIndex As Integer, abso260 As Double, abso280 As Double, concentration As Double
        Dim abso280_Index As Integer, abso260_Index As Integer
        Dim tmpCurve As CurveInfo = g_curveDictionary.Item(curveID)
        gdbl_myCurveArray = tmpCurve.data_1

        wavelength = 0
        pIndex = 0
        extinction_1 = 0
        extinction_2 = 0
        concentration_1 = 0
        concentration_2 = 0

        If Not (comboboxDye1.Text = "None" Or comboboxDye1.Text = "") Then
            pIndex = comboboxDye1.Items.IndexOf(comboboxDye1.Text)
            wavelength = g_strDye(pIndex).wave
            waveIndex = gf_WavelengthToPixel(wavelength)
            absorbance = gdbl_myCurveArray(waveIndex)
            textboxAbsorbanceDye1.Text = String.Format("{0:F3}", absorbance)
            extinction_1 = g_strDye(pIndex).extinction
            concentration_1 = gf_GetFluorescence(absorbance / 10, extinction_1)
            textboxConcentrationDye1.Text = String.Format("{0:F3}", concentration_1)
        End If

        ' Dye 2 may show its designer text, no dye of the list (see Load).
        If Not (comboboxDye2.Text = "None" Or comboboxDye1.Items.IndexOf(comboboxDye2.Text) = -1) Then
            ' Both lists hold the same entries, so Dye 1's list gives the index into g_strDye for
            ' Dye 2 as well.
            pIndex = comboboxDye1.Items.IndexOf(comboboxDye2.Text)
            wavelength = g_strDye(pIndex).wave
            waveIndex = gf_WavelengthToPixel(wavelength)
            absorbance = gdbl_myCurveArray(waveIndex)
            textboxAbsorbanceDye2.Text = String.Format("{0:F3}", absorbance)
            extinction_2 = g_strDye(pIndex).extinction
            concentration_2 = gf_GetFluorescence(absorbance / 10, extinction_2)
            textboxConcentrationDye2.Text = String.Format("{0:F3}", concentration_2)
        End If

        waveIndex = gf_WavelengthToPixel(CInt(nmcWave.Value))
        abso260_Index = gf_WavelengthToPixel(260)
        abso280_Index = gf_WavelengthToPixel(280)
        absorbance = gdbl_myCurveArray(waveIndex)
        textboxAbsorbance.Text = String.Format("{0:F3}", absorbance)

        abso260 = gdbl_myCurveArray(abso260_Index)
        ' Only A280 is rounded to 3 decimals, and the rounded value feeds both the ratio and the
        ' concentration. Because this is Double division, an A280 of 0 gives an infinite or NaN
        ' ratio instead of an error. For example, A280 0.823 with factor 7.3 gives 0.601 mg/ml.
        abso280 = Math.Round(gdbl_myCurveArray(abso280_Index), 3)
        textboxAbsorbance260.Text = String.Format("{0:F3}", abso260)
        textboxAbsorbance280.Text = String.Format("{0:F3}", abso280)
        textboxAbsorbance260vs280.Text = String.Format("{0:F3}", abso260 / abso280)

        concentration = abso280 * g_curveDictionary.Item(curveID).sampleTypeValue / 10.0
        textboxConcentration.Text = String.Format("{0:F3}", concentration)

        With gridRecord
            .Rows.Item(0).Cells(0).Value = curveID
            ' In history mode the identity fields come from the record itself; otherwise the row
            ' takes what the controls show.
            If gbln_viewHistory Then
                textboxSampleID.Text = g_curveDictionary.Item(curveID).sampleName
                textboxIDNumber.Text = g_curveDictionary.Item(curveID).sampleID
                comboboxSampleType.Text = g_curveDictionary.Item(curveID).sampleType
            End If
            .Rows.Item(0).Cells(1).Value = textboxSampleID.Text
            .Rows.Item(0).Cells(2).Value = textboxIDNumber.Text
            .Rows.Item(0).Cells(3).Value = comboboxSampleType.Text
            .Rows.Item(0).Cells(4).Value = CUInt(nmcWave.Value)
            .Rows.Item(0).Cells(5).Value = textboxAbsorbance.Text
            .Rows.Item(0).Cells(6).Value = textboxAbsorbance260.Text
            .Rows.Item(0).Cells(7).Value = textboxAbsorbance280.Text
            .Rows.Item(0).Cells(8).Value = textboxAbsorbance260vs280.Text
            .Rows.Item(0).Cells(9).Value = textboxConcentration.Text
            .Rows.Item(0).Cells(10).Value = comboboxDye1.Text
            .Rows.Item(0).Cells(11).Value = textboxWaveDye1.Text
            .Rows.Item(0).Cells(12).Value = textboxAbsorbanceDye1.Text
            .Rows.Item(0).Cells(13).Value = textboxConcentrationDye1.Text
            .Rows.Item(0).Cells(14).Value = comboboxDye2.Text
            .Rows.Item(0).Cells(15).Value = textboxWaveDye2.Text
            .Rows.Item(0).Cells(16).Value = textboxAbsorbanceDye2.Text
            .Rows.Item(0).Cells(17).Value = textboxConcentrationDye2.Text
            .Rows.Item(0).Cells(18).Value = g_curveDictionary.Item(curveID).acquisitionDate.ToString("HH:mm:ss")
        End With
        ' Trims trailing placeholder rows so that the grid holds the larger of 4 and the record
        ' count. With 1 record, the insert makes 5 rows and the last empty row is removed; with 5
        ' records, the new row stays because every row then holds a record.
        While gridRecord.Rows.Count <> 4
            If gridRecord.Rows.Count > mint_Records Then
                gridRecord.Rows.RemoveAt(gridRecord.Rows.Count - 1)
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Draws the axis background for the current scale into a new bitmap the size of the picture
    ''' box and hands it to gf_Show_Blank. While MinWave is still 0, the bitmap is shown without
    ''' axes.
    ''' </summary>
    Private Sub Window_Layout()
        Dim bmp_bg = New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        Dim g_bg As Graphics = Graphics.FromImage(bmp_bg)
        If Not g_MyWindow.MinWave = 0 Then
            gf_BGW_Absorbance(g_bg, CSng(nmcMaxAbsorbance.Value), False)
        End If
        g_bg.Dispose()
        gf_Show_Blank(PictureBox_Spectrum, bmp_bg)
    End Sub


    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted
        ' Marks the motor move as done, so the next Blank or Measure click is accepted.
        gbln_isScanFinished = True
    End Sub

    Private Sub tmrBlank_TimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBlank_TimeOut.Tick
        ' Once DateDiff counts 30 or more minutes since the blank, the timer stops and the
        ' time-out notice appears; the next blank hides it and restarts the timer. Measure stays
        ' enabled.
        If 30 <= DateDiff(DateInterval.Minute, m_blankTime, Now) Then
            tmrBlank_TimeOut.Enabled = False
            lblBlank_TimeOut.Visible = True
        End If
    End Sub
End Class
