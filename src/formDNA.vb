' Runs a nucleic-acid absorbance measurement window. A Blank scan must succeed before Measure is
' enabled. Each Measure runs a pre-scan to choose a scan type, converts the result into a 10 mm
' absorbance curve, stores it under the next record number and shows it as grid row 0. Curves are
' kept in the shared g_curveDictionary by record number, and grid row k maps back to curve
' mint_Records - k, so selecting a row, changing the wavelength or changing the scale redraws that
' curve and refreshes the readouts. In history view the form instead loads curves from
' g_listFileName and locks the acquisition controls. After a scan, when motor control is on and
' high speed is off, a background worker moves the stage back, and the next scan waits for it.
Imports System.IO
Imports System.Reflection
Public Class formDNA

#Region "Module Level Variables"
    Dim mint_Records As Integer                              'How many curves have been collected '
    ''' <summary>
    ''' Set after each blank attempt; the blank timeout timer compares it with the clock to reveal
    ''' the expiry label after 30 minutes.
    ''' </summary>
    Dim m_blankTime As Date
    ''' <summary>
    ''' Taken just before the pre-scan of a measurement and stored as the curve's acquisition date,
    ''' which the grid shows in its Time column.
    ''' </summary>
    Dim m_measureTime As Date
    Dim mdbl_maxAbsorbanceValue As Double = 0               'Ajust Mx value of Y axis for better look'
    ''' <summary>
    ''' Sample type chosen when the last blank succeeded; a different type disables Measure, and
    ''' leaving the combo box with unknown text restores this value.
    ''' </summary>
    Dim strSampleType_Blank As String = ""
    ''' <summary>
    ''' Becomes True after the first blank attempt and is not reset by formInitialization, so the
    ''' sample-type mismatch check starts only once a blank has been run.
    ''' </summary>
    Dim m_blankDone As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Clears the record state and file list so the next session starts empty, calls
    ''' Get_Control_Coefficient in history view, drops the history flag and brings the main menu
    ''' back.
    ''' </summary>
    Private Sub formDNA_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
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


    ''' <summary>
    ''' Closing is cancelled unless the user answers Yes; the Exit button and the main-menu item
    ''' both call Close, so they also reach this prompt.
    ''' </summary>
    Private Sub formDNA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure to exit " & Me.Text & " application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Sets fixed control defaults, limits the wavelength pickers to the plot window, seeds the
    ''' shared g_curveInfo with the global calibration values and the first sample type, and builds
    ''' the grid before any record exists.
    ''' </summary>
    Private Sub formDNA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Initial Log File'
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        'set up default control value'
        lblClock.Text = Now()
        nmcMaxAbsorbance.Value = 10
        chkMultiLine.Checked = False

        textboxSampleID.ReadOnly = False
        nmcBaseline.ReadOnly = False

        ' DropDown style lets the user type a type name; a measurement later switches it to Simple
        ' to freeze the type until Clear Data.
        comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
        comboboxSampleType.SelectedIndex = 0
        comboboxSampleType.Enabled = True

        'set  for PictureBox_Spectrum
        g_MyWindow.Width = PictureBox_Spectrum.Width
        g_MyWindow.Height = PictureBox_Spectrum.Height
        ' The plot spans 220 to 360 nm; the wavelength and baseline pickers take the same range
        ' below, and the peak search during a measurement ignores pixels outside it.
        g_MyWindow.MinWave = 220
        g_MyWindow.MaxWave = 360

        ' Centres the timeout label horizontally over the spectrum picture.
        lblBlank_TimeOut.Left = PictureBox_Spectrum.Left + (PictureBox_Spectrum.Width - lblBlank_TimeOut.Width) / 2
        lblBlank_TimeOut.BackColor = Color.LightBlue

        g_isBlankData = False
        nmcMaxAbsorbance.Maximum = 500
        nmcWave.Minimum = g_MyWindow.MinWave
        nmcWave.Maximum = g_MyWindow.MaxWave
        nmcBaseline.Minimum = nmcWave.Minimum
        nmcBaseline.Maximum = nmcWave.Maximum

        g_curveInfo.acquisitionMod = "Normal"
        g_curveInfo.acquisitionModule = Me.Text
        ' The global intercept and coefficient values are copied into the shared curve record that
        ' each measurement fills in and archives.
        g_curveInfo.dataSize = gDataSize
        g_curveInfo.intercept = gIntercept
        g_curveInfo.coeffcient_1 = gCoefficient_1
        g_curveInfo.coeffcient_2 = gCoefficient_2
        g_curveInfo.coeffcient_3 = gCoefficient_3

        g_curveInfo.sampleType = comboboxSampleType.Items(0).ToString
        ' 50 is the same factor the dsDNA case sets in the sample-type handler.
        g_curveInfo.sampleTypeValue = 50
        g_curveInfo.serialNumber = g_systemConfiguration.serialNumber
        g_curveInfo.wavelengthBegin = g_MyWindow.MinWave
        g_curveInfo.wavelengthEnd = g_MyWindow.MaxWave

        With gridRecord
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Column 0 is a checkbox used only in multi-line mode to pick which curves are
            ' overlaid; column 2 (No.) holds the record number that links a row to
            ' g_curveDictionary.
            Dim checkBoxColumn As New DataGridViewCheckBoxColumn
            checkBoxColumn.FlatStyle = FlatStyle.Standard
            .Columns.Add(checkBoxColumn)

            .Columns.Add("abc0", "")
            .Columns.Add("abc1", "No.")
            .Columns.Add("abc2", "Sample ID")
            .Columns.Add("abc3", "ID#")
            .Columns.Add("abc4", "Sample Type")
            .Columns.Add("abc5", "SW (nm)")
            .Columns.Add("abc6", "SW Abs")
            .Columns.Add("abc7", "260 Abs (10 mm)")
            .Columns.Add("abc8", "280 Abs (10 mm)")
            .Columns.Add("abc9", "260/280")
            .Columns.Add("abc10", "260/230")
            .Columns.Add("abc11", "Conc. (ng/ul)")
            .Columns.Add("abc12", "Time")

            .Columns(0).Width = 22      'checked listbox
            .Columns(1).Width = 22      '# of spectrum    
            .Columns(2).Width = 35      '# of spectrum    
            .Columns(3).Width = 120     'Sample ID    
            .Columns(4).Width = 35      'ID# 
            .Columns(5).Width = 80      'Sample Type    
            .Columns(6).Width = 60      'SW (nm)    
            .Columns(7).Width = 70      'SW Abs    
            .Columns(8).Width = 100     '260 (10mm)   
            .Columns(9).Width = 100     '280 (10mm)   
            .Columns(10).Width = 70     '260/280  
            .Columns(11).Width = 70     '260/230    
            .Columns(12).Width = 100    'Conc.   
            .Columns(13).Width = 50     'Time 

            'disable sorting'
            For i As Integer = 0 To 13
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' The checkbox column shows only in multi-line mode; chkMultiLine_CheckedChanged swaps
            ' it with column 1.
            .Columns(0).Visible = False
            .RowHeadersVisible = False
            ' Rows are only added, inserted and trimmed by code, which keeps grid row k tied to
            ' curve mint_Records - k.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        Window_Layout()
        ' formInitialization clears the grid, so the four placeholder rows are added after it;
        ' Update_Displaying keeps the count at four until more than four records exist.
        formInitialization()

        With gridRecord
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            .Rows.Add()
            ' Cleared so no placeholder row starts highlighted; row 0 is selected again once
            ' loading finishes.
            .CurrentRow.Selected = False
        End With


        ' History view locks every control that would change data, then retrieves each listed file
        ' as the next record number; a file that fails to load is skipped without using up a
        ' number, so record numbers stay contiguous.
        If gbln_viewHistory Then
            buttonBlank.Enabled = False
            buttonClearData.Enabled = False
            textboxSampleID.ReadOnly = True
            textboxSampleID.BackColor = Color.White
            ckBaseline.Enabled = False
            nmcBaseline.ReadOnly = True
            comboboxSampleType.DropDownStyle = ComboBoxStyle.Simple
            txtSampleTypeValue.ReadOnly = True

            For i As Integer = 0 To g_listFileName.Count - 1
                If gf_CurveData_Retrieve(mint_Records + 1, g_listFileName(i)) Then
                    mint_Records += 1
                    ' The pixel count follows the loaded curve's stored data size, so later arrays
                    ' and pixel lookups match it.
                    g_numberOfPixels = g_curveInfo.dataSize
                    ' The row is inserted at the top first because Update_Displaying writes only
                    ' into row 0.
                    gridRecord.Rows.Insert(0)
                    Update_Displaying(mint_Records)
                End If
            Next
        End If

        ' From here the value-changed handlers for the wavelength and scale pickers no longer
        ' return early.
        g_isFormLoading = False
        gridRecord.Rows(0).Selected = True

        If mint_Records > 0 Then
            ' The scale is set one above the rounded selected-wavelength absorbance of the newest
            ' loaded curve, e.g. 2.7 rounds by CInt to 3 and gives a scale of 4.
            nmcMaxAbsorbance.Value = CInt(textboxAbsorbance.Text) + 1

            Dim myCurveInfo As CurveInfo
            ' Record mint_Records is the newest loaded curve, in row 0; its sample type selects
            ' the combo box entry, or index -1 when the type is not in the list.
            myCurveInfo = g_curveDictionary(mint_Records)
            Dim items As String = myCurveInfo.sampleType
            comboboxSampleType.SelectedIndex = comboboxSampleType.Items.IndexOf(items)
        End If
    End Sub

    ''' <summary>
    ''' Runs the blank reference scan. gbln_isScanFinished acts as a busy flag shared with Measure
    ''' and the move-back worker, so a click during another scan is ignored.
    ''' </summary>
    Private Sub buttonBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonBlank.Click
        'makesure the measure can start befor blank finished'
        If Not gbln_isScanFinished Then Exit Sub

        gbln_isScanFinished = False
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        buttonMeasure.Enabled = False
        ' The whole form is disabled during the scan; DoEvents keeps the message board painting
        ' meanwhile.
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"

        ' Marks the display as blank data, which makes nmcWave_ValueChanged skip the record
        ' readouts until a grid selection change clears the flag.
        g_isBlankData = True

        ' Waits, pumping messages, until a move-back started after the previous scan finishes, so
        ' the scan never starts while the stage is still moving.
        Do While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        Loop

        dlgMessageBoard.lblMessage.Text = "Blank Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        ' Replacing the picture with the empty background removes drawn curves, and the 30-minute
        ' timeout is stopped so it can restart from this blank.
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
        tmrBlank_TimeOut.Enabled = False
        lblBlank_TimeOut.Visible = False

        gf_Array_Clean(1)

        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxAbsorbance260vs230.Text = ""
        textboxConcentration.Text = ""

        Me.Refresh()
        gint_scanType = 1
        ' Measure is re-enabled only when the blank scan returns True; the sample type at that
        ' moment is kept so a later type change can demand a new blank.
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime360, gint_boxcarWidth, gint_scansToAverage_Measure, False) Then
            'Add sample type value for comapre with measure'
            strSampleType_Blank = comboboxSampleType.Text
            buttonMeasure.Enabled = True
        End If
        Me.Enabled = True

        ' The timeout clock restarts whether or not the scan returned True.
        m_blankTime = Now()
        tmrBlank_TimeOut.Enabled = True
        dlgMessageBoard.Close()

        m_blankDone = True


        gbln_isScanFinished = True
        ' The stage is moved back only with motor control on and high speed off; once the first
        ' test passes, the second one always holds.
        If (Not gbln_isMotorControl) OrElse gbln_isMotor_HighSpeed Then Exit Sub
        If gbln_isMotorControl Then bgwMoveBack.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Asks before wiping all records. When the data was saved but the graphic was not, a plain
    ''' Yes/No is shown; otherwise Yes saves through the report export first, No clears without
    ''' saving and Cancel keeps everything.
    ''' </summary>
    Private Sub buttonClearData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClearData.Click

        Dim strMsg_1 As String
        Dim strMsg_2 As String
        Dim reply As DialogResult
        Dim res As Boolean

        'If data is ready, highlight and exit'
        If mint_Records = 0 Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        res = False

        strMsg_1 = "Are you sure you want to clear the list?"
        strMsg_2 = "The data  in the table has not been saved."
        strMsg_2 &= vbCr
        strMsg_2 &= vbCr & "Yes = save and clear,   No = clear without save,   Cancel = no action."
        strMsg_2 &= vbCr

        If gbln_measuredDataArchived AndAlso Not gbln_graphicArchived Then
            If (MessageBox.Show(strMsg_1, gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then

                res = True
            End If
        Else
            reply = MessageBox.Show(strMsg_2, gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case reply

                Case Windows.Forms.DialogResult.Yes
                    buttonReport_Click(sender, e)
                    res = True
                Case Windows.Forms.DialogResult.No
                    res = True
                Case Windows.Forms.DialogResult.Cancel
                    res = False
            End Select
        End If


        ' On confirmation the form returns to its start-up state, with the sample type editable
        ' again, four placeholder rows back and Measure enabled without a new blank.
        If res Then
            formInitialization()
            g_listFileName.Clear()
            comboboxSampleType.DropDownStyle = ComboBoxStyle.DropDown
            With gridRecord
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
            End With
            buttonMeasure.Enabled = True
            res = False
        End If
    End Sub

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Close()
    End Sub

    ''' <summary>
    ''' Writes the full spectrum of the selected curve to a text file. The row index becomes a
    ''' record number: with 3 records row 0 is curve 3 and row 2 is curve 1; a placeholder row has
    ''' no Sample ID and triggers the warning.
    ''' </summary>
    Private Sub buttonExportFullData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExportFullData.Click
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        Dim strMessage As String
        Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
        Dim curveID As Integer = mint_Records - intIndex


        'data not selected
        If gridRecord.Rows(intIndex).Cells(3).Value Is Nothing Then
            strMessage = "Please highlight a record for export."
            MessageBox.Show(strMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Rows past the last record give zero or a negative number and are ignored.
        If curveID <= 0 Then Exit Sub

        Me.Enabled = False
        dlgMessageBoard.TopMost = True
        dlgMessageBoard.lblMeasureType.Text = ""
        dlgMessageBoard.lblMessage.Text = "Export Data. Please wait ..."
        dlgMessageBoard.Show()
        Application.DoEvents()

        Dim filename As String
        filename = String.Empty
        ' The default name ends in a yyyyMMddHHmmss stamp; gf_fileSaveAs returns the name to use,
        ' and an empty result skips the write.
        filename = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"

        filename = gf_fileSaveAs(filename, gstr_archiveFolder_Data)

        If filename <> "" Then
            If gf_CurveData_To_Text(filename, curveID) Then
                ' A successful export counts as saved data, which changes which prompt Clear Data
                ' shows.
                gbln_measuredDataArchived = True
            End If
        End If
        Me.Enabled = True
        dlgMessageBoard.Close()
    End Sub


#Region "Measure Data Collection and Displaying"
    ''' <summary>
    ''' Acquires one sample spectrum. It requires a Sample ID and a non-zero coefficient, runs a
    ''' pre-scan to choose the scan type, converts that data into a 10 mm curve with optional
    ''' baseline subtraction and stores it as the next record.
    ''' </summary>
    Private Sub buttonMeasure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonMeasure.Click

        If Not gbln_isScanFinished Then Exit Sub
        ' Whitespace-only input trims to an empty string, which equals Nothing in a VB string
        ' comparison, so blank IDs are refused.
        If Trim(textboxSampleID.Text) = Nothing Then
            Dim strMsg_1 As String = "Please enter the Sample ID."
            MessageBox.Show(strMsg_1, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            textboxSampleID.Text = ""
            textboxSampleID.Select()
            Exit Sub
        End If

        ' Only the literal text 0 is caught here; txtSampleTypeValue_Leave turns unparsable input
        ' into 0, so such input is caught too once focus has left that box.
        If "0" = txtSampleTypeValue.Text Then
            Dim strMsg_1 As String = "The Coeffient for Sample Type could not be 0."
            MessageBox.Show(strMsg_1, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSampleTypeValue.SelectionStart = 0
            txtSampleTypeValue.SelectAll()
            txtSampleTypeValue.Select()
            Exit Sub
        End If

        txtSampleTypeValue.ReadOnly = True
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gbln_isScanFinished = False
        buttonMeasure.Enabled = False
        Me.Enabled = False

        dlgMessageBoard.lblMeasureType.Text = "Type: Measure"

        Do While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        Loop

        dlgMessageBoard.lblMessage.Text = "Measure Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()

        gf_Array_Clean(2)

        ' With multi-line off the background is reset so only the new curve shows; with it on, the
        ' current picture is kept.
        If Not chkMultiLine.Checked Then
            gimg_bgImage = gimg_bgImage_Blank
            PictureBox_Spectrum.Image = gimg_bgImage
        End If
        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxAbsorbance260vs230.Text = ""
        textboxConcentration.Text = ""

        'Prevent user from change the type value'
        comboboxSampleType.DropDownStyle = ComboBoxStyle.Simple
        txtSampleTypeValue.ReadOnly = True

        Me.Refresh()

        Dim dblAbsF As Double = 0
        ' A fresh array with one value per detector pixel receives the converted curve.
        gdbl_myCurveArray = New Double(g_numberOfPixels - 1) {}
        Dim index_W As Integer = gf_WavelengthToPixel(CInt(nmcWave.Value))

        gint_scanType = 5

        'Add confirm that measured curve has enough absorbance '
        m_measureTime = Now()
        LOG(Now(), "Measurement Pre-Scan")
        ' The pre-scan picks the scan type: if the 0.2 mm absorbance at 260 nm times 5 is above
        ' 1.0, type 3 is used, otherwise type 4. For example 0.25 gives 1.25 and type 3, while 0.1
        ' gives 0.5 and type 4.
        If gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime360, gint_boxcarWidth, gint_scansToAverage_preMeasure, True) Then
            If gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(260)) * 5 > 1.0 Then
                gint_scanType = 3
            Else
                gint_scanType = 4
            End If
            LOG(Now(), "Measurement Scan")
            If Not gf_dataScan_Measure(gint_scanType, g_detectorConnected.lightIntegrationTime360, gint_boxcarWidth, gint_scansToAverage_Measure, True) Then Exit Sub
        Else
            Exit Sub
        End If

        LOG(Now(), "Update Displaying")
        ' The baseline is read at the baseline wavelength from the same data set the curve uses;
        ' CInt of the check state is 1 when checked and 0 when unchecked, so an unchecked box
        ' subtracts nothing.
        If gint_scanType = 4 Then
            gdbl_baseAbsorbance = CInt(ckBaseline.CheckState) * gdbl_tempDataAbsorbance_10mm(gf_WavelengthToPixel(CInt(nmcBaseline.Value)))
        Else
            gdbl_baseAbsorbance = CInt(ckBaseline.CheckState) * gdbl_tempDataAbsorbance_02mm(gf_WavelengthToPixel(CInt(nmcBaseline.Value)))
        End If

        ' Each pixel is baseline-corrected and scaled for the 10 mm columns: type 4 data times 10,
        ' type 3 (0.2 mm) data times 50. A 0.2 mm value of 0.05 with a 0.01 baseline becomes (0.05
        ' - 0.01) * 50 = 2.0.
        For i As Integer = 0 To g_numberOfPixels - 1
            If gint_scanType = 4 Then
                gdbl_myCurveArray(i) = (gdbl_tempDataAbsorbance_10mm(i) - gdbl_baseAbsorbance) * 10
            Else
                gdbl_myCurveArray(i) = (gdbl_tempDataAbsorbance_02mm(i) - gdbl_baseAbsorbance) * 50
            End If

            ' Tracks the peak inside the plot window as one above its rounded value, e.g. a peak
            ' of 3.4 gives 4; this later sets the vertical scale.
            If (dblAbsF < gdbl_myCurveArray(i) AndAlso gf_PixelToWavelength(i) >= g_MyWindow.MinWave AndAlso gf_PixelToWavelength(i) <= g_MyWindow.MaxWave) Then
                dblAbsF = CInt(gdbl_myCurveArray(i)) + 1
            End If
        Next

        'increase the curve count'
        mint_Records += 1
        Dim intNumber As Integer = 0

        ' ID# continues from the newest row's ID# when its Sample ID matches, else restarts at 1;
        ' a placeholder row holds Nothing, so ToString throws and the catch also gives 1.
        ' Measuring A, A, B gives ID# 1, 2, 1.
        Try
            If gridRecord.Rows(0).Cells(3).Value.ToString = textboxSampleID.Text Then
                intNumber = gridRecord.Rows(0).Cells(4).Value
            Else
                intNumber = 0
            End If
        Catch ex As Exception
            intNumber = 0
        End Try

        textboxIDNumber.Text = CStr(intNumber + 1)
        g_curveInfo.acquisitionDate = m_measureTime
        ' A stored baseline of 0 means no subtraction; history view reads 0 back as an unchecked
        ' baseline box.
        If ckBaseline.Checked Then
            g_curveInfo.baseLine = CInt(nmcBaseline.Value)
        Else
            g_curveInfo.baseLine = 0
        End If

        g_curveInfo.data_1 = gdbl_myCurveArray
        g_curveInfo.sampleName = textboxSampleID.Text
        g_curveInfo.sampleID = textboxIDNumber.Text

        ' Update_Displaying then looks the curve up in g_curveDictionary under this same record
        ' number and fills the newly inserted row 0.
        gf_CurveData_Archive(mint_Records, "5.dna")
        gridRecord.Rows.Insert(0)
        Update_Displaying(mint_Records)
        gridRecord.Rows(0).Selected = True
        ' The scale only grows across measurements until formInitialization resets the maximum,
        ' and it is clamped to 5..500: a peak bound of 3 shows 5, 12 shows 12 and 600 shows 500.
        If (mdbl_maxAbsorbanceValue < dblAbsF) Then
            mdbl_maxAbsorbanceValue = dblAbsF
        End If

        If mdbl_maxAbsorbanceValue > nmcMaxAbsorbance.Maximum Then
            nmcMaxAbsorbance.Value = nmcMaxAbsorbance.Maximum
        ElseIf mdbl_maxAbsorbanceValue < 5 Then
            nmcMaxAbsorbance.Value = 5
        Else
            nmcMaxAbsorbance.Value = CDec(mdbl_maxAbsorbanceValue)
        End If

        ' Both flags go False so Clear Data warns that the new record is unsaved.
        gbln_graphicArchived = False
        gbln_measuredDataArchived = False
        buttonMeasure.Enabled = True

        Me.Enabled = True
        dlgMessageBoard.Close()
        gbln_isScanFinished = True

        If (Not gbln_isMotorControl) OrElse gbln_isMotor_HighSpeed Then Exit Sub
        If gbln_isMotorControl Then bgwMoveBack.RunWorkerAsync()

    End Sub

#End Region

#Region "Menu Strip Operation"
    ''' <summary>
    ''' Exports the grid to Excel, or to a comma-separated text file opened in Notepad when Excel is
    ''' flagged unavailable or its automation throws. Array row 0 holds the headers from grid column
    ''' 2 onward, and rows 1..mint_Records hold the records oldest first.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click

        If mint_Records = 0 Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Me.Enabled = False
        Application.DoEvents()

        Dim intColumns As Integer = gridRecord.Columns.Count
        Dim intRows As Integer = mint_Records
        Dim i As Integer
        Dim j As Integer
        Dim IsHasError As Boolean = False

        'define information to be exported'
        ReDim gstr_dataForExport(intRows, intColumns - 1)

        '/////fill data into the array
        'fill headers into the array'
        For i = 2 To intColumns - 1
            ' Grid columns 0 and 1 are left out, so grid column j lands in array column j - 2.
            gstr_dataForExport(0, i - 2) = gridRecord.Columns(i).HeaderText
        Next
        'fill data into the array'
        For i = 1 To intRows
            For j = 2 To intColumns - 1
                ' Array row i reads grid row mint_Records - i; with 3 records, array row 1 takes
                ' grid row 2 (curve 1) and array row 3 takes grid row 0 (curve 3).
                gstr_dataForExport(i, j - 2) = gridRecord.Rows(intRows - i).Cells(j).Value
            Next
        Next

        Dim fileName As String = ""
        '/////begin to call excel application
        'save the content to selected file'
        If gbln_noExcel Then
            IsHasError = True
        Else
            Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
            Try
                fileName = gstr_fileNameReport & "_" & Text
                objExcel = New Microsoft.Office.Interop.Excel.Application
                objExcel.Workbooks.Add()

                'fill data to excel'
                For i = 0 To intRows
                    For j = 0 To intColumns - 1
                        objExcel.Cells(i + 1, j + 1) = gstr_dataForExport(i, j)
                    Next
                Next

                ' After the loop i is mint_Records + 1, so the coefficient note lands on sheet row
                ' mint_Records + 3, one blank row below the last record.
                If "Other" = g_curveInfo.sampleType Then
                    objExcel.Cells(i + 2, 1) = "Coefficient for Other"
                    objExcel.Cells(i + 2, 2) = g_curveInfo.sampleTypeValue
                End If

                ' The workbook is left open and visible to the user; only the reference is
                ' released.
                objExcel.Visible = True

                objExcel = Nothing
            Catch ex As Exception
                ' On any failure the Excel object goes to gf_Quit_Excel and the text path below
                ' runs instead.
                gf_Quit_Excel(objExcel)
                Dim strMsg_1 As String = "Error was occured when export data to Excel." & vbCr & _
                "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & vbCr & vbCrLf & _
                "Click on 'OK' to save your data in txt file."

                MessageBox.Show(strMsg_1, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
                IsHasError = True
            End Try
        End If

        If IsHasError Then
            ' The timestamp keeps each text export under its own name.
            fileName = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"

            Dim writer As New StreamWriter(fileName)
            Dim strData As String = ""

            For i = 0 To intRows
                strData = ""
                ' Only the first intColumns - 2 array columns are written, which are the 12 filled
                ' ones; every value is followed by a comma, including the last.
                For j = 0 To intColumns - 2 - 1
                    strData &= gstr_dataForExport(i, j).ToString & ","
                Next
                writer.WriteLine(strData)
            Next

            If "Other" = g_curveInfo.sampleType Then
                strData = ""
                writer.WriteLine(strData)
                strData = "Coefficient for " & g_curveInfo.sampleType & " = " & g_curveInfo.sampleTypeValue.ToString
                writer.WriteLine(strData)
            End If

            writer.Close()
            ' The writer is closed first so the file is complete when Notepad opens it.
            System.Diagnostics.Process.Start("notepad.exe", fileName)
            writer.Dispose()
        End If

        ' Data counts as saved after either path, which changes the prompt Clear Data shows.
        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the form's on-screen area, so anything covering the form appears too. The bitmap goes
    ''' to the clipboard, is saved as a PNG in the data folder and is opened in Paint.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonSaveGraphic.Click
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Dim bm As Bitmap = New Bitmap(Me.Bounds.Width, Me.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        Dim strStr As String = Me.Text
        ' Splitting on spaces and joining with nothing strips every space from the title for the
        ' file name.
        strStr = Join(Split(strStr, " "), "")
        Dim fileString As String = gstr_fileNameScreenCapture & strStr & "_" & Now.ToString("yyyyMMddHHmmss") & ".png"
        Windows.Forms.Clipboard.SetDataObject(bm, True)

        'save pic into data folder'
        fileString = IO.Path.Combine(gstr_archiveFolder_Data, fileString)
        bm.Save(fileString, Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("mspaint.exe", fileString)
        bm.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Multi-line mode swaps the checkbox column in for column 1 and redraws: with it on, every
    ''' checked curve is overlaid; with it off, only the selected curve is drawn. A placeholder row
    ''' gives a record number of 0 or less and skips the redraw.
    ''' </summary>
    Private Sub chkMultiLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiLine.CheckedChanged
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        gridRecord.Columns(0).Visible = chkMultiLine.Checked
        gridRecord.Columns(1).Visible = Not chkMultiLine.Checked
        Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
        Dim curveID As Integer = mint_Records - intIndex

        If curveID > 0 Then
            If chkMultiLine.Checked Then
                Prepare_Spectrum_Curve(0)
            Else
                Prepare_Spectrum_Curve(curveID)
            End If
            gdbl_myCurveArray = g_curveDictionary(mint_Records - intIndex).data_1
        End If
    End Sub

#End Region

#Region "Control Panel Items Operation"
    ''' <summary>
    ''' Typed text that is not a list entry is replaced by the type that was current when the last
    ''' blank succeeded.
    ''' </summary>
    Private Sub comboboxSampleType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.Leave
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Dim items As String = comboboxSampleType.Text
        If comboboxSampleType.Items.Contains(items) = False Then
            comboboxSampleType.Text = strSampleType_Blank
        End If
    End Sub
    ''' <summary>
    ''' Sets the concentration factor for the chosen type: dsDNA 50, ssDNA 33, RNA 40, and 0 for
    ''' Other, which the user must replace because Measure refuses 0. In history view the stored
    ''' values are left as loaded.
    ''' </summary>
    Private Sub comboboxSampleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.SelectedIndexChanged
        If gbln_viewHistory Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        g_curveInfo.sampleType = comboboxSampleType.Text
        txtSampleTypeValue.ReadOnly = True

        Dim items As String = g_curveInfo.sampleType
        Select Case items
            Case "dsDNA"
                g_curveInfo.sampleTypeValue = 50.0F
            Case "ssDNA"
                g_curveInfo.sampleTypeValue = 33.0F
            Case "RNA"
                g_curveInfo.sampleTypeValue = 40.0F
            Case "Other"
                g_curveInfo.sampleTypeValue = 0.0F
        End Select
        txtSampleTypeValue.Text = g_curveInfo.sampleTypeValue.ToString

        ' After a blank, Measure stays enabled only while the type matches the type at the blank;
        ' switching back to that type re-enables it.
        If m_blankDone Then
            If Not g_curveInfo.sampleType = strSampleType_Blank Then
                buttonMeasure.Enabled = False
                MessageBox.Show("SampleType has been changed, please re-do Blank", "Warnning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                buttonMeasure.Enabled = True
            End If

        End If


        If "Other" = g_curveInfo.sampleType Then
            txtSampleTypeValue.ReadOnly = False
            txtSampleTypeValue.SelectAll()
            txtSampleTypeValue.Select()
        End If

    End Sub
    ''' <summary>
    ''' Typed text not in the list snaps back to the current type in g_curveInfo, so only list
    ''' entries can stay in the box.
    ''' </summary>
    Private Sub comboboxSampleType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxSampleType.TextChanged
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        If Not comboboxSampleType.Items.Contains(comboboxSampleType.Text) Then
            comboboxSampleType.Text = g_curveInfo.sampleType
        End If
    End Sub

    ''' <summary>
    ''' Only clicks on the checkbox column of a row with a positive record number are handled. The
    ''' toggle is redrawn through Prepare_Spectrum_Curve(0), which draws all checked curves in
    ''' multi-line mode.
    ''' </summary>
    Private Sub gridRecord_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridRecord.CellClick
        If (e.RowIndex <> -1) AndAlso (e.ColumnIndex = 0) Then
        Else
            Exit Sub
        End If

        'Check if the curve is in current display list'
        If gridRecord.Rows(e.RowIndex).Cells(2).Value <= 0 Then Exit Sub

        'Just check the first column'
        If e.ColumnIndex <> 0 Then Exit Sub

        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        ' Flips the checkbox; Update_Displaying ticks each new row, so new curves start in the
        ' overlay.
        gridRecord.Rows(e.RowIndex).Cells(0).Value = Not gridRecord.Rows(e.RowIndex).Cells(0).Value

        Prepare_Spectrum_Curve(0)

        Dim myCurveInfo As CurveInfo
        ' Row index k maps to record mint_Records - k, as elsewhere.
        myCurveInfo = g_curveDictionary(mint_Records - e.RowIndex)
        gdbl_myCurveArray = myCurveInfo.data_1
    End Sub
    ''' <summary>
    ''' Keeps the export button, the plot and the readouts in step with the selected row.
    ''' Placeholder rows leave the button disabled with its generic label, and any exception, such
    ''' as no selected row, is caught and ignored.
    ''' </summary>
    Private Sub gridRecord_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRecord.SelectionChanged

        'set the measure data'
        If 0 = mint_Records Then Exit Sub
        g_isBlankData = False

        'set button\gridView status'
        buttonExportFullData.Text = "Save Selected Spectrum Data"
        buttonExportFullData.Enabled = False

        Try
            Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
            Dim curveID As Integer = mint_Records - intIndex

            If curveID > 0 Then
                buttonExportFullData.Text = "Save Selected Spectrum (No." & curveID.ToString & ") Data"
                buttonExportFullData.Enabled = True

                If Not chkMultiLine.Checked Then
                    Prepare_Spectrum_Curve(curveID)
                End If

                Dim myCurveInfo As CurveInfo
                myCurveInfo = g_curveDictionary(curveID)
                gdbl_myCurveArray = myCurveInfo.data_1
                ' The row's stored wavelength is pushed back into nmcWave, and the handler is also
                ' called directly, because assigning an unchanged value raises no ValueChanged
                ' event.
                nmcWave.Value = gridRecord.Rows(intIndex).Cells(6).Value
                nmcWave_ValueChanged(sender, e)
            End If

            PictureBox_Spectrum.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the empty axes for the new scale, then redraws the selected curve; a selected row
    ''' at or past mint_Records is a placeholder and nothing is drawn for it.
    ''' </summary>
    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If g_isFormLoading Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        Window_Layout()

        Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
        Dim curveID As Integer = 0
        If intIndex < mint_Records Then
            curveID = mint_Records - intIndex
            Prepare_Spectrum_Curve(curveID)
            Dim myCurveInfo As CurveInfo
            myCurveInfo = g_curveDictionary(curveID)
            gdbl_myCurveArray = myCurveInfo.data_1
        End If

        PictureBox_Spectrum.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the selected curve's absorbance at the new wavelength and copies the row's other
    ''' stored values into the text boxes, updating the row's SW cells to match. This is skipped
    ''' while loading, with no records, or while blank data is shown.
    ''' </summary>
    Private Sub nmcWave_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        If (g_isFormLoading) Then Exit Sub
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        If Not (0 >= mint_Records OrElse g_isBlankData) Then
            Dim intIndex As Integer = gridRecord.SelectedRows(0).Index
            Dim curveID As Integer = mint_Records - intIndex
            If curveID <= 0 Then Exit Sub

            ' In history view the baseline controls show the curve's stored baseline, with 0
            ' meaning none.
            If gbln_viewHistory Then
                Dim myCurveInfo3 As CurveInfo
                myCurveInfo3 = g_curveDictionary(curveID)
                Dim baselineValue As Integer = myCurveInfo3.baseLine
                If baselineValue = 0 Then
                    ckBaseline.Checked = False
                Else
                    ckBaseline.Checked = True
                    nmcBaseline.Value = baselineValue
                End If
            End If

            Dim index_W As Integer = gf_WavelengthToPixel(CInt(nmcWave.Value))
            Dim myCurveInfo As CurveInfo
            myCurveInfo = g_curveDictionary(curveID)
            Dim dblTemp As Double = myCurveInfo.data_1(index_W)
            textboxAbsorbance.Text = String.Format("{0:F3}", dblTemp)
            textboxSampleID.Text = gridRecord.Rows(intIndex).Cells(3).Value
            textboxIDNumber.Text = gridRecord.Rows(intIndex).Cells(4).Value

            comboboxSampleType.Text = gridRecord.Rows(intIndex).Cells(5).Value
            txtSampleTypeValue.Text = g_curveDictionary(curveID).sampleTypeValue

            ' Only the SW wavelength and SW absorbance cells change; the 230/260/280-based values
            ' were fixed when the row was filled.
            gridRecord.Rows(intIndex).Cells(6).Value = (CUInt(nmcWave.Value))
            gridRecord.Rows(intIndex).Cells(7).Value = (textboxAbsorbance.Text)
            textboxAbsorbance260.Text = gridRecord.Rows(intIndex).Cells(8).Value
            textboxAbsorbance280.Text = gridRecord.Rows(intIndex).Cells(9).Value
            textboxAbsorbance260vs280.Text = gridRecord.Rows(intIndex).Cells(10).Value
            textboxAbsorbance260vs230.Text = gridRecord.Rows(intIndex).Cells(11).Value
            textboxConcentration.Text = gridRecord.Rows(intIndex).Cells(12).Value

        End If

        'update display'
        PictureBox_Spectrum.Refresh()

    End Sub
#End Region

#Region "Graphic"
    ''' <summary>
    ''' Outside navigation mode the mouse only tests whether it is over the wavelength indicator;
    ''' during a drag the indicator follows the pointer by setting nmcWave, which updates the
    ''' readouts.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseMove
        Dim curMousePoint As New Point(e.X, e.Y)

        If Not gbln_isInNavigationMode Then
            gbln_isNavigationAvailable = MouseOnIndication(curMousePoint, CType(nmcWave.Value, Single), "")
        Else
            nmcWave.Value = Get_Wavelength(curMousePoint)
        End If

        If (gbln_isNavigationAvailable) Then
            PictureBox_Spectrum.Cursor = Cursors.VSplit
        Else
            PictureBox_Spectrum.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' A left press starts a drag only when the last move found the pointer over the indicator.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseDown

        If (e.Button = Windows.Forms.MouseButtons.Left) AndAlso gbln_isNavigationAvailable Then
            gbln_isLeftButtonDown = True
            gbln_isInNavigationMode = True
        End If
    End Sub
    ''' <summary>
    ''' Releasing any button ends the drag.
    ''' </summary>
    Private Sub PictureBox_Spectrum_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Spectrum.MouseUp

        gbln_isLeftButtonDown = False
        gbln_isInNavigationMode = False
    End Sub


    ''' <summary>
    ''' The axis label is drawn after a rotation of 270 degrees about (8, 100), so it reads bottom
    ''' to top beside the plot; the crosshair for the current wavelength and scale is drawn
    ''' afterwards.
    ''' </summary>
    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint

        e.Graphics.TranslateTransform(8, 100)
        e.Graphics.RotateTransform(270)
        Using labelFont As New Font("Serif", 8, FontStyle.Regular)
            e.Graphics.DrawString("10mm Absorbance", labelFont, Brushes.Black, -200, 2)
        End Using
        CrossIndication(e.Graphics, CInt(nmcWave.Value), CType(nmcMaxAbsorbance.Value, Single), "", 0)
    End Sub
#End Region

#Region "Clock timer and Help On"

    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = Now()
    End Sub

#End Region

#Region "Utilities Functions"
    ''' <summary>
    ''' Previews ID# numbering: the newest row's ID# when the typed Sample ID matches it, else 0;
    ''' nothing happens before the first record or in history view.
    ''' </summary>
    Private Sub textboxSampleID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles textboxSampleID.TextChanged
        If (0 = gridRecord.Rows.Count OrElse 0 = mint_Records) OrElse gbln_viewHistory Then Exit Sub       'No samples have been collected'
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        If textboxSampleID.Text = gridRecord.Rows(0).Cells(3).Value Then
            'get index'
            textboxIDNumber.Text = gridRecord.Rows(0).Cells(4).Value
        Else
            textboxIDNumber.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Allows digits, Backspace and a single decimal point; any other key is dropped, and a second
    ''' point is refused by checking the text already in the box.
    ''' </summary>
    Private Sub txtSampleTypeValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSampleTypeValue.KeyPress
        If Not IsNumeric(e.KeyChar) Then
            If (Not (e.KeyChar = ".") AndAlso e.KeyChar <> Chr(8)) Then
                e.Handled = True
            End If
            If e.KeyChar = "." Then
                'prohibit the user from entering more than one dot
                If sender.Text.IndexOf(".") <> -1 Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Text that does not parse as Single becomes 0, and the value goes both back into the box and
    ''' into g_curveInfo; for example 45.5 stays 45.5, while a lone point or empty text becomes 0.
    ''' </summary>
    Private Sub txtSampleTypeValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSampleTypeValue.Leave
        Dim res As Single = 0
        Try
            res = Convert.ToSingle(txtSampleTypeValue.Text)
        Catch ex As Exception
            res = 0
        End Try

        txtSampleTypeValue.Text = res
        g_curveInfo.sampleTypeValue = res
    End Sub
#End Region

#Region "Moveback Function"
    ''' <summary>
    ''' Runs on a worker thread after a scan and moves the stage to the 0.2 mm position; Blank and
    ''' Measure wait while it is busy.
    ''' </summary>
    Private Sub bgwMoveBack_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        GPIO_MoveTo(position._x02mm)
    End Sub

    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted
        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        gbln_isScanFinished = True
    End Sub
#End Region

    ''' <summary>
    ''' Closes the main menu form, not this one.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        formMainMenu.Close()
    End Sub
    ''' <summary>
    ''' Closes only this window; the Disposed handler then shows the main menu again.
    ''' </summary>
    Private Sub MainManueToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainManueToolStripMenuItem.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns the form to an empty session: record counter and scale maximum at zero, grid rows
    ''' and the shared curve dictionary cleared, readouts blank, Measure disabled until a new blank
    ''' and both archive flags True. Callers add the placeholder rows themselves.
    ''' </summary>
    Private Sub formInitialization()
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        'initializing record nymbers'
        textboxIDNumber.Text = 0
        mint_Records = 0
        mdbl_maxAbsorbanceValue = 0

        'Clean history data'
        gridRecord.Rows.Clear()
        gf_Array_Clean(2)
        gstr_dataForExport = Nothing
        g_curveDictionary.Clear()

        'reset textbox\pictureBox\button'
        textboxAbsorbance.Text = ""
        textboxAbsorbance260.Text = ""
        textboxAbsorbance280.Text = ""
        textboxAbsorbance260vs280.Text = ""
        textboxAbsorbance260vs230.Text = ""
        textboxConcentration.Text = ""

        buttonBlank.Enabled = True
        buttonClearData.Enabled = True
        buttonMeasure.Enabled = False

        buttonExportFullData.Enabled = False
        buttonExportFullData.Text = "Save Selected Spectrum Data"

        'reset status'
        gbln_graphicArchived = True
        gbln_measuredDataArchived = True
        'clean graphic'
        gimg_bgImage = gimg_bgImage_Blank
        PictureBox_Spectrum.Image = gimg_bgImage
    End Sub
    ''' <summary>
    ''' Redraws the spectrum on a copy of the empty background. With multi-line on, every checked
    ''' row is drawn in record-number order in its record colour and curveID is ignored; otherwise
    ''' only curveID is drawn, in black. On Error Resume Next skips any failing statement.
    ''' </summary>
    Private Sub Prepare_Spectrum_Curve(ByVal curveID As Integer)
        On Error Resume Next
        If 0 = mint_Records Then Exit Sub            'No samples collected' 
        LOG(Now(), MethodBase.GetCurrentMethod().Name)

        Dim absorbanceMaxValue As Single = CType(nmcMaxAbsorbance.Value, Single)
        Dim chartBitmap As New Bitmap(gimg_bgImage_Blank)
        Dim g As Graphics = Graphics.FromImage(chartBitmap)
        g.ResetTransform()
        g.ScaleTransform(0.001F, 0.001F)
        Dim myPen As New Pen(Brushes.Blue)

        If chkMultiLine.Checked Then
            For i As Integer = 1 To mint_Records
                ' The inner loop looks for the row whose No. cell equals record i; the explicit
                ' exit at Rows.Count keeps the index in range.
                For j As Integer = 0 To gridRecord.Rows.Count
                    If j = gridRecord.Rows.Count Then Exit For
                    If gridRecord.Rows(j).Cells(2).Value = i And gridRecord.Rows(j).Cells(0).Value = True Then
                        gdbl_myCurveArray = New Double(g_numberOfPixels - 1) {}
                        Dim myCurveInfo As CurveInfo
                        myCurveInfo = g_curveDictionary(i)
                        gdbl_myCurveArray = myCurveInfo.data_1
                        ' Each record's colour is (125i mod 255, 55i mod 255, 135i mod 255), the
                        ' same as its checkbox cell; record 3 gives (120, 165, 150).
                        myPen.Color = Color.FromArgb(125 * i Mod 255, 55 * i Mod 255, 135 * i Mod 255)
                        gf_drawCurve_Absorbance(g, absorbanceMaxValue, myPen, 30)
                        Exit For
                    End If
                Next
            Next
        Else
            gdbl_myCurveArray = New Double(g_numberOfPixels - 1) {}
            Dim myCurveInfo As CurveInfo
            myCurveInfo = g_curveDictionary(curveID)
            gdbl_myCurveArray = myCurveInfo.data_1
            myPen.Color = Color.Black
            gf_drawCurve_Absorbance(g, absorbanceMaxValue, myPen, 30)
        End If

        gf_Show_Chart(PictureBox_Spectrum, chartBitmap)
        g.Dispose()
        myPen.Dispose()
    End Sub
    ''' <summary>
    ''' Fills grid row 0 from stored curve curveID: absorbance at the selected wavelength and at
    ''' 230, 260 and 280 nm, the two ratios, and the concentration, which is the rounded 260 value
    ''' times the curve's sample-type factor. For example 1.234 with dsDNA's 50 gives 61.700.
    ''' </summary>
    Private Sub Update_Displaying(ByVal curveID As Integer)

        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Dim myCurveInfo As CurveInfo
        myCurveInfo = g_curveDictionary(curveID)
        gdbl_myCurveArray = myCurveInfo.data_1
        Dim index_W As Integer = gf_WavelengthToPixel(CInt(nmcWave.Value))

        Dim index_230 As Integer = gf_WavelengthToPixel(230)
        Dim index_260 As Integer = gf_WavelengthToPixel(260)
        Dim index_280 As Integer = gf_WavelengthToPixel(280)

        Dim dblAbs_SW As Double = gdbl_myCurveArray(index_W)
        textboxAbsorbance.Text = String.Format("{0:F3}", dblAbs_SW)

        Dim dblAbs230 As Double = gdbl_myCurveArray(index_230)
        ' Only the 260 value is rounded to three places before the ratios and the concentration
        ' use it.
        Dim dblAbs260 As Double = Math.Round(gdbl_myCurveArray(index_260), 3)
        Dim dblAbs280 As Double = gdbl_myCurveArray(index_280)
        textboxAbsorbance260.Text = String.Format("{0:F3}", dblAbs260)
        textboxAbsorbance280.Text = String.Format("{0:F3}", dblAbs280)
        textboxAbsorbance260vs230.Text = String.Format("{0:F3}", dblAbs260 / dblAbs230)
        textboxAbsorbance260vs280.Text = String.Format("{0:F3}", dblAbs260 / dblAbs280)
        Dim dblConcentrationValueX As Double = dblAbs260 * g_curveDictionary(curveID).sampleTypeValue
        textboxConcentration.Text = String.Format("{0:F3}", dblConcentrationValueX)

        With gridRecord
            .Rows(0).Cells(0).Value = True
            .Rows(0).Cells(0).Style.BackColor = (Color.FromArgb(125 * curveID Mod 255, 55 * curveID Mod 255, 135 * curveID Mod 255))
            .Rows(0).Cells(2).Value = curveID
            ' In history view the identifying text boxes are filled from the stored curve first,
            ' because row 0 is copied from those boxes.
            If gbln_viewHistory Then
                textboxSampleID.Text = g_curveDictionary(curveID).sampleName
                textboxIDNumber.Text = g_curveDictionary(curveID).sampleID
                comboboxSampleType.Text = g_curveDictionary(curveID).sampleType
            End If

            .Rows(0).Cells(3).Value = textboxSampleID.Text
            .Rows(0).Cells(4).Value = textboxIDNumber.Text
            .Rows(0).Cells(5).Value = comboboxSampleType.Text
            .Rows(0).Cells(6).Value = (CUInt(nmcWave.Value))
            .Rows(0).Cells(7).Value = (textboxAbsorbance.Text)
            .Rows(0).Cells(8).Value = (textboxAbsorbance260.Text)
            .Rows(0).Cells(9).Value = (textboxAbsorbance280.Text)
            .Rows(0).Cells(10).Value = (textboxAbsorbance260vs280.Text)
            .Rows(0).Cells(11).Value = (textboxAbsorbance260vs230.Text)
            .Rows(0).Cells(12).Value = (textboxConcentration.Text)
            .Rows(0).Cells(13).Value = g_curveDictionary(curveID).acquisitionDate.ToString("HH:mm:ss")
        End With

        ' Trims trailing placeholder rows: one is removed only while the count is not four and
        ' exceeds the record count, so the grid shows four rows until a fifth record exists, then
        ' one row per record. After the first record there are five rows and one is removed.
        While (Not (4 = gridRecord.Rows.Count))
            If gridRecord.Rows.Count > mint_Records Then
                gridRecord.Rows.RemoveAt(gridRecord.Rows.Count - 1)
            Else
                Exit Sub
            End If
        End While
    End Sub
    ''' <summary>
    ''' Draws the axes for the current scale into a new bitmap the size of the picture, unless the
    ''' plot window's minimum wavelength is 0, and passes it to gf_Show_Blank.
    ''' </summary>
    Private Sub Window_Layout()

        LOG(Now(), MethodBase.GetCurrentMethod().Name)
        Dim blankBitmap As New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        Dim g As Graphics = Graphics.FromImage(blankBitmap)

        If Not (g_MyWindow.MinWave = 0) Then
            gf_BGW_Absorbance(g, CType(nmcMaxAbsorbance.Value, Single), False)
        End If

        gf_Show_Blank(PictureBox_Spectrum, blankBitmap)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' DateDiff in minutes counts minute boundaries crossed since the blank, so the expiry label
    ''' appears once 30 have passed; the timer then stays off until the next blank.
    ''' </summary>
    Private Sub tmrBlank_TimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBlank_TimeOut.Tick
        If 30 <= DateDiff(DateInterval.Minute, m_blankTime, Now()) Then
            tmrBlank_TimeOut.Enabled = False
            lblBlank_TimeOut.Visible = True
        End If
    End Sub

End Class
