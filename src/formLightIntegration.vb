' Runs a light-intensity check of a spectrometer against stored standard spectra, on two tabs: a
' 220–360 nm low range and a 200–900 nm full range. At load, each tab's standard curve is read
' from a binary file and drawn onto a background bitmap. A check scans at the integration time
' typed for the active tab and draws the measured curve over that background. Each scan adds a
' grid row and updates a pass/fail verdict for intensity and for repeatability. The shared
' wavelength window, the global curve array and the current tab index are set before any drawing,
' because every drawing routine reads them.
#Region " Imports "
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO

Imports Microsoft.Office.Interop
#End Region

Public Class formLightIntegration

#Region " Members Variable : Common Declaration "


    ''' <summary>
    ''' Buffer for one standard spectrum in pixel order. Load_Data fills its first 901 entries, and
    ''' WaveCurve reads the first g_numberOfPixels of them.
    ''' </summary>
    Private dblData_Standard(4100) As Double
    Private iRangeLow, iRangeHigh As Integer

    ''' <summary>
    ''' Wavelength limits in nm, indexed by tab. Column 0 is the lower bound and column 1 the upper,
    ''' so tab 0 spans 220–360 and tab 1 spans 200–900. These limits feed both g_MyWindow and the
    ''' bounds of nmcWave.
    ''' </summary>
    Dim mint_WaveRange(1, 1) As Integer

#End Region

#Region " Members Variable : Common Declaration Calibration Items"


    Dim bgimage As Bitmap
    Dim bggraphic As Graphics

    Private bgimagechart As Bitmap
    Private bggraphicchart As Graphics
    ''' <summary>
    ''' The last marker bitmap made for each tab by Show_Wavelength_Indications. It is kept so that
    ''' bitmap can be disposed when the next one replaces it.
    ''' </summary>
    Private Array_Indication_Image(1) As Bitmap

    ''' <summary>
    ''' The two PictureBoxes, one per tab, in tab order. The code indexes them by intTabPagesIndex.
    ''' </summary>
    Dim Array_Picture As ArrayList = New ArrayList
    Dim Array_New_IntegrationBox As ArrayList = New ArrayList
    Dim Array_Current_IntegrationBox As ArrayList = New ArrayList


    ''' <summary>
    ''' Stays False until both control lists are filled. All_TextBox_TextChanged indexes those
    ''' lists, so it must not run before then.
    ''' </summary>
    Dim ArrayCreated As Boolean = False

    Dim Array_Background_Image_StandardCurve_10mm(1) As Image
    Dim Array_Background_Image_StandardCurve_02mm(1) As Image
    Dim Array_Integration_Image_10mm(1) As Image
    Dim Array_Integration_Image_02mm(1) As Image


    ''' <summary>
    ''' Frame-only images built by WaveCurve with no curve on them. Factory mode uses these instead
    ''' of the standard-curve images.
    ''' </summary>
    Dim Array_Background_Image_Clean(1) As Image
    Dim Array_Integration_Image_10mm_Clean(1) As Image
    Dim Array_Integration_Image_02mm_Clean(1) As Image

    ''' <summary>
    ''' Index of the tab that the drawing and data routines act on. Collecting_Images changes it
    ''' while looping, so any caller must set it again afterwards.
    ''' </summary>
    Dim intTabPagesIndex As Integer = 0


    Private NewCheckData(1, 1) As Boolean
    Private newIntegrationData(1, 1) As Integer
    ''' <summary>
    ''' Integration time per tab. Row 1 is the row read back when a tab is shown and written when
    ''' Apply is pressed. Column 0 holds the 360 value and column 1 the 850 value.
    ''' </summary>
    Private currentIntegrationData(1, 1) As Integer
    Private nonNumberEntered As Boolean = False

#End Region

#Region " Members Variable : Report "

    Const IntensityAbsoluteError As Single = 0.3

    ''' <summary>
    ''' Largest allowed relative spread, (max − min) / max, between measurements before the
    ''' repeatability verdict turns to Fail.
    ''' </summary>
    Const IntensityRelatedError As Single = 0.2
    ''' <summary>
    ''' Running extremes of the judged intensity since the last formInitialization.
    ''' </summary>
    Dim maxIntensity, minIntensity As Single

    ''' <summary>
    ''' Count of checks since the last formInitialization. Data_Displaying reads it before
    ''' buttonCheck_Click increments it, so a value of 0 marks the first measurement.
    ''' </summary>
    Private intNumberOfMeasurement As Integer = 0

    ''' <summary>
    ''' Upper and lower scale values passed to the frame and curve drawing for the listed detectors.
    ''' chkNoise_CheckedChanged switches them to 500/100 for noise viewing.
    ''' </summary>
    Private m_intMaxIntensity As Integer = 70000
    Private m_intMinIntensity As Integer = 10000

#End Region


#Region " Component Control "

#Region " Form Motion "
    Private Sub formLightIntegration_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Resets the check state and shows the main menu again, so closing this form returns the
        ' user to it.
        formInitialization()
        formMainMenu.Show()
        formMainMenu.BringToFront()
    End Sub

    Private Sub formLightIntegration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close, and the form stays open.
        If MessageBox.Show("Are you sure to exit " & Me.Text & " application?", _
           "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub formLightIntegration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Writes the method name with a timestamp to the log.
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' update the time and date
        lblClock.Text = CType(Now, String) 'Display the clock.
        chkNoise.Checked = False
        ' The noise option appears only in engineer mode, and it always starts unchecked.
        chkNoise.Visible = gbln_isEngineerMode
        ''''''''''''''''''''''''''''''''''''''''''''''
        '    Updating the mode setting
        ''''''''''''''''''''''''''''''''''''''''''''''

        ' Mode Setting
        If gint_operatingMode = OperatingMode.FACTORY Then
            ' Factory mode hides the report button and the customer intensity group. Production
            ' mode shows the target labels and copies the stored boxcar width and scans-to-average
            ' into the engineer controls.
            buttonReport.Enabled = False
            grpIntensity_Customer.Visible = False
        ElseIf gint_operatingMode = OperatingMode.PRODUCTION Then
            LabelLowTarget.Visible = True
            LabelFullTarget.Visible = True
            LabelFullReference.Visible = True
            grpIntensity_Customer.Visible = True
            ' update the parameter value with setting value
            nmcBoxcarWidth.Value = gint_boxcarWidth
            nmcScanToAverage.Value = gint_scansToAverage_Measure

        End If


        ' Assign value to the variable
        mint_WaveRange(0, 0) = 220
        mint_WaveRange(0, 1) = 360
        mint_WaveRange(1, 0) = 200
        mint_WaveRange(1, 1) = 900


        ' These texts show the Pass limits that Data_Displaying applies: 10000–50000 for tab 0 and
        ' 3000–50000 for tab 1.
        LabelLowTarget.Text = "Targer Intensity Value ( @ 260 )  :  " & 10000.0F & "  --  " & 50000.0F

        LabelFullTarget.Text = "Targer Intensity Value ( @ 550 )  :  " & 3000.0F & "  --  " & 50000.0F

        Create_Pic_Array()
        Create_Integration_Array()
        ArrayCreated = True


        Collecting_Images()

        Dim intLoopIndex As Integer = 0

        ' Both rows start from the detector's stored 360 and 850 integration times.
        currentIntegrationData(1, 0) = g_detectorConnected.lightIntegrationTime360
        currentIntegrationData(0, 0) = g_detectorConnected.lightIntegrationTime360
        currentIntegrationData(1, 1) = g_detectorConnected.lightIntegrationTime850
        currentIntegrationData(0, 1) = g_detectorConnected.lightIntegrationTime850


        '==================================
        '
        '   Set data grid
        '
        '---------------------------------
        With gridRecord
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            .Enabled = False
        End With
        '===================================

        ' Start showing the different tabpages 
        TabControl.SelectedIndex = 0
        '  assign the first one 
        intTabPagesIndex = TabControl.SelectedIndex
        ' Calling forInitial
        formInitialization()

        ' Setting SelectedIndex to a value it already has does not raise the event, so the handler
        ' is called directly to draw the first tab.
        TabControl_SelectedIndexChanged(sender, e) ' Disply image at start
        textboxCurrent360.Text = g_detectorConnected.lightIntegrationTime360
        textboxCurrent850.Text = g_detectorConnected.lightIntegrationTime850

        Dim sngTempData As Single

        ' Adding initialzation for Wavelength Differences table
        lblWaveA1.Text = "230"
        lblWaveA2.Text = "260"
        lblWaveA3.Text = "280"
        ' A wavelength is converted to its pixel and back, so the label shows the calibrated
        ' wavelength of the pixel actually used. It has three decimals, for example 260.123 rather
        ' than 260.
        sngTempData = gf_PixelToWavelength(gf_WavelengthToPixel(230))
        lblWave1.Text = String.Format("{0:F3}", sngTempData)
        sngTempData = gf_PixelToWavelength(gf_WavelengthToPixel(260))
        lblWave2.Text = String.Format("{0:F3}", sngTempData)
        sngTempData = gf_PixelToWavelength(gf_WavelengthToPixel(280))
        lblWave3.Text = String.Format("{0:F3}", sngTempData)
        Show_Wavelength_Indications()

    End Sub

#End Region

#Region " Calibration Curve "

    ''' <summary>
    ''' Draws the frame for the current g_MyWindow and keeps it as the tab's clean background. It
    ''' then draws the loaded standard spectrum onto a copy and returns that copy. The result
    ''' depends on whatever Load_Data last put in dblData_Standard.
    ''' </summary>
    Private Function WaveCurve() As Image
        Const Solarmax As Integer = 70

        bgimage = New Bitmap(CInt(g_MyWindow.Width), CInt(g_MyWindow.Height))
        bggraphic = Graphics.FromImage(bgimage)
        ' select the maximum intensity value according to the current detector 


        If "USB4000" = wrapper.getName(0) Or "USB2000+" = wrapper.getName(0) Then
            gf_drawFrame(bggraphic, 0, m_intMaxIntensity, m_intMinIntensity)
        ElseIf ("USB2000" = wrapper.getName(0)) And gbln_isEngineerMode Then
            gf_drawFrame(bggraphic, 0, 4100, 1000)

        End If


        Array_Background_Image_Clean(intTabPagesIndex) = bgimage

        Dim x0 As Integer

        x0 = gf_WavelengthToPixel(g_MyWindow.MinWave)

        ' Overwrites the shared curve array with the scaled standard data. The intensity readout
        ' therefore shows standard values until a check replaces them.
        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)
        For j As Integer = 0 To g_numberOfPixels - 1
            ' Scales raw counts so 60000 maps to 70, the same top value passed as Solarmax below.
            ' For example, 30000 becomes 35 and 6000 becomes 7.
            gdbl_myCurveArray(j) = dblData_Standard(j) * 70 / 60000
        Next

        bgimagechart = New Bitmap(bgimage)
        bggraphicchart = Graphics.FromImage(bgimagechart)


        bggraphicchart.ResetTransform()
        ' The drawing helpers work in units 1000 times larger than pixels, so this scale of 0.001
        ' brings them back to pixel size.
        bggraphicchart.ScaleTransform(0.001, 0.001)
        Dim mytempPen As System.Drawing.Pen
        mytempPen = New System.Drawing.Pen(Brushes.YellowGreen)
        mytempPen.Width = 1
        mytempPen.LineJoin = LineJoin.Bevel

        ' draw whole graph.
        gf_drawCurve_Standard(bggraphicchart, Solarmax, mytempPen, 0)
        Return bgimagechart

    End Function

#End Region

#Region " System Time Ticking "

    Private Sub SystemTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemTimer.Tick
        lblClock.Text = CType(Now, String)
    End Sub

#End Region

#Region " Pic Array "
    ''' <summary>
    ''' The order of the picture list sets which picture belongs to each tab: index 0 is the
    ''' nucleic-acid picture and index 1 the UV-VIS picture.
    ''' </summary>
    Private Sub Create_Pic_Array()
        Array_Picture.Add(PicNucleicAcid)
        Array_Picture.Add(PicUV_VIS)
    End Sub
#End Region

#Region " Integration Array  "
    ''' <summary>
    ''' Index 0 of each list is the 360 control and index 1 the 850 control, matching the tab order.
    ''' The first list holds the editable new-time boxes. The second holds the boxes that show the
    ''' applied time.
    ''' </summary>
    Private Sub Create_Integration_Array()
        Array_New_IntegrationBox.Add(textboxCurrent360)
        Array_New_IntegrationBox.Add(textboxCurrent850)

        Array_Current_IntegrationBox.Add(textbox360)
        Array_Current_IntegrationBox.Add(textbox850)
    End Sub
#End Region

#Region " Tab PAGE Change and Ticks "
    ''' <summary>
    ''' Resets the check state, then fills the wavelength labels and the nmcWave range for the new
    ''' tab. It points g_MyWindow at the tab's range and picture size, shows the tab's image and
    ''' refreshes the marker and the intensity readout.
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        ' Current Tabpage index 
        intTabPagesIndex = TabControl.SelectedIndex
        ' Calling formInitialization 
        formInitialization()

        If intTabPagesIndex = 0 Then

            gridRecord.Columns(0).Visible = True
            gridRecord.Columns(4).Visible = False
            lblWaveA4.Text = "340"
            lblWave4.Text = gf_PixelToWavelength(gf_WavelengthToPixel(340)).ToString("0.000")
            lblWaveA5.Text = "350"
            lblWave5.Text = gf_PixelToWavelength(gf_WavelengthToPixel(350)).ToString("0.000")

            ' Minimum and Maximum are set before Value, so that 260 or 550 falls inside the new
            ' range when it is assigned. The Value change raises nmcWave_ValueChanged.
            nmcWave.Minimum = mint_WaveRange(0, 0)
            nmcWave.Maximum = mint_WaveRange(0, 1)
            nmcWave.Value = 260
            lblWaveI4.Text = 340
            lblWaveI5.Text = 350

        Else

            gridRecord.Columns(0).Visible = False
            gridRecord.Columns(4).Visible = True

            lblWaveA4.Text = "350"
            lblWave4.Text = gf_PixelToWavelength(gf_WavelengthToPixel(350)).ToString("0.000")
            lblWaveA5.Text = "550"
            lblWave5.Text = gf_PixelToWavelength(gf_WavelengthToPixel(550)).ToString("0.000")

            nmcWave.Minimum = mint_WaveRange(1, 0)
            nmcWave.Maximum = mint_WaveRange(1, 1)
            nmcWave.Value = 550
            lblWaveI4.Text = 350
            lblWaveI5.Text = 550
        End If

        ' g_MyWindow is shared by every drawing call. It must describe the shown tab before the
        ' marker is redrawn below.
        g_MyWindow.MinWave = mint_WaveRange(intTabPagesIndex, 0)
        g_MyWindow.MaxWave = mint_WaveRange(intTabPagesIndex, 1)
        g_MyWindow.Width = Array_Picture(intTabPagesIndex).Width
        g_MyWindow.Height = Array_Picture(intTabPagesIndex).Height
        ' Production mode shows the image that holds the measured curve. Other modes show the
        ' frame-only image.
        If gint_operatingMode = OperatingMode.PRODUCTION Then
            Array_Picture(intTabPagesIndex).image = Array_Integration_Image_10mm(intTabPagesIndex)
        Else
            Array_Picture(intTabPagesIndex).image = Array_Integration_Image_10mm_Clean(intTabPagesIndex)
        End If
        Array_Current_IntegrationBox(intTabPagesIndex).Text() = currentIntegrationData(1, intTabPagesIndex)

        'UPDATE INDICATION
        Show_Wavelength_Indications()


        ' Reads the curve at the pixel for the selected wavelength. After a failed scan the array
        ' is Nothing, and the readout keeps its old text.
        Dim wave As Integer = gf_WavelengthToPixel(Convert.ToInt32(nmcWave.Value))
        If gdbl_myCurveArray IsNot Nothing Then
            Dim value As Double = gdbl_myCurveArray(wave)
            txtIntensity.Text = String.Format("{0:F0}", value)
        End If

    End Sub
#End Region

#Region " Command Button >>> [View_Filters] "

    ''' <summary>
    ''' Loads each tab's standard file from the source archive folder and builds its curve image.
    ''' For tab 0 it uses StandardLow.dat with the 220–360 window; for tab 1 it uses
    ''' StandardFull.dat with the 200–900 window. If a file is missing, a message is shown and the
    ''' loop stops, so the images for that tab and any later tab stay unset.
    ''' </summary>
    Private Sub Collecting_Images()
        Dim CheckDataFilePath As String = ""
        Dim intLoopIndex As Integer
        For intLoopIndex = 0 To 1
            ' The shared index is set so that WaveCurve stores the clean background under the
            ' right tab. After the loop it is left at 1.
            intTabPagesIndex = intLoopIndex
            Select Case intLoopIndex
                Case 0
                    CheckDataFilePath = "StandardLow.dat"
                Case 1
                    CheckDataFilePath = "StandardFull.dat"
            End Select
            g_MyWindow.MinWave = mint_WaveRange(intTabPagesIndex, 0)
            g_MyWindow.MaxWave = mint_WaveRange(intTabPagesIndex, 1)
            g_MyWindow.Width = Array_Picture(intLoopIndex).Width
            g_MyWindow.Height = Array_Picture(intLoopIndex).Height

            CheckDataFilePath = gstr_archiveFolder_Source + "\" + CheckDataFilePath
            Dim alarmInfo As String
            If Not File.Exists(CheckDataFilePath) Then
                alarmInfo = "File Not Exist!"
                MessageBox.Show(alarmInfo, _
                       gstr_modelNumber, _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Load_Data(CheckDataFilePath)
            Array_Background_Image_StandardCurve_10mm(intLoopIndex) = WaveCurve()
            ' The integration image starts as a reference to the standard-curve image. A later
            ' Chart_Plot draws on a copy, so the standard image stays unchanged.
            Array_Integration_Image_10mm(intLoopIndex) = Array_Background_Image_StandardCurve_10mm(intLoopIndex)
        Next
        intLoopIndex = 0

    End Sub


    ''' <summary>
    ''' Reads 901 consecutive doubles from the binary file into dblData_Standard, starting at index
    ''' 0. The stream is closed in Finally even if a read fails, for example when the file ends
    ''' early.
    ''' </summary>
    Private Sub Load_Data(ByVal file_name As String)
        Dim FS1 As New FileStream(file_name, FileMode.OpenOrCreate, FileAccess.Read)
        Dim myreader As New BinaryReader(FS1)
        Dim j As Integer = 0

        Try
            For j = 0 To 900
                dblData_Standard(j) = myreader.ReadDouble()
            Next
        Finally
            If Not FS1 Is Nothing Then   ' Close the file...
                FS1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the check results and redraws the marker on the restored background. The readout then
    ''' shows whatever the shared curve array holds.
    ''' </summary>
    Private Sub buttonClearCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClearCheck.Click

        formInitialization()
        Show_Wavelength_Indications()

        Dim wave As Integer = gf_WavelengthToPixel(Convert.ToInt32(nmcWave.Value))
        If gdbl_myCurveArray IsNot Nothing Then
            Dim value As Double = gdbl_myCurveArray(wave)

            txtIntensity.Text = String.Format("{0:F0}", value)
        End If

    End Sub

    ''' <summary>
    ''' Validates the new integration time and scans with it. The noise array is subtracted from the
    ''' raw pixels to give the curve, which is then plotted and recorded. The form is disabled
    ''' during the scan, and each early exit enables it again.
    ''' </summary>
    Private Sub buttonCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCheck.Click
        On Error Resume Next
        Me.Enabled = False

        intTabPagesIndex = TabControl.SelectedIndex

        g_MyWindow.MinWave = mint_WaveRange(intTabPagesIndex, 0)
        g_MyWindow.MaxWave = mint_WaveRange(intTabPagesIndex, 1)
        g_MyWindow.Width = Array_Picture(intTabPagesIndex).Width
        g_MyWindow.Height = Array_Picture(intTabPagesIndex).Height

        Dim iAverage As Integer = 1
        ' The stored boxcar width and common scan count are used unless engineer mode is on, in
        ' which case the numeric controls set them.
        Dim iBoxWidth As Integer = gint_boxcarWidth
        Dim iScanAverage As Integer = gint_scansToAverage_Common

        If gbln_isEngineerMode Then
            iBoxWidth = nmcBoxcarWidth.Value
            iScanAverage = nmcScanToAverage.Value
        End If

        Dim myIntegrationTime As Integer
        ' The text is converted implicitly to an integer. The range check below compares it with
        ' the detector minimum and maximum reported by the wrapper.
        myIntegrationTime = Array_New_IntegrationBox(intTabPagesIndex).Text()
        '<<<<<<<<<<<<<<<< Check Integration Time range >>>>>>>>>>>>>>>>>>
        Dim myMessage As String
        Dim gidxTemp As Integer
        If myIntegrationTime < wrapper.getMinimumIntegrationTime(0) _
        OrElse myIntegrationTime > wrapper.getMaximumIntegrationTime(0) Then
            gidxTemp = 1
        Else
            gidxTemp = 0
        End If
        If gidxTemp Then
            myMessage = "NEW Integration Value is out of range. (" + wrapper.getMinimumIntegrationTime(0).ToString + " - " + wrapper.getMaximumIntegrationTime(0).ToString + ")"
            MessageBox.Show(myMessage, _
               gstr_modelNumber, _
               MessageBoxButtons.OK, _
               MessageBoxIcon.Exclamation)
            Array_New_IntegrationBox(intTabPagesIndex).select()
            Array_New_IntegrationBox(intTabPagesIndex).selectall()
            Me.Enabled = True
            Exit Sub
        End If
        ' the display should be refreshed before starting scanning 
        Me.Refresh()
        ' The noise array is zeroed before scanning, so the subtraction below uses only what this
        ' scan writes into it, or zeros.
        Array.Clear(gdbl_tempDataNoise_10mm, 0, gdbl_tempDataNoise_10mm.Length)
        ' With the noise option checked, a plain spectrum is taken and its result is not checked.
        ' Otherwise gf_Scan_Integration is called with mode 4, and a False result aborts the check
        ' and clears the curve array.
        If chkNoise.Checked Then
            wrapper_getSpectrum(myIntegrationTime, iBoxWidth, iScanAverage)
        Else
            If gf_Scan_Integration(4, myIntegrationTime, iBoxWidth, iScanAverage) = False Then
                myMessage = "Data Scan was failed."
                MessageBox.Show(myMessage, _
                       gstr_modelNumber, _
                       MessageBoxButtons.OK, _
                       MessageBoxIcon.Hand)
                gdbl_myCurveArray = Nothing
                Me.Enabled = True
                Exit Sub
            End If
        End If

        If gint_operatingMode = OperatingMode.PRODUCTION Then
            ' The new time is recorded only in production mode, from the text of the active tab's
            ' box.
            NewCheckData(1, intTabPagesIndex) = True
            newIntegrationData(1, intTabPagesIndex) = CType(Array_New_IntegrationBox(intTabPagesIndex).Text, Integer)
        End If

        ReDim gdbl_myCurveArray(g_numberOfPixels - 1)
        Dim i As Integer = 0
        For i = 0 To g_numberOfPixels - 1

            ' Each curve point is the raw pixel minus its noise value. For example, raw 12000 with
            ' noise 300 gives 11700.
            gdbl_myCurveArray(i) = pixels(i) - gdbl_tempDataNoise_10mm(i)

        Next

        If gint_operatingMode = OperatingMode.PRODUCTION Then
            Chart_Plot(Array_Integration_Image_10mm(intTabPagesIndex))
        Else
            Chart_Plot(Array_Integration_Image_10mm_Clean(intTabPagesIndex))
        End If

        ' Data_Displaying must run before the counter increments, because it treats a count of 0
        ' as the first measurement.
        Call Data_Displaying()

        intNumberOfMeasurement += 1
        ' Marks the screen as having unsaved graphics.
        gbln_graphicArchived = False


        Show_Wavelength_Indications()

        Dim wave As Integer = gf_WavelengthToPixel(Convert.ToInt32(nmcWave.Value))
        If gdbl_myCurveArray IsNot Nothing Then
            Dim value As Double = gdbl_myCurveArray(wave)
            txtIntensity.Text = String.Format("{0:F0}", value)
        End If
        Me.Enabled = True

    End Sub


#End Region

#Region " Update NEW_Integration TextBox "

    ''' <summary>
    ''' Keeps the new-time table in step with the active tab's box as keys are released.
    ''' </summary>
    Private Sub textboxCurrent_KeyUp(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs) _
      Handles textboxCurrent850.KeyUp, textboxCurrent360.KeyUp

        newIntegrationData(1, intTabPagesIndex) = CType(Array_New_IntegrationBox(intTabPagesIndex).Text, Integer)
    End Sub


#End Region

#Region " New_Integration "

    Private Sub All_TextBox_TextChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles textboxCurrent850.TextChanged, textboxCurrent360.TextChanged


        If ArrayCreated = False Then Exit Sub

        ' Only the active tab's box is checked, not the sender. An emptied box becomes "0" so
        ' later integer conversions have a number to read.
        If Array_New_IntegrationBox(intTabPagesIndex).Text = "" Then
            Array_New_IntegrationBox(intTabPagesIndex).Text = "0"
        End If

    End Sub

    Private Sub All_TextBox_KeyPress(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.KeyPressEventArgs) _
       Handles textboxCurrent850.KeyPress, textboxCurrent360.KeyPress

        ' Lets through only digits and Backspace. The decimal point passes this test but is
        ' blocked below, so only whole numbers can be typed.
        If (Not IsNumeric(e.KeyChar)) AndAlso (e.KeyChar <> "."c) AndAlso (e.KeyChar <> Chr(Keys.Back)) Then
            e.Handled = True
        End If


        ' When nothing is selected, the text is capped at 9 characters. With a selection, typing
        ' replaces it and is allowed.
        If (IsNumeric(e.KeyChar)) AndAlso (sender.SelectionLength = 0) AndAlso (sender.Text.Length = 9) Then
            e.Handled = True
        End If

        ' TO DETERMINE WHETHER THE "." IS PREVIOUSLY ENTERED AT PROPER LOCATION
        If e.KeyChar = "." Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region " Control and Sub Component "

    ''' <summary>
    ''' Both Apply buttons act on the active tab, not on which button was pressed. The tab's new
    ''' time is copied to the applied box, to the detector setting and to row 1 of
    ''' currentIntegrationData.
    ''' </summary>
    Private Sub buttonApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles buttonApply850.Click, buttonApply360.Click

        Select Case intTabPagesIndex

            Case 0

                textbox360.Text = textboxCurrent360.Text

                g_detectorConnected.lightIntegrationTime360 = textboxCurrent360.Text
                currentIntegrationData(1, intTabPagesIndex) = g_detectorConnected.lightIntegrationTime360

            Case 1

                textbox850.Text = textboxCurrent850.Text

                g_detectorConnected.lightIntegrationTime850 = textboxCurrent850.Text
                currentIntegrationData(1, intTabPagesIndex) = g_detectorConnected.lightIntegrationTime850


        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Reads the curve at the pixels nearest 230, 260, 280, 340, 350 and 550 nm. It adds a row at
    ''' the top of the grid and updates the labels. It then judges one value against the tab's
    ''' limits and the spread against IntensityRelatedError.
    ''' </summary>
    Public Sub Data_Displaying()

        ' assign index for each wavelength and 
        ' retrieve the intensity value
        Dim pixel230, pixel260, pixel280, pixel340, pixel350, pixel550 As Integer
        pixel230 = gf_WavelengthToPixel(230)
        pixel260 = gf_WavelengthToPixel(260)
        pixel280 = gf_WavelengthToPixel(280)
        pixel340 = gf_WavelengthToPixel(340)
        pixel350 = gf_WavelengthToPixel(350)
        pixel550 = gf_WavelengthToPixel(550)

        Dim data1, data2, data3, data4, data5, data6 As Double
        Dim sngLowLimit, sngHighLimit As Single

        data1 = gdbl_myCurveArray(pixel230)
        data2 = gdbl_myCurveArray(pixel260)
        data3 = gdbl_myCurveArray(pixel280)
        data4 = gdbl_myCurveArray(pixel340)
        data5 = gdbl_myCurveArray(pixel350)
        data6 = gdbl_myCurveArray(pixel550)

        ' insert a new row with index (0)

        gridRecord.Rows.Insert(0)


        ' Tab 0 fills cells 0–3 with 230, 260, 280 and 350, and judges the 260 value. Tab 1 fills
        ' cells 1–4 with 260, 280, 350 and 550, and judges the 550 value. Cell 5 gets the spread.
        If intTabPagesIndex = 0 Then
            gridRecord.Rows.Item(0).Cells(0).Value = Int(data1)
            gridRecord.Rows.Item(0).Cells(1).Value = Int(data2)
            gridRecord.Rows.Item(0).Cells(2).Value = Int(data3)
            gridRecord.Rows.Item(0).Cells(3).Value = Int(data5)
            lblIntensity1.Text = data1.ToString("0")
            lblIntensity2.Text = data2.ToString("0")
            lblIntensity3.Text = data3.ToString("0")
            lblIntensity4.Text = data4.ToString("0")
            lblIntensity5.Text = data5.ToString("0")
            ' the same data should be passed in
            ' since the channel 340 is omited for the new dll
            ' ========================================

            data4 = data2


            ' Pass needs the judged value within the limits, boundaries included. For example,
            ' 8000 fails on tab 0 (limit 10000) but passes on tab 1 (limit 3000).
            sngLowLimit = 10000
            sngHighLimit = 50000

        Else
            gridRecord.Rows.Item(0).Cells(1).Value = Int(data2)
            gridRecord.Rows.Item(0).Cells(2).Value = Int(data3)
            gridRecord.Rows.Item(0).Cells(3).Value = Int(data5)
            gridRecord.Rows.Item(0).Cells(4).Value = Int(data6)

            lblIntensity1.Text = data1.ToString("0")
            lblIntensity2.Text = data2.ToString("0")
            lblIntensity3.Text = data3.ToString("0")
            lblIntensity4.Text = data5.ToString("0")
            lblIntensity5.Text = data6.ToString("0")

            ' ========================================
            data4 = data6

            sngLowLimit = 3000
            sngHighLimit = 50000

        End If

        ' The first measurement sets both extremes. Later ones only widen the range.
        If intNumberOfMeasurement = 0 Then
            maxIntensity = data4
            minIntensity = data4
        Else
            If data4 > maxIntensity Then
                maxIntensity = data4
            End If
            If data4 < minIntensity Then
                minIntensity = data4
            End If
        End If

        '''''''''''''''''''''''''''''''''''
        '
        ' Start compare value
        ' 
        '''''''''''''''''''''''''''''''''''
        ' Here data4 is the center line intensity value at 260nm/550nm
        '''''''''''''''''''''''''''''''''
        '        | Logic |
        '-----------------------------------
        '|   T   |  PASS |  FAIL |
        '|   F   |  FAIL |  PASS |
        '-----------------------------------
        '    T   Truth
        '    F   False
        '-----------------------------------
        If data4 > sngHighLimit Or data4 < sngLowLimit Then
            textboxIntensity.Text = "Fail"
            textboxIntensity.BackColor = Color.Red
        Else
            textboxIntensity.Text = "Pass"
            textboxIntensity.BackColor = Color.LightGreen
        End If

        Dim Intensity_Repro As Single
        ' Spread relative to the maximum. For example, max 40000 and min 34000 give 0.15, which
        ' passes; min 30000 gives 0.25, which fails against 0.2.
        Intensity_Repro = Abs(maxIntensity - minIntensity) / maxIntensity

        ' adding Repeatability checkign
        If Intensity_Repro > IntensityRelatedError Then
            textboxReproducibility.Text = "Fail"
            textboxReproducibility.BackColor = Color.Red
        Else
            textboxReproducibility.Text = "Pass"
            textboxReproducibility.BackColor = Color.LightGreen
        End If
        ' Written with the "P" format, a percentage with two decimals in the current culture, such
        ' as 15.00 %.
        gridRecord.Rows.Item(0).Cells(5).Value = String.Format("{0:P}", Intensity_Repro)

    End Sub
#Region " Report "

    ''' <summary>
    ''' Captures the form's screen area into a bitmap and puts it on the clipboard. It saves the
    ''' bitmap as a timestamped PNG in the data archive folder and opens it in Paint.
    ''' </summary>
    Private Sub buttonGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonGraph.Click

        Dim bmp As New Bitmap(Me.Bounds.Width, Me.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim reportGraph As Graphics = Graphics.FromImage(bmp)
        reportGraph.CopyFromScreen(Me.Bounds.X, Me.Bounds.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        Dim filename As String
        filename = Me.Text
        filename = Join(Split(filename, " "), "")

        ' Spaces are stripped from the title, so "Light Intergration" becomes
        ' "LightIntergration". HH is the 24-hour clock, so 09:15:30 and 21:15:30 on the same
        ' day give different names.
        filename = gstr_fileNameScreenCapture + filename + "_" + Now.ToString("yyyyMMddHHmmss") + ".png"

        Clipboard.SetDataObject(bmp, True)
        filename = IO.Path.Combine(gstr_archiveFolder_Data, filename)

        bmp.Save(filename, Imaging.ImageFormat.Png)
        Process.Start("mspaint.exe", filename)
        bmp.Dispose()
        reportGraph.Dispose()

    End Sub

    ''' <summary>
    ''' Resets the measurement count, the pass indicators and the export buffer, and sets both
    ''' archived flags to True. It lays out the groups for the current mode and restores the active
    ''' tab's image. Production mode also clears the grid and restores the standard-curve image.
    ''' Factory mode zeroes the labels and restores the frame-only image.
    ''' </summary>
    Private Sub formInitialization()
        intNumberOfMeasurement = 0
        If gint_operatingMode = OperatingMode.PRODUCTION Then
            grpIntensity_Customer.Visible = False
            grpIntensity_Engineer.Visible = True
            ' The engineer group takes the customer group's place on screen, and the scan
            ' parameters are aligned to it.
            grpIntensity_Engineer.Location = grpIntensity_Customer.Location
            grpScanParameter.Visible = True
            grpScanParameter.Top = grpIntensity_Engineer.Top
            '======================================
            grpIntensity.Visible = True
            grpIntensity.Size = New System.Drawing.Size(311, 223)
            buttonApply360.Visible = True
            buttonApply850.Visible = True

            gridRecord.Rows.Clear()
            Array_Picture(intTabPagesIndex).image = Array_Background_Image_StandardCurve_10mm(intTabPagesIndex)
            Array_Integration_Image_10mm(intTabPagesIndex) = Array_Background_Image_StandardCurve_10mm(intTabPagesIndex)

        Else
            If gint_operatingMode = OperatingMode.FACTORY Then
                grpIntensity_Customer.Visible = True
                grpIntensity_Engineer.Visible = False
                grpIntensity.Visible = False
                ' Since the channel 340 is omited for the new dll version 
                ' it should be modified before put into use
                lblIntensity1.Text = Int(0)
                lblIntensity2.Text = Int(0)
                lblIntensity3.Text = Int(0)
                lblIntensity4.Text = Int(0)
                lblIntensity5.Text = Int(0)

                buttonApply360.Visible = False
                buttonApply850.Visible = False
                ' adding fro factory mode
                Array_Picture(intTabPagesIndex).Image = Array_Background_Image_Clean(intTabPagesIndex)
                Array_Integration_Image_10mm_Clean(intTabPagesIndex) = Array_Background_Image_Clean(intTabPagesIndex)
            End If
        End If

        ' Calls the shared cleanup with argument 2.
        gf_Array_Clean(2)

        gstr_dataForExport = Nothing

        gbln_graphicArchived = True
        gbln_measuredDataArchived = True
        textboxIntensity.Text = "Pass"
        textboxIntensity.BackColor = Color.LightGreen
        textboxReproducibility.Text = "Pass"
        textboxReproducibility.BackColor = Color.LightGreen


    End Sub


    ''' <summary>
    ''' Exports the grid as a table. Row 0 holds the headers, and rows 1..N hold the measurements
    ''' oldest first. It tries Excel unless gbln_noExcel is set, and falls back to a comma-separated
    ''' text file opened in Notepad. With no measurements it does nothing.
    ''' </summary>
    Private Sub buttonReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonReport.Click

        If intNumberOfMeasurement = 0 Then
            Exit Sub
        End If

        Me.Enabled = False
        Dim intColumn, intRow, intSource, intRowIndex, intColumnIndex As Integer
        Dim strFileName As String

        ' source table
        ' gridRecord.Columns.Count -> return number of columns
        ' gridRecord.Rows(0).Cells(*).Value -> return the value of a certain column in the 0 row. 

        intColumn = gridRecord.Columns.Count  ' DataGridViewColumnCollection.Count
        intRow = intNumberOfMeasurement
        ReDim gstr_dataForExport(intRow, intColumn - 1)

        For intRowIndex = 0 To intColumn - 1
            gstr_dataForExport(0, intRowIndex) = gridRecord.Columns(intRowIndex).HeaderText
        Next

        For intSource = 1 To intRow
            For intColumnIndex = 0 To intColumn - 1
                ' The grid holds the newest row at index 0, so the order is reversed. With 3
                ' measurements, export row 1 reads grid row 2 and export row 3 reads grid row 0.
                gstr_dataForExport(intSource, intColumnIndex) = gridRecord.Rows(intRow - intSource).Cells(intColumnIndex).Value
            Next
        Next


        strFileName = ""
        Dim blnExportToText As Boolean = gbln_noExcel
        If Not blnExportToText Then
            Dim myExcel As Excel.Application = Nothing
            Try
                ' start Excel and get Application object
                strFileName = gstr_fileNameReport + "_" + Me.Text
                ' A new Excel instance gets a blank workbook, and the table is written to 1-based
                ' cells starting at A1. The instance is left visible for the user.
                myExcel = New Excel.ApplicationClass
                myExcel.Workbooks.Add()

                For intSource = 0 To intRow
                    For intColumnIndex = 0 To intColumn - 1
                        myExcel.Cells(intSource + 1, intColumnIndex + 1) = gstr_dataForExport(intSource, intColumnIndex)
                    Next
                Next

                ' make excel visible ann leave it 
                myExcel.Visible = True
                myExcel = Nothing
            Catch ex As Exception
                ' On any Excel error, the instance is closed and the user is told. The same data
                ' then goes to the text file below.
                gf_Quit_Excel(myExcel)
                Dim alarminfo As String
                alarminfo = "Error was occured when export data to Excel." + Chr(13)
                alarminfo = alarminfo + "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " + Chr(13)
                alarminfo = alarminfo + vbCrLf
                alarminfo = alarminfo + "Click on 'OK' to save your data in txt file."
                MessageBox.Show(alarminfo, _
                gstr_modelNumber, _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)

                blnExportToText = True
            End Try
        End If
        If blnExportToText Then
            Dim objWriter As StreamWriter

            Dim intCount As Integer
            ' The file name has a second-resolution timestamp. Every value is followed by a comma,
            ' the last one included.
            strFileName = gstr_fileNameReport + "_" + Now.ToString("yyyyMMddHHmmss") + ".txt"
            objWriter = New StreamWriter(strFileName)
            Dim myString As String

            For intCount = 0 To intRow
                myString = ""
                For intColumnIndex = 0 To intColumn - 1
                    myString = myString + Convert.ToString(gstr_dataForExport(intCount, intColumnIndex)) & ","
                Next
                objWriter.WriteLine(myString)
            Next
            objWriter.Close()
            Process.Start("notepad.exe", strFileName)
            objWriter.Dispose()
        End If


        gbln_measuredDataArchived = True
        Me.Enabled = True
    End Sub

#End Region

#Region " Exit Buttons "

    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        ' permit returning to the previous menu by clicking button Close
        Me.Close()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closes the main menu form, not only this form.
        formMainMenu.Close()

    End Sub

    Private Sub CloseAppToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAppToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

#Region " Hot Key Control "

    ''' <summary>
    ''' Shift+E toggles engineer mode and reapplies the layout. Ctrl+Shift with C, X, M, E or G runs
    ''' Clear, Exit, Check, Report or Graph. Any other combination is ignored.
    ''' </summary>
    Private Sub mixControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    Me.KeyDown, buttonClearCheck.KeyDown, buttonCheck.KeyDown, _
    buttonApply360.KeyDown, buttonApply850.KeyDown, buttonExit.KeyDown, buttonReport.KeyDown, TabControl.KeyDown

        Dim newPassword As String
        If Control.ModifierKeys = (Keys.Shift) Then
            If e.KeyCode = Keys.E Then
                ' Leaving engineer mode needs no password and switches to factory mode. Entering
                ' it needs the dialog text to match the fixed string, and then switches to
                ' production mode.
                If gbln_isEngineerMode = True Then
                    gbln_isEngineerMode = Not gbln_isEngineerMode
                    gint_operatingMode = OperatingMode.FACTORY
                Else
                    newPassword = ""
                    Dim useroptionwindow As New dlgPassword
                    Dim DialogResult As System.Windows.Forms.DialogResult = useroptionwindow.ShowDialog()
                    If DialogResult = Windows.Forms.DialogResult.OK Then
                        'check the new password 
                        newPassword = useroptionwindow.txtPassword.Text
                        ' On a mismatch the mode stays the same, but the layout below is still
                        ' reset. Cancelling the dialog exits before any reset.
                        If newPassword = "<ENGINEER_PASSWORD>" Then
                            gbln_isEngineerMode = Not gbln_isEngineerMode
                            gint_operatingMode = OperatingMode.PRODUCTION
                        End If
                    Else
                        Exit Sub
                    End If

                End If
                formInitialization()
                chkNoise.Checked = False
                chkNoise.Visible = gbln_isEngineerMode
                pnl360Time.Visible = gbln_isEngineerMode
                pnl850Time.Visible = gbln_isEngineerMode
                LabelLowTarget.Visible = gbln_isEngineerMode
                LabelFullTarget.Visible = gbln_isEngineerMode
                LabelFullReference.Visible = gbln_isEngineerMode

                grpIntensity.Visible = gbln_isEngineerMode
                gridRecord.Visible = gbln_isEngineerMode
                Me.Refresh()

            End If

        ElseIf Control.ModifierKeys = (Keys.Shift Or Keys.Control) Then
            If e.KeyCode = Keys.C Then
                buttonClearCheck_Click(sender, e)
            ElseIf e.KeyCode = Keys.X Then
                buttonExit_Click(sender, e)
            ElseIf e.KeyCode = Keys.M Then
                buttonCheck_Click(sender, e)
            ElseIf e.KeyCode = Keys.E Then
                buttonReport_Click(sender, e)
            ElseIf e.KeyCode = Keys.G Then
                buttonGraph_Click(sender, e)
            End If

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Draws the shared curve array in dark blue onto a copy of the given image and shows it on the
    ''' active tab. Production mode also stores the result as the tab's integration image, so later
    ''' markers are drawn over the measured curve. Only ApplicationException is caught here.
    ''' </summary>
    Private Sub Chart_Plot(ByVal img As Image)
        Try
            bgimagechart = New Bitmap(img)
            bggraphicchart = Graphics.FromImage(bgimagechart)
            bggraphicchart.ResetTransform()
            bggraphicchart.ScaleTransform(0.001, 0.001)
            Dim mypen1 As System.Drawing.Pen
            mypen1 = New System.Drawing.Pen(Brushes.DarkBlue)
            mypen1.Width = 1
            mypen1.LineJoin = LineJoin.Bevel

            If "USB4000" = wrapper.getName(0) Or "USB2000+" = wrapper.getName(0) Then
                gf_drawIntensity(bggraphicchart, m_intMaxIntensity, mypen1, 0)
            ElseIf ("USB2000" = wrapper.getName(0)) And gbln_isEngineerMode Then
                gf_drawIntensity(bggraphicchart, 4100, mypen1, 0)
            End If

            Array_Picture(intTabPagesIndex).image = bgimagechart

            If gint_operatingMode = OperatingMode.PRODUCTION Then
                Array_Integration_Image_10mm(intTabPagesIndex) = Array_Picture(intTabPagesIndex).image
            End If


        Catch objexception As System.ApplicationException


        End Try
    End Sub

    ''' <summary>
    ''' Engineer mode only. It copies the tab's integration image and draws a black marker at the
    ''' wavelength chosen in nmcWave, then shows the copy. The previous marker bitmap is disposed
    ''' after the picture has been switched to the new one, so the picture never shows a disposed
    ''' image.
    ''' </summary>
    Private Sub Show_Wavelength_Indications()
        If gbln_isEngineerMode = False Then
            Exit Sub
        End If
        On Error Resume Next
        Dim bgimagechart As Bitmap
        Dim bggraphicchart As Graphics

        bgimagechart = New Bitmap(Array_Integration_Image_10mm(intTabPagesIndex))
        bggraphicchart = Graphics.FromImage(bgimagechart)

        bggraphicchart.ResetTransform()
        bggraphicchart.ScaleTransform(0.001, 0.001)
        Dim mypen As System.Drawing.Pen
        mypen = New System.Drawing.Pen(Brushes.YellowGreen)
        mypen.Width = 1
        mypen.LineJoin = LineJoin.Round
        mypen.Color = Color.Black

        gf_drawIndication(bggraphicchart, Convert.ToInt32(nmcWave.Value), mypen, 0)
        mypen.Dispose()
        bggraphicchart.Dispose()

        Array_Picture(intTabPagesIndex).Image = bgimagechart
        If Array_Indication_Image(intTabPagesIndex) IsNot Nothing Then Array_Indication_Image(intTabPagesIndex).Dispose()
        Array_Indication_Image(intTabPagesIndex) = bgimagechart
    End Sub

    ''' <summary>
    ''' Moves the marker to the new wavelength and shows the curve value at that pixel, rounded to a
    ''' whole number.
    ''' </summary>
    Private Sub nmcWave_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmcWave.ValueChanged
        Show_Wavelength_Indications()
        Dim wave As Integer = gf_WavelengthToPixel(Convert.ToInt32(nmcWave.Value))
        If gdbl_myCurveArray IsNot Nothing Then
            Dim value As Double = gdbl_myCurveArray(wave)
            txtIntensity.Text = String.Format("{0:F0}", value)
        End If
    End Sub

    ''' <summary>
    ''' Resets the check, then switches the drawing scale: 500/100 for noise viewing, 70000/10000
    ''' otherwise. The tab 1 standard image is rebuilt from the standard data currently loaded and
    ''' shown on the UV-VIS picture.
    ''' </summary>
    Private Sub chkNoise_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoise.CheckedChanged
        formInitialization()
        txtIntensity.Text = 0
        If chkNoise.Checked Then
            m_intMaxIntensity = 500
            m_intMinIntensity = 100
        Else
            m_intMaxIntensity = 70000
            m_intMinIntensity = 10000
        End If

        Array_Background_Image_StandardCurve_10mm(1) = WaveCurve()
        Array_Integration_Image_10mm(1) = Array_Background_Image_StandardCurve_10mm(1)
        PicUV_VIS.Image = Array_Integration_Image_10mm(1)

    End Sub
#End Region
End Class
