' Runs a spectrophotometer screen that takes a blank scan and then sample scans, stores each
' sample curve under a rising key in g_curveDictionary and lists its results in gridRecord with
' the newest at row 0, so that grid row r always shows curve mint_Records - r. Load builds the
' grid, the dye lists and, in history mode, refills records from files. Blank must run before
' Measure, and a later change of sample type turns Measure off again. Grid selection, the
' wavelength box and the scale box redraw the chosen curve and recompute its values.
' gbln_isScanFinished and a background stage move serialize scans.
Imports System.IO
Imports System.Math
Public Class formMicroArray
    ''' <summary>
    ''' Number of stored curves and the highest key in g_curveDictionary; zero means no measured
    ''' data, and several handlers return early on zero.
    ''' </summary>
    Private mint_Records As Integer
    ''' <summary>
    ''' Time of the last blank attempt, which the timeout timer compares with the current time.
    ''' </summary>
    Private m_blankTime As DateTime
    ''' <summary>
    ''' Taken just before the pre-scan and stored as the curve's acquisition date, which fills the
    ''' Time column.
    ''' </summary>
    Private m_measureTime As DateTime
    ''' <summary>
    ''' Sample type text at the last successful blank; Measure stays off while the chosen type
    ''' differs from it, and Leave restores it when the combo holds unknown text.
    ''' </summary>
    Private strSampleType_Blank As String = ""
    ''' <summary>
    ''' Last accepted list index of each dye combo, used to undo a duplicate choice and to undo
    ''' typed text.
    ''' </summary>
    Private indexDye1, indexDye2 As Integer
    Private nameDye1, nameDye2 As String
    ''' <summary>
    ''' Set by every blank attempt; before that, sample type changes do not enable or disable
    ''' Measure.
    ''' </summary>
    Private m_blankDone As Boolean = False

    ''' <summary>
    ''' Runs only after the closing prompt is accepted, and clears the records, the file list and
    ''' the arrays before returning to the main menu. Get_Control_Coefficient is called while
    ''' gbln_viewHistory is still true, and the flag is cleared after it, so the next opening of
    ''' this form starts in live mode.
    ''' </summary>
    Private Sub formMicroArray_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ''' disposed myself
        Me.formInitialization()
        g_listFileName.Clear()
        If gbln_viewHistory = True Then
            Get_Control_Coefficient()
        End If
        gbln_viewHistory = False
        gf_Array_Clean(0)
        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub


    ''' <summary>
    ''' Buttons and menu items that call Me.Close all pass through this prompt; answering No cancels
    ''' the close, so Disposed does not run.
    ''' </summary>
    Private Sub formMicroArray_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure to exit " & Me.Text & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Builds the grid, the dye lists and the default curve settings, then reloads history files
    ''' when gbln_viewHistory is set. The ValueChanged handlers return while g_isFormLoading is set,
    ''' and it is cleared only near the end, so the controls can be filled here without redrawing.
    ''' </summary>
    Private Sub formMicroArray_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod.Name)

        ''    most of initialization is implementated in disposed event.
        ''        if test is only canceled, only the initialization in load event will be executed.
        lblClock.Text = Now

        ' Set before the Maximum is raised to 500; a value of 10 already lies inside the control's
        ' default range.
        nmcMaxAbsorbance.Value = 10
        textboxSampleID.ReadOnly = False
        comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
        comboboxSampleType.SelectedIndex = 0
        comboboxSampleType.Enabled = True
        ' The plot spans 220 to 750 nm, and the same limits bound nmcWave and the scale search in
        ' Measure.
        g_MyWindow.Width = Me.PictureBox_Spectrum.Width
        g_MyWindow.Height = Me.PictureBox_Spectrum.Height
        g_MyWindow.MinWave = 220
        g_MyWindow.MaxWave = 750

        '' a time-out label, notice you to take a new blank if it is too long after previous blank
        Me.lblBlank_TimeOut.Left = Me.PictureBox_Spectrum.Left + (Me.PictureBox_Spectrum.Width - lblBlank_TimeOut.Width) / 2
        Me.lblBlank_TimeOut.BackColor = Color.LightBlue

        ''' g_isBlankData is used to determin if some data is blank or not when item is selected from table
        g_isBlankData = False

        ' nmcWave takes its limits from the plot window, so values from the cursor drag or from a
        ' grid cell must lie within 220 to 750.
        nmcMaxAbsorbance.Maximum = 500
        nmcWave.Minimum = g_MyWindow.MinWave
        nmcWave.Maximum = g_MyWindow.MaxWave

        ' Template for every curve that Measure archives; Measure adds the date, the data and the
        ' sample names before each archive call. A sampleTypeValue of 50 is the factor that the
        ' sample type handler gives "dsDNA".
        With g_curveInfo
            .acquisitionMod = "Normal"
            .acquisitionModule = Me.Text
            .baseLine = 0
            .dataSize = gDataSize
            .intercept = gIntercept
            .coeffcient_1 = gCoefficient_1
            .coeffcient_2 = gCoefficient_2
            .coeffcient_3 = gCoefficient_3
            .sampleType = comboboxSampleType.Items.Item(0).ToString
            .sampleTypeValue = 50
            .serialNumber = g_systemConfiguration.serialNumber
            .wavelengthBegin = g_MyWindow.MinWave
            .wavelengthEnd = g_MyWindow.MaxWave
        End With

        ' Each other method reads and writes cells by column index (0 No. through 18 Time), so the
        ' order of these 19 columns must not change.
        With gridRecord
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns.Add("abc1", "No.")
            .Columns.Add("abc2", "Sample ID")
            .Columns.Add("abc3", "ID#")
            .Columns.Add("abc4", "Sample Type")
            .Columns.Add("abc5", "SW nm")
            .Columns.Add("abc6", "SWAbs(1mm)")

            .Columns.Add("abc7", "260A(1mm)")
            .Columns.Add("abc8", "280A(1mm)")
            .Columns.Add("abc9", "260/280")
            .Columns.Add("abc10", "ng/uL")

            .Columns.Add("abc11", "Dye 1")
            .Columns.Add("abc12", "WL(nm)")
            .Columns.Add("abc13", "Abs(1mm)")
            .Columns.Add("abc14", "Con. uM")
            .Columns.Add("abc15", "Dye 2")
            .Columns.Add("abc16", "WL(nm)")
            .Columns.Add("abc17", "Abs(1mm)")
            .Columns.Add("abc18", "Conc. uM")
            .Columns.Add("abc19", "Time")

            .Columns(0).Width = 35

            .Columns(1).Width = 130
            .Columns(2).Width = 40
            .Columns(3).Width = 130
            .Columns(4).Width = 70
            .Columns(5).Width = 80

            .Columns(6).Width = 90
            .Columns(7).Width = 90
            .Columns(8).Width = 50
            .Columns(9).Width = 50

            .Columns(10).Width = 50
            .Columns(11).Width = 80
            .Columns(12).Width = 80
            .Columns(13).Width = 80
            .Columns(14).Width = 50
            .Columns(15).Width = 80
            .Columns(16).Width = 80
            .Columns(17).Width = 80
            .Columns(18).Width = 50

            ' Covers all 19 columns; sorting would break the mapping from row index to curve key.
            For idxColumn As Integer = 0 To 18
                .Columns(idxColumn).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            .RowHeadersVisible = False
            '' To disable the ability of user adding, deleting, or resizing columns, resizing rows, and reordering columns    
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            '' dont allow selecting multi-rows
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' Draws the empty axes at the initial scale of 10. formInitialization then clears the
        ' grid, which is why the placeholder rows are added after it.
        Window_Layout()
        formInitialization()

        '' 4 rows reserved for dusplaying 4 types of measured data
        With gridRecord
            ' These placeholders keep at least four rows visible; Update_Displaying trims rows
            ' only down to four, and empty rows always sit below the real records.
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            ' Adding rows makes the first one current and selected; clearing that selection keeps
            ' SelectionChanged from acting on a placeholder.
            .CurrentRow.Selected = False
        End With

        comboboxDye1.Items.Clear()
        comboboxDye2.Items.Clear()

        ' Walks g_strDye until the first entry with an empty name, adding each name to both combos
        ' in the same order, so a combo index equals a g_strDye index. "None" then goes at index
        ' i, the count of named dyes. For example, with five named dyes Dye 1 gets index 0 and Dye
        ' 2 gets index 1; with three or fewer, Dye 2 keeps its designer text and only indexDye2
        ' points to "None". Setting Dye 1's index here fires its handler while the dictionary is
        ' empty, so no grid row is written.
        Dim i As Integer = 0
        Do While i <> -1
            If g_strDye(i).name <> "" Then
                comboboxDye1.Items.Add(g_strDye(i).name)
                comboboxDye2.Items.Add(g_strDye(i).name)
                i += 1
            Else
                comboboxDye1.Items.Add("None")
                comboboxDye2.Items.Add("None")
                comboboxDye1.SelectedIndex = 0
                indexDye1 = comboboxDye1.SelectedIndex
                textboxWaveDye1.Text = g_strDye(comboboxDye1.SelectedIndex).wave
                nameDye1 = g_strDye(comboboxDye1.SelectedIndex).name
                If i > 3 Then
                    comboboxDye2.SelectedIndex = 1
                    indexDye2 = comboboxDye2.SelectedIndex
                    textboxWaveDye2.Text = g_strDye(comboboxDye2.SelectedIndex).wave
                    nameDye2 = g_strDye(comboboxDye2.SelectedIndex).name
                Else
                    ' A refused Dye 2 goes back to "None", not to Dye 1's dye.
                    indexDye2 = i
                End If
                i = -1    '' jump out of loop
            End If
        Loop

        ''      add the history data into list and data array
        If gbln_viewHistory = True Then
            ' In history mode the form is view-only. Each file that loads takes key mint_Records +
            ' 1; a file that fails to load takes no key, so keys stay consecutive. The last file
            ' ends up at row 0. g_isFormLoading is still set, so Update_Displaying fills the rows
            ' without triggering redraws.
            buttonBlank.Enabled = False
            buttonClearData.Enabled = False
            textboxSampleID.ReadOnly = True
            textboxSampleID.BackColor = Color.White
            comboboxSampleType.DropDownStyle = ComboBoxStyle.Simple
            For i = 0 To g_listFileName.Count - 1
                If gf_CurveData_Retrieve(mint_Records + 1, g_listFileName(i)) = True Then
                    mint_Records += 1
                    g_numberOfPixels = g_curveInfo.dataSize
                    gridRecord.Rows.Insert(0)
                    Update_Displaying(mint_Records)
                End If
            Next
        End If

        ' Selecting row 0 after the flag is cleared raises SelectionChanged, which draws the
        ' newest curve and fills the text boxes.
        g_isFormLoading = False
        Me.gridRecord.Rows(0).Selected = True
        ' The scale becomes the whole part of the newest curve's cursor absorbance plus one; CInt
        ' rounds, so "2.345" gives 3. Because loading has finished, the new value also redraws the
        ' chart.
        If 0 < mint_Records Then
            Me.nmcMaxAbsorbance.Value = CInt(Me.textboxAbsorbance.Text) + 1
            Dim g_curve As CurveInfo = g_curveDictionary.Item(mint_Records)
            Dim sampletype As String = g_curve.sampleType
            Me.comboboxSampleType.SelectedIndex = comboboxSampleType.Items.IndexOf(sampletype)
        End If

    End Sub


    ''' <summary>
    ''' The scan flag blocks a second scan while one runs. The loop below pumps messages until any
    ''' pending stage move ends, so the scan starts from the 0.2 mm position.
    ''' </summary>
    Private Sub buttonBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBlank.Click
        If gbln_isScanFinished = False Then
            Exit Sub
        End If
        gbln_isScanFinished = False
        LOG(Now, "Blank - LabeledProteins")
        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"
        g_isBlankData = True
        While bgwMoveBack.IsBusy = True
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

        gf_Array_Clean(1)
        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxConcentration.Text = ""
        textboxAbsorbanceDye1.Text = ""
        textboxConcentrationDye1.Text = ""
        textboxAbsorbanceDye2.Text = ""
        textboxConcentrationDye2.Text = ""
        Me.Refresh()

        ''''    sample data collection & display 
        gint_scanType = 1
        ' Scan type 1 is the blank. Only a successful scan records the blank's sample type and
        ' enables Measure; after a failure Measure stays disabled from the start of this method.
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, gint_scansToAverage_Measure, False) = True Then
            strSampleType_Blank = comboboxSampleType.Text
            buttonMeasure.Enabled = True
        End If
        Me.Enabled = True
        ' The time, the timer restart and m_blankDone are set even when the scan failed.
        m_blankTime = Now
        tmrBlank_TimeOut.Enabled = True
        dlgMessageBoard.Close()

        m_blankDone = True
        gbln_isScanFinished = True
        ' A stage move back starts only when the motor is controlled and not at high speed; the
        ' next scan then waits in its IsBusy loop.
        If Not (gbln_isMotorControl = True AndAlso gbln_isMotor_HighSpeed = False) Then
            Exit Sub
        End If

        If gbln_isMotorControl = True Then
            bgwMoveBack.RunWorkerAsync()
        End If

    End Sub


    ''' <summary>
    ''' With no records there is nothing to clear. After a report, which sets
    ''' gbln_measuredDataArchived, a plain Yes/No question is asked. Otherwise Yes exports first, No
    ''' clears without export, and Cancel keeps everything.
    ''' </summary>
    Private Sub buttonClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClearData.Click
        If mint_Records = 0 Then
            Exit Sub
        End If

        Dim isSaveandClear As Boolean = False
        Dim messageInfo As String = "Are you sure you want to clear the list?"
        Dim messageInfo2 As String = "The data  in the table has not been saved."
        messageInfo2 += vbCr
        messageInfo2 += vbCr & "Yes = save and clear,   No = clear without save,   Cancel = no action."
        messageInfo2 += vbCr

        If gbln_measuredDataArchived = True AndAlso gbln_graphicArchived = False Then
            If MessageBox.Show(messageInfo, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                isSaveandClear = True
            End If
        Else
            ' DialogResult and MsgBoxResult use the same numbers for Yes, No and Cancel, so these
            ' cases match the MessageBox result.
            Select Case MessageBox.Show(messageInfo2, gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case MsgBoxResult.Yes
                    buttonReport_Click(sender, e)
                    isSaveandClear = True

                Case MsgBoxResult.No
                    isSaveandClear = True

                Case MsgBoxResult.Cancel
                    isSaveandClear = False
            End Select
        End If

        ' formInitialization disables Measure, so it is enabled again here: the blank taken before
        ' the clear still holds. The four placeholder rows are restored because the grid was
        ' emptied.
        If isSaveandClear = True Then
            Me.formInitialization()
            g_listFileName.Clear()
            ' Re-enables type editing that a measurement froze, as in formDNA.
            comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
            With gridRecord
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
            End With
            buttonMeasure.Enabled = True
            isSaveandClear = False
        End If

    End Sub


    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub


    Private Sub buttonMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMeasure.Click
        If gbln_isScanFinished = False Then
            Exit Sub
        End If

        ' Trim of a blank ID gives an empty string, which VB treats as equal to Nothing, so spaces
        ' alone also count as a missing ID.
        If Trim(textboxSampleID.Text) = Nothing Then
            Dim message As String
            message = "Please enter the Sample ID."
            MessageBox.Show(message, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            textboxSampleID.Text = ""
            textboxSampleID.Select()
            Exit Sub
        End If

        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod.Name)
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
        Me.Refresh()

        ' m_scaleMax collects the upper end of the axis from the new curve. The array gets
        ' g_numberOfPixels elements, indices 0 to g_numberOfPixels - 1.
        Dim m_scaleMax As Double = 0
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)
        Dim wavePixel As Integer = gf_WavelengthToPixel(Me.nmcWave.Value)

        ''''   sample scan 
        gint_scanType = 5
        ' Scan type 5 is a short pre-scan that uses the pre-measure averaging. Its 0.2 mm data at
        ' 260 nm, times 5, chooses the real scan: 0.3 gives 1.5, above 1, so type 3; 0.1 gives
        ' 0.5, so type 4. A failed scan at either stage ends the method at once.
        m_measureTime = Now
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, _
            gint_scansToAverage_preMeasure, True) = True Then

            If gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(260)) * 5 > 1 Then
                gint_scanType = 3
            Else
                gint_scanType = 4
            End If

            If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime850, gint_boxcarWidth, _
                gint_scansToAverage_Measure, True) = False Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If


        ''''    sample data collection & display 
        For i As Integer = 0 To g_numberOfPixels - 1
            ' Type 4 copies the 10 mm array unchanged; type 3 multiplies the 0.2 mm array by 5.
            ' For example, 0.2 at 0.2 mm becomes 1.0.
            If gint_scanType = 4 Then
                gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_10mm(i)
            Else
                gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_02mm(i) * 5
            End If
            ' Only pixels between 220 and 750 nm count. A value above the current maximum sets it
            ' to its rounded whole part plus one, so a peak of 2.3 gives 3, and later values up to
            ' 3 leave it unchanged.
            If m_scaleMax < gdbl_myCurveArray(i) AndAlso gf_PixelToWavelength(i) >= g_MyWindow.MinWave AndAlso gf_PixelToWavelength(i) <= g_MyWindow.MaxWave Then
                m_scaleMax = CInt(gdbl_myCurveArray(i)) + 1
            End If
        Next
        ' The new curve's key is the incremented count, which puts it at row 0 after the insert
        ' below.
        mint_Records += 1

        Dim id As Integer = 0
        ' A repeat of the newest row's sample ID continues its ID#; any other ID starts at 1. For
        ' example, IDs A, A, B, A get 1, 2, 1, 1. An empty placeholder row has no value, so
        ' ToString throws and the catch starts at 1.
        Try
            '' if the sample name is the same as the one before, then change id, otherwise reset id to one
            If gridRecord.Rows(0).Cells(1).Value.ToString = Me.textboxSampleID.Text Then
                id = gridRecord.Rows(0).Cells(2).Value
            Else
                id = 0
            End If
        Catch ex As Exception
            id = 0
        End Try
        textboxIDNumber.Text = id + 1

        ' Archives the filled template under the new key before the grid row is built from it.
        With g_curveInfo
            .acquisitionDate = m_measureTime
            .data_1 = gdbl_myCurveArray
            .sampleName = Me.textboxSampleID.Text
            .sampleID = Me.textboxIDNumber.Text
            gf_CurveData_Archive(mint_Records, "5.micro")
        End With


        ' Update_Displaying always writes row 0, so the new row must be inserted first. Selecting
        ' it then raises SelectionChanged, which draws the curve.
        gridRecord.Rows.Insert(0)
        Update_Displaying(mint_Records)
        gridRecord.Rows(0).Selected = True
        ' The axis is capped at the control's maximum of 500, then raised to at least 5.
        If Me.nmcMaxAbsorbance.Maximum < m_scaleMax Then
            m_scaleMax = Me.nmcMaxAbsorbance.Maximum
        End If
        ' Below 5 the axis is set to 5, otherwise to m_scaleMax. Only a changed value raises
        ' ValueChanged; selecting row 0 above has already redrawn the graph.
        If m_scaleMax < 5 Then
            Me.nmcMaxAbsorbance.Value = 5
        Else
            Me.nmcMaxAbsorbance.Value = m_scaleMax
        End If
        gbln_graphicArchived = False
        gbln_measuredDataArchived = False
        buttonMeasure.Enabled = True

        Me.Enabled = True
        dlgMessageBoard.Close()

        gbln_isScanFinished = True
        ' Same stage move back as after a blank.
        If Not (gbln_isMotorControl = True AndAlso gbln_isMotor_HighSpeed = False) Then
            Exit Sub
        End If

        If gbln_isMotorControl = True Then
            bgwMoveBack.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Copies the grid into gstr_dataForExport, with headers in row 0 and records oldest first. It
    ''' then writes them to a new Excel workbook, or to a comma-separated text file when Excel is
    ''' turned off or fails.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click
        If mint_Records = 0 Then
            Exit Sub
        End If

        Dim cntColumn, idx_line, cntNumber, idx_column As Integer
        Dim fileName As String = ""
        Dim bln_noMSExcel As Boolean = False

        ''''    insert a disabled button to avoid clicking twice 
        Me.Enabled = False
        Application.DoEvents()

        ' The array is sized (records, columns - 1): one header line plus one line per record, and
        ' the column count is always 19.
        cntColumn = gridRecord.Columns.Count
        cntNumber = mint_Records
        bln_noMSExcel = False
        ReDim gstr_dataForExport(cntNumber, cntColumn - 1)

        ''''    load the headers of column    
        For idx_column = 0 To cntColumn - 1
            gstr_dataForExport(0, idx_column) = gridRecord.Columns(idx_column).HeaderText
        Next

        ''''    load data for exporting      
        For idx_line = 1 To cntNumber
            For idx_column = 0 To cntColumn - 1
                gstr_dataForExport(idx_line, idx_column) = gridRecord.Rows(cntNumber - idx_line).Cells(idx_column).Value
            Next
        Next

        ''''    export data to excel
        fileName = ""
        ' Excel cells are 1-based, hence the +1 offsets. On any exception the Excel instance is
        ' shut down through gf_Quit_Excel and the text path is used.
        If gbln_noExcel = True Then
            bln_noMSExcel = True
        Else
            Dim oXLApp As Microsoft.Office.Interop.Excel.Application = Nothing
            Try
                fileName = gstr_fileNameReport & "_" & Me.Text
                oXLApp = New Microsoft.Office.Interop.Excel.ApplicationClass
                oXLApp.Workbooks.Add()

                For idx_line = 0 To cntNumber
                    For idx_column = 0 To cntColumn - 1
                        oXLApp.Cells(idx_line + 1, idx_column + 1) = gstr_dataForExport(idx_line, idx_column)
                    Next
                Next
                oXLApp.Visible = True
                oXLApp = Nothing
            Catch ex As Exception
                gf_Quit_Excel(oXLApp)
                Dim message As String = "Error was occured when export data to Excel." & vbCr
                message += "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & vbCr
                message += vbCrLf
                message += "Click on 'OK' to save your data in txt file."
                MessageBox.Show(message, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
                bln_noMSExcel = True
            End Try
        End If

        ' The file name carries a second-level timestamp. Every field, including the last, is
        ' followed by a comma. The file opens in Notepad.
        If bln_noMSExcel = True Then
            fileName = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
            Dim objStreamWriter As New StreamWriter(fileName)
            Dim strLine As String = ""
            For i As Integer = 0 To cntNumber
                strLine = ""
                For idx_column = 0 To cntColumn - 1
                    strLine = strLine & gstr_dataForExport(i, idx_column).ToString & ","
                Next
                objStreamWriter.WriteLine(strLine)
            Next
            objStreamWriter.Close()
            Process.Start("notepad.exe", fileName)
            objStreamWriter.Dispose()
        End If

        ''''    enable the button Report       
        gbln_measuredDataArchived = True
        ' The flag is set on both paths, so Clear then asks its plain Yes/No question.
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the screen area under the form's bounds, so anything covering the form is captured
    ''' too.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSaveGraphic.Click
        ' Creating new Bitmap with same size as this form
        Dim bmpCapture As New Bitmap(Me.Bounds.Width, Me.Bounds.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim grCapture As Graphics = Graphics.FromImage(bmpCapture)

        ' Copying image from the screen
        grCapture.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        ' Saving Bitmap on the disk
        Dim FileName As String = Me.Text
        ' Splitting on spaces and joining with nothing removes the spaces from the form title
        ' before it is used in the file name.
        FileName = Join(Split(FileName, " "), "")
        FileName = gstr_fileNameScreenCapture & FileName & "_" & Now.ToString("yyyyMMddHHmmss") & ".png"
        ' Passing True keeps the image on the clipboard after the application exits.
        Clipboard.SetDataObject(bmpCapture, True)

        ' Saved as PNG in the data archive folder and then opened in Paint.
        FileName = IO.Path.Combine(gstr_archiveFolder_Data, FileName)
        '''' to clipboard and save 
        bmpCapture.Save(FileName, System.Drawing.Imaging.ImageFormat.Png)
        Process.Start("mspaint.exe", FileName)
        bmpCapture.Dispose()
        grCapture.Dispose()

    End Sub

    ''' <summary>
    ''' Choosing the dye already held by Dye 2 puts back the previous index. That raises this
    ''' handler again with the old index, which is accepted; "None" may be chosen in both combos.
    ''' With records present, the selected row's dye cells 10 to 13 are rewritten from
    ''' gdbl_myCurveArray, the curve loaded last.
    ''' </summary>
    Private Sub comboboxDye1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxDye1.SelectedIndexChanged
        If (comboboxDye1.SelectedIndex = comboboxDye2.SelectedIndex) AndAlso (comboboxDye1.Text <> "None") Then
            comboboxDye1.SelectedIndex = indexDye1
        Else
            textboxWaveDye1.Text = g_strDye(comboboxDye1.SelectedIndex).wave
            indexDye1 = comboboxDye1.SelectedIndex
        End If

        If g_curveDictionary.Count <> 0 Then
            If comboboxDye1.Text = "None" Then
                textboxAbsorbanceDye1.Text = String.Empty
                textboxConcentrationDye1.Text = String.Empty
            Else
                ' Absorbance is read at the dye's wavelength pixel, and the concentration comes
                ' from gf_GetFluorescence with the dye's extinction value.
                Dim dyeWave As Integer = Convert.ToInt32(textboxWaveDye1.Text)
                Dim pixelCursor1 As Integer = gf_WavelengthToPixel(dyeWave)
                Dim dataAbs1 As Double = gdbl_myCurveArray(pixelCursor1)
                textboxAbsorbanceDye1.Text = String.Format("{0:F3}", dataAbs1)

                Dim dyeExtin As Long = g_strDye(comboboxDye1.SelectedIndex).extinction
                Dim dyeCon As Single
                dyeCon = gf_GetFluorescence(dataAbs1, dyeExtin)
                textboxConcentrationDye1.Text = String.Format("{0:F3}", dyeCon)
            End If

            Dim idx As Integer = gridRecord.SelectedRows.Item(0).Index
            gridRecord.Rows(idx).Cells(10).Value = comboboxDye1.Text
            gridRecord.Rows(idx).Cells(11).Value = textboxWaveDye1.Text
            gridRecord.Rows(idx).Cells(12).Value = textboxAbsorbanceDye1.Text
            gridRecord.Rows(idx).Cells(13).Value = textboxConcentrationDye1.Text
        End If
    End Sub

    ''' <summary>
    ''' Works like the Dye 1 handler but writes cells 14 to 17. Its duplicate check also tests Dye
    ''' 1's text for "None", which gives the same result because both combos show the same item.
    ''' </summary>
    Private Sub comboboxDye2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxDye2.SelectedIndexChanged
        If (comboboxDye2.SelectedIndex = comboboxDye1.SelectedIndex) AndAlso (comboboxDye1.Text <> "None") Then
            comboboxDye2.SelectedIndex = indexDye2
        Else
            textboxWaveDye2.Text = g_strDye(comboboxDye2.SelectedIndex).wave
            indexDye2 = comboboxDye2.SelectedIndex
        End If

        If g_curveDictionary.Count <> 0 Then
            If comboboxDye2.Text = "None" Then
                textboxAbsorbanceDye2.Text = String.Empty
                textboxConcentrationDye2.Text = String.Empty
            Else
                Dim dyeWave As Integer = Convert.ToInt32(textboxWaveDye2.Text)
                Dim pixelCursor2 As Integer = gf_WavelengthToPixel(dyeWave)
                Dim dataAbs2 As Double = gdbl_myCurveArray(pixelCursor2)
                textboxAbsorbanceDye2.Text = String.Format("{0:F3}", dataAbs2)

                Dim dyeExtin As Long = g_strDye(comboboxDye2.SelectedIndex).extinction
                Dim dyeCon As Single
                dyeCon = gf_GetFluorescence(dataAbs2, dyeExtin)
                textboxConcentrationDye2.Text = String.Format("{0:F3}", dyeCon)
            End If

            Dim idx As Integer = gridRecord.SelectedRows.Item(0).Index
            gridRecord.Rows(idx).Cells(14).Value = comboboxDye2.Text
            gridRecord.Rows(idx).Cells(15).Value = textboxWaveDye2.Text
            gridRecord.Rows(idx).Cells(16).Value = textboxAbsorbanceDye2.Text
            gridRecord.Rows(idx).Cells(17).Value = textboxConcentrationDye2.Text
        End If
    End Sub

    ''' <summary>
    ''' Typed text is replaced at once by the last accepted item, so only list entries can be
    ''' chosen. The same holds for Dye 2 below.
    ''' </summary>
    Private Sub comboboxDye1_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye1.TextUpdate
        comboboxDye1.Text = comboboxDye1.Items(indexDye1)
    End Sub

    Private Sub comboboxDye2_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxDye2.TextUpdate
        comboboxDye2.Text = comboboxDye2.Items(indexDye2)
    End Sub

    ''' <summary>
    ''' When focus leaves the combo, text that is not a list item goes back to the blank's sample
    ''' type.
    ''' </summary>
    Private Sub comboboxSampleType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.Leave
        Dim m_text As String = comboboxSampleType.Text
        If (Not comboboxSampleType.Items.Contains(m_text)) Then
            comboboxSampleType.Text = strSampleType_Blank
        End If
    End Sub

    ''' <summary>
    ''' History mode keeps the stored factors. "dsDNA", "ssDNA" and "RNA" set factors of 50, 33 and
    ''' 40; any other type keeps the previous factor. Update_Displaying multiplies A260 by this
    ''' factor and by 10 to fill ng/uL.
    ''' </summary>
    Private Sub comboboxSampleType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboboxSampleType.SelectedIndexChanged
        If gbln_viewHistory Then
            Exit Sub
        End If
        g_curveInfo.sampleType = comboboxSampleType.Text
        Select Case g_curveInfo.sampleType
            Case "dsDNA"
                g_curveInfo.sampleTypeValue = 50
            Case "ssDNA"
                g_curveInfo.sampleTypeValue = 33
            Case "RNA"
                g_curveInfo.sampleTypeValue = 40
        End Select
        ' After a blank, Measure is allowed only while the type equals the type that was blanked.
        ' Viewing a row of another type can also land here, because nmcWave_ValueChanged sets the
        ' combo's text.
        If (m_blankDone) Then
            If (g_curveInfo.sampleType <> strSampleType_Blank) Then
                buttonMeasure.Enabled = False
                MessageBox.Show("SampleType has been changed, please re-do Blank", "Warnning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                buttonMeasure.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke that does not form a list item puts back the current curve type, so free text
    ''' cannot stay in the combo.
    ''' </summary>
    Private Sub comboboxSampleType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.TextChanged
        If (Not comboboxSampleType.Items.Contains(comboboxSampleType.Text)) Then
            comboboxSampleType.Text = g_curveInfo.sampleType
        End If
    End Sub

    ''' <summary>
    ''' Turns the selected row into curve key mint_Records - row. Placeholder rows give zero or less
    ''' and are only repainted. Setting nmcWave to the row's own value raises no event when the
    ''' value is unchanged, so the handler is called directly. Any exception, such as an empty
    ''' selection while rows are cleared, is swallowed.
    ''' </summary>
    Private Sub gridRecord_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged
        If 0 = mint_Records Then
            Exit Sub
        End If

        g_isBlankData = False
        Dim curveID As Integer = 0
        Dim idxSelectedRow As Integer = 0
        Try
            idxSelectedRow = gridRecord.SelectedRows(0).Index
            curveID = mint_Records - idxSelectedRow

            If 0 < curveID Then
                ''' build the graph
                Prepare_Spectrum_Curve(curveID)
                Dim g_curve As CurveInfo
                g_curve = g_curveDictionary.Item(curveID)
                gdbl_myCurveArray = g_curve.data_1
                nmcWave.Value = CDec(gridRecord.Rows(idxSelectedRow).Cells(4).Value)
                nmcWave_ValueChanged(sender, e)
            End If
            PictureBox_Spectrum.Refresh()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Redraws the axes at the new scale and, when a real record is selected, redraws its curve on
    ''' them. A row index below mint_Records is the same test as a key above zero.
    ''' </summary>
    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If g_isFormLoading Then
            Exit Sub
        End If
        Window_Layout()

        Dim idxSelectedRow As Integer = gridRecord.SelectedRows(0).Index
        Dim curveID As Integer = 0
        If idxSelectedRow < mint_Records Then
            curveID = mint_Records - idxSelectedRow
            Prepare_Spectrum_Curve(curveID)
            Dim g_curve As CurveInfo = g_curveDictionary.Item(curveID)
            gdbl_myCurveArray = g_curve.data_1
        End If
        PictureBox_Spectrum.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the cursor on the selected curve. It writes the new wavelength and its absorbance into
    ''' cells 4 and 5 and reloads every other text box from the row's cells. The absorbance is read
    ''' from the dictionary, not from gdbl_myCurveArray.
    ''' </summary>
    Private Sub nmcWave_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        If g_isFormLoading Then
            Exit Sub
        End If
        If (0 < mint_Records AndAlso g_isBlankData = False) Then
            ''''    Update the measures displayed in main window    
            Dim idxSelectedRow As Integer
            Dim curveID As Integer

            idxSelectedRow = gridRecord.SelectedRows(0).Index
            curveID = mint_Records - idxSelectedRow
            If 0 < curveID Then
                Dim pixelCursor As Integer = gf_WavelengthToPixel(Convert.ToInt32(nmcWave.Value))
                Dim model As CurveInfo = g_curveDictionary.Item(curveID)
                Dim dataAbs As Double = model.data_1(pixelCursor)
                textboxAbsorbance.Text = String.Format("{0:F3}", dataAbs)
                ' Setting the sample ID raises its TextChanged handler, which overwrites the ID#.
                ' The ID# is therefore set after it, from the selected row.
                textboxSampleID.Text = gridRecord.Rows(idxSelectedRow).Cells(1).Value
                textboxIDNumber.Text = gridRecord.Rows(idxSelectedRow).Cells(2).Value
                comboboxSampleType.Text = gridRecord.Rows(idxSelectedRow).Cells(3).Value
                gridRecord.Rows(idxSelectedRow).Cells(4).Value = Convert.ToUInt32(nmcWave.Value)
                gridRecord.Rows(idxSelectedRow).Cells(5).Value = textboxAbsorbance.Text
                textboxAbsorbance260.Text = gridRecord.Rows(idxSelectedRow).Cells(6).Value
                textboxAbsorbance280.Text = gridRecord.Rows(idxSelectedRow).Cells(7).Value
                textboxAbsorbance260vs280.Text = gridRecord.Rows(idxSelectedRow).Cells(8).Value
                textboxConcentration.Text = gridRecord.Rows(idxSelectedRow).Cells(9).Value
                ' Dye 2 is set to "None" first so the duplicate check in the dye 1 handler does
                ' not reject the row's dye 1 because of dye 2's previous choice. That writes
                ' "None" into the row, so the row's dye 2 is read before.
                Dim nameRowDye2 As String = gridRecord.Rows(idxSelectedRow).Cells(14).Value
                comboboxDye2.Text = "None"
                comboboxDye1.Text = gridRecord.Rows(idxSelectedRow).Cells(10).Value
                textboxWaveDye1.Text = gridRecord.Rows(idxSelectedRow).Cells(11).Value
                textboxAbsorbanceDye1.Text = gridRecord.Rows(idxSelectedRow).Cells(12).Value
                textboxConcentrationDye1.Text = gridRecord.Rows(idxSelectedRow).Cells(13).Value
                comboboxDye2.Text = nameRowDye2
                textboxWaveDye2.Text = gridRecord.Rows(idxSelectedRow).Cells(15).Value
                textboxAbsorbanceDye2.Text = gridRecord.Rows(idxSelectedRow).Cells(16).Value
                textboxConcentrationDye2.Text = gridRecord.Rows(idxSelectedRow).Cells(17).Value
            End If
        End If

        PictureBox_Spectrum.Refresh()
    End Sub

    ''' <summary>
    ''' Outside a drag, the pointer is only tested against the cursor line, and the result is kept
    ''' for MouseDown. During a drag, the pointer's x position sets the wavelength, which redraws
    ''' through nmcWave_ValueChanged.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseMove

        Dim mouseLoction As New Point(e.X, e.Y)
        If gbln_isInNavigationMode = False Then
            gbln_isNavigationAvailable = MouseOnIndication(mouseLoction, Me.nmcWave.Value, "")
        Else
            Me.nmcWave.Value = Get_Wavelength(mouseLoction)
        End If

        If gbln_isNavigationAvailable = True Then
            Me.PictureBox_Spectrum.Cursor = Cursors.VSplit
        Else
            Me.PictureBox_Spectrum.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub PictureBox_Spectrum_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseDown
        ' A drag starts only on a left press over the cursor line; MouseUp always ends it.
        If (e.Button = MouseButtons.Left) AndAlso (gbln_isNavigationAvailable = True) Then
            gbln_isLeftButtonDown = True
            gbln_isInNavigationMode = True
        End If
    End Sub

    Private Sub PictureBox_Spectrum_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseUp
        gbln_isLeftButtonDown = False
        gbln_isInNavigationMode = False
    End Sub

    ''' <summary>
    ''' Translating by (8, 100) and rotating by 270 degrees makes the label read bottom to top along
    ''' the left edge. The cursor is then drawn at the current wavelength and scale.
    ''' </summary>
    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint
        ''' Draw text "1 mm Absorbance" in vertical 
        e.Graphics.TranslateTransform(8, 100)
        e.Graphics.RotateTransform(270)
        e.Graphics.DrawString("1 mm Absorbance", New System.Drawing.Font("Serif", 8, System.Drawing.FontStyle.Regular), Brushes.Black, -200, 2)

        ''' Draw coursor
        CrossIndication(e.Graphics, Convert.ToInt32(nmcWave.Value), Convert.ToSingle(nmcMaxAbsorbance.Value), "", 0)
    End Sub

    ''' <summary>
    ''' The clock label shows the current time on each tick.
    ''' </summary>
    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        Me.lblClock.Text = Now
    End Sub

    ''' <summary>
    ''' In live mode with records, the ID# shows the newest row's ID# when the typed ID matches it,
    ''' and 0 otherwise. Measure works out its own ID separately. History mode and an empty list
    ''' leave the ID# unchanged.
    ''' </summary>
    Private Sub textboxSampleID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textboxSampleID.TextChanged
        Dim idx_2 As Integer
        If gridRecord.Rows.Count = 0 OrElse mint_Records = 0 Then
            Exit Sub
        Else
            If gbln_viewHistory = False Then
                idx_2 = 0
            Else
                idx_2 = 1
            End If
        End If

        If (idx_2 = 1) Then
            Exit Sub
        End If

        If Me.textboxSampleID.Text = Me.gridRecord.Rows(0).Cells(1).Value Then
            textboxIDNumber.Text = gridRecord.Rows(0).Cells(2).Value

        Else
            textboxIDNumber.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. RunWorkerCompleted marks the scan finished again on the UI
    ''' thread.
    ''' </summary>
    Private Sub bgwMoveBack_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        '' Before test (blank or measure) final procedure to move stage back 
        GPIO_MoveTo(position._x02mm)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        formMainMenu.Close()
    End Sub

    Private Sub MainMenuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenuToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Shared reset used by Load, Disposed and Clear: it drops every record, grid row and curve.
    ''' Measure is disabled, and both archived flags are set to true, so a fresh list counts as
    ''' saved.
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

    Private Sub Prepare_Spectrum_Curve(ByVal curveID As Integer)
        ' With On Error Resume Next, a failing statement is skipped and drawing goes on with
        ' whatever state results.
        On Error Resume Next

        If mint_Records = 0 Then
            Exit Sub
        End If
        Dim maxAbsorbance As Single = Convert.ToSingle(Me.nmcMaxAbsorbance.Value)
        ' Each redraw starts from a copy of the blank background, so earlier curves do not build
        ' up on the chart.
        Dim chartBitmap As New Bitmap(gimg_bgImage_Blank)
        Dim gr_1 As Graphics = Graphics.FromImage(chartBitmap)
        gr_1.ResetTransform()
        gr_1.ScaleTransform(0.001, 0.001) ''  is Multiply by the Scale Factors
        Dim mypen_1 As New Pen(Brushes.Blue)
        mypen_1.Color = Color.Black
        ReDim gdbl_myCurveArray(g_numberOfPixels)

        Dim g_curve As CurveInfo
        g_curve = g_curveDictionary.Item(curveID)
        gdbl_myCurveArray = g_curve.data_1

        ' The curve is drawn from gdbl_myCurveArray, which was just set to this key's data at the
        ' current scale.
        gf_drawCurve_Absorbance(gr_1, maxAbsorbance, mypen_1, 30)
        gf_Show_Chart(PictureBox_Spectrum, chartBitmap)
        gr_1.Dispose()
        mypen_1.Dispose()
    End Sub

    ''' <summary>
    ''' Fills grid row 0 for the given key from the curve data and the form's controls. Callers must
    ''' insert row 0 first. The dye, cursor, 260/280 and concentration values are written to the
    ''' text boxes and then copied into cells 0 to 18.
    ''' </summary>
    Private Sub Update_Displaying(ByVal curveID As Integer)
        Dim tempConcentration As Double
        Dim dataAbs260 As Double
        Dim dataAbs280 As Double
        Dim dataAbs280_260 As Double
        Dim dataAbs_Wave As Double
        Dim pixelCursor As Integer
        Dim pixelCursor280 As Integer
        Dim pixelCursor260 As Integer
        Dim wave_1, wave_2 As Integer
        Dim extinction_1, extinction_2 As Long


        Dim concentration_1 As Single
        Dim concentration_2 As Single
        Dim g_curve As CurveInfo
        '' get the curve of this id from dictionary
        g_curve = g_curveDictionary.Item(curveID)
        ' Later lookups read this curve, and gdbl_myCurveArray keeps it after the method returns.
        gdbl_myCurveArray = g_curve.data_1

        ''''    calculate dye1 absorbance and concentration and write into textbox
        wave_1 = 0
        ' Zero values keep a dye's cells empty when it is "None"; the text boxes were cleared
        ' before the call.
        wave_2 = 0

        extinction_1 = 0
        extinction_2 = 0
        concentration_1 = 0
        concentration_2 = 0
        Dim i As Integer = 0
        ' The combo index equals the g_strDye index because Load added the names in g_strDye
        ' order.
        If (comboboxDye1.Text <> "None") And (comboboxDye1.Text <> "") Then
            i = comboboxDye1.Items.IndexOf(comboboxDye1.Text)
            wave_1 = g_strDye(i).wave
            pixelCursor = gf_WavelengthToPixel(wave_1)
            dataAbs_Wave = gdbl_myCurveArray(pixelCursor)
            textboxAbsorbanceDye1.Text = String.Format("{0:F3}", dataAbs_Wave)
            extinction_1 = g_strDye(i).extinction
            concentration_1 = gf_GetFluorescence(dataAbs_Wave, extinction_1)
            textboxConcentrationDye1.Text = String.Format("{0:F3}", concentration_1)
        End If

        ''''    calculate dye2 absorbance and concentration and write into textbox
        ' Dye 2 may show its designer text, no dye of the list (see Load).
        If (comboboxDye2.Text <> "None") And (comboboxDye1.Items.IndexOf(comboboxDye2.Text) <> -1) Then
            ' Dye 2's name is looked up in Dye 1's list, which holds the same names; a result of
            ' -1 (designer text) skips this block.
            i = comboboxDye1.Items.IndexOf(comboboxDye2.Text)
            wave_2 = g_strDye(i).wave
            pixelCursor = gf_WavelengthToPixel(wave_2)
            dataAbs_Wave = gdbl_myCurveArray(pixelCursor)
            textboxAbsorbanceDye2.Text = String.Format("{0:F3}", dataAbs_Wave)
            extinction_2 = g_strDye(i).extinction
            concentration_2 = gf_GetFluorescence(dataAbs_Wave, extinction_2)
            textboxConcentrationDye2.Text = String.Format("{0:F3}", concentration_2)
        End If

        Dim cursorWave As Integer
        cursorWave = Convert.ToInt32(Me.nmcWave.Value)

        ''''    various calculations
        pixelCursor = gf_WavelengthToPixel(cursorWave)
        ' A260 is rounded to three decimals before the ratio and concentration use it, and A280 is
        ' not. For example, 0.5 / 0.25 gives 2.000. A280 of zero gives Infinity or NaN, because
        ' Double division does not throw.
        pixelCursor260 = gf_WavelengthToPixel(260)
        pixelCursor280 = gf_WavelengthToPixel(280)
        dataAbs_Wave = gdbl_myCurveArray(pixelCursor)
        textboxAbsorbance.Text = String.Format("{0:F3}", dataAbs_Wave)
        dataAbs260 = Math.Round(gdbl_myCurveArray(pixelCursor260), 3)
        dataAbs280 = gdbl_myCurveArray(pixelCursor280)
        textboxAbsorbance260.Text = String.Format("{0:F3}", dataAbs260)
        textboxAbsorbance280.Text = String.Format("{0:F3}", dataAbs280)
        dataAbs280_260 = dataAbs260 / dataAbs280
        textboxAbsorbance260vs280.Text = String.Format("{0:F3}", dataAbs280_260)
        ' Concentration = A260 × factor × 10. For example, 0.5 with dsDNA gives 0.5 × 50 × 10 =
        ' 250.000.
        tempConcentration = dataAbs260 * g_curveDictionary.Item(curveID).sampleTypeValue * 10
        textboxConcentration.Text = String.Format("{0:F3}", tempConcentration)

        With gridRecord
            .Rows(0).Cells(0).Value = curveID
            ' In history mode, the name, ID and type come from the stored curve rather than from
            ' the controls.
            If (gbln_viewHistory = True) Then
                textboxSampleID.Text = g_curveDictionary.Item(curveID).sampleName
                textboxIDNumber.Text = g_curveDictionary.Item(curveID).sampleID
                comboboxSampleType.Text = g_curveDictionary.Item(curveID).sampleType
            End If
            .Rows(0).Cells(1).Value = Me.textboxSampleID.Text
            .Rows(0).Cells(2).Value = Me.textboxIDNumber.Text
            .Rows(0).Cells(3).Value = comboboxSampleType.Text
            .Rows(0).Cells(4).Value = Convert.ToUInt32(Me.nmcWave.Value)
            .Rows(0).Cells(5).Value = Me.textboxAbsorbance.Text
            .Rows(0).Cells(6).Value = Me.textboxAbsorbance260.Text
            .Rows(0).Cells(7).Value = Me.textboxAbsorbance280.Text
            .Rows(0).Cells(8).Value = Me.textboxAbsorbance260vs280.Text
            .Rows(0).Cells(9).Value = Me.textboxConcentration.Text
            ''' two diferent dyes
            .Rows(0).Cells(10).Value = Me.comboboxDye1.Text
            .Rows(0).Cells(11).Value = Me.textboxWaveDye1.Text
            .Rows(0).Cells(12).Value = Me.textboxAbsorbanceDye1.Text
            .Rows(0).Cells(13).Value = Me.textboxConcentrationDye1.Text
            .Rows(0).Cells(14).Value = Me.comboboxDye2.Text
            .Rows(0).Cells(15).Value = Me.textboxWaveDye2.Text
            .Rows(0).Cells(16).Value = Me.textboxAbsorbanceDye2.Text
            .Rows(0).Cells(17).Value = Me.textboxConcentrationDye2.Text
            ' The acquisition date fills the Time column as hours, minutes and seconds.
            .Rows(0).Cells(18).Value = g_curveDictionary.Item(curveID).acquisitionDate.ToString("HH:mm:ss")
        End With

        ' Removes trailing rows only while there are more rows than records and more than four
        ' rows. Traced: with 2 records, 5 rows after the insert become 4; with 5 records, 5 rows
        ' stay.
        While gridRecord.Rows.Count <> 4
            If gridRecord.Rows.Count > mint_Records Then
                gridRecord.Rows.RemoveAt(gridRecord.Rows.Count - 1)
            Else
                Exit While
            End If
        End While
    End Sub

    ''' <summary>
    ''' Draws the empty axes for the current scale on a new bitmap the size of the picture box and
    ''' shows it as the background. The axes are skipped while MinWave is 0.
    ''' </summary>
    Private Sub Window_Layout()
        Dim box As New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        Dim g_0 As Graphics = Graphics.FromImage(box)
        If g_MyWindow.MinWave <> 0 Then
            gf_BGW_Absorbance(g_0, Convert.ToSingle(nmcMaxAbsorbance.Value), False)
        End If
        g_0.Dispose()

        gf_Show_Blank(PictureBox_Spectrum, box)
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after the stage move ends.
    ''' </summary>
    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted
        gbln_isScanFinished = True
    End Sub


    ''' <summary>
    ''' Once the blank is 30 or more minutes old, the timer stops and the label appears. It stays
    ''' until the next blank hides it and restarts the timer.
    ''' </summary>
    Private Sub tmrBlank_TimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBlank_TimeOut.Tick
        '' 30 minutes 
        If (30 <= DateDiff(DateInterval.Minute, m_blankTime, Now)) Then
            Me.tmrBlank_TimeOut.Enabled = False
            lblBlank_TimeOut.Visible = True
        End If
    End Sub
End Class
