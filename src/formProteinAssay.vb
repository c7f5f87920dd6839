' Measures standards and samples against a blank scan, and turns sample absorbance into
' concentration through a regression line fitted to eight standards. The grid gridStandards serves
' both modes. In Standard mode its eight rows mirror the shared gdbl_regression_* arrays as
' concentration, reading count and averaged absorbance. In Sample mode it becomes a newest-first
' list counted by mint_Records. Measure is enabled by a successful blank scan, and a non-zero
' gdbl_regressionCoefficient unlocks Sample mode. Standard curves can be saved to and reloaded
' from .std files, and the spectrum picture is built in three layers: axes, wavelength marker,
' then curves, each copied from the bitmap below it.
Imports System.IO

Public Class formProteinAssay
    ''' <summary>
    ''' Saved and read back whole by FilePut and FileGet for .std files. The method field holds the
    ''' assay name that is checked on load, and the two arrays hold eight concentrations and eight
    ''' averaged absorbances, sized in the Load handler.
    ''' </summary>
    Public Structure StandardCurve
        Public method As String
        Public concentration() As Double
        Public absorbance() As Double
    End Structure
    ''' <summary>
    ''' One buffer is reused for both archiving and loading, so its arrays must be ReDim'd, which
    ''' happens in Load, before btnStandard_Archive_Click writes into them.
    ''' </summary>
    Private m_StandardCurve As StandardCurve

    ''' <summary>
    ''' Chosen from gint_ProteinType in Load. It is stored as the method of saved curves and
    ''' compared on load, so a file from another assay type is rejected.
    ''' </summary>
    Dim m_ProteinName As String = String.Empty

    ''' <summary>
    ''' Number of sample rows in the grid. While it is zero, Clear, Report, sample-name lookup and
    ''' curve drawing return early.
    ''' </summary>
    Dim mint_Records As Integer
    ''' <summary>
    ''' Analysis wavelength in nm and the detector pixel it maps to. Every absorbance reading and
    ''' the blank-data check use the curve value at this pixel.
    ''' </summary>
    Dim mint_waveLength As Integer
    Dim mint_pixelValue As Integer

    Dim BitmapImage_Layout As Bitmap    'screen or monitor's device context
    Dim bgGraphic_Layout As Graphics    'drawing area for background
    Dim BitmapImage_WaveIndication As Bitmap    'screen or monitor's device context
    Dim bgGraphic_WaveIndication As Graphics    'drawing area for background

    ''' <summary>
    ''' Pen for the measured curves; its width and join are set again before each redraw in
    ''' buttonMeasure_Click.
    ''' </summary>
    Dim CurvePen As New Pen(Brushes.Blue)

    Dim sngSampleTypeValue As Single
    Dim Intercept As Single
    Dim Slope As Single
    Dim mint_totalPoints As Integer = 0
    Dim msng_maximumAbsorbance As Single = 0.0F
    ''' <summary>
    ''' Position of the last cell clicked in Standard mode. gridStandards_Validated reformats this
    ''' saved cell, which need not be the current one.
    ''' </summary>
    Dim cell_collumnID As Integer = 0
    Dim cell_rowID As Integer = 0
    Dim m_standardData(1, 7) As Double
    ''' <summary>
    ''' True while a curve loaded from a .std file drives the fit. It blocks measuring, blank scans
    ''' and deleting for standards until Reset All clears it.
    ''' </summary>
    Dim m_useArchivedCurve As Boolean = False
    ''' <summary>
    ''' Path of the last .std file picked, set by both the load and the archive dialogs.
    ''' </summary>
    Dim mstr_pathStandardCurve As String = String.Empty

    ''' <summary>
    ''' Runs when the form is torn down. It first clears sample and regression state, calls
    ''' Get_Control_Coefficient only in history view and only after that reset, then hands control
    ''' back to the main menu.
    ''' </summary>
    Private Sub formProteinAssay_Disposed(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles Me.Disposed
        formInitialization()

        g_listFileName.Clear()
        If gbln_viewHistory Then
            Call Get_Control_Coefficient()
        End If
        gbln_viewHistory = False
        Call gf_Array_Clean(0)

        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub

    ''' <summary>
    ''' Closing needs a Yes and any other answer cancels it, so buttonExit_Click also goes through
    ''' this prompt.
    ''' </summary>
    Private Sub formProteinAssay_FormClosing(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure to exit " + Me.Text + " application?", "Exit", _
               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The analysis window is sized before Window_Layout draws the axes, and
    ''' formInitialization resets the shared regression state. ProteinType_Selected then sets the
    ''' wavelength, the pixel and the marker layer for the assay picked by gint_ProteinType (1, 2 or
    ''' 3).
    ''' </summary>
    Private Sub formProteinAssay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LOG(Now, Reflection.MethodBase.GetCurrentMethod.Name)

        lblClock.Text = Now

        ' Value is set before Minimum and Maximum, and 4 already lies inside 0.1 to 500.
        ' msng_maximumAbsorbance copies it so the step logic in nmcMaxAbsorbance_ValueChanged
        ' starts from the same value.
        nmcMaxAbsorbance.Value = 4
        nmcMaxAbsorbance.Minimum = 0.1
        msng_maximumAbsorbance = nmcMaxAbsorbance.Value

        With g_MyWindow
            .Width = PictureBox_Spectrum.Width
            .Height = PictureBox_Spectrum.Height
            ' Choose is one-based: types 1 and 2 span 400 to 750 nm, and type 3 spans 600 to 850
            ' nm.
            .MinWave = Choose(gint_ProteinType, 400, 400, 600)
            .MaxWave = Choose(gint_ProteinType, 750, 750, 850)
        End With
        With nmcMaxAbsorbance
            .Maximum = 500
        End With

        ' Cells become editable only when gridStandards_CellClick switches EditMode for a
        ' concentration cell. The four columns are name, concentration, reading count and
        ' absorbance.
        With gridStandards
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Exactly eight rows, matching the standards indexed 0 to 7 in the regression arrays.
            .Rows.Add("Standard 0", "0", "0", "0")
            .Rows.Add("Standard 1", "0", "0", "0")
            .Rows.Add("Standard 2", "0", "0", "0")
            .Rows.Add("Standard 3", "0", "0", "0")
            .Rows.Add("Standard 4", "0", "0", "0")
            .Rows.Add("Standard 5", "0", "0", "0")
            .Rows.Add("Standard 6", "0", "0", "0")
            .Rows.Add("Standard 7", "0", "0", "0")
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            'Prevent column sorting by user
            For i As Integer = 0 To .Columns.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        End With

        Call Window_Layout()
        Call Show_Wavelength_Indications()
        Call formInitialization()

        lblRsquared.Text = gdbl_regressionCoefficient
        radiobuttonStandard.Checked = True
        groupboxStandards.Enabled = True
        groupboxSample.Enabled = False
        buttonMeasure.Enabled = False
        gbln_isStandard = True
        With m_StandardCurve
            ' Index 7 gives eight slots, so archive and load can copy all the standards.
            ReDim .absorbance(7)
            ReDim .concentration(7)
            m_ProteinName = Choose(gint_ProteinType, "Protein_BCA", "Protein_Bradford", "Protein_Lowry")
        End With
        btnStandard_Archive.Enabled = False
        ' Selects row 0 and mirrors its concentration and absorbance into the text boxes, as
        ' CellClick does for a clicked row.
        gridStandards.Rows(0).Selected = True
        textboxConcentration.Text = gridStandards.Rows(0).Cells(1).Value
        textboxAbsorbance.Text = gridStandards.Rows(0).Cells(3).Value
        Call ProteinType_Selected(gint_ProteinType)

        g_curveInfo.acquisitionModule = Me.Text
        g_curveInfo.serialNumber = g_systemConfiguration.serialNumber
        g_curveInfo.sampleType = m_ProteinName
        g_curveInfo.wavelengthBegin = g_MyWindow.MinWave
        g_curveInfo.wavelengthEnd = g_MyWindow.MaxWave
        If gbln_viewHistory Then
            ' History curves are shown as samples, each with the concentration it was archived with.
            radiobuttonSample.Checked = True
            radiobuttonSample_Click(sender, e)
            buttonClearData.Enabled = False
            ' Each listed file is retrieved with a one-based index. On success its curve becomes
            ' gdbl_myCurveArray, so Sample_Insert reads its absorbance at mint_pixelValue and
            ' shows the stored sampleTypeValue as the concentration. Files that fail to load are
            ' skipped.
            For i As Integer = 0 To g_listFileName.Count - 1
                If gf_CurveData_Retrieve(i + 1, g_listFileName(i)) Then
                    g_numberOfPixels = g_curveInfo.dataSize
                    gdbl_myCurveArray = g_curveInfo.data_1
                    textboxSampleID.Text = g_curveInfo.sampleName
                    textboxIDNumber.Text = g_curveInfo.sampleID
                    Sample_Insert(g_curveInfo.sampleTypeValue)
                End If
            Next
            ' Drawn once after all the inserts. If nothing was inserted, Prepare_Spectrum_Curve
            ' returns without drawing.
            Call Prepare_Spectrum_Curve()
        End If
        g_isFormLoading = False
    End Sub

    ''' <summary>
    ''' Bottom layer of the picture: a fresh bitmap of the picture box size with the absorbance axes
    ''' scaled to nmcMaxAbsorbance. Nothing is drawn while MinWave is still 0, and errors are
    ''' skipped by On Error Resume Next.
    ''' </summary>
    Private Sub Window_Layout()
        'Create bitmap images in a specific graphic window
        On Error Resume Next
        'set the parameters for the bitmap and graphics object
        If g_MyWindow.MinWave = 0 Then Exit Sub
        BitmapImage_Layout = New Bitmap(PictureBox_Spectrum.Width, PictureBox_Spectrum.Height)
        bgGraphic_Layout = Graphics.FromImage(BitmapImage_Layout)
        Call gf_BGW_Absorbance(bgGraphic_Layout, nmcMaxAbsorbance.Value, False)
        'Assign the graphics to the picture box
        PictureBox_Spectrum.Image = BitmapImage_Layout
    End Sub
    Private Sub Show_Wavelength_Indications()
        'Create bitmap images in the menu's top bar
        On Error Resume Next
        ' Copies the axes bitmap, so Window_Layout must run first. The marker for mint_waveLength
        ' is drawn on the copy, which leaves the axes layer unmarked for later redraws.
        BitmapImage_WaveIndication = New Bitmap(BitmapImage_Layout)
        bgGraphic_WaveIndication = Graphics.FromImage(BitmapImage_WaveIndication)
        bgGraphic_WaveIndication.ResetTransform()
        bgGraphic_WaveIndication.ScaleTransform(0.001, 0.001)          'Scale the co-ordinates

        Dim pxpen As New Pen(Brushes.YellowGreen)
        pxpen.Width = 1
        pxpen.LineJoin = Drawing2D.LineJoin.Round
        ' Setting Color after creation replaces the YellowGreen brush color, so the marker is
        ' drawn black, one unit wide.
        pxpen.Color = Color.Black

        gf_drawIndication(bgGraphic_WaveIndication, mint_waveLength, pxpen)
        PictureBox_Spectrum.Image = BitmapImage_WaveIndication
    End Sub

    Private Sub SystemTimer_Tick(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles SystemTimer.Tick
        'Display the current time
        lblClock.Text = Now
    End Sub

    ''' <summary>
    ''' In Sample mode the grid is only a list, so a click does nothing. In Standard mode only the
    ''' concentration column of rows 1 to 7 becomes editable, and row 0 stays read-only. The clicked
    ''' row is mirrored into the text boxes, and the cell position is saved for
    ''' gridStandards_Validated.
    ''' </summary>
    Private Sub gridStandards_CellClick(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                            Handles gridStandards.CellClick
        Dim intIndex As Integer
        With gridStandards
            .EditMode = DataGridViewEditMode.EditProgrammatically
            If radiobuttonSample.Checked Then
                Exit Sub
            End If

            intIndex = .CurrentCell.ColumnIndex
            If (intIndex = 1) And .CurrentCell.RowIndex <> 0 Then
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            End If
            intIndex = .CurrentRow.Index
            textboxConcentration.Text = .Rows(intIndex).Cells(1).Value
            textboxAbsorbance.Text = .Rows(intIndex).Cells(3).Value
            If gint_regressionPoints > 0 Then
                ' Turns the row's ignore flag into a button state: flag 0 gives 1 (True, Measure
                ' enabled), and flag 1 gives 0 (False).
                buttonMeasure.Enabled = 1 - gint_regression_availableOD(intIndex, 0)
            End If
            cell_collumnID = .CurrentCell.ColumnIndex
            cell_rowID = intIndex
        End With
    End Sub

    ''' <summary>
    ''' Hides this form while formRegressionCurve runs modally, and tells it through gbln_isStandard
    ''' whether live standards are shown; an archived curve is passed as non-standard. After the
    ''' dialog closes, the standard rows are rebuilt from the shared arrays, and Sample mode is
    ''' allowed only while the fit coefficient is non-zero.
    ''' </summary>
    Private Sub buttonViewDetial_Click(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) Handles buttonViewDetial.Click
        Dim intX As Integer
        Dim i As Integer

        If m_useArchivedCurve Then
            gbln_isStandard = False
        Else
            gbln_isStandard = radiobuttonStandard.Checked
        End If
        Hide()
        formRegressionCurve.ShowDialog()
        If radiobuttonStandard.Checked AndAlso Not m_useArchivedCurve Then
            'Get the number of regression points.
            For intX = 0 To 7
                If gdbl_regression_OpticalDensity(intX, 0) >= 0 Then
                    i = 1
                    Do While (i <= 5)
                        If gdbl_regression_OpticalDensity(intX, i) = 0 Then
                            Exit Do
                        End If
                        i = i + 1
                    Loop
                    i = i - 1
                    gridStandards.Rows(intX).Cells(2).Value = i
                    If gdbl_regression_OpticalDensity(intX, 0) = 0 Then
                        gridStandards.Rows(intX).Cells(3).Value = 0
                    Else
                        gridStandards.Rows(intX).Cells(3).Value = String.Format("{0:F4}", gdbl_regression_OpticalDensity(intX, 0))
                    End If
                End If

                ' Gray marks rows whose column 0 flag is 1. Such rows also get Measure disabled
                ' through the same flag in CellClick.
                If gint_regression_availableOD(intX, 0) = 1 Then
                    'Something wrong with optical value measured. 
                    gridStandards.Rows(intX).DefaultCellStyle.BackColor = Color.LightGray
                Else
                    gridStandards.Rows(intX).DefaultCellStyle.BackColor = Color.White
                End If
            Next
            If gint_regressionPoints > 0 Then
                buttonMeasure.Enabled = 1 - gint_regression_availableOD(gridStandards.CurrentRow.Index, 0)
            End If

            Me.Refresh()
        End If
        If gdbl_regressionCoefficient = 0 Then
            lblRsquared.Text = 0
            radiobuttonSample.Enabled = False
        Else
            lblRsquared.Text = String.Format("{0:F4}", gdbl_regressionCoefficient)
            radiobuttonSample.Enabled = True
        End If
        ' Restores this assay's wavelength range and picture size in the shared g_MyWindow before
        ' the form reappears, so the next redraw uses them whatever the dialog left there.
        With g_MyWindow
            .MinWave = Choose(gint_ProteinType, 400, 400, 600)
            .MaxWave = Choose(gint_ProteinType, 750, 750, 850)
            .Height = PictureBox_Spectrum.Height
            .Width = PictureBox_Spectrum.Width
        End With
        Me.Show()
    End Sub

    ''' <summary>
    ''' Grabs the form's screen area as a 32-bit bitmap and puts it on the clipboard. It then writes
    ''' it as a PNG named from gstr_fileNameScreenCapture, the title and a timestamp to the second,
    ''' and opens the file in Paint.
    ''' </summary>
    Private Sub buttonSaveGraphic_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles buttonSaveGraphic.Click
        Dim myBitmap As New Bitmap(Me.Bounds.Width, Me.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)
        myGraphic.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        Dim strFilename As String = Me.Text
        ' Split then Join removes every space, so a title of Protein Assay becomes ProteinAssay.
        strFilename = Join(Split(strFilename, " "), "")
        strFilename = gstr_fileNameScreenCapture + strFilename + "_" + Now.ToString("yyyyMMddHHmmss") + ".png"
        Clipboard.SetDataObject(myBitmap, True)

        ' Joined with the system's own separator: the picture is written outside the file calls
        ' that take a backslash on every system.
        strFilename = IO.Path.Combine(gstr_archiveFolder_Data, strFilename)
        myBitmap.Save(strFilename, Imaging.ImageFormat.Png)

        Process.Start("mspaint.exe", strFilename)

        ' Disposed only after Save; the clipboard copy was requested with copy set to True, so the
        ' clipboard does not depend on this bitmap.
        myBitmap.Dispose()
        myGraphic.Dispose()
    End Sub

    ''' <summary>
    ''' Empties the sample list but keeps the regression data. If the list was already exported, a
    ''' plain Yes/No confirms; otherwise the user is warned that the data is not archived. On
    ''' confirmation the grid is rebuilt with eight empty rows, and Standard mode becomes selectable
    ''' again.
    ''' </summary>
    Private Sub buttonClearData_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles buttonClearData.Click
        Dim boolIsDeleted As Boolean
        Dim msg As String
        Dim msg1 As String
        Dim response As String
        Dim msgTitle As String
        Dim intTemp As Integer
        Dim controlFlag As String


        If mint_Records = 0 Then
            Exit Sub
        End If
        boolIsDeleted = False
        msg = "Are you sure you want to clear the list?"
        msg1 = "Measured tata do not archive."
        msg1 &= vbCr + "Do you want to archive the data before clear them?"
        msg1 &= vbCr + ""
        If gbln_measuredDataArchived Then
            If MsgBox(msg, vbYesNo Or vbInformation, "Warning") = vbYes Then
                boolIsDeleted = True
            End If
        Else
            ' vbOKCancel (1) Or vbAbortRetryIgnore (2) gives 3, the Yes/No/Cancel button set, so
            ' the answers come back as 6, 7 and 2. Yes only shows a message and keeps the list, No
            ' clears it, and Cancel keeps it.
            response = MsgBox(msg1, vbOKCancel Or vbAbortRetryIgnore Or vbInformation, "Warning")
            controlFlag = response
            Select Case controlFlag
                Case 6
                    MsgBox("do archive")
                Case 7
                    boolIsDeleted = True
                Case 2
                    boolIsDeleted = False
            End Select
        End If

        If boolIsDeleted Then
            mint_Records = 0
            g_curveDictionary.Clear()
            g_listFileName.Clear()
            textboxAbsorbance.Text = ""
            textboxConcentration.Text = ""
            textboxIDNumber.Text = 0

            PictureBox_Spectrum.Image = BitmapImage_WaveIndication
            gridStandards.Rows.Clear()
            If gbln_isStandard Then
                msgTitle = " (Ave)"
            Else
                msgTitle = ""
            End If
            ' The header follows the assay type, with (Ave) added while standards are the active
            ' mode.
            gridStandards.Columns(3).HeaderText = Choose(gint_ProteinType, "A562", "A595", "A750").ToString() + msgTitle
            gridStandards.Columns(3).Width = 100
            With gridStandards
                For intTemp = 0 To 7
                    .Rows.Add()
                Next
            End With
            buttonReport.Enabled = False
            radiobuttonStandard.Enabled = True
            boolIsDeleted = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the blank scan (scan type 1). gbln_isScanFinished works as a busy flag, so a click
    ''' during a scan is ignored; the paths below set it back once it has been cleared.
    ''' </summary>
    Private Sub buttonBlank_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles buttonBlank.Click

        If Not gbln_isScanFinished Then
            Exit Sub
        End If
        gbln_isScanFinished = False

        Dim i As Integer
        ' A new blank invalidates the measured standards, so after confirmation everything is
        ' reset. The concentration column is saved first because buttonResetAll_Click zeroes it.
        ' Writing it back raises CellValueChanged, which copies each value into
        ' gdbl_regression_Concentration again because Standard mode is on.
        If gint_regressionPoints > 0 AndAlso radiobuttonStandard.Checked Then
            Dim result As Boolean
            result = MessageBox.Show("All measured data will be deleted. Continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If result Then
                Dim tempstr_temp(7) As Object
                For i = 0 To gridStandards.Rows.Count - 1
                    tempstr_temp(i) = gridStandards.Rows(i).Cells(1).Value
                Next
                buttonResetAll_Click(sender, e)
                For i = 0 To gridStandards.Rows.Count - 1
                    gridStandards.Rows(i).Cells(1).Value = tempstr_temp(i)
                Next
            Else
                gbln_isScanFinished = True
                Exit Sub
            End If
        End If
        buttonMeasure.Enabled = False
        Me.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = "Type: Blank"
        ' Waits for a stage move left over from the previous scan, with the form disabled and
        ' DoEvents keeping the UI pumping.
        While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        End While

        dlgMessageBoard.lblMessage.Text = "Blank Scan ..."
        dlgMessageBoard.Show()
        My.Application.DoEvents()
        PictureBox_Spectrum.Image = BitmapImage_WaveIndication
        Call gf_Array_Clean(1)  'myArrayCurve_Blank

        textboxAbsorbance.Text = ""
        gint_scanType = 1
        ' After a successful blank, Measure is enabled except for standards while an archived
        ' curve is loaded, because those standards are not measured.
        If gf_dataScan_Measure(gint_scanType, _
                          g_detectorConnected.lightIntegrationTime850, _
                                gint_boxcarWidth, gint_scansToAverage_Measure, False) Then
            If m_useArchivedCurve And radiobuttonStandard.Checked Then
                buttonMeasure.Enabled = False
            Else
                buttonMeasure.Enabled = True
            End If
        End If

        Me.Enabled = True
        dlgMessageBoard.Close()

        gbln_isScanFinished = True

        ' Without motor control, or with the high-speed motor, no move-back is started. Otherwise
        ' the stage moves to the 0.2 mm position in the background, and the next scan waits for it
        ' in the loop above.
        If Not gbln_isMotorControl OrElse gbln_isMotor_HighSpeed Then Exit Sub
        If gbln_isMotorControl Then
            bgwMoveBack.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Takes one measurement scan (type 2) and reads it by mode. For a standard, the reading
    ''' becomes the next of up to five for the selected row, and the row average and the regression
    ''' are recomputed. For a sample, the reading is turned into a concentration with the current
    ''' slope and intercept, listed, and archived as a curve file.
    ''' </summary>
    Private Sub buttonMeasure_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles buttonMeasure.Click
        Dim i As Integer
        Dim j As Integer
        Dim singleValue As Double
        Dim intTemp As Integer
        Dim x As Integer
        Dim ich As Integer

        If Not gbln_isScanFinished Then
            Exit Sub
        End If

        If radiobuttonStandard.Checked Then
            ' Column 2 holds the reading count, and at 5 the slots 1 to 5 of
            ' gdbl_regression_OpticalDensity are full. Rows other than 0 also need a non-zero
            ' concentration.
            If gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(2).Value = 5 Then
                MsgBox("The maximum number of measurements for each selected Standard is 5.", vbInformation, gstr_modelNumber)
                Exit Sub
            ElseIf gridStandards.CurrentRow.Index <> 0 AndAlso gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(1).Value = 0 Then
                MsgBox("Please entry the concentration value.", vbInformation, gstr_modelNumber)
                Exit Sub
            End If
        Else
            'Radiobutton = Sample
            If Trim(textboxSampleID.Text) = Nothing Then
                MsgBox("Please enter the Sample ID.", vbExclamation, gstr_modelNumber)
                textboxSampleID.Text = ""
                textboxSampleID.Select()
                Exit Sub
            End If
        End If

        Call LOG(Now, Reflection.MethodBase.GetCurrentMethod.Name)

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

        ' Make sure no stray data exists in the array
        Call gf_Array_Clean(2)  'myArrayCurve

        textboxAbsorbance.Text = ""
        ' Sized to the detector pixel count so the copy loops below fill every element.
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)
        ' Slot for the new reading, one past the count in column 2: a standard with 2 readings
        ' stores its third in column 3. Only the standard branch uses it.
        ich = gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(2).Value + 1
        gint_scanType = 2
        If gf_dataScan_Measure(gint_scanType, _
                    g_detectorConnected.lightIntegrationTime850, _
                            gint_boxcarWidth, gint_scansToAverage_Measure, False) Then
            ' Picks the source array by the 10mm value at the analysis pixel. Below 1, that array
            ' is scaled by 10, so 0.35 becomes 3.5; otherwise the 02mm array is scaled by 50.
            If gdbl_tempDataAbsorbance_10mm(mint_pixelValue) < 1 Then
                For i = 0 To g_numberOfPixels - 1
                    gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_10mm(i) * 10
                Next
            Else
                For i = 0 To g_numberOfPixels - 1
                    gdbl_myCurveArray(i) = gdbl_tempDataAbsorbance_02mm(i) * 50
                Next
            End If

            If radiobuttonStandard.Checked Then
                textboxAbsorbance.Text = String.Format("{0:F4}", gdbl_myCurveArray(mint_pixelValue))
                ' Stored after rounding to four decimals through the formatted string, so the
                ' average uses the same value the text box shows.
                gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, ich) = String.Format("{0:F4}", gdbl_myCurveArray(mint_pixelValue))
                gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0) = 0
                ' Column 0 is rebuilt as the mean of the readings that are not flagged out, each
                ' reading multiplied by 1 minus its flag. For readings 0.5, 0.7 and 0.6 with the
                ' second flagged, the sum is 1.1.
                x = ich
                Do While (x <> 0)
                    gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0) = _
                        gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0) + _
                        gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, x) * _
                        (1 - gint_regression_availableOD(gridStandards.CurrentRow.Index, x))
                    x = x - 1
                Loop
                ' The divisor starts at the reading count and drops by one for each flagged
                ' reading. It is held at 1 or more, so a row with all readings flagged averages to
                ' 0 instead of dividing by zero. In the example above x is 2 and the average is
                ' 0.55.
                x = ich
                For intTemp = 1 To ich
                    If gint_regression_availableOD(gridStandards.CurrentRow.Index, intTemp) = 1 Then
                        x = x - 1
                    End If
                Next
                If x = 0 Then
                    x = 1
                End If
                gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0) = _
                    gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0) / x

                gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(2).Value = ich
                gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(3).Value = String.Format("{0:F4}", gdbl_regression_OpticalDensity(gridStandards.CurrentRow.Index, 0))
                ' The point count is the number of standards whose first reading is non-zero,
                ' recounted over all eight rows each time.
                gint_regressionPoints = 0
                For intTemp = 0 To 7
                    If gdbl_regression_OpticalDensity(intTemp, 1) <> 0 Then
                        gint_regressionPoints = gint_regressionPoints + 1
                    End If
                Next
                ' The coefficient is cleared before gf_Regression_Equation, so a zero afterwards
                ' is read as no usable fit, which keeps Sample mode and archiving disabled.
                gdbl_regressionCoefficient = 0
                Call gf_Regression_Equation()
                If gdbl_regressionCoefficient = 0 Then
                    lblRsquared.Text = 0
                    radiobuttonSample.Enabled = False
                    btnStandard_Archive.Enabled = False
                Else
                    lblRsquared.Text = String.Format("{0:F4}", gdbl_regressionCoefficient)
                    radiobuttonSample.Enabled = True
                    btnStandard_Archive.Enabled = True
                End If
            Else
                'Sample measurement
                textboxIDNumber.Text = CInt(textboxIDNumber.Text) + 1
                ' Inverts the fitted line, absorbance = slope × concentration + intercept: with
                ' intercept 0.1, slope 0.002 and absorbance 0.5 the concentration is 200.
                singleValue = (gdbl_myCurveArray(mint_pixelValue) - gdbl_regressionIntercept) / gdbl_regressionSlope
                Sample_Insert(singleValue)

                ' The curve is archived with its concentration in place of a sample type factor,
                ' under the extension formHistoryCurves lists for this assay.
                g_curveInfo.acquisitionDate = Now()
                g_curveInfo.data_1 = gdbl_myCurveArray
                g_curveInfo.sampleName = textboxSampleID.Text
                g_curveInfo.sampleID = textboxIDNumber.Text
                g_curveInfo.sampleTypeValue = singleValue
                ' mint_Records has already been raised by Sample_Insert, so archive indexes start
                ' at 1, like the i + 1 used by the history loader.
                gf_CurveData_Archive(mint_Records, Choose(gint_ProteinType, "5.bca", "5.bradford", "5.loway"))
            End If

            CurvePen.Width = 1
            CurvePen.LineJoin = Drawing2D.LineJoin.Round

            Call Prepare_Spectrum_Curve()
            ' New data has not been exported yet, so clearing the list will warn about archiving
            ' first.
            gbln_measuredDataArchived = False

        End If
        buttonMeasure.Enabled = True
        Me.Enabled = True
        dlgMessageBoard.Close()
        gbln_isScanFinished = True

        ' Same move-back rule as the blank scan.
        If Not gbln_isMotorControl OrElse gbln_isMotor_HighSpeed Then Exit Sub

        If gbln_isMotorControl AndAlso gint_scanType = 2 Then
            bgwMoveBack.RunWorkerAsync()
        End If
    End Sub

    Private Sub buttonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the sample list, oldest first, under a header row of column titles. Excel is used
    ''' unless gbln_noExcel is set. If Excel fails, the user is told and the data goes to a
    ''' comma-separated text file opened in Notepad. In either case gbln_measuredDataArchived is set
    ''' afterwards.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles buttonReport.Click
        Dim i As Integer 'measure points
        Dim j As Integer 'Columns
        Dim intColumnValue As Integer
        Dim intRowValue As Integer

        Dim FSrStream As StreamWriter
        Dim strFilename As String
        Dim blnExportToText As Boolean
        Dim msg As String

        Dim line As String
        Dim intTemp As Integer
        Dim intRow As Integer
        Dim intColumn As Integer

        If mint_Records = 0 Then
            Exit Sub
        End If
        Me.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        intColumnValue = gridStandards.Columns.Count
        intRowValue = mint_Records
        ' Row 0 holds the headers and rows 1 to mint_Records hold the samples, so the array has
        ' mint_Records + 1 rows.
        ReDim gstr_dataForExport(intRowValue, intColumnValue - 1)
        For intTemp = 0 To intColumnValue - 1
            gstr_dataForExport(0, intTemp) = gridStandards.Columns(intTemp).HeaderText
        Next

        For intRow = 1 To intRowValue
            For intColumn = 0 To intColumnValue - 1
                ' Reverses the grid order: with 3 records, export row 1 takes grid row 2 (the
                ' oldest) and export row 3 takes grid row 0 (the newest).
                gstr_dataForExport(intRow, intColumn) = gridStandards.Rows(intRowValue - intRow).Cells(intColumn).Value
            Next intColumn
        Next intRow

        strFilename = ""
        blnExportToText = False
        If gbln_noExcel Then
            blnExportToText = True
        Else
            Dim xlApp As Microsoft.Office.Interop.Excel.ApplicationClass = Nothing
            Try
                strFilename = gstr_fileNameReport + "_" + Me.Text
                xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
                With xlApp
                    .Workbooks.Add()
                    For intRow = 0 To intRowValue
                        For intColumn = 0 To intColumnValue - 1
                            ' Excel cells are one-based, hence the + 1 on both indexes.
                            .Cells(intRow + 1, intColumn + 1) = gstr_dataForExport(intRow, intColumn)
                        Next intColumn
                    Next intRow
                    .Visible = True
                    xlApp = Nothing
                End With
            Catch ex As Exception
                gf_Quit_Excel(xlApp)
                msg = "Error was occured when export data to Excel." + vbCr
                msg &= "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " + vbCr
                msg &= vbCrLf + "Click on 'OK' to save your data in txt file."
                ' The OK/Cancel result is not read, so the text export follows whichever button is
                ' chosen.
                MessageBox.Show(msg, gstr_modelNumber, MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                blnExportToText = True
            End Try
        End If
        If blnExportToText Then
            ' The text file is named from gstr_fileNameReport and a timestamp. Each line ends with
            ' a comma after its last value.
            strFilename = gstr_fileNameReport + "_" + Now.ToString("yyyyMMddHHmmss") + ".txt"
            FSrStream = New StreamWriter(strFilename)
            For i = 0 To intRowValue
                line = ""
                For j = 0 To intColumnValue - 1
                    line = line + gstr_dataForExport(i, j).ToString + ","
                Next j
                FSrStream.WriteLine(line)
            Next i
            FSrStream.Close()
            Process.Start("notepad.exe", strFilename)
            FSrStream.Dispose()
        End If
        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Changes the step size around 1. Stepping down from exactly 1 with a 0.5 step lands on 0.5,
    ''' which is replaced by 0.9 with 0.1 steps; stepping up lands on 1.5 with 0.5 steps. Setting
    ''' Value here raises this handler again with the new value. All three picture layers are then
    ''' rebuilt in order, because each copies the one below.
    ''' </summary>
    Private Sub nmcMaxAbsorbance_ValueChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles nmcMaxAbsorbance.ValueChanged
        If msng_maximumAbsorbance = 1 Then
            If msng_maximumAbsorbance > nmcMaxAbsorbance.Value Then
                nmcMaxAbsorbance.Increment = 0.1
                nmcMaxAbsorbance.Value = msng_maximumAbsorbance - 0.1
            Else
                nmcMaxAbsorbance.Increment = 0.5
                nmcMaxAbsorbance.Value = msng_maximumAbsorbance + 0.5
            End If
        End If
        msng_maximumAbsorbance = nmcMaxAbsorbance.Value

        Call Window_Layout()
        Call Show_Wavelength_Indications()
        Call Prepare_Spectrum_Curve()
    End Sub

    ''' <summary>
    ''' Turns the grid into an empty eight-row sample list. The group box title doubles as the mode
    ''' marker, so repeated clicks do nothing. Measure needs both a non-zero fit coefficient and
    ''' non-zero blank data at the analysis pixel, and Blank is enabled only while an archived curve
    ''' is in use.
    ''' </summary>
    Private Sub radiobuttonSample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radiobuttonSample.Click
        If groupboxStandards.Text = "Sample" Then Exit Sub

        Dim i As Integer
        groupboxStandards.Text = "Sample"
        gridStandards.Rows.Clear()
        cell_collumnID = 0
        cell_rowID = 0
        gridStandards.Columns(1).HeaderText = "Concentration"
        gridStandards.Columns(3).HeaderText = Choose(gint_ProteinType, "A562", "A595", "A750").ToString()
        For i = 0 To 7
            gridStandards.Rows.Add()
        Next
        buttonResetAll.Enabled = False
        buttonDeleteSelected.Enabled = False
        groupboxSample.Enabled = True
        btnStandard_Archive.Enabled = False
        btnStandard_Loadting.Enabled = False
        buttonMeasure.Enabled = Convert.ToBoolean(gdbl_regressionCoefficient) AndAlso Convert.ToBoolean(gdbl_tempDataBlank_10mm(mint_pixelValue))
        buttonBlank.Enabled = m_useArchivedCurve
        textboxAbsorbance.Text = String.Empty
        textboxConcentration.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Rebuilds the eight standard rows from the shared arrays. The concentration header marks the
    ''' mode, so the rebuild happens only when coming from Sample mode. The count column shows STD
    ''' for an archived curve; otherwise it shows the number of consecutive non-zero readings, as in
    ''' buttonViewDetial_Click.
    ''' </summary>
    Private Sub radiobuttonStandard_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles radiobuttonStandard.Click
        radiobuttonSample.Enabled = True
        If gridStandards.Columns(1).HeaderText = "Standard conc." Then Exit Sub

        Dim intIndex As Integer
        Dim i As Integer

        groupboxStandards.Text = "Standard"
        gridStandards.Rows.Clear()
        With gridStandards
            .Columns(1).HeaderText = "Standard conc."
            .Columns(2).HeaderText = "#"
            .Columns(3).HeaderText = Choose(gint_ProteinType, "A562", "A595", "A750").ToString() + " (Ave)"

            For intIndex = 0 To 7
                .Rows.Add()
                .Rows(intIndex).Cells(0).Value = "Standard " + intIndex.ToString()
                .Rows(intIndex).Cells(1).Value = gdbl_regression_Concentration(intIndex)
                .Rows(intIndex).Cells(2).Value = 0
                If m_useArchivedCurve Then
                    .Rows(intIndex).Cells(2).Value = "STD"
                Else
                    For i = 1 To 5
                        If gdbl_regression_OpticalDensity(intIndex, i) <> 0 Then
                            .Rows(intIndex).Cells(2).Value += 1
                        Else
                            Exit For
                        End If
                    Next i
                End If

                If gdbl_regression_OpticalDensity(intIndex, 0) = 0 Then
                    .Rows(intIndex).Cells(3).Value = gdbl_regression_OpticalDensity(intIndex, 0)
                Else
                    .Rows(intIndex).Cells(3).Value = String.Format("{0:F4}", gdbl_regression_OpticalDensity(intIndex, 0))
                End If
            Next intIndex
        End With

        buttonResetAll.Enabled = True
        buttonDeleteSelected.Enabled = True
        groupboxSample.Enabled = False
        ' Measure needs blank data at the analysis pixel and no archived curve. Blank, deleting
        ' and archiving also need the standards to be measured here rather than loaded.
        buttonMeasure.Enabled = Convert.ToBoolean(gdbl_tempDataBlank_10mm(mint_pixelValue)) AndAlso Not m_useArchivedCurve
        buttonBlank.Enabled = radiobuttonStandard.Checked AndAlso Not m_useArchivedCurve
        textboxAbsorbance.Text = gridStandards.Rows(0).Cells(3).Value
        textboxConcentration.Text = gridStandards.Rows(0).Cells(1).Value
        buttonDeleteSelected.Enabled = Not m_useArchivedCurve
        btnStandard_Archive.Enabled = Not m_useArchivedCurve
    End Sub

    ''' <summary>
    ''' Top layer: copies the marker bitmap and draws the curves on the copy, scaled to the current
    ''' absorbance maximum. The lower layers stay unchanged, so a later redraw starts clean. Nothing
    ''' is drawn while mint_Records is 0.
    ''' </summary>
    Private Sub Prepare_Spectrum_Curve(Optional ByVal intDepth As Integer = 10)
        Dim g As System.Drawing.Graphics
        Dim bgBitmap1 As Bitmap
        Dim max_absorbance As Single
        On Error Resume Next
        If mint_Records = 0 Then Exit Sub   'No data are available to display

        max_absorbance = nmcMaxAbsorbance.Value

        bgBitmap1 = New Bitmap(BitmapImage_WaveIndication)
        g = Graphics.FromImage(bgBitmap1)
        g.ResetTransform()
        g.ScaleTransform(0.001, 0.001)          'Scale the co-ordinates

        Call gf_drawCurve_Absorbance(g, max_absorbance, CurvePen, 30)
        PictureBox_Spectrum.Image = bgBitmap1
    End Sub

    ''' <summary>
    ''' Puts the sample curve in gdbl_myCurveArray with its concentration on top of the sample list,
    ''' named after textboxSampleID and textboxIDNumber.
    ''' </summary>
    Private Sub Sample_Insert(ByVal dblConcentration As Double)
        ' While fewer than 8 records exist, the grid's fixed eight rows are shifted down by one.
        ' With 3 records, rows 2, 1 and 0 are copied to 3, 2 and 1, which frees row 0. From the
        ' ninth sample on, a new row is inserted at the top instead, and the grid grows.
        If mint_Records < 8 Then
            For i As Integer = mint_Records To 1 Step -1
                For j As Integer = 0 To 3
                    gridStandards.Rows(i).Cells(j).Value = gridStandards.Rows(i - 1).Cells(j).Value
                Next j
            Next i
        Else
            gridStandards.Rows.Insert(0)
            gridStandards.Columns(3).Width = 83
            gridStandards.Enabled = True
        End If
        mint_Records = mint_Records + 1
        ' Column 2 holds the running record number, so the newest row shows the highest.
        gridStandards.Rows(0).Cells(2).Value = mint_Records

        gridStandards.Rows(0).Cells(0).Value = textboxSampleID.Text + " -" + textboxIDNumber.Text
        ' The absorbance is read from gdbl_myCurveArray, so callers must load the curve there
        ' first, as both the measure handler and the history loader do.
        textboxAbsorbance.Text = String.Format("{0:F4}", gdbl_myCurveArray(mint_pixelValue))
        gridStandards.Rows(0).Cells(3).Value = textboxAbsorbance.Text
        textboxConcentration.Text = String.Format("{0:F2}", dblConcentration)
        gridStandards.Rows(0).Cells(1).Value = textboxConcentration.Text
        ' Once samples exist, switching back to Standard mode is blocked until the list is
        ' cleared.
        radiobuttonStandard.Enabled = False
        buttonReport.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the sample and regression state shared with other forms. All three regression arrays
    ''' and the fit results are zeroed, and the sample counter goes to 0. The empty list is marked
    ''' as archived, and Sample mode stays disabled until a new fit exists.
    ''' </summary>
    Private Sub formInitialization()
        textboxIDNumber.Text = 0

        mint_Records = 0
        PictureBox_Spectrum.Image = BitmapImage_WaveIndication

        Call gf_Array_Clean(2)  'myArrayCurve and myArrayCurve_Blank
        gstr_dataForExport = Nothing
        g_curveDictionary.Clear()

        Array.Clear(gdbl_regression_Concentration, 0, gdbl_regression_Concentration.Length)
        Array.Clear(gdbl_regression_OpticalDensity, 0, gdbl_regression_OpticalDensity.Length)
        Array.Clear(gint_regression_availableOD, 0, gint_regression_availableOD.Length)
        gdbl_regressionCoefficient = 0.0R
        gdbl_regressionIntercept = 0.0R
        gdbl_regressionSlope = 0.0R
        gint_regressionPoints = 0

        textboxAbsorbance.Text = ""    'Measured data
        textboxConcentration.Text = ""

        lblRsquared.Text = 0
        buttonMeasure.Enabled = False

        radiobuttonStandard.Enabled = True
        radiobuttonSample.Enabled = False
        gbln_measuredDataArchived = True
    End Sub

    ''' <summary>
    ''' Draws the vertical axis label over the picture. The origin first moves 80 px down, and the
    ''' 270 degree rotation then maps the point (-200, 2) to about (2, 280), so the text starts near
    ''' the left edge 280 px down and reads upward.
    ''' </summary>
    Private Sub PictureBox_Spectrum_Paint(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox_Spectrum.Paint
        e.Graphics.TranslateTransform(0.0F, 80.0F)
        e.Graphics.RotateTransform(270.0F)
        Using labelFont As New Font("Serif", 9)
            e.Graphics.DrawString("Absorbance (1 mm)", labelFont, Brushes.Black, -200, 2)
        End Using
    End Sub

    ''' <summary>
    ''' Clears all regression data and zeroes the standard rows, but keeps Measure's state, which
    ''' formInitialization would otherwise disable. It also drops an archived curve and unlocks the
    ''' grid, loading and blank scans. Nothing happens while there are no regression points.
    ''' </summary>
    Private Sub buttonResetAll_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles buttonResetAll.Click
        If gint_regressionPoints = 0 Then
            Exit Sub
        End If
        Dim intRows As Integer
        Dim buttonMeasureState As Boolean

        buttonMeasureState = buttonMeasure.Enabled
        'Re-initialized the regression data
        Call formInitialization()

        Dim intColumn As Integer
        For intRows = 0 To 7
            For intColumn = 1 To 3
                ' Each write raises CellValueChanged; in Standard mode that sets the matching
                ' gdbl_regression_Concentration entry to 0 as well.
                gridStandards.Rows(intRows).Cells(intColumn).Value = 0
                gridStandards.Rows(intRows).DefaultCellStyle.BackColor = Color.White
            Next
        Next

        textboxConcentration.Text = gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(1).Value.ToString
        textboxAbsorbance.Text = gridStandards.Rows(gridStandards.CurrentRow.Index).Cells(3).Value.ToString
        buttonMeasure.Enabled = buttonMeasureState
        gridStandards.Enabled = True
        btnStandard_Loadting.Enabled = True
        m_useArchivedCurve = False
        buttonBlank.Enabled = Not m_useArchivedCurve
    End Sub

    ''' <summary>
    ''' Discards every reading and flag, columns 0 to 5, of the current standard, zeroes its grid
    ''' cells and refits with the remaining standards. A row with neither an average nor a first
    ''' reading is left alone. Writing 0 into column 1 also zeroes its concentration through
    ''' CellValueChanged.
    ''' </summary>
    Private Sub buttonDeleteSelected_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles buttonDeleteSelected.Click
        Dim i As Integer
        Dim j As Integer
        Dim rowIndex As Integer

        rowIndex = gridStandards.CurrentRow.Index

        gridStandards.Rows(rowIndex).DefaultCellStyle.BackColor = Color.White
        If gdbl_regression_OpticalDensity(rowIndex, 0) = 0 AndAlso _
            gdbl_regression_OpticalDensity(rowIndex, 1) = 0 Then
            Exit Sub
        End If
        For i = 0 To 5
            gint_regression_availableOD(rowIndex, i) = 0
            gdbl_regression_OpticalDensity(rowIndex, i) = 0
        Next

        For j = 1 To 3
            gridStandards.Rows(rowIndex).Cells(j).Value = 0
        Next

        gint_regressionPoints = 0
        For i = 0 To 7
            If gdbl_regression_OpticalDensity(i, 1) <> 0 Then
                gint_regressionPoints = gint_regressionPoints + 1
            End If
        Next
        gdbl_regressionCoefficient = 0
        Call gf_Regression_Equation()

        If gdbl_regressionCoefficient = 0 Then
            lblRsquared.Text = 0
            radiobuttonSample.Enabled = False
        Else
            lblRsquared.Text = String.Format("{0:F4}", gdbl_regressionCoefficient)
            radiobuttonSample.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread, so the UI thread keeps pumping while the stage moves.
    ''' </summary>
    Private Sub bgwMoveBack_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwMoveBack.DoWork
        GPIO_MoveTo(position._x02mm)
    End Sub

    ''' <summary>
    ''' Maps assay index 1, 2 or 3 to 562, 595 or 750 nm, looks up the detector pixel for it and
    ''' sets the plotted range. It then rebuilds the axes and marker layers. The (Ave) header suffix
    ''' follows gbln_isStandard.
    ''' </summary>
    Private Sub ProteinType_Selected(ByVal index As Integer)
        Dim discriptor As String

        mint_waveLength = Choose(index, 562, 595, 750)
        mint_pixelValue = gf_WavelengthToPixel(mint_waveLength)

        With g_MyWindow
            .MinWave = Choose(index, 400, 400, 600)
            .MaxWave = Choose(index, 750, 750, 850)
        End With
        lblAbsorbance.Text = "Abs (" + mint_waveLength.ToString + " nm)"
        If gbln_isStandard Then
            discriptor = " (Ave)"
        Else
            discriptor = ""
        End If
        gridStandards.Columns(3).HeaderText = Choose(index, "A562", "A595", "A750").ToString() + discriptor
        Call Window_Layout()
        Call Show_Wavelength_Indications()
    End Sub

    ''' <summary>
    ''' Keeps gdbl_regression_Concentration in step with column 1 while in Standard mode, including
    ''' programmatic writes. A value that cannot convert to a number throws inside the Try and is
    ''' dropped, which leaves the array entry as it was.
    ''' </summary>
    Private Sub gridStandards_CellValueChanged(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
            Handles gridStandards.CellValueChanged
        Try
            If e.ColumnIndex = 1 And radiobuttonStandard.Checked Then
                textboxConcentration.Text = gridStandards.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                gdbl_regression_Concentration(e.RowIndex) = textboxConcentration.Text
            End If
        Catch Excp As Exception

        End Try
    End Sub

    Private Sub formProteinAssay_Paint(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.PaintEventArgs) _
                        Handles MyBase.Paint
        Dim pxWidth As Integer
        pxWidth = Me.lblR.Location.X - 2

        Dim pxLen As Integer
        pxLen = Me.lblRsquared.Location.X + Me.lblRsquared.Width - Me.lblR.Location.X + 4

        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Blue)
        myPen.Width = 2
    End Sub

    ''' <summary>
    ''' Continues numbering for a sample name already in the list. Rows are newest first, so the
    ''' first row named as the typed text plus a two-character separator holds the latest number.
    ''' For a row Tube -4 and the text Tube the rest is 4, so the next measurement becomes 5. Tubes
    ''' -2 leaves -2, which contains a dash and is rejected. With no match the counter returns to 0.
    ''' </summary>
    Private Sub textboxSampleID_TextChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles textboxSampleID.TextChanged
        Dim str1 As String
        Dim intIndex As Integer
        Dim intTemp As Integer
        If mint_Records = 0 Then
            Exit Sub
        End If

        intTemp = 0
        str1 = ""
        intIndex = 0
        Do While (intTemp <> mint_Records)
            str1 = gridStandards.Rows(intTemp).Cells(0).Value.ToString()
            intIndex = InStr(str1, textboxSampleID.Text)
            If intIndex = 1 AndAlso Len(str1) > Len(textboxSampleID.Text) + 2 Then
                str1 = str1.Substring(Len(textboxSampleID.Text) + 2)
                intIndex = 0
                intIndex = InStr(str1, "-")
                If intIndex = 0 Then
                    textboxIDNumber.Text = str1
                    Exit Sub
                End If
            End If
            intTemp = intTemp + 1
        Loop

        textboxIDNumber.Text = 0

    End Sub

    Private Sub gridStandards_CurrentCellChanged(ByVal sender As Object, _
                ByVal e As System.EventArgs) Handles gridStandards.CurrentCellChanged
        gridStandards_Validated(sender, e)
    End Sub

    Private Sub gridStandards_EditingControlShowing(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) _
                    Handles gridStandards.EditingControlShowing
        AddHandler e.Control.KeyPress, AddressOf gridStandards_KeyPress
    End Sub
    ''' <summary>
    ''' Filters keys typed into the concentration editor: digits, the decimal point and Backspace
    ''' pass, and every other key is swallowed.
    ''' </summary>
    Private Sub gridStandards_KeyPress(ByVal sender As Object, _
             ByVal e As System.Windows.Forms.KeyPressEventArgs) _
             Handles gridStandards.KeyPress
        If Not (IsNumeric(e.KeyChar) OrElse _
        e.KeyChar = "." OrElse e.KeyChar = "."c OrElse e.KeyChar = ControlChars.Back) Then
            e.Handled = True
        End If

        ' allow only one decimal point
        If e.KeyChar = "." AndAlso TypeOf sender Is TextBox AndAlso sender.SelectionLength = 0 _
        AndAlso sender.Text.IndexOf(".") <> -1 Then e.Handled = True

        ' allow only one decimal point
        If e.KeyChar = "." AndAlso TypeOf sender Is TextBox AndAlso sender.SelectionLength <> 0 _
        AndAlso sender.SelectedText.IndexOf(".") = -1 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Normalizes the text of the cell saved by gridStandards_CellClick and writes it back to the
    ''' cell and to textboxConcentration. Empty text becomes 0, a leading point gets a 0 in front,
    ''' and a trailing point is dropped. Leading zeros are removed unless they come just before the
    ''' point, and trailing zeros after the point are trimmed. For example .50 becomes 0.50 and then
    ''' 0.5, and 007 becomes 7.
    ''' </summary>
    Private Sub gridStandards_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridStandards.Validated
        Dim str_temp As String
        Dim indx As Integer
        str_temp = gridStandards.Rows(cell_rowID).Cells(cell_collumnID).Value
        indx = 0
        If "" = str_temp Then str_temp = 0
        indx = str_temp.IndexOf(".")
        If 0 = indx Then
            str_temp = "0" + str_temp
        ElseIf (indx = str_temp.Length - 1) Then
            str_temp = str_temp.Substring(0, indx)
        End If

        ' Stops when the point sits at index 1, which keeps a single 0 in front of it.
        Do While ("0" = str_temp.Substring(0, 1)) AndAlso (str_temp.Length > 1) AndAlso (1 <> str_temp.IndexOf("."))
            str_temp = str_temp.Substring(1)
        Loop

        indx = str_temp.IndexOf(".")
        Do While (0 < indx AndAlso indx < str_temp.Length - 1) AndAlso ("0" = str_temp.Substring(str_temp.Length - 1, 1) OrElse "." = str_temp.Substring(str_temp.Length - 1, 1))
            str_temp = str_temp.Substring(0, str_temp.Length - 1)
        Loop
        gridStandards.Rows(cell_rowID).Cells(cell_collumnID).Value = str_temp
        textboxConcentration.Text = str_temp
    End Sub

    ''' <summary>
    ''' Replaces the standards with a curve read from a .std file, after a confirmation when points
    ''' already exist. The file must carry this assay's method name. Its averages go into both
    ''' column 0 and column 1 of gdbl_regression_OpticalDensity, so code that counts points by a
    ''' non-zero first reading treats each standard as measured. The fit then runs on all eight, and
    ''' the grid, Measure, Blank and Delete stay locked until Reset All clears m_useArchivedCurve.
    ''' </summary>
    Private Sub btnStandard_Loadting_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) Handles btnStandard_Loadting.Click
        If 0 < gint_regressionPoints Then
            If System.Windows.Forms.MessageBox.Show("All Data will be distroyed. " + _
                                                    "Continue?", "Loading Standard Curve", _
                                                System.Windows.Forms.MessageBoxButtons.YesNo, _
                                                System.Windows.Forms.MessageBoxIcon.Warning) _
                                                = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim myOpenDialog As System.Windows.Forms.OpenFileDialog

        myOpenDialog = New System.Windows.Forms.OpenFileDialog()
        myOpenDialog.InitialDirectory = gstr_archiveFolder_Source
        myOpenDialog.Filter = "*.std|*.std|All Files|*.*"
        myOpenDialog.FilterIndex = 1
        myOpenDialog.RestoreDirectory = True
        mstr_pathStandardCurve = String.Empty
        If myOpenDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            mstr_pathStandardCurve = myOpenDialog.FileName
            myOpenDialog = Nothing
        Else
            myOpenDialog = Nothing
            mstr_pathStandardCurve = String.Empty
            Exit Sub
        End If

        Dim icount As Integer
        Dim fileNumber As Integer
        Dim strTemp As String

        Try
            fileNumber = FreeFile()
            Call FileOpen(fileNumber, mstr_pathStandardCurve, OpenMode.Binary, OpenAccess.Read, OpenShare.LockRead)
            ' FileGet fills the structure in field order, matching what btnStandard_Archive_Click
            ' wrote with FilePut, so both sides must keep the StandardCurve layout in step.
            FileGet(fileNumber, m_StandardCurve)
            FileClose()

            If m_ProteinName <> m_StandardCurve.method Then
                strTemp = "Filed to load data." + vbCr + vbCrLf
                System.Windows.Forms.MessageBox.Show(strTemp + "Wrong file being selected.", "Loading", _
                 Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Readings and ignore flags of the old standards go too, so every row of the loaded
            ' curve takes part in its fit.
            Array.Clear(gdbl_regression_Concentration, 0, gdbl_regression_Concentration.Length)
            Array.Clear(gdbl_regression_OpticalDensity, 0, gdbl_regression_OpticalDensity.Length)
            Array.Clear(gint_regression_availableOD, 0, gint_regression_availableOD.Length)
            For icount = 0 To 7
                gdbl_regression_Concentration(icount) = m_StandardCurve.concentration(icount)
                gdbl_regression_OpticalDensity(icount, 0) = m_StandardCurve.absorbance(icount)
                gdbl_regression_OpticalDensity(icount, 1) = m_StandardCurve.absorbance(icount)
            Next

            With gridStandards
                For icount = 0 To 7
                    .Rows(icount).Cells(1).Value = gdbl_regression_Concentration(icount)
                    .Rows(icount).Cells(2).Value = "STD"
                    .Rows(icount).Cells(3).Value = String.Format("{0:F4}", gdbl_regression_OpticalDensity(icount, 0))
                Next
                textboxConcentration.Text = .Rows(gridStandards.CurrentRow.Index).Cells(1).Value.ToString
                textboxAbsorbance.Text = .Rows(gridStandards.CurrentRow.Index).Cells(3).Value.ToString
                gdbl_regressionCoefficient = 0
                gint_regressionPoints = 8
                Call gf_Regression_Equation()
                lblRsquared.Text = String.Format("{0:F4}", gdbl_regressionCoefficient)
                radiobuttonSample.Enabled = True
            End With
            m_useArchivedCurve = True
            buttonDeleteSelected.Enabled = False
            buttonMeasure.Enabled = False
            buttonBlank.Enabled = False
            gridStandards.Enabled = False
            btnStandard_Archive.Enabled = False

        Catch exp As Exception
            System.Windows.Forms.MessageBox.Show(exp.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        Finally
            ' FileClose with no arguments closes every file opened with FileOpen, so this also
            ' covers the paths that fail before the first close.
            FileClose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current standards to a .std file for the load handler: the assay name, plus each
    ''' row's concentration and its averaged absorbance from column 0. A cancelled dialog only shows
    ''' a warning. Loading is enabled again once a file has been written.
    ''' </summary>
    Private Sub btnStandard_Archive_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnStandard_Archive.Click
        Dim mySaveDialog As System.Windows.Forms.SaveFileDialog = New Windows.Forms.SaveFileDialog

        mySaveDialog.InitialDirectory = gstr_archiveFolder_Source
        mySaveDialog.Filter = "standard files (*.std)|*.std|All files (*.*)|*.*"
        mySaveDialog.FilterIndex = 1
        mySaveDialog.FileName = String.Empty
        If mySaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mstr_pathStandardCurve = mySaveDialog.FileName
        Else
            'Display a message to the user and exit the sub
            System.Windows.Forms.MessageBox.Show("No file name. Filed to save data.", "Save File", _
                                        Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            mySaveDialog = Nothing
            Exit Sub
        End If

        Dim icount As Integer
        Dim fileNumber As Integer

        Try
            m_StandardCurve.method = m_ProteinName
            For icount = 0 To 7
                m_StandardCurve.concentration(icount) = gdbl_regression_Concentration(icount)
                m_StandardCurve.absorbance(icount) = gdbl_regression_OpticalDensity(icount, 0)
            Next

            fileNumber = FreeFile()
            Call FileOpen(fileNumber, mstr_pathStandardCurve, OpenMode.Binary, OpenAccess.Write, OpenShare.LockRead)
            FilePut(fileNumber, m_StandardCurve)
            FileClose()
            System.Windows.Forms.MessageBox.Show("Standard Curve has been archived.", gstr_modelName, _
                                                    System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk)
            btnStandard_Loadting.Enabled = True

        Catch exp As System.Exception
            System.Windows.Forms.MessageBox.Show(exp.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

        Finally
            FileClose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets gbln_isScanFinished when the stage move ends. The scan handlers also wait on
    ''' bgwMoveBack.IsBusy before scanning.
    ''' </summary>
    Private Sub bgwMoveBack_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwMoveBack.RunWorkerCompleted
        gbln_isScanFinished = True
    End Sub

End Class
