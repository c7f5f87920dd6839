Imports Microsoft
Imports Microsoft.Office
Imports Microsoft.Office.Interop

Imports System
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Imports System.IO

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Module moduleFunction
    Private msng_converterX, msng_converterY As Single
    ''' <summary>
    ''' Read only by gf_dataScan. When False, it waits in place of moving the motor to 1.0 mm and
    ''' back.
    ''' </summary>
    Public MotorMove As Boolean = True

    Private msng_marginLeft As Single = 0.06
    Private msng_marginRight As Single = 0.02
    Private msng_marginTop As Single = 0.01
    Private msng_marginBottom As Single = 0.05
    Private msng_frameEdge As Single = 30
    ''' <summary>
    ''' Evaluated once when the module is first used. Draw routines recompute it from the current
    ''' window size, so this value matters only until the first draw.
    ''' </summary>
    Private msng_drawingWidth As Single = g_MyWindow.Width - 2.0F * msng_frameEdge
    Private msng_drawingHeight As Single = g_MyWindow.Height - 2.0F * msng_frameEdge

    Sub gf_Communication_with_Spectrometer()
        Dim numSpectrometers As Integer = 0
        Dim vecOfcoeffs As OmniDriver.CCoCoefficients
        wrapper.closeAllSpectrometers()
        numSpectrometers = wrapper.openAllSpectrometers()
        ' Only device 0 is read from. wrapper_getSpectrum below ends the program if its serial
        ' number differs from g_detectorConnected.
        If numSpectrometers > 0 Then
            'Update the average and/or boxcar the number of data in case that 
            'more than one scan
            wrapper_getSpectrum(wrapper.getMinimumIntegrationTime(0), 0, 3)
            ' The coefficients are read from the device EEPROM but not stored in g_curveInfo.
            ' Pixel conversions keep using g_curveInfo until Get_Control_Coefficient runs.
            vecOfcoeffs = wrapper.getCalibrationCoefficientsFromEEProm(0)
            gCoefficient_1 = vecOfcoeffs.getWlFirst
            gCoefficient_2 = vecOfcoeffs.getWlSecond
            gCoefficient_3 = vecOfcoeffs.getWlThird
            gIntercept = vecOfcoeffs.getWlIntercept
        End If
    End Sub

    Sub wrapper_getSpectrum(ByVal integrationTimeMicroseconds As Integer, ByVal boxcarWidth As Integer, ByVal scansToAverage As Integer)
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim intMaxTime, intMinTime As Integer
        Dim strInformation As String = "Check USB connection, restart program again."
        intMinTime = wrapper.getMinimumIntegrationTime(0)
        intMaxTime = wrapper.getMaximumIntegrationTime(0)
        ' The integration time must lie within the device's own minimum and maximum, or the
        ' program terminates.
        If (integrationTimeMicroseconds < intMinTime Or integrationTimeMicroseconds > intMaxTime) Then
            MessageBox.Show(strInformation, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' A detector whose serial number differs from g_detectorConnected ends the whole process
        ' through End, just like an out-of-range integration time. No caller gets control back, so
        ' nothing after this point runs on a mismatch.
        If (wrapper.getSerialNumber(0) <> g_detectorConnected.serialNumber) Then
            MessageBox.Show(strInformation, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        'Check if user has updated the average and/or boxcar the number of data points
        'to acquire spectrometer data
        wrapper.setIntegrationTime(0, integrationTimeMicroseconds)
        ' Boxcar and averaging stay set on the device after this call. Later bare getSpectrum
        ' calls use them together with whatever integration time they set.
        wrapper.setBoxcarWidth(0, boxcarWidth)
        wrapper.setScansToAverage(0, scansToAverage)
        'USB2000 plus or other complicated spectrometers have many algorithms for 
        'correcting the spectral data for electrical dark and detector nonlinearity, but our
        'simple spectrometers, like the USB2000, do not have these algorithms.
        'Therefore, setting correctForElecticalDark or correctForDetectorNonlinearity does
        'not actually affect the data returned for our legacy spectrometers.
        wrapper.setCorrectForElectricalDark(0, 1)
        wrapper.setCorrectForDetectorNonlinearity(0, 0)
        'Get the spectrum in digital counts
        'initialize pixels array
        pixels = Nothing
        ' In this module pixels is assigned only here. The bare wrapper.getSpectrum(0) calls
        ' elsewhere discard their result, so callers must read pixels right after this routine and
        ' before the next call to it.
        pixels = wrapper.getSpectrum(0)
    End Sub

    ''' <summary>
    ''' This scans both path lengths in one call: dark, lamp-on scan and lamp-off at 0.2 mm, then
    ''' the same at 1.0 mm, then a move back. iScan 1 fills the blank arrays and iScan 2 fills the
    ''' sample and absorbance arrays. Any other value stores nothing.
    ''' </summary>
    Function gf_dataScan(ByVal iScan As Integer, ByVal integrationTimeMicroseconds1 As Integer, ByVal integrationTimeMicroseconds2 As Integer, ByVal boxcarWidth As Integer, ByVal scansToAverage As Integer) As Boolean
        ' Errors are skipped line by line, and the function always returns True.
        On Error Resume Next

        wrapper_getSpectrum(integrationTimeMicroseconds2, boxcarWidth, scansToAverage)
        For pixelIndex = 0 To g_numberOfPixels - 1
            ' Convert.ToInt32 maps True to 1, not -1. So the noise array holds the dark reading
            ' when auto-detect is on, and is all zeros otherwise, which means no dark subtraction.
            gdbl_tempDataNoise_02mm(pixelIndex) = pixels(pixelIndex) * Convert.ToInt32(gbln_isAutoDetectMode)
        Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Scan data at 0.2 mm
        ''
        dlgMessageBoard.lblMessage.Text = "Collecting Data ..."
        dlgMessageBoard.Refresh()

        ' Turn the lamp on
        wrapper.setStrobeEnable(0, 1)
        '------------------------
        ' Wait for lamp stability
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        ' This throwaway read at the minimum integration time applies the strobe change before the
        ' wait. Its result is discarded and pixels is unchanged.
        wrapper.getSpectrum(0)
        System.Threading.Thread.Sleep(200)
        '------------------------
        ' Scan data
        wrapper_getSpectrum(integrationTimeMicroseconds2, boxcarWidth, scansToAverage)
        ' Turn the lamp off
        wrapper.setStrobeEnable(0, 0)
        '------------------------
        ' Waiting for data stability
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)

        For pixelIndex = 0 To g_numberOfPixels - 1
            If (iScan = 1) Then
                gdbl_tempDataBlank_02mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_02mm(pixelIndex)
            ElseIf (iScan = 2) Then
                gdbl_tempDataMeasure_02mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_02mm(pixelIndex)
                ' Absorbance is only written when Int(blank * sample) is non-zero. Int floors, so
                ' a product from 0 up to just under 1 skips the pixel and leaves its previous
                ' absorbance in place.
                If (0 <> Int(gdbl_tempDataBlank_02mm(pixelIndex) * gdbl_tempDataMeasure_02mm(pixelIndex))) Then
                    gdbl_tempDataAbsorbance_02mm(pixelIndex) = gf_GetAbsorbance(gdbl_tempDataBlank_02mm(pixelIndex), gdbl_tempDataMeasure_02mm(pixelIndex))
                End If
            End If
        Next

        ' Turn the motor control on

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Move to 1.0 mm
        ''
        If (gbln_isMotorControl) Then
            ' With MotorMove False and motor control on, there is a fixed 1000 ms wait and no
            ' GPIO_MoveTo call.
            If MotorMove Then
                dlgMessageBoard.lblMessage.Text = "Moving to position @ 1.0 mm"
                dlgMessageBoard.Refresh()
                Call GPIO_MoveTo(1)
                System.Threading.Thread.Sleep(500)
            Else
                System.Threading.Thread.Sleep(1000)
            End If
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Scan data at 1.0 mm
        ''
        wrapper_getSpectrum(integrationTimeMicroseconds1, boxcarWidth, scansToAverage)
        For pixelIndex = 0 To g_numberOfPixels - 1
            gdbl_tempDataNoise_10mm(pixelIndex) = pixels(pixelIndex) * Convert.ToInt32(gbln_isAutoDetectMode)
        Next

        dlgMessageBoard.lblMessage.Text = "Collecting Data ..."
        dlgMessageBoard.Refresh()

        ' Turn the lamp on
        wrapper.setStrobeEnable(0, 1)
        '------------------------
        ' Wait for lamp stability
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)
        System.Threading.Thread.Sleep(200)
        '------------------------
        ' Scan data
        wrapper_getSpectrum(integrationTimeMicroseconds1, boxcarWidth, scansToAverage)
        ' Turn the lamp off
        wrapper.setStrobeEnable(0, 0)
        '------------------------
        ' Waiting for data stability
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)
        System.Threading.Thread.Sleep(100)

        For pixelIndex = 0 To g_numberOfPixels - 1
            If (iScan = 1) Then
                gdbl_tempDataBlank_10mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_10mm(pixelIndex)
            ElseIf (iScan = 2) Then
                gdbl_tempDataMeasure_10mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_10mm(pixelIndex)
                If (0 <> Int(gdbl_tempDataBlank_10mm(pixelIndex) * gdbl_tempDataMeasure_10mm(pixelIndex))) Then
                    gdbl_tempDataAbsorbance_10mm(pixelIndex) = gf_GetAbsorbance(gdbl_tempDataBlank_10mm(pixelIndex), gdbl_tempDataMeasure_10mm(pixelIndex))
                End If
            End If
        Next

        ' Turn the motor control on
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Move back to 0.2 mm
        ''
        If (gbln_isMotorControl) Then
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Refresh()
            If MotorMove Then
                Call GPIO_MoveTo(position._x02mm)
            End If

        End If

        Return True
    End Function

    Function gf_dataScan_Measure(ByVal iScan As Integer, ByVal integrationTimeMicroseconds As Integer, ByVal boxcarWidth As Integer, ByVal scansToAverage As Integer, ByVal with_PreScan As Boolean) As Boolean
        ' Errors are skipped line by line, and the function always returns True. A True result
        ' does not show that every step ran.
        On Error Resume Next
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' iScan 4 skips the whole 0.2 mm pass and starts at the 1.0 mm section. iScan 1 stores
        ' blanks. Any other value stores the sample and its absorbance.
        If (iScan = 4) Then

        Else
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '' Scan data noise at 0.2 mm
            ''
            wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)
            For pixelIndex = 0 To g_numberOfPixels - 1
                gdbl_tempDataNoise_02mm(pixelIndex) = pixels(pixelIndex) * Convert.ToInt32(gbln_isAutoDetectMode)
            Next

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '' Scan data at 0.2 mm
            ''
            dlgMessageBoard.lblMessage.Text = "Collecting Data ..."
            Application.DoEvents()

            ' This extra lamp flash runs only without motor control, on a pre-scan with iScan 3.
            ' It comes before the regular lamp-on step.
            If (Not gbln_isMotorControl And with_PreScan And iScan = 3) Then
                wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
                wrapper.setStrobeEnable(0, 1)
                wrapper.getSpectrum(0)
                System.Threading.Thread.Sleep(100)
                wrapper.setStrobeEnable(0, 0)
                wrapper.getSpectrum(0)
                System.Threading.Thread.Sleep(500)
            End If

            LOG(Now, "0.2 mm -- Turn On Lamp")
            wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
            wrapper.setStrobeEnable(0, 1)
            wrapper.getSpectrum(0)

            ' The lamp settles for 100 ms with the high-speed motor and 300 ms otherwise.
            If gbln_isMotor_HighSpeed Then
                ' Wait for lamp stability
                System.Threading.Thread.Sleep(100)
            Else
                System.Threading.Thread.Sleep(300)
            End If

            LOG(Now, "  0.2 mm -- Scan Data")
            wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)

            LOG(Now, "  0.2 mm -- Turn Off Lamp")
            wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
            wrapper.setStrobeEnable(0, 0)
            wrapper.getSpectrum(0)

            LOG(Now, "  0.2 mm -- Transfer scaned data in array")
            If (iScan = 1) Then
                For pixelIndex = 0 To g_numberOfPixels - 1
                    gdbl_tempDataBlank_02mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_02mm(pixelIndex)
                Next
            Else
                For pixelIndex = 0 To g_numberOfPixels - 1
                    gdbl_tempDataMeasure_02mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_02mm(pixelIndex)
                    gdbl_tempDataAbsorbance_02mm(pixelIndex) = gf_GetAbsorbance(gdbl_tempDataBlank_02mm(pixelIndex), gdbl_tempDataMeasure_02mm(pixelIndex))
                    ' Each 0.2 mm absorbance is scaled by the detector's valueAdjustment02mm after
                    ' the log ratio. The 1.0 mm path uses valueAdjustment10mm.
                    gdbl_tempDataAbsorbance_02mm(pixelIndex) *= g_detectorConnected.valueAdjustment02mm
                Next
            End If

            ' Turn the motor control on

            If (with_PreScan Or iScan = 3) Then

                If iScan = 3 Then
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    '' Move to 1.0 mm
                    ''

                    ' Move the motor control to 1 mm then continue
                    LOG(Now, "Move to 1.0mm then 0.2mm")
                    If (gbln_isMotorControl) Then
                        ' With motor control, iScan 3 calls GPIO_MoveTo(0). Without it, a short
                        ' lamp flash with a 500 ms wait takes the place of the move.
                        Call GPIO_MoveTo(0)
                    Else
                        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
                        wrapper.setStrobeEnable(0, 1)
                        wrapper.getSpectrum(0)
                        System.Threading.Thread.Sleep(100)
                        wrapper.setStrobeEnable(0, 0)
                        wrapper.getSpectrum(0)
                        System.Threading.Thread.Sleep(500)
                    End If
                End If

                GoTo DurringLowSpeedMotor

            End If

        End If

        dlgMessageBoard.lblMessage.Text = "Moving to position @ 1.0 mm"
        Application.DoEvents()

        ' Without motor control, iScan 4 without pre-scan flashes the lamp and waits 500 ms. This
        ' matches the existing note about waiting for the loading plate.
        If Not with_PreScan And iScan = 4 Then
            If Not gbln_isMotorControl Then
                ' Turn the lamp on
                wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
                wrapper.setStrobeEnable(0, 1)
                wrapper.getSpectrum(0)
                System.Threading.Thread.Sleep(200)
                wrapper.setStrobeEnable(0, 0)
                wrapper.getSpectrum(0)
                ' Wait for loading plate down & completing move
                System.Threading.Thread.Sleep(500)
            End If
        End If

        LOG(Now, "MoveTo 1 mm")
        If (gbln_isMotorControl) Then
            GPIO_MoveTo(1)
        End If

        wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)
        For pixelIndex = 0 To g_numberOfPixels - 1
            gdbl_tempDataNoise_10mm(pixelIndex) = pixels(pixelIndex) * Convert.ToInt32(gbln_isAutoDetectMode)
        Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Scan data at 1.0 mm
        ''
        dlgMessageBoard.lblMessage.Text = "Collecting Data ..."
        Application.DoEvents()

        ' Turn the lamp on
        LOG(Now, "1.0 mm -- Turn On Lamp")
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.setStrobeEnable(0, 1)
        wrapper.getSpectrum(0)
        If gbln_isMotor_HighSpeed Then
            ' Wait for lamp stability
            System.Threading.Thread.Sleep(100)
        Else
            System.Threading.Thread.Sleep(300)
        End If

        '------------------------
        ' Scan data
        LOG(Now, "1.0 mm -- Scan Data")
        wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)

        ' Turn the lamp off
        LOG(Now, "1.0 mm -- Turn Off Lamp")
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.setStrobeEnable(0, 0)
        wrapper.getSpectrum(0)
        '------------------------
        ' Waiting for data stability
        LOG(Now, "1.0 mm -- Transfer scaned data in array")
        If (iScan = 1) Then
            For pixelIndex = 0 To g_numberOfPixels - 1
                gdbl_tempDataBlank_10mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_10mm(pixelIndex)
            Next
        Else
            For pixelIndex = 0 To g_numberOfPixels - 1
                gdbl_tempDataMeasure_10mm(pixelIndex) = pixels(pixelIndex) - gdbl_tempDataNoise_10mm(pixelIndex)
                gdbl_tempDataAbsorbance_10mm(pixelIndex) = gf_GetAbsorbance(gdbl_tempDataBlank_10mm(pixelIndex), gdbl_tempDataMeasure_10mm(pixelIndex))
                gdbl_tempDataAbsorbance_10mm(pixelIndex) *= g_detectorConnected.valueAdjustment10mm
            Next
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Move back to 0.2 mm
        ''
        If gbln_isMotor_HighSpeed Then
            ' Move back to 0.2mm
            LOG(Now, "Move back to 0.2mm")
            If iScan <> 3 Then
                GPIO_MoveTo(position._x02mm)
            End If
        End If
        DurringLowSpeedMotor:

        LOG(Now, "Data collection - Completed")

        Return True
    End Function

    ''' <summary>
    ''' This reads dark into the 1.0 mm noise array and then one lit scan. The lit reading is left
    ''' in pixels for the caller; no blank, sample or absorbance array is written.
    ''' </summary>
    Function gf_Scan_Integration(ByVal iScan As Integer, ByVal integrationTimeMicroseconds As Integer, ByVal boxcarWidth As Integer, ByVal scansToAverage As Integer) As Boolean
        On Error Resume Next

        ''
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        wrapper.setStrobeEnable(0, 1)
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)

        ' This lamp-on read at the minimum time with averaging 0 comes before the lamp-off wait,
        ' so its pixels are replaced by the dark read below.
        wrapper_getSpectrum(wrapper.getMinimumIntegrationTime(0), 0, 0)
        ' Turn the lamp off
        wrapper.setStrobeEnable(0, 0)
        '------------------------
        ' Waiting for data stability
        wrapper.getSpectrum(0)
        System.Threading.Thread.Sleep(200)


        wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)
        For pixelIndex = 0 To g_numberOfPixels - 1
            gdbl_tempDataNoise_10mm(pixelIndex) = pixels(pixelIndex) * Convert.ToInt32(gbln_isAutoDetectMode)
        Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' Scan data at 1.0 mm
        ''

        ' Turn the lamp on
        wrapper.setStrobeEnable(0, 1)
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)

        wrapper_getSpectrum(integrationTimeMicroseconds, boxcarWidth, scansToAverage)
        wrapper.setStrobeEnable(0, 0)
        wrapper.setIntegrationTime(0, wrapper.getMinimumIntegrationTime(0))
        wrapper.getSpectrum(0)

        Return True
    End Function

    ''' <summary>
    ''' This draws the background rulers for an absorbance plot. It sets marginLeft and frameEdge
    ''' for later curve, point and line calls, but not marginBottom.
    ''' </summary>
    Sub gf_BGW_Absorbance(ByRef objPicture As Graphics, ByVal sngMaxAbsorbance As Single, Optional ByVal flagStandard As Boolean = False)
        On Error GoTo ErrorHandler
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ''
        ''
        ''          Y                     Max Absorbance/2
        ''          ^                                  text
        ''    ------|-|---------------------           .
        ''   |              ****                 Max absorbance
        ''   |    Margin--->    *                      text
        ''   |              *******            ----------.----
        ''   |                        Bottom--.-------->.    |
        ''    ------------------------------------------------->X
        ''                                      |---------|Margin

        'After altering the margin value, please edit the function gf_Navigation at the same time.
        If flagStandard And sngMaxAbsorbance = 70 Then

            ' A left margin of 0.07 with frame edge 0 for standard plots matches gf_drawFrame's
            ' layout for sngScale of 100 or more.
            msng_marginLeft = 0.07
        Else
            msng_marginLeft = 0.06
        End If
        If flagStandard Then
            msng_frameEdge = 0
        Else
            msng_frameEdge = 30
        End If
        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        'Set up the background parameters of the picture.
        objPicture.Clear(Color.Transparent)
        objPicture.Clear(Color.White)

        ' A maximum of 0 is replaced by 1 so the converterY division stays finite.
        If (0 = sngMaxAbsorbance) Then
            sngMaxAbsorbance = 1.0F                'The program can just compute a valid value and will never need the 'default value'.
        End If

        Dim myStringFormat As System.Drawing.StringFormat

        Dim intScale As Integer = 1000
        objPicture.ResetTransform()
        objPicture.PageUnit = GraphicsUnit.Pixel
        ' Every coordinate and pen width below is multiplied by intScale. This transform brings
        ' them back to pixels, and a value drawn without the factor lands near the origin.
        objPicture.ScaleTransform(1 / intScale, 1 / intScale)
        'Set the ruler of Y-axies, msng_marginTop & msng_marginTop can adjust the range of the ruler
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        ' converterY is negative, so higher absorbance draws higher on screen. For example, window
        ' height 400 and edge 30 give drawingHeight 340 and a baseline at y 353. A maximum of 1.0
        ' gives converterY -319.6, so the top sits at 33.4.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / sngMaxAbsorbance


        Dim strTextData As String = "0.0"                                                                   'Initialize strTextData
        Dim fontText As Font = New Font("Gulim", 8, FontStyle.Regular)                                      'Set up Font format of y-ruler
        'Set up the pen and the brush for drawing the frame and text
        Dim myPen As Pen = New Pen(Brushes.DeepSkyBlue)
        myPen.Width = 1 : myPen.LineJoin = LineJoin.Bevel

        'The variable 'sngRuler' is for storing the actual value of ruler.
        Dim sngRuler, sngRangeValue As Single
        Dim ptTop As Integer

        Dim ptScrool As Point

        'If isStandard = True, this function is only for WWS_Standard form, otherwise for other forms.
        If flagStandard And sngMaxAbsorbance > 5 Then
            sngRangeValue = 1
        Else
            ' The step comes from a fixed table. For example, a maximum of 1.5 uses 0.2, giving
            ' ticks from 0 to 1.4. Above 500 no branch matches, the step stays 0, and the tick
            ' loop never ends.
            If sngMaxAbsorbance < 0.2 Then
                sngRangeValue = 0.01
            ElseIf sngMaxAbsorbance <= 1 Then
                sngRangeValue = 0.1
            ElseIf sngMaxAbsorbance <= 2 Then
                sngRangeValue = 0.2
            ElseIf sngMaxAbsorbance <= 3 Then
                sngRangeValue = 0.25
            ElseIf sngMaxAbsorbance <= 5 Then
                sngRangeValue = 0.5
            ElseIf sngMaxAbsorbance <= 15 Then
                sngRangeValue = 1
            ElseIf sngMaxAbsorbance <= 30 Then
                sngRangeValue = 2
            ElseIf sngMaxAbsorbance <= 45 Then
                sngRangeValue = 3
            ElseIf sngMaxAbsorbance <= 60 Then
                sngRangeValue = 4
            ElseIf sngMaxAbsorbance <= 75 Then
                sngRangeValue = 5
            ElseIf sngMaxAbsorbance <= 90 Then
                sngRangeValue = 7.5
            ElseIf sngMaxAbsorbance <= 120 Then
                sngRangeValue = 10
            ElseIf sngMaxAbsorbance <= 180 Then
                sngRangeValue = 15
            ElseIf sngMaxAbsorbance <= 250 Then
                sngRangeValue = 20
            ElseIf sngMaxAbsorbance <= 380 Then
                sngRangeValue = 30
            ElseIf sngMaxAbsorbance <= 500 Then
                sngRangeValue = 40
            End If
        End If

        Dim iCount As Integer = 0
        Dim y1, x2, y2, x1 As Single

        ' Draw the Y-ruler
        Do While (iCount * sngRangeValue <= sngMaxAbsorbance)

            'y1, y2 are the coordinate of y value of the point of the dase line
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft - 7) * intScale        'The 'msng_margin' is for the frame of picture box, making room for ruler.
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + iCount * sngRangeValue * msng_converterY) * intScale
            x2 = (msng_frameEdge + msng_drawingWidth) * intScale
            x1 = y2


            If iCount = 0 Then 'When the count = 0, are the coordianate of the x0. It will draw base line.
                myPen.Width = 2 * intScale
                objPicture.DrawLine(myPen, y1, y2, x2, x1)
            Else
                myPen.Width = 0.5 * intScale
                objPicture.DrawLine(myPen, y1, y2, x2, x1)

                myPen.Width = 2 * intScale
                x2 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale                         'the gray y-ruler
                objPicture.DrawLine(myPen, y1, y2, x2, x1)
            End If

            'Draw the value of y-ruler
            If flagStandard And sngMaxAbsorbance = 70 Then
                strTextData = CStr(iCount * 1000)
            Else
                'Exception: when Count = 0, get strTextData = "0", otherwise "0.0".
                If iCount = 0 Then
                    strTextData = iCount
                Else
                    If sngMaxAbsorbance >= 0.2 Then
                        strTextData = Format((iCount * sngRangeValue), "#0.0")
                    Else
                        strTextData = Format((iCount * sngRangeValue), "#0.00")
                    End If
                End If
            End If

            'Set up the display position for strTextData
            If Len(strTextData) = 5 Then
                'strTextData is '.xxxx'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 39
            ElseIf Len(strTextData) = 3 Then
                'strTextData is 'x.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 30
            ElseIf Len(strTextData) = 1 Then
                'strTextData is 'x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 19.5
            Else
                'strTextData is 'xx.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 36
            End If

            ' Text positions are in plain pixels, divided by intScale, because TextRenderer does
            ' not apply the Graphics scale transform.
            ptScrool.Y = y2 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

            If flagStandard And sngMaxAbsorbance = 70 Then
                iCount = iCount + 10
            Else
                iCount = iCount + 1
            End If
        Loop

        'If the last scale in y-ruler ((iCount - 1) * sngRangeValue) is less than sngMaxAbsorbance and also the difference
        '   between sngMaxAbsorbance and the last scale value is greater than sngRangeValue / 2.5
        'or the next scale (iCount * sngRangeValue) is less than sngMaxAbsorbance,
        'this column of codes will put an extra scale at the front of the sngMaxAbsorbance in y-ruler.
        If (((iCount - 1) * sngRangeValue < sngMaxAbsorbance) AndAlso ((sngMaxAbsorbance - CSng(strTextData)) > (sngRangeValue / 2.5))) Or (iCount * sngRangeValue < sngMaxAbsorbance) Then

            'y1, y2 are the coordinate of y value of the point of the dase line
            y1 = (msng_frameEdge + msng_drawingWidth * (msng_marginLeft - 0.01)) * intScale      'put the short line in the left of y-ruler
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + sngMaxAbsorbance * msng_converterY) * intScale
            x2 = (msng_frameEdge + msng_drawingWidth) * intScale
            x1 = y2

            myPen.Width = 0.5 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            myPen.Width = 2 * intScale
            x2 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            If flagStandard And sngMaxAbsorbance = 70 Then
                strTextData = CStr(sngMaxAbsorbance * 1000)
            Else
                strTextData = Format(sngMaxAbsorbance, "#0.0")
            End If

            'Set up the display position for strTextData
            If Len(strTextData) = 5 Then
                'strTextData is '.xxxx'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 39
            ElseIf Len(strTextData) = 3 Then
                'strTextData is 'x.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 30
            ElseIf Len(strTextData) = 1 Then
                'strTextData is 'x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 19.5
            Else
                'strTextData is 'xx.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 36
            End If

            ptScrool.Y = y2 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
        End If

        'When the maxwave of the graph is greater than 10, the grid spacing is a multiple of 10 derived from the range.
        'If the maxwave of the graph is less than or equal to 10, it draws the original grid.
        Dim sngSpacingValue As Single

        If g_MyWindow.MaxWave > 10 Then
            sngSpacingValue = g_MyWindow.MaxWave - g_MyWindow.MinWave
            ' The grid step is 10 times CInt(range / 120). For example, 200-800 gives 600 / 120 =
            ' 5, so the step is 50. CInt rounds half to even, so a range of 60 or less gives step
            ' 0, and the start loop below never ends.
            sngSpacingValue = 10 * CInt(sngSpacingValue / 120.0F)
        Else
            sngSpacingValue = 1
        End If


        Dim intStart As Integer = g_MyWindow.MinWave
        Dim intLabel As Integer = 0

        'Draw the frame line at the beginning of x
        y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale
        x2 = y1
        y2 = msng_frameEdge * intScale
        x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015)) * intScale
        myPen.Width = 2 * intScale
        objPicture.DrawLine(myPen, y1, y2, x2, x1)

        'Print the starting value of x-ruler.
        strTextData = g_MyWindow.MinWave
        If Len(strTextData) = 0 Then
            ptScrool.X = msng_frameEdge + y1 / intScale - 5
        ElseIf Len(strTextData) = 1 Then
            If strTextData = "0" Then
                ptScrool.X = (y1 / intScale) - 5
            Else
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            End If
        Else
            ptScrool.X = y1 / intScale - 11
        End If


        ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + 12.55
        TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

        'Set the first integer value for x-ruler.
        intLabel = 1
        ' This finds the first multiple of the step strictly above MinWave. For example, MinWave
        ' 220 with step 50 gives intStart 250.
        Do While (intStart <= g_MyWindow.MinWave)
            intStart = intLabel * sngSpacingValue
            intLabel = intLabel + 1
        Loop

        'Print the value and the frame line of x-ruler.
        intLabel = 0

        Do While ((sngSpacingValue * intLabel + intStart) <= g_MyWindow.MaxWave)
            ' Draw the frame line of x-ruler.
            y1 = intStart + sngSpacingValue * intLabel
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (y1 - g_MyWindow.MinWave) * msng_converterX) * intScale

            x2 = y1
            If ((intLabel = 0) And (intStart = g_MyWindow.MinWave)) Then
                y2 = msng_frameEdge * intScale
            Else
                y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom)) * intScale
            End If

            x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015)) * intScale
            myPen.Width = 2 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            'Print the value of x-ruler.
            strTextData = CStr(intStart + intLabel * sngSpacingValue)
            If Len(strTextData) = 0 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            ElseIf Len(strTextData) = 1 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            Else
                ptScrool.X = y1 / intScale - 11
            End If

            ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + 12.55
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

            intLabel = intLabel + 1
        Loop

        'If the last frame line differs from the 'g_MyWindow.MaxWave' value and the remaining distance
        '   is at least half of 'sngSpacingValue',
        'the program prints the last frame line ('g_MyWindow.MaxWave') at the bottom of x-ruler
        If (Not ((sngSpacingValue * (intLabel - 1) + intStart) = g_MyWindow.MaxWave)) AndAlso (sngSpacingValue / 2.0F <= (g_MyWindow.MaxWave - (sngSpacingValue * (intLabel - 1) + intStart))) Then
            y1 = g_MyWindow.MaxWave
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (y1 - g_MyWindow.MinWave) * msng_converterX) * intScale
            x2 = y1
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom)) * intScale
            x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015)) * intScale
            myPen.Width = 2 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            strTextData = g_MyWindow.MaxWave.ToString
            If Len(strTextData) = 0 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            ElseIf Len(strTextData) = 1 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            Else
                ptScrool.X = y1 / intScale - 11
            End If

            ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + 12.55
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
        End If

        'Print the title of x-axis
        If g_MyWindow.MaxWave < 360 Then
            strTextData = "Concentration (ug/ml)"
        Else
            strTextData = "Wavelength (nm)"
        End If
        ptScrool.X = g_MyWindow.Width / 2.0F - msng_frameEdge
        ptScrool.Y = g_MyWindow.Height * 0.96
        If Not flagStandard Then
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
        End If

        myPen.Dispose()
        ' The caller's Graphics is disposed here, so the caller must not draw with it afterwards.
        ' The same holds for xgf_BGW_Absorbance, gf_drawFrame and gf_BGW_Variation.
        objPicture.Dispose()
        ''
        Exit Sub

ErrorHandler:
        Dim MsgError As String = "gf_BGW_Absorbance - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' The msng_frameEdge parameter shadows the module field. Pass the frame edge the background
    ''' was drawn with, or the curve shifts against the rulers. Margins come from the module fields
    ''' left by the last layout call.
    ''' </summary>
    Sub gf_drawCurve_Absorbance(ByRef objImage As Graphics, ByVal sngMaxAbsorbance As Single, ByRef myPan As Pen, Optional ByVal msng_frameEdge As Single = 30)
        'This function is print the curve of absorbance graph
        On Error GoTo ErrorHandler
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ''
        objImage.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        'To get 100% absorbance, the bandwidth should fit sngMinimum and sngMaximum, so we can make sngMinimum to 0 here.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / (sngMaxAbsorbance)

        Dim sngMinimum As Single = g_MyWindow.MaxWave
        Dim maxPixel As Integer = gf_WavelengthToPixel(g_MyWindow.MaxWave)
        Dim minPixel As Integer = gf_WavelengthToPixel(g_MyWindow.MinWave)

        sngMinimum = g_MyWindow.MinWave
        Dim x1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (sngMinimum - g_MyWindow.MinWave) * msng_converterX) * 1000
        Dim x2 As Single
        Dim y1 As Single
        ' gdbl_myCurveArray is indexed by pixel here. X positions come from each pixel's
        ' wavelength, so the points are not evenly spaced. The first point is pinned to MinWave.
        Dim y2 As Single = gdbl_myCurveArray(minPixel)
        y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000

        For i As Integer = minPixel + 1 To maxPixel
            x2 = x1
            y1 = y2

            sngMinimum = gf_PixelToWavelength(i)

            x1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (sngMinimum - g_MyWindow.MinWave) * msng_converterX) * 1000
            y2 = gdbl_myCurveArray(i)
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000


            objImage.DrawLine(myPan, x2, y1, x1, y2)
        Next
        ''

        Exit Sub

ErrorHandler:
        Dim MsgError As String = "Draw_Cuver - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub


    Sub gf_drawIndication(ByRef objImage As Graphics, ByVal intWave As Integer, ByRef myPen As Pen, Optional ByVal sngMinAbsorbanceDisplay As Single = 0.0)
        On Error Resume Next
        ''
        '
        'x1 is the coordinate of x-value of the point of the center line
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)

        Dim x1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (intWave - g_MyWindow.MinWave) * msng_converterX) * 1000
        Dim x2 As Single = x1
        Dim y1 As Single = msng_frameEdge * 1000
        Dim y2 As Single = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom - sngMinAbsorbanceDisplay)) * 1000


        'Draw the central indication line in the picture box.
        objImage.DrawLine(myPen, x1, y1, x2, y2)
        ''
    End Sub

    Sub gf_Draw_Line(ByRef objImage As Graphics, ByVal sngMaxAbsorbance As Single, ByRef myPan As Pen, ByVal intWave1 As Single, ByVal sngValue1 As Single, ByVal intWave2 As Single, ByVal sngValue2 As Single)
        'This function is print the marking line of absorbance graph
        ''
        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        'To get 100% absorbance, the bandwidth should fit sngMinimum and sngMaximum, so we can make sngMinimum to 0 here.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / (sngMaxAbsorbance)
        Dim x1 As Single
        ' y1 holds the first point's x and x2 its y. DrawLine receives them in x, y order.
        Dim y1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (intWave1 - g_MyWindow.MinWave) * msng_converterX) * 1000
        Dim x2 As Single = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + sngValue1 * msng_converterY) * 1000

        x1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (intWave2 - g_MyWindow.MinWave) * msng_converterX) * 1000

        Dim y2 As Single = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + sngValue2 * msng_converterY) * 1000
        objImage.DrawLine(myPan, y1, x2, x1, y2)
        ''
    End Sub

    Sub gf_Draw_Point(ByRef objImage As Graphics, ByVal sngMaxAbsorbance As Single, ByRef myPan As Pen, ByVal intWave As Single, ByVal sngValue As Single)
        'This function is print the marking point of absorbance graph
        ''
        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        'To get 100% absorbance, the bandwidth should fit sngMinimum and sngMaximum, so we can make sngMinimum to 0 here.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / (sngMaxAbsorbance)

        Dim x1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (intWave - g_MyWindow.MinWave) * msng_converterX) * 1000
        Dim y2 As Single = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + sngValue * msng_converterY) * 1000

        ' Coordinates are in thousandths of a pixel, so the Graphics must already carry a 1/1000
        ' scale. The offsets of 2500 and size of 5000 give a 5-pixel dot centred on the point.
        objImage.DrawEllipse(myPan, x1 - 2500, y2 - 2500, 5000, 5000)
        objImage.FillEllipse(myPan.Brush, x1 - 2500, y2 - 2500, 5000, 5000)
        ''
    End Sub

    Function gf_WavelengthToPixel(ByVal iWavelength As Integer) As Integer
        'This function calculates pixel value from wavelength
        'while drawing the three-point solid line curve, it will get the position of the cross point where be clicked
        On Error GoTo ErrorHandler

        Dim pixelValue, minError, samplePosition As Integer
        Dim sample As Single
        Dim idx As Integer
        Dim sampleError As Single

        Dim strErrorMessage As String
        ''

        'Locate the pixel for posted wavelength
        idx = 0         'used to store the data as last check


        ' This is a linear search from pixel 0 using the same cubic as gf_PixelToWavelength, so
        ' the two must stay in step. It returns the nearer of the last pixel below and the first
        ' pixel at or above the target. For example, if pixel 100 gives 259.8 and pixel 101 gives
        ' 260.3, a target of 260 returns 100.
        Do
            'The function is a cubic where the numbers have been linearly determined 
            sample = (g_curveInfo.intercept + g_systemConfiguration.waveBeingShifted + (g_curveInfo.coeffcient_1 * pixelValue) _
                                                            + (g_curveInfo.coeffcient_2 * (pixelValue ^ 2)) _
                                                            + (g_curveInfo.coeffcient_3 * (pixelValue ^ 3)))

            If (sample < iWavelength) Then
                sampleError = sample
                idx = pixelValue
            Else
                If (Math.Abs(iWavelength - sample) > Math.Abs((iWavelength - sampleError))) Then
                    pixelValue = idx
                ElseIf (pixelValue >= g_numberOfPixels) Then
                    pixelValue = g_numberOfPixels - 1
                End If
                Exit Do
            End If

            pixelValue = pixelValue + 1
            ' Targets past the last pixel return g_numberOfPixels - 1. Targets below pixel 0's
            ' wavelength return 0.
            If pixelValue > g_numberOfPixels Then
                pixelValue = g_numberOfPixels - 1
                Exit Do
            End If
        Loop

        gf_WavelengthToPixel = pixelValue
        Exit Function

' After the message the function returns its default of 0, which is a valid pixel index.
ErrorHandler:
        strErrorMessage = "Function gf_WavelengthToPixel. " & Err.Description
        MessageBox.Show(strErrorMessage & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Function

    ''' <summary>
    ''' This uses the coefficients and intercept stored in g_curveInfo plus waveBeingShifted, not
    ''' gCoefficient_*. Results therefore follow the loaded curve's calibration.
    ''' </summary>
    Function gf_PixelToWavelength(ByVal iPixel As Integer) As Single
        'This function calculates wavelength from pixel value
        gf_PixelToWavelength = CSng(g_curveInfo.intercept + g_systemConfiguration.waveBeingShifted + (g_curveInfo.coeffcient_1 * iPixel) _
                                                              + (g_curveInfo.coeffcient_2 * (iPixel ^ 2)) _
                                                              + (g_curveInfo.coeffcient_3 * (iPixel ^ 3)))

    End Function

    ''' <summary>
    ''' Absorbance is log10(|blank| / |sample|). For example, blank 40000 and sample 4000 counts
    ''' give 1.0. A zero sample returns 0 instead of dividing. A zero blank gives log10(0), which is
    ''' negative infinity. Abs keeps the result finite when noise subtraction leaves negative
    ''' counts.
    ''' </summary>
    Function gf_GetAbsorbance(ByVal dBlank As Double, ByVal dMeasure As Double) As Single
        'This function calculates absorbance from blank and measure

        If (0 = dMeasure) Then
            gf_GetAbsorbance = 0
        Else
            gf_GetAbsorbance = Math.Log10(Math.Abs(dBlank) / Math.Abs(dMeasure))
        End If

    End Function

    Function gf_GetFluorescence(ByVal dAbsorbance As Double, ByVal lExtinction As Long) As Single
        'This function calculates fluorescence from absorbance and extinction coefficient

        gf_GetFluorescence = (1 / lExtinction) * dAbsorbance * 10000000
    End Function


    ' --------------------------------------------------------------------------------
    Function gf_fileOpen(ByVal strFilter As String, ByVal strInitialDirectory As String) As String
        ' --------------------------------------------------------------------------------
        ''
        'This function will show up the FileOpen dialgue box to let 
        'user select the file for data retrieving
        Dim intMyPosition As Integer
        Dim strSelectFile As String = ""

        'Initialize FileOpen dialog
        Dim dlgFileOpen As OpenFileDialog = New OpenFileDialog

        ' Set properties of the dialog object box
        dlgFileOpen.InitialDirectory = strInitialDirectory
        dlgFileOpen.Filter = strFilter

        dlgFileOpen.FilterIndex = 1
        dlgFileOpen.RestoreDirectory = True

        ' Show Open Dialog
        If dlgFileOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strPath() As String = dlgFileOpen.FileName.Split(vbNullChar)
            strSelectFile = strPath(0)
        End If
        ''
        dlgFileOpen = Nothing
        Return strSelectFile
    End Function
    ' --------------------------------------------------------------------------------

    ' --------------------------------------------------------------------------------
    Function gf_fileSaveAs(ByVal strFileName As String, ByVal strInitialDirectory As String) As String
        ' --------------------------------------------------------------------------------
        'This function will show up the FileUserSave dialgue box to let 
        'user input filename to save the data
        ''
        Dim strPath() As String

        ' Initialize SaveFile dialog & set properties of the object box
        Dim dlgFileSave As New SaveFileDialog
        dlgFileSave.InitialDirectory = strInitialDirectory
        dlgFileSave.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        dlgFileSave.FilterIndex = 1
        dlgFileSave.FileName = strFileName


        ' Show SaveAs dialog
        If dlgFileSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strPath = dlgFileSave.FileName.Split(vbNullChar)
            strFileName = strPath(0)
        Else
            strFileName = ""
        End If

        ''
        dlgFileSave = Nothing
        Return strFileName

    End Function
    ' --------------------------------------------------------------------------------

    ' --------------------------------------------------------------------------------
    Private Sub releaseObject(ByVal obj As Object)
        ' --------------------------------------------------------------------------------
        Try
            ' ReleaseComObject drops this module's reference. Clearing obj affects only the local
            ' copy because it is passed ByVal. The Excel window stays open for the user.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Quits an Excel that a failed export left open and hidden, without asking to save.
    ''' </summary>
    Sub gf_Quit_Excel(ByVal excelApp As Excel.Application)
        If excelApp Is Nothing Then Exit Sub
        excelApp.DisplayAlerts = False
        excelApp.Quit()
    End Sub

    ' --------------------------------------------------------------------------------
    Sub gf_Export_To_Excel(ByVal intColumns As Integer, ByVal intRows As Integer)
        ' --------------------------------------------------------------------------------
        Dim oExcel As New Excel.Application
        ' gstr_dataForExport must hold intRows + 1 rows, including the title row, by intColumns
        ' columns.
        oExcel.Workbooks.Add()
        Dim strStartCell As String = "A1"
        Dim strEndCell As String

        ' Adding 64 gives the column letter, so 1 is A and 3 is C. Columns beyond 26 do not
        ' produce a valid letter, so intColumns must be 1 to 26.
        strEndCell = Convert.ToChar(intColumns + 64)
        strEndCell = strEndCell & (intRows + 1).ToString()

        ' Start with one cell and fill all cells by intColumns & intRows with the contents of array gstr_dataForExport
        oExcel.Range(strStartCell, strEndCell).Value = gstr_dataForExport

        'Set title into bold
        strStartCell = "A1"
        strEndCell = Convert.ToChar(intColumns + 64)
        strEndCell = strEndCell & "1"
        oExcel.Range(strStartCell, strEndCell).Font.Bold = True

        oExcel.Visible = True

        releaseObject(oExcel)
    End Sub


    ' --------------------------------------------------------------------------------
    Sub gf_Export_To_TextFile(ByVal intColumns As Integer, ByVal intRows As Integer, ByVal strFile_Name As String)
        ' --------------------------------------------------------------------------------
        Dim i, j As Integer
        Dim objFileSystem As System.IO.StreamWriter
        Dim strLine As String

        objFileSystem = New System.IO.StreamWriter(strFile_Name)

        ' This writes intRows + 1 lines, with the title row first. Each line ends with a tab.
        For i = 0 To intRows
            strLine = ""    'Initial the strLine
            For j = 0 To (intColumns - 1)
                strLine = strLine + gstr_dataForExport(i, j).ToString + ControlChars.Tab
            Next
            objFileSystem.WriteLine(strLine)           'WriteLine to str_Target
        Next
        objFileSystem.Close()
        objFileSystem.Dispose()

    End Sub

    ''' <summary>
    ''' Exports the table of a measurement form whose row r holds curve intRows - r: the headers,
    ''' then the curves oldest first, to Excel, or without Excel to a text report shown in Notepad.
    ''' </summary>
    Sub gf_Export_Table(ByVal grid As DataGridView, ByVal intRows As Integer)
        Dim intColumns As Integer = grid.Columns.Count
        ReDim gstr_dataForExport(intRows, intColumns - 1)
        For j As Integer = 0 To intColumns - 1
            gstr_dataForExport(0, j) = grid.Columns(j).HeaderText
            For i As Integer = 1 To intRows
                gstr_dataForExport(i, j) = grid.Rows(intRows - i).Cells(j).Value
            Next
        Next

        Dim IsHasError As Boolean = gbln_noExcel
        If Not IsHasError Then
            Try
                gf_Export_To_Excel(intColumns, intRows)
            Catch ex As Exception
                MessageBox.Show("Error was occured when export data to Excel." & vbCr & _
                    "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & vbCr & vbCrLf & _
                    "Click on 'OK' to save your data in txt file.", gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
                IsHasError = True
            End Try
        End If
        If IsHasError Then
            Dim fileName As String = gstr_fileNameReport & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
            gf_Export_To_TextFile(intColumns, intRows, fileName)
            System.Diagnostics.Process.Start("notepad.exe", fileName)
        End If
        ' Marked saved after either Excel or the text file.
        gbln_measuredDataArchived = True
    End Sub

    ''' <summary>
    ''' Asks before a measurement form clears its table. Yes: export, then clear; No: clear;
    ''' Cancel: keep. After an export a plain Yes/No is enough, whose Yes clears (No).
    ''' </summary>
    Function gf_Clear_Confirm() As DialogResult
        If gbln_measuredDataArchived Then
            If MessageBox.Show("Are you sure you want to clear the list?", gstr_modelNumber, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Return DialogResult.No
            End If
            Return DialogResult.Cancel
        End If
        Return MessageBox.Show("The data  in the table has not been saved." & vbCr & vbCr & _
            "Yes = save and clear,   No = clear without save,   Cancel = no action.", gstr_modelNumber, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
    End Function

    ''' <summary>
    ''' Sets up the table of a measurement form: one read-only, unsortable column per header and
    ''' whole rows selected one at a time.
    ''' </summary>
    Sub gf_Grid_Setup(ByVal grid As DataGridView, ByVal strHeaders() As String)
        With grid
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            For Each strHeader As String In strHeaders
                .Columns(.Columns.Add(strHeader, strHeader)).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .AllowUserToOrderColumns = False
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
    End Sub

    ''' <summary>
    ''' Starts a scan of a measurement form: blocks a second scan and the form, waits for the move
    ''' back to 0.2 mm that the last scan started, and shows the message board.
    ''' </summary>
    Sub gf_Scan_Begin(ByVal frm As Form, ByVal bgwMoveBack As BackgroundWorker, ByVal strType As String, ByVal strMessage As String)
        gbln_isScanFinished = False
        frm.Enabled = False
        dlgMessageBoard.lblMeasureType.Text = strType
        Do While bgwMoveBack.IsBusy
            dlgMessageBoard.lblMessage.Text = "Moving to position @ 0.2 mm"
            dlgMessageBoard.Show()
            Application.DoEvents()
        Loop
        dlgMessageBoard.lblMessage.Text = strMessage
        dlgMessageBoard.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Ends it. With motor control and the low-speed motor the holder then moves back to 0.2 mm in
    ''' the background, and the worker's RunWorkerCompleted sets gbln_isScanFinished again.
    ''' </summary>
    Sub gf_Scan_End(ByVal frm As Form, ByVal bgwMoveBack As BackgroundWorker)
        frm.Enabled = True
        dlgMessageBoard.Close()
        gbln_isScanFinished = True
        If gbln_isMotorControl AndAlso Not gbln_isMotor_HighSpeed Then bgwMoveBack.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Saves a picture of the form in the data folder, puts it on the clipboard and opens it in
    ''' Paint. CopyFromScreen copies whatever is on screen inside the form bounds.
    ''' </summary>
    Sub gf_Save_Graphic(ByVal frm As Form)
        Dim bm As Bitmap = New Bitmap(frm.Bounds.Width, frm.Bounds.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.CopyFromScreen(frm.Bounds.X, frm.Bounds.Y, 0, 0, frm.Size, CopyPixelOperation.SourceCopy)

        ' Removes spaces from the title for the file name: "Protein A280" gives "ProteinA280".
        Dim fileString As String = gstr_archiveFolder_Data & "\" & gstr_fileNameScreenCapture & Join(Split(frm.Text, " "), "") & "_" & Now.ToString("yyyyMMddHHmmss") & ".png"
        Windows.Forms.Clipboard.SetDataObject(bm, True)
        Using stream As New FileStream(fileString, FileMode.Create)
            bm.Save(stream, Imaging.ImageFormat.Png)
        End Using
        System.Diagnostics.Process.Start("mspaint.exe", """" & fileString & """")
        bm.Dispose()
        g.Dispose()
    End Sub


    ' --------------------------------------------------------------------------------
    Function gf_Compare_Absorbance(ByVal intWave As Integer) As Boolean
        ' --------------------------------------------------------------------------------
        ' compare two Absorbance and return whether it passes the compare test

        Dim dabs10mm, dabs02mm, drate As Double
        Dim index As Integer
        index = gf_WavelengthToPixel(intWave)

        dabs10mm = gdbl_tempDataAbsorbance_10mm(index)
        ' The 0.2 mm value is multiplied by 5 to compare against the 1.0 mm path. For example,
        ' 0.19 becomes 0.95; against 1.00 that is a 5% rate.
        dabs02mm = gdbl_tempDataAbsorbance_02mm(index) * 5      ' If Abs10mm is 10, then Abs02mm * 5 should be close to 10.
        drate = Math.Abs(dabs10mm - dabs02mm)

        ' A 0.2 mm value below the lower limit, or a 1.0 mm value above the upper limit, passes
        ' without checking the rate.
        If (dabs02mm < gsng_LowerAbsorbance) Then
            Return True
        Else
            If (dabs10mm > gsng_UpperAbsorbance) Then
                Return True
            Else
                If (drate / dabs10mm <= gsng_maxError) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If

    End Function
    ' =========================================================================================================
    Public Function CheckGet_Low() As Boolean
        ' =========================================================================================================
        CheckGet_Low = False
        ' Bit 6 of the GPIO value bits is tested. 0 counts as low and -1 as high, and any other
        ' value makes both checks False.
        gpioBitSet = gpioController.getValueBits()
        If (gpioBitSet.get(6) = 0) Then
            CheckGet_Low = True
        End If
    End Function
    ' =========================================================================================================
    Public Function CheckGet_High() As Boolean
        ' =========================================================================================================
        CheckGet_High = False
        gpioBitSet = gpioController.getValueBits()
        If (gpioBitSet.get(6) = -1) Then
            CheckGet_High = True
        End If
    End Function


    ''' <summary>
    ''' This layout uses marginLeft 0.04, marginBottom 0.07 and edge 10, with y ticks at 0, half the
    ''' maximum and the maximum.
    ''' </summary>
    Sub xgf_BGW_Absorbance(ByRef objPicture As Graphics, ByVal sngMaxAbsorbance As Single, Optional ByVal flagStandard As Boolean = False)
        On Error GoTo ErrorHandler

        ''
        ''
        ''           Y                          Max Absorbance
        ''           ^                              text
        ''    ------|-|-----------------             .         
        ''   |              ****              ----------------
        ''   |    Margin--->    *              |              
        ''   |              *******            |              
        ''   |                                 |Max Absorbance/2
        ''   |                                     |      text
        ''    --------------------------------------.--------
        ''                                          |--------------->X
        ''                                          |-------|Margin   
        Dim sngOffsetY As Single = -0.03                   'The 'sngOffsetY' is the adjust value of distange between graph and the axis of X.

        ''
        'Set the value of Maxbsorbance
        If sngMaxAbsorbance = 0 Then
            sngMaxAbsorbance = 1.0F                                             'Default value is 1.
        End If


        'Set up the faction of frame in margin for each direction
        msng_marginLeft = 0.04
        ' These module-wide values stay in force after this call. gf_BGW_Absorbance resets only
        ' marginLeft and frameEdge, so marginBottom 0.07 carries over until CrossIndication or
        ' MouseOnIndication resets it.
        msng_marginBottom = 0.07
        msng_frameEdge = 10

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        'Set up the background parameters of the picture.
        objPicture.Clear(Color.Transparent)
        objPicture.Clear(Color.White)


        Dim myStringFormat As System.Drawing.StringFormat

        Dim intScale As Integer = 1000
        objPicture.ResetTransform()
        objPicture.PageUnit = GraphicsUnit.Pixel
        objPicture.ScaleTransform(1 / intScale, 1 / intScale)

        'Set the ruler of Y-axies, msng_marginTop & msng_marginTop can adjust the range of the ruler
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / sngMaxAbsorbance


        Dim strTextData As String = "0.0"                                                                   'Initialize strTextData
        Dim fontText As Font = New Font("Gulim", 8, FontStyle.Regular)                                      'Set up Font format of y-ruler
        'Set up the pen and the brush for drawing the frame and text
        Dim myPen As Pen = New Pen(Brushes.DeepSkyBlue)
        myPen.Width = 1 : myPen.LineJoin = LineJoin.Bevel

        'The variable 'sngRuler' is for storing the actual value of ruler.
        Dim sngRuler, sngRangeValue As Single
        Dim ptTop As Integer

        Dim ptScrool As Point


        'Get the interval for y-ruler.
        sngRangeValue = sngMaxAbsorbance / 2


        Dim iCount As Integer = 0
        Dim y1, x2, y2, x1 As Single

        ' Draw the Y-ruler
        Do While (iCount * sngRangeValue <= sngMaxAbsorbance)

            'y1, y2 are the coordinate of y value of the point of the dase line
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft - 7) * intScale        'The 'msng_margin' is for the frame of picture box, making room for ruler.
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + iCount * sngRangeValue * msng_converterY) * intScale
            x2 = (msng_frameEdge + msng_drawingWidth) * intScale
            x1 = y2
            myPen.Width = 0.5 * intScale
            If iCount > 0 Then 'When the count = 0, are the coordianate of the x0. It will draw base line.
                objPicture.DrawLine(myPen, y1, y2, x2, x1)
            End If
            myPen.Width = 2 * intScale
            x2 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale         'the gray y-ruler
            objPicture.DrawLine(myPen, y1, y2, x2, x1)


            'Draw the value of y-ruler
            'If sngMaxAbsorbance = 70 then the strTextData = (Count * 1000), otherwise, the strTextData = Count * sngRangeValue"
            If flagStandard And sngMaxAbsorbance = 70 Then
                strTextData = CStr(iCount * 1000)
            Else
                strTextData = Format((iCount * sngRangeValue), "#0.0")
            End If

            'Set up the display position for strTextData
            'Len(strTextData) = 1 is 'y' in 'y'
            'Len(strTextData) = 3 is 'x.y' in 'x.y'
            'Len(strTextData) = 5 is '.yyyy' in '.yyyy'
            If Len(strTextData) = 5 Then
                'strTextData is '.xxxx'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 39
            ElseIf Len(strTextData) = 3 Then
                'strTextData is 'x.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 30
            ElseIf Len(strTextData) = 1 Then
                'strTextData is 'x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 19.5
            Else
                'strTextData is 'xx.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 36
            End If

            ptScrool.Y = y2 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)


            ' If sngMaxAbsorbance = 70 then the Count = Count + 10, otherwise, the Count = Count + 1
            If flagStandard And sngMaxAbsorbance = 70 Then
                iCount = iCount + 10
            Else
                iCount = iCount + 1
            End If

        Loop

        'If the last scale in y-ruler ((iCount - 1) * sngRangeValue) is less than sngMaxAbsorbance and also the difference between sngMaxAbsorbance and 
        '   the last scale value is greater than sngRangeValue / 2.5
        'or the scale ((iCount - 10) * sngRangeValue) is less than sngMaxAbsorbance,
        'this collum of codes will put an extra scale at the front of the sngMaxAbsorbance in y-ruler.
        If ((iCount - 1) * sngRangeValue < sngMaxAbsorbance And sngMaxAbsorbance - strTextData > sngRangeValue / 2.5) Or ((iCount - 10) * sngRangeValue < sngMaxAbsorbance) Then
            'y1, y2 are the coordinate of y value of the point of the dase line
            y1 = (msng_frameEdge + msng_drawingWidth * (msng_marginLeft - 0.01)) * intScale
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) +
                  sngMaxAbsorbance * msng_converterY) * intScale
            x2 = (msng_frameEdge + msng_drawingWidth) * intScale
            x1 = y2
            myPen.Width = 0.5 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)      'Draw frame horison line
            x2 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale

            myPen.Width = 2 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)      'Draw small short line

            'If sngMaxAbsorbance = 70 then the strTextData = (sngMaxAbsorbance * 1000), otherwise, the strTextData = sngMaxAbsorbance"
            If flagStandard And sngMaxAbsorbance = 70 Then
                strTextData = CStr(sngMaxAbsorbance * 1000)
            Else
                strTextData = Format(sngMaxAbsorbance, "#0.0")
            End If

            'Set up the display position for strTextData
            'Len(strTextData) = 1 is 'y' in 'y'
            'Len(strTextData) = 3 is 'x.y' in 'x.y'
            'Len(strTextData) = 5 is '.yyyy' in '.yyyy'
            If Len(strTextData) = 5 Then
                'strTextData is '.xxxx'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 39
            ElseIf Len(strTextData) = 3 Then
                'strTextData is 'x.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 30
            ElseIf Len(strTextData) = 1 Then
                'strTextData is 'x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 19.5
            Else
                'strTextData is 'xx.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 36
            End If

            ptScrool.Y = y2 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
        End If

        'Print a frame line at the bottom of y-ruler
        myPen.Width = 2 * intScale
        y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft - 7) * intScale
        ' sngOffsetY is in absorbance units. Multiplied by the negative converterY, it places this
        ' frame line below the baseline by 3% of the maximum.
        y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) +
            sngOffsetY * msng_converterY) * intScale
        x2 = (msng_frameEdge + msng_drawingWidth) * intScale
        x1 = y2
        objPicture.DrawLine(myPen, y1, y2, x2, x1)

        'When the maxwave of the graph is greater than 10, it draws mutiple 10 grid and draws 50 grid.
        'If the maxwave of the graph is less than 10, it draws the original grid.
        Dim sngSpacingValue As Single

        If g_MyWindow.MaxWave > 360 Then
            sngSpacingValue = 50
        ElseIf g_MyWindow.MaxWave > 10 Then
            sngSpacingValue = 10
        Else
            sngSpacingValue = 1
        End If


        Dim intStart As Integer = g_MyWindow.MinWave
        Dim intLabel As Integer = 0

        'Draw the frame line at the beginning of x
        y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale
        x2 = y1
        y2 = msng_frameEdge * intScale
        x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015 - sngOffsetY)) * intScale
        myPen.Width = 2 * intScale
        objPicture.DrawLine(myPen, y1, y2, x2, x1)

        'Print the starting value of x-ruler.
        strTextData = g_MyWindow.MinWave
        If Len(strTextData) = 0 Then
            ptScrool.X = msng_frameEdge + y1 / intScale - 5
        ElseIf Len(strTextData) = 1 Then
            ptScrool.X = msng_frameEdge + y1 / intScale - 5
        Else
            ptScrool.X = y1 / intScale - 11
        End If

        ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom - sngOffsetY) + 10
        TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

        'Set the first integer value for x-ruler.
        intLabel = 1
        Do While (intStart <= g_MyWindow.MinWave)
            intStart = intLabel * sngSpacingValue
            intLabel = intLabel + 1
        Loop
        'Print the value and the frame line of x-ruler.
        intLabel = 0

        Do While ((sngSpacingValue * intLabel + intStart) <= g_MyWindow.MaxWave)
            ' Draw the frame line of x-ruler.
            y1 = intStart + sngSpacingValue * intLabel
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (y1 - g_MyWindow.MinWave) * msng_converterX) * intScale

            x2 = y1
            If ((intLabel = 0) And (intStart = g_MyWindow.MinWave)) Then
                y2 = msng_frameEdge * intScale
            Else
                y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom - sngOffsetY)) * intScale
            End If

            x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015 - sngOffsetY)) * intScale
            myPen.Width = 2 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            'Print the value of x-ruler.
            strTextData = CStr(intStart + intLabel * sngSpacingValue)
            If Len(strTextData) = 0 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            ElseIf Len(strTextData) = 1 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            Else
                ptScrool.X = y1 / intScale - 11
            End If

            ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom - sngOffsetY) + 10
            ' Regular x labels are printed only from 350 up. Lower positions get the fixed labels
            ' drawn in the loop below.
            If (intStart + intLabel * sngSpacingValue >= 350) Then
                TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
            End If

            intLabel = intLabel + 1
        Loop


        Dim k As Integer = 1
        Do
            Dim s As Integer = k - 1
            Select Case s
                Case 0
                    intStart = 257
                Case 1
                    intStart = 313
                Case 2
                    intStart = 350
            End Select
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (intStart - g_MyWindow.MinWave) * msng_converterX) * intScale

            strTextData = intStart.ToString
            If Len(strTextData) = 0 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            ElseIf Len(strTextData) = 1 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            Else
                ptScrool.X = y1 / intScale - 11
            End If

            ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom - sngOffsetY) + 10
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

            k = k + 1
        Loop Until k > 2

        myPen.Dispose()

        objPicture.Dispose()
        Exit Sub

ErrorHandler:
        Dim MsgError As String = "xgf_BGW_Absorbance - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Sub gf_drawCurve_Standard(ByRef objImage As Graphics, ByVal sngMaxAbsorbance As Single, ByRef myPan As Pen, Optional ByVal msng_frameEdge As Single = 30)
        'This function is print the curve of absorbance graph
        On Error GoTo ErrorHandler
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)


        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        'To get 100% absorbance, the bandwidth should fit sngMinimum and sngMaximum, so we can make sngMinimum to 0 here.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / (sngMaxAbsorbance)

        Dim sngMinimum As Single = g_MyWindow.MinWave

        Dim x1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (sngMinimum - g_MyWindow.MinWave) * msng_converterX) * 1000
        Dim x2 As Single
        Dim y1 As Single
        ' Unlike gf_drawCurve_Absorbance, gdbl_myCurveArray is indexed here by whole wavelength,
        ' from MinWave to MaxWave, not by pixel.
        Dim y2 As Single = gdbl_myCurveArray((sngMinimum))
        y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000

        For i As Single = (sngMinimum + 1) To g_MyWindow.MaxWave
            x2 = x1
            y1 = y2

            x1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (i - g_MyWindow.MinWave) * msng_converterX) * 1000
            ' hole, 995nm
            y2 = gdbl_myCurveArray((i))
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000

            If (i > 995) AndAlso System.Diagnostics.Debugger.IsAttached Then
                System.Diagnostics.Debugger.Break()
            End If

            objImage.DrawLine(myPan, x2, y1, x1, y2)
        Next
        Exit Sub

ErrorHandler:
        Dim MsgError As String = "Draw_Cuver - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub


    ''' <summary>
    ''' This draws rulers for a plot of sngMinimum..sngMaximum with ticks every sngScale.
    ''' </summary>
    Sub gf_drawFrame(ByRef objPicture As Graphics, ByVal sngMinimum As Single, ByVal sngMaximum As Single, ByVal sngScale As Single)
        On Error GoTo ErrorHandler

        ''
        ''           Max - Min        (Max - Min) x Scale
        ''              |------|         |---------|     Y
        ''          ****         *********                ^
        ''               *     *                          |
        ''                *****                           |---> X
        ''               ^                gMinWavelength.x |-------|
        ''          gMinWavelength.y                      |---|msng_marginLeft

        'Set up the faction of frame in margin for each direction Big:0.07, Small:0.06
        If (sngScale < 100) Then
            ' Scales below 100 use the 0.06 margin with a 30 px edge. Larger scales use 0.07 with
            ' no edge, matching gf_BGW_Absorbance's standard layout.
            msng_marginLeft = 0.06
            msng_frameEdge = 30
        Else
            msng_marginLeft = 0.07
            msng_frameEdge = 0
        End If

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        'Set up the background parameters of the picture.
        objPicture.Clear(Color.Transparent)
        objPicture.Clear(Color.White)

        Dim myStringFormat As System.Drawing.StringFormat

        Dim intScale As Integer = 1000
        objPicture.ResetTransform()
        objPicture.PageUnit = GraphicsUnit.Pixel
        objPicture.ScaleTransform(1 / intScale, 1 / intScale)

        ''
        'Set the ruler of Y-axies, msng_marginTop & msng_marginTop can adjust the range of the ruler
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        ' converterY is divided by sngScale, and each tick multiplies by sngScale again, so tick
        ' sngRuler sits at sngRuler / (max - min) of the plot height. For example, min 0, max 2
        ' and scale 0.5 give ticks 0, 0.5 .. 2, with 2 at the top. sngScale must be positive and
        ' max must exceed min.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / ((sngMaximum - sngMinimum)) / sngScale

        Dim strTextData As String = "0.0"                                                                   'Initialize strTextData
        Dim fontText As Font = New Font("Gulim", 8, FontStyle.Regular)                                      'Set up Font format of y-ruler
        'Set up the pen and the brush for drawing the frame and text
        Dim myPen As Pen = New Pen(Brushes.DeepSkyBlue)
        myPen.Width = 1 : myPen.LineJoin = LineJoin.Bevel

        'The variable 'sngRuler' is for storing the actual value of ruler.
        Dim sngRuler As Single = 0.0
        Dim sngRangeValue As Single = (sngMaximum - sngMinimum)
        Dim ptTop As Integer

        Dim y1, x2, y2, x1 As Single

        Dim ptScrool As Point
        'Draw the y-ruler

        For sngRuler = 0 To sngRangeValue Step sngScale        'Continue to draw unless the value of the last scale in y-ruler is larger than sngRangeValue

            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft - 7) * intScale                              'The 'msng_marginLeft' is for the frame of picture box, making room for ruler.
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + sngRuler * sngScale * msng_converterY) * intScale
            x2 = (msng_frameEdge + msng_drawingWidth) * intScale
            x1 = y2

            If sngRuler = 0 Then
                myPen.Width = 2 * intScale
                objPicture.DrawLine(myPen, y1, y2, x2, x1)
            Else
                myPen.Width = 0.5 * intScale
                objPicture.DrawLine(myPen, y1, y2, x2, x1)

                myPen.Width = 2 * intScale
                x2 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale
                objPicture.DrawLine(myPen, y1, y2, x2, x1)
            End If

            strTextData = sngRuler.ToString

            'Set up the display position for strTextData.
            If Len(strTextData) = 5 Then
                'strTextData is '.xxxx'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 39
            Else
                'strTextData is 'x.x'
                ptScrool.X = msng_frameEdge + msng_drawingWidth * msng_marginLeft - 36
            End If

            ptScrool.Y = y2 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

        Next

        'When the maxwave of the graph is greater than 10, it draws mutiple 10 grid and draws 50 grid.
        'If the maxwave of the graph is less than 10, it draws the original grid.
        Dim sngSpacingValue As Single

        If g_MyWindow.MaxWave > 360 Then
            sngSpacingValue = 50
        ElseIf g_MyWindow.MaxWave > 10 Then
            sngSpacingValue = 10
        Else
            sngSpacingValue = 1
        End If


        Dim intStart As Integer = g_MyWindow.MinWave
        Dim intLabel As Integer = 0

        'Draw the frame lign of x-ruler
        y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * intScale
        x2 = y1
        y2 = msng_frameEdge * intScale
        x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015)) * intScale
        myPen.Width = 2 * intScale
        objPicture.DrawLine(myPen, y1, y2, x2, x1)

        'Start to print the value of x-ruler.
        strTextData = g_MyWindow.MinWave

        If Len(strTextData) = 0 Then
            ptScrool.X = msng_frameEdge + y1 / intScale - 5
        ElseIf Len(strTextData) = 1 Then
            ptScrool.X = msng_frameEdge + y1 / intScale - 5
        Else
            ptScrool.X = y1 / intScale - 11
        End If

        ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + 12.55
        TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

        'Set the first integer value for x-ruler.
        intLabel = 1

        Do While (intStart <= g_MyWindow.MinWave)
            intStart = intLabel * sngSpacingValue

            intLabel = intLabel + 1
        Loop
        'intStart is the first integer value which larger than MinWave

        'Print the value and the frame line of x-ruler.
        intLabel = 0

        Do While ((sngSpacingValue * intLabel + intStart) <= g_MyWindow.MaxWave)
            ' Draw the frame line of x-ruler.
            y1 = intStart + sngSpacingValue * intLabel
            y1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (y1 - g_MyWindow.MinWave) * msng_converterX) * intScale
            x2 = y1
            If ((intLabel = 0) And (intStart = g_MyWindow.MinWave)) Then
                y2 = msng_frameEdge * intScale
            Else
                y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom)) * intScale
            End If

            x1 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom + 0.015)) * intScale
            myPen.Width = 2 * intScale
            objPicture.DrawLine(myPen, y1, y2, x2, x1)

            'Print the value of x-ruler.
            strTextData = CStr(intStart + intLabel * sngSpacingValue)
            If Len(strTextData) = 0 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            ElseIf Len(strTextData) = 1 Then
                ptScrool.X = msng_frameEdge + y1 / intScale - 5
            Else
                ptScrool.X = y1 / intScale - 11
            End If

            ptScrool.Y = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + 12.55
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)

            intLabel = intLabel + 1
        Loop

        myPen.Dispose()
        objPicture.Dispose()

        Exit Sub

ErrorHandler:
        Dim MsgError As String = "gf_BGW_Absorbance - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub


    Sub gf_drawIntensity(ByRef objImage As Graphics, ByVal intMaxIntensity As Integer, ByRef myPan As Pen, Optional ByVal msng_frameEdge As Single = 30)
        'This function is print the curve of intensity graph
        On Error GoTo ErrorHandler

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        msng_converterX = msng_drawingWidth * (1.0F - msng_marginRight - msng_marginLeft) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)

        'To get 100% absorbance, the bandwidth should fit sngMinimum and sngMaximum, so we can make sngMinimum to 0 here.
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / intMaxIntensity

        Dim x1 As Single = (msng_frameEdge + msng_drawingWidth * msng_marginLeft) * 1000
        Dim x2 As Single
        Dim y1 As Single
        Dim y2 As Single = gdbl_myCurveArray(gf_WavelengthToPixel(g_MyWindow.MinWave))
        y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000

        For i As Integer = gf_WavelengthToPixel(g_MyWindow.MinWave) + 1 To gf_WavelengthToPixel(g_MyWindow.MaxWave)
            ' y1 carries the previous x and x2 the previous y. intMaxIntensity must be non-zero,
            ' or converterY becomes infinite.
            y1 = x1
            x2 = y2

            x1 = (msng_frameEdge + msng_drawingWidth * msng_marginLeft + (gf_PixelToWavelength(i) - g_MyWindow.MinWave) * msng_converterX) * 1000
            y2 = gdbl_myCurveArray(i)
            y2 = (msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom) + y2 * msng_converterY) * 1000

            objImage.DrawLine(myPan, y1, x2, x1, y2)
        Next
        Exit Sub

ErrorHandler:

        Dim MsgError As String = "Draw_Cuver - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    Function gf_showVariation(ByVal sngValue As Single, ByVal intNumber As Integer, ByVal intDepth As Integer, ByVal sngTarget As Single, ByVal bmImage As Bitmap, Optional ByVal sngRange As Single = 0.04) As Bitmap
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim x1, x2, y1, y2 As Single
        Dim sngVariation As Single = 0.0
        Dim flagCross As Boolean = False

        ' The marker is drawn on a copy, so bmImage itself is not changed.
        Dim bmpResult = New Bitmap(bmImage)
        Dim objImage As Graphics = Graphics.FromImage(bmpResult)
        objImage.ResetTransform()
        objImage.ScaleTransform(0.001, 0.001)

        Dim strText As String
        Dim myPan As New Pen(Brushes.Black)
        myPan.Width = 1 : myPan.LineJoin = LineJoin.Round
        Dim fontText = New Font("Gulim", 10, FontStyle.Regular)                                      'Set up Font format of y-ruler

        'Main loop to print variation graph.
        Dim ptScrool As Point

        ' The out-of-band test uses 0.04 whatever sngRange is. Values beyond it are pinned at 3%
        ' or 97% of the height and drawn in red.
        If (Math.Abs(sngValue - sngTarget) > 0.04F) Then
            flagCross = True
        End If

        ' Column n sits at 0.1 + (n - 0.5) * 0.09 of the width. For example, n 1 gives 0.145 and n
        ' 10 gives 0.955.
        x1 = (bmImage.Width * (0.1 + (intNumber - 0.5) * 0.09)) * 1000        'The 'msng_margin' is for the frame of picture box, making room for ruler.
        If flagCross = True Then
            If (sngValue - sngTarget) > 0 Then
                sngVariation = 0.03
            Else
                sngVariation = 0.97
            End If
            myPan.Color = Color.Red
        Else
            ' The vertical position is 0.5 - difference * 0.45 / sngRange of the height. For
            ' example, +0.02 with range 0.04 lands at 27.5% of the height.
            sngVariation = 0.5 - (sngValue - sngTarget) * 0.45 / sngRange
            myPan.Color = Color.Black
        End If

        y1 = (bmImage.Height * sngVariation) * 1000
        strText = String.Format("{0:F3}", sngValue)

        If intDepth = 1 Then
            strText = "+"
            ptScrool.X = x1 / 1000 - 7
            ptScrool.Y = y1 / 1000 - 6
        Else
            strText = "x"
            fontText = New Font("Gulim", 8, FontStyle.Regular)
            ptScrool.X = x1 / 1000 - 5
            ptScrool.Y = y1 / 1000 - 6
        End If

        TextRenderer.DrawText(objImage, strText, fontText, ptScrool, myPan.Color)

        gf_showVariation = bmpResult

    End Function

    ''' <summary>
    ''' The ruler is sized from the Graphics clip bounds, not from g_MyWindow.
    ''' </summary>
    Sub gf_BGW_Variation(ByRef objPicture As Graphics, Optional ByVal sngRange As Single = 0.04)
        On Error GoTo ErrorHandler
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)


        Dim strTextData As String
        Dim fontText As Font
        'The pen and the brush for drawing the frame and text
        Dim myPen As Pen
        Dim ptScrool As Point

        Dim x1, x2, y1, y2 As Single

        'Set the ruler of Y-axies, msng_marginTop & msng_marginTop can adjust the range of the ruler
        Dim sngRangeValue As Single = sngRange / 4
        Dim sngRuler As Single

        Dim intHeight, intWidth As Integer
        Dim rect As RectangleF = objPicture.VisibleClipBounds
        intHeight = rect.Height
        rect = objPicture.VisibleClipBounds
        intWidth = rect.Width


        'set the background parameters of the picture.
        objPicture.Clear(Color.Transparent)
        objPicture.Clear(Color.White)


        Dim intScale As Integer = 1000
        objPicture.ResetTransform()
        objPicture.PageUnit = GraphicsUnit.Pixel
        objPicture.ScaleTransform(1 / intScale, 1 / intScale)


        strTextData = "0.0"                                                         'Initialize strTextData
        fontText = New Font("Gulim", 8, FontStyle.Regular)                          'Set up Font format of y-ruler
        myPen = New Pen(Brushes.SkyBlue)
        myPen.Width = 1 : myPen.LineJoin = LineJoin.Bevel


        x1 = (intWidth * 0.09) * intScale
        x2 = (intWidth * 0.1) * intScale
        myPen.Width = 1 * intScale
        Dim intLenth As Integer = 4
        'Draw -x-a.aa lines and label values.
        For i As Single = 1 To 9 Step 2

            ' For example, range 0.04 gives a step of 0.01, with labels 0.04, 0.02, 0.00, -0.02
            ' and -0.04 at 10%, 30%, 50%, 70% and 90% of the height.
            sngRuler = 5 - i

            If sngRuler < 0 Then
                intLenth = 5
            End If
            sngRuler = sngRuler * sngRangeValue
            strTextData = sngRuler.ToString

            ' Positive labels are padded to four characters and negative ones to five. The loop
            ' only appends, so a ToString longer than intLenth never ends it. Zero would pad to
            ' "0000", which is why it is replaced by "0.00".
            Do While (strTextData.Length <> intLenth)
                strTextData = strTextData & "0"
            Loop

            ptScrool.X = x1 / intScale - 26
            If (sngRuler < 0) Then
                ptScrool.X = x1 / intScale - 30
            ElseIf sngRuler = 0 Then
                strTextData = "0.00"
            End If

            y1 = intHeight * (i / 10) * intScale
            y2 = y1

            objPicture.DrawLine(myPen, x1, y1, x2, y2)

            ptScrool.Y = y1 / intScale - 5
            TextRenderer.DrawText(objPicture, strTextData, fontText, ptScrool, Color.Black)
        Next

        'Draw a vertical line
        x1 = (intWidth * 0.1) * intScale
        x2 = x1
        y1 = (intHeight * 0.02) * intScale
        y2 = (intHeight * 0.98) * intScale
        myPen.Width = 2 * intScale
        myPen.DashStyle = DashStyle.Solid
        objPicture.DrawLine(myPen, x1, y1, x2, y2)

        myPen.Dispose()

        objPicture.Dispose()

        Exit Sub

ErrorHandler:
        Dim MsgError As String = "BGW_Variation - " & Err.Description
        MessageBox.Show(MsgError & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' pixels must already hold a reading taken with the current detector.
    ''' </summary>
    Function gf_Intensity_Inspector(ByVal sName As String) As Boolean
        Dim sngStandard As Double
        Dim intWave As Integer

        Select Case sName
            Case "Cell"
            Case "DNA"
                sngStandard = 1400
                intWave = 260
            Case Else
        End Select

        Dim pixel As Integer = gf_WavelengthToPixel(intWave)

        If (sngStandard > pixels(pixel)) Then
            'return stautus = intensity below standard
            Return False
        End If
        'return stautus = intensity good
        Return True
    End Function

    Function gf_Report_Loading() As Boolean
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' User inputs the test results from file into the database
        Dim blnGood As Boolean
        Dim strFileTarget As String = gf_fileOpen("Excel 2003|*.xls|Excel 2007|*.xlsx", g_MySystemInfo.Location)

        ' InStrRev is 1-based, so Substring at that index starts just after the dot. For example,
        ' "r.xlsx" gives "xlsx". The match is case-sensitive, and a cancelled dialog gives "" and
        ' returns False.
        If "xls" = strFileTarget.Substring(InStrRev(strFileTarget, ".")) Or "xlsx" = strFileTarget.Substring(InStrRev(strFileTarget, ".")) Then
            blnGood = Report_LoadFromExcel(strFileTarget)

        Else

        End If

        Return blnGood

    End Function

    ''' <summary>
    ''' Returns True only when a "Record No." row was reached and analysed.
    ''' </summary>
    Function Report_LoadFromExcel(ByVal strFileName As String) As Boolean

        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim calibrationCheck As Boolean

        calibrationCheck = False

        Dim intIndex As Integer
        Dim strRange, strRange2, strRange3 As String
        Dim strKey As String = ""
        Dim sngCCE10mm, sngCCE02mm As Single

        g_myReportData = New DiagnosticInfo
        g_myReportData.acceptableStdDeviation02mm = g_MySystemInfo.SpecValue.AcceptableStdDev02mm
        g_myReportData.acceptableStdDeviation10mm = g_MySystemInfo.SpecValue.AcceptableStdDev10mm
        g_myReportData.targetAbsorbance10mm = g_MySystemInfo.SpecValue.Target10mm
        ' The workbook holds no software version; the report shows this program's, as formDiagnostics
        ' hands it on.
        g_myReportData.softwareVersion = gstr_softwareVersion
        ' The 0.2 mm target is one fifth of the 1.0 mm target, matching the path ratio. For
        ' example, a target of 10 becomes 2.
        g_myReportData.targetAbsorbance02mm = g_MySystemInfo.SpecValue.Target10mm / 5

        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet

        'Start Excel and get Application object.
        oExcel = CreateObject("Excel.Application")


        'Get a new workbook.
        oBook = oExcel.Workbooks.Open(strFileName, , True)
        ' The workbook is opened read-only and must contain a sheet named "Sheet1".
        oSheet = oBook.Worksheets("Sheet1")

        ' Find the index value of data
        intIndex = 1
        Do While intIndex <= oSheet.Rows.Count
            ' Only the first 20 rows are searched for labels. The replicate rows below "Record
            ' No." may go past row 20.
            If intIndex > 20 Then
                Exit Do
            End If

            strRange = "A" & intIndex.ToString
            strRange2 = "B" & intIndex.ToString
            strRange3 = "C" & intIndex.ToString

            Select Case oSheet.Range(strRange, strRange).Value
                Case "Date"
                    g_myReportData.testingDate = oSheet.Range(strRange2, strRange2).Value

                ' The label text must match the cell exactly, as Report_Archiving writes it,
                ' including the spelling "Light Instensity".
                Case "Measurement Type"
                    strKey = oSheet.Range(strRange2, strRange2).Value

                Case "SerialNumber"
                    g_myReportData.productSerialNumber = oSheet.Range(strRange2, strRange2).Value

                Case "Detector S/N"
                    g_myReportData.detectorSerialNumber = oSheet.Range(strRange2, strRange2).Value

                Case "Replicates"
                    g_myReportData.Replicates = oSheet.Range(strRange2, strRange2).Value

                Case "Light Instensity"
                    Dim strFormE, strFormF As String

                    strFormE = oSheet.Range(strRange2, strRange2).Value
                    ' Each intensity cell is left-padded with zeros to five characters. For
                    ' example, 1234 and 567 become "0123400567". Text longer than five characters
                    ' never ends the loop.
                    Do While strFormE.Length <> 5
                        strFormE = "0" & strFormE
                    Loop

                    strFormF = oSheet.Range(strRange3, strRange3).Value
                    Do While strFormF.Length <> 5
                        strFormF = "0" & strFormF
                    Loop
                    g_myReportData.CCE = strFormE & strFormF

                Case "CCE"
                    sngCCE10mm = oSheet.Range(strRange2, strRange2).Value
                    sngCCE02mm = oSheet.Range(strRange3, strRange3).Value
                    ' A CCE above 10 in magnitude on either path closes the workbook and Excel and
                    ' returns False before any analysis.
                    If (Math.Abs(sngCCE02mm) > 10) Or (Math.Abs(sngCCE10mm) > 10) Then
                        strKey = "The CCE values are invalid."
                        MessageBox.Show(strKey & Err.Number, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oBook.Close()
                        oExcel.Quit()
                        releaseObject(oExcel)
                        Return False
                    End If

                ' Replicate values are read from the rows directly below "Record No." into indexes
                ' 1..Replicates, and their sum goes into index 0. The Replicates, Measurement Type
                ' and CCE rows must appear above this row, because the scan stops here. Replicates
                ' must fit within the gdbl_Report arrays.
                Case "Record No."
                    ' Clear the old data in the array
                    Array.Clear(gdbl_Report10mm, 0, gdbl_Report10mm.Length)
                    Array.Clear(gdbl_Report02mm, 0, gdbl_Report02mm.Length)
                    ' Hole: If in the Excel file, the data stored in the rows were not sorted by the ascending sequence of RecordNo. 
                    ' Then, These data are collected in my program and stored in the arrays sequentially
                    For i As Integer = 1 To g_myReportData.Replicates
                        intIndex += 1
                        strRange2 = "B" & intIndex.ToString
                        strRange3 = "C" & intIndex.ToString
                        gdbl_Report10mm(i) = oSheet.Range(strRange2, strRange2).Value
                        gdbl_Report10mm(0) += gdbl_Report10mm(i)
                        gdbl_Report02mm(i) = oSheet.Range(strRange3, strRange3).Value
                        gdbl_Report02mm(0) += gdbl_Report02mm(i)
                    Next
                    calibrationCheck = True
                    Exit Do
            End Select

            intIndex += 1
        Loop

        If calibrationCheck = True Then
            Call Diagnostic_Analysis(strKey, sngCCE10mm, sngCCE02mm)
        End If

        oBook.Close()
        oExcel.Quit()

        releaseObject(oExcel)

        Return calibrationCheck

    End Function

    ''' <summary>
    ''' Updates g_myReportData with averages, deviations and the CCE code string.
    ''' </summary>
    Private Sub Diagnostic_Analysis(ByVal sMeasureType As String, ByVal sngCCE10mm As Single, ByVal sngCCE02mm As Single)
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim sngAbsorbance10mm, sngAbsorbance02mm As Single
        Dim tempNumber As Integer = g_myReportData.Replicates
        ' With Replicates 0 these divisions give NaN or infinity rather than raising, and the
        ' deviations follow.
        sngAbsorbance10mm = gdbl_Report10mm(0) / tempNumber
        sngAbsorbance02mm = gdbl_Report02mm(0) / tempNumber

        ' For a "Calibration" report, CCE becomes target / average for each path, and every
        ' replicate and the average are rescaled. For example, target 10 and average 9.5 give CCE
        ' 1.0526, and the scaled average becomes 10.0. If either average is 0, the CCE values read
        ' from the file are kept.
        If (sMeasureType = "Calibration") Then
            If (sngAbsorbance02mm * sngAbsorbance10mm <> 0) Then
                sngCCE10mm = Math.Abs(g_myReportData.targetAbsorbance10mm / sngAbsorbance10mm)
                sngCCE02mm = Math.Abs(g_myReportData.targetAbsorbance02mm / sngAbsorbance02mm)
            End If

            For i As Integer = 1 To tempNumber
                gdbl_Report10mm(i) *= sngCCE10mm
                gdbl_Report02mm(i) *= sngCCE02mm
            Next

            sngAbsorbance10mm *= sngCCE10mm
            sngAbsorbance02mm *= sngCCE02mm

        End If

        ' Calculate the deviations and store standard deviations in the person's database
        Dim sumtmp10mm, sumtmp02mm As Single
        For i As Integer = 1 To tempNumber
            sumtmp10mm += CSng(((gdbl_Report10mm(i) - sngAbsorbance10mm) ^ 2))
            sumtmp02mm += CSng(((gdbl_Report02mm(i) - sngAbsorbance02mm) ^ 2))
        Next

        ' This is the population standard deviation, dividing by n rather than n - 1. For example,
        ' 9.9 and 10.1 around 10 give sqrt(0.02 / 2) = 0.1.
        g_myReportData.measurementStdDeviation10mm = CSng(Math.Sqrt(sumtmp10mm / tempNumber))
        g_myReportData.measurementStdDeviation02mm = CSng(Math.Sqrt(sumtmp02mm / tempNumber))

        ' Save average in the person's database
        g_myReportData.averageAbsorbance10mm = sngAbsorbance10mm
        g_myReportData.averageAbsorbance02mm = sngAbsorbance02mm

        ' Calculate control coefficient based on the user's data and save the correct ones in the person's database
        Dim strTemp10mm, strTemp02mm As String
        ' Each CCE becomes CInt(CCE * 1000), zero-padded to four characters. For example, 1.0526
        ' gives "1053" and 0.952 gives "0952". A value of four or more characters is left as it is.
        tempNumber = CInt(sngCCE10mm * 1000)
        strTemp10mm = tempNumber.ToString

        tempNumber = CInt(sngCCE02mm * 1000)
        strTemp02mm = tempNumber.ToString

        Do While (strTemp02mm.Length < 4)
            strTemp02mm = "0" & strTemp02mm
        Loop

        Do While (strTemp10mm.Length < 4)
            strTemp10mm = "0" & strTemp10mm
        Loop

        ' The resulting layout is four 1.0 mm digits, four 0.2 mm digits, "-", then the ten
        ' light-intensity digits built by the loader.
        g_myReportData.CCE = strTemp10mm & strTemp02mm & "-" & g_myReportData.CCE

    End Sub


    ''' <summary>
    ''' The fit uses rows 0..7 of the regression arrays.
    ''' </summary>
    Sub gf_Regression_Equation()
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)


        If (gint_regressionPoints < 2) Then
            Return
        End If

        'Get average of concentration and optical demsity
        Dim sngConcentration, sngOpticalDensity, dblEstimate As Double
        Dim sngA, sngB, sngC, sngD As Double
        Dim intTotal, intCount As Integer

        sngConcentration = 0.0
        sngOpticalDensity = 0.0
        intTotal = 0
        For intCount = 0 To 7 Step 1

            ' A point counts only when its optical density is non-zero and its availability flag
            ' is not 1. An optical density of exactly 0 is excluded.
            If gdbl_regression_OpticalDensity(intCount, 0) * (1 - gint_regression_availableOD(intCount, 0)) <> 0 Then
                sngOpticalDensity += gdbl_regression_OpticalDensity(intCount, 0)
                sngConcentration += gdbl_regression_Concentration(intCount)
                intTotal += 1
            End If

        Next intCount

        ' With fewer than two usable points, the previous slope, intercept and coefficient stay
        ' unchanged.
        If (intTotal < 2) Then
            Exit Sub
        End If

        sngConcentration = sngConcentration / intTotal
        sngOpticalDensity = sngOpticalDensity / intTotal
        For intCount = 0 To 7 Step 1
            If (gdbl_regression_OpticalDensity(intCount, 0) * (1 - gint_regression_availableOD(intCount, 0))) <> 0 Then
                sngA += (gdbl_regression_Concentration(intCount) - sngConcentration) * (gdbl_regression_OpticalDensity(intCount, 0) - sngOpticalDensity)
                sngB += (gdbl_regression_Concentration(intCount) - sngConcentration) ^ 2
                sngC += (gdbl_regression_OpticalDensity(intCount, 0) - sngOpticalDensity) ^ 2
            End If

        Next intCount

        'Set the value of slope and intercept
        gdbl_regressionSlope = sngA / sngB
        gdbl_regressionIntercept = sngOpticalDensity - gdbl_regressionSlope * sngConcentration

        'Set the value of coefficient
        For intCount = 0 To 7 Step 1
            If gdbl_regression_OpticalDensity(intCount, 0) * (1 - gint_regression_availableOD(intCount, 0)) <> 0 Then
                dblEstimate = gdbl_regressionSlope * gdbl_regression_Concentration(intCount) + gdbl_regressionIntercept
                sngD += (dblEstimate - sngOpticalDensity) ^ 2
            End If
        Next intCount

        If (sngC = 0.0) Then
            sngC = 1
        End If

        ' The coefficient is explained variance over total variance, which is R squared. Equal
        ' optical densities set sngC to 1, which gives 0.
        gdbl_regressionCoefficient = sngD / sngC

    End Sub

    Public Function CrossIndication(ByRef g As Graphics, ByVal waveIndication As Integer, ByVal maxAbsorbance As Single, Optional strFormName As String = "", Optional baseLineWave As Integer = 0) As Boolean
        Navigation(g, waveIndication, maxAbsorbance, strFormName, baseLineWave)
        Return False
    End Function
    ''' <summary>
    ''' The "Diagnostics" values match the layout xgf_BGW_Absorbance draws with, and the other
    ''' branch matches gf_BGW_Absorbance. Change them together or the cursor drifts off the curve.
    ''' </summary>
    Public Function CrossIndication(ByVal g As Graphics, ByVal mouse As Point, ByVal maxAbsorbance As Single, Optional strFormName As String = "", Optional baseLineWave As Integer = 0) As Integer
        If ("Diagnostics" = strFormName) Then
            msng_marginLeft = 0.04
            msng_marginBottom = 0.07
            msng_frameEdge = 10
        Else
            msng_marginLeft = 0.06
            msng_marginRight = 0.02
            msng_marginTop = 0.01
            msng_marginBottom = 0.05
            msng_frameEdge = 30
        End If

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        Dim indication As Integer
        ' indication is Integer, so each step rounds. With the layout in Get_Wavelength's example,
        ' mouse X 415 gives 340.6 → 341, then 204600, then 300.53 → 301, and finally 501.
        ' Get_Wavelength gives 500.18 for the same point.
        indication = mouse.X - msng_frameEdge - msng_marginLeft * msng_drawingWidth
        indication *= g_MyWindow.MaxWave - g_MyWindow.MinWave
        indication /= msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight)
        indication += g_MyWindow.MinWave

        If (g_MyWindow.MinWave > indication) Then
            indication = g_MyWindow.MinWave
        ElseIf (g_MyWindow.MaxWave < indication) Then
            indication = g_MyWindow.MaxWave
        End If

        Return Navigation(g, indication, maxAbsorbance, strFormName, baseLineWave)
    End Function

    ''' <summary>
    ''' Draws the wavelength cursor (gf_Navigation): a vertical line at the wavelength and, where a
    ''' curve is shown, a horizontal line and the coordinate label at its value there. The margins
    ''' are MouseOnIndication's. Returns the wavelength it drew at.
    ''' </summary>
    Private Function Navigation(ByVal g As Graphics, ByVal wave As Integer, ByVal maxAbsorbance As Single, ByVal strFormName As String, ByVal baseLineWave As Integer) As Integer
        If ("Diagnostics" = strFormName) Then
            msng_marginLeft = 0.04
            msng_marginBottom = 0.07
            msng_frameEdge = 10
        Else
            msng_marginLeft = 0.06
            msng_marginRight = 0.02
            msng_marginTop = 0.01
            msng_marginBottom = 0.05
            msng_frameEdge = 30
        End If
        If (0 = maxAbsorbance) Then
            maxAbsorbance = 1.0F
        End If

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge
        msng_converterX = msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight) / (g_MyWindow.MaxWave - g_MyWindow.MinWave)
        msng_converterY = msng_drawingHeight * (msng_marginTop - (1.0F - msng_marginBottom)) / maxAbsorbance

        ' The Paint handlers leave their label's rotation on the Graphics.
        g.ResetTransform()
        Dim sngLeft As Single = msng_frameEdge + msng_drawingWidth * msng_marginLeft
        Dim sngX As Single = sngLeft + (wave - g_MyWindow.MinWave) * msng_converterX
        Dim sngBottom As Single = msng_frameEdge + msng_drawingHeight * (1.0F - msng_marginBottom)
        Dim myPen As New Pen(Color.Red, 1)
        g.DrawLine(myPen, sngX, msng_frameEdge, sngX, sngBottom)

        If gdbl_myCurveArray IsNot Nothing Then
            Dim dblValue As Double = gdbl_myCurveArray(gf_WavelengthToPixel(wave))
            If baseLineWave > 0 Then
                dblValue -= gdbl_myCurveArray(gf_WavelengthToPixel(baseLineWave))
            End If
            Dim sngY As Single = sngBottom + CSng(dblValue) * msng_converterY

            g_Horizontal_PointF_Begin = New PointF(sngLeft, sngY)
            g_Horizontal_PointF_End = New PointF(sngX, sngY)
            g.DrawLine(myPen, g_Horizontal_PointF_Begin, g_Horizontal_PointF_End)

            gstr_DrawString = wave.ToString & " nm, " & String.Format("{0:F3}", dblValue)
            g_Label_Point = New Point(CInt(sngX) + 4, CInt(sngY) - 16)
            Using labelFont As New Font("Gulim", 8, FontStyle.Regular)
                g.DrawString(gstr_DrawString, labelFont, Brushes.Black, g_Label_Point)
            End Using
        End If
        myPen.Dispose()

        Return wave
    End Function

    ''' <summary>
    ''' This also rewrites the module margins and frame edge. Later draw calls that do not set them
    ''' themselves reuse these values.
    ''' </summary>
    Public Function MouseOnIndication(ByVal mouse As Point, ByVal indication As Single, Optional strFormName As String = "") As Boolean
        Dim postion, allowableGap As Single
        If ("Diagnostics" = strFormName) Then
            msng_marginLeft = 0.04
            msng_marginBottom = 0.07
            msng_frameEdge = 10
        Else
            msng_marginLeft = 0.06
            msng_marginRight = 0.02
            msng_marginTop = 0.01
            msng_marginBottom = 0.05
            msng_frameEdge = 30
        End If

        msng_drawingWidth = g_MyWindow.Width - 2.0F * msng_frameEdge
        msng_drawingHeight = g_MyWindow.Height - 2.0F * msng_frameEdge

        postion = mouse.X - msng_frameEdge - msng_drawingWidth * msng_marginLeft
        postion *= g_MyWindow.MaxWave - g_MyWindow.MinWave
        postion /= msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight)
        postion += g_MyWindow.MinWave

        allowableGap = 0.5

        If (360 < g_MyWindow.MaxWave) Then
            allowableGap = 1
        End If

        ' The tolerance is 0.5 for windows ending at or below 360 (concentration plots) and 1 for
        ' wavelength windows. The test compares Single values, so no rounding is applied.
        If (allowableGap >= Math.Abs(indication - postion)) Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' intType 0 clears everything, 2 keeps the blanks, and any other value keeps the curve but
    ''' clears the blanks.
    ''' </summary>
    Sub gf_Array_Clean(ByVal intType As Integer)

        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Type 0 also drops gdbl_myCurveArray, and draw calls that index it fail until it is
        ' filled again. Type 2 keeps the blanks so a new sample can be measured against them.
        ' Absorbance, sample and noise arrays are always cleared.
        If (0 = intType) Then
            gdbl_myCurveArray = Nothing
        End If

        ' clear temporary array
        If (2 <> intType) Then
            Array.Clear(gdbl_tempDataBlank_02mm, 0, gdbl_tempDataBlank_02mm.Length)
            Array.Clear(gdbl_tempDataBlank_10mm, 0, gdbl_tempDataBlank_10mm.Length)
        End If

        Array.Clear(gdbl_tempDataAbsorbance_02mm, 0, gdbl_tempDataAbsorbance_02mm.Length)
        Array.Clear(gdbl_tempDataAbsorbance_10mm, 0, gdbl_tempDataAbsorbance_10mm.Length)

        Array.Clear(gdbl_tempDataMeasure_02mm, 0, gdbl_tempDataMeasure_02mm.Length)
        Array.Clear(gdbl_tempDataMeasure_10mm, 0, gdbl_tempDataMeasure_10mm.Length)

        Array.Clear(gdbl_tempDataNoise_02mm, 0, gdbl_tempDataNoise_02mm.Length)
        Array.Clear(gdbl_tempDataNoise_10mm, 0, gdbl_tempDataNoise_10mm.Length)

    End Sub

    ''' <summary>
    ''' The file goes under the archive folder in a subfolder named after g_curveInfo.serialNumber.
    ''' FileClose with no arguments closes every file opened with FileOpen, not only this one.
    ''' </summary>
    Function gf_CurveData_Archive(ByVal key As Integer, ByVal fileName As String) As Boolean
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim iFromFile As Integer
        Dim strPathFile As String
        gf_CurveData_Archive = False

        ' Get the next free file number
        iFromFile = FreeFile()
        'If File has already existed, programe will need to choose date and time again,
        'otherwise, programe will overwrite the old fine
        Dim strFileName As String = gstr_archiveFolder_Data & "\" & g_curveInfo.serialNumber
        If Not System.IO.Directory.Exists(strFileName) Then
            System.IO.Directory.CreateDirectory(strFileName)
        End If

        ' PadLeft makes every month, day, hour, minute and second field two digits, so names sort
        ' in time order before fileName is appended.
        strPathFile = g_curveInfo.acquisitionDate.Year.ToString()
        'Pad single-digit month, day, hour, minute and second values with a leading zero
        strPathFile = strPathFile & g_curveInfo.acquisitionDate.Month.ToString.PadLeft(2, "0")
        strPathFile = strPathFile & g_curveInfo.acquisitionDate.Day.ToString.PadLeft(2, "0")
        strPathFile = strPathFile & g_curveInfo.acquisitionDate.Hour.ToString.PadLeft(2, "0")
        strPathFile = strPathFile & g_curveInfo.acquisitionDate.Minute.ToString.PadLeft(2, "0")
        strPathFile = strPathFile & g_curveInfo.acquisitionDate.Second.ToString.PadLeft(2, "0")
        strPathFile = strPathFile & fileName

        strFileName = strFileName & "\" & strPathFile

        'Start the raw-data storage operation with appropriate error-trapping.
        Try

            'Use the FileOpen statement to open the specified file for binary access.
            FileOpen(iFromFile, strFileName, OpenMode.Binary, OpenAccess.Write, OpenShare.LockRead)

            'Use the Put statement to save the curve data to the specified binary file.
            FilePut(iFromFile, g_curveInfo)

            gf_CurveData_Archive = True

            'If error has occur, the activity will be trapped in Catch block.
        Catch ex As FieldAccessException

            ' Display a message box to generate an error report.
            Dim strErrorMessage As String = "Failed to open file '" & strFileName & "'"
            strErrorMessage += vbCr & vbCrLf

            strErrorMessage += ex.Message
            MessageBox.Show(strErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            gf_CurveData_Archive = False

            'All program statements go here that should run regardless of whether an error occured (or not).
        Finally

            'Close all open files.
            FileClose()

        End Try

        ' Add key to SortedList() and append customer to disk file.
        g_listFileName.Add(strPathFile)
        ' Dictionary.Add throws if key is already present, and the name is added to g_listFileName
        ' before that.
        g_curveDictionary.Add(key, g_curveInfo)

        Return gf_CurveData_Archive

    End Function
    ' --------------------------------------------------------------------------------
    Function gf_CurveData_Retrieve(ByVal key As Integer, ByVal fileName As String) As Boolean
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim iFromFile As Integer
        Dim strPathFile As String

        gf_CurveData_Retrieve = False
        'Get the next free file number
        iFromFile = FreeFile()

        ' The archive subfolder is g_curveInfo.serialNumber, as in gf_CurveData_Archive. In
        ' history view, fileName must be a full path.
        strPathFile = gstr_archiveFolder_Data & "\" & g_curveInfo.serialNumber & "\" & fileName

        'If the fine is opening from the History manager
        If gbln_viewHistory Then
            strPathFile = fileName
        End If

        'Start the reading operation with appropriate error-trapping.
        Try

            'Use the FileOpen statement to open the specified file for binary access.
            FileOpen(iFromFile, strPathFile, OpenMode.Binary, OpenAccess.Read, OpenShare.LockRead)

            'Use the Get statement to read the curve data into g_curveInfo.
            FileGet(iFromFile, g_curveInfo)
            gf_CurveData_Retrieve = True

            'If error has occur, the activity will be trapped in Catch block.
        Catch ex As Exception

            Dim strErrorMessage As String = "Failed to open file '" & strPathFile & "'"

            strErrorMessage += vbCr & vbCrLf

            strErrorMessage += ex.Message

            ' Display a message box to generate an error report.
            MessageBox.Show(strErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            gf_CurveData_Retrieve = False

            'All program statements go here that should run regardless of whether an error occured (or not).
        Finally

            'Close all open files.
            FileClose()

        End Try

        ' Only a curve that was read is added, so a failed file leaves its key free. Dictionary.Add
        ' throws if key is already present.
        If gf_CurveData_Retrieve Then g_curveDictionary.Add(key, g_curveInfo)

    End Function

    ''' <summary>
    ''' Shows a newly drawn chart (a copy of the blank axes with curves) and releases the chart it
    ''' replaces; the blank axes are kept.
    ''' </summary>
    Sub gf_Show_Chart(ByVal picture As PictureBox, ByVal chart As Image)
        Dim oldChart As Image = gimg_bgImage_Chart
        gimg_bgImage_Chart = chart
        gimg_bgImage = gimg_bgImage_Chart
        picture.Image = gimg_bgImage
        If oldChart IsNot Nothing AndAlso oldChart IsNot chart AndAlso oldChart IsNot gimg_bgImage_Blank Then oldChart.Dispose()
    End Sub

    ''' <summary>
    ''' Shows newly drawn blank axes and releases the ones they replace.
    ''' </summary>
    Sub gf_Show_Blank(ByVal picture As PictureBox, ByVal blank As Image)
        Dim oldBlank As Image = gimg_bgImage_Blank
        gimg_bgImage_Blank = blank
        gimg_bgImage = gimg_bgImage_Blank
        picture.Image = gimg_bgImage
        If oldBlank IsNot Nothing AndAlso oldBlank IsNot blank Then oldBlank.Dispose()
    End Sub

    Function gf_Get_MaxAbsorbance(numRecord As Integer, ByVal data() As Double) As Double
        Dim startPixel As Integer
        Dim endPixel As Integer
        Dim maxAbsorbance As Double = 0

        startPixel = gf_WavelengthToPixel(g_curveDictionary(numRecord).wavelengthBegin)
        endPixel = gf_WavelengthToPixel(g_curveDictionary(numRecord).wavelengthEnd)

        ' Only values above 0 can raise the maximum. An empty or all-negative array returns 0.
        If (data.Length > 0) Then
            'After the program gets the correct pixel then it will look into the y data for the max value of the loaded array
            For counter As Integer = startPixel To endPixel
                If maxAbsorbance < data(counter) Then
                    maxAbsorbance = data(counter)
                End If
            Next
        End If
        Return maxAbsorbance
    End Function

    Public Function IsPresent(obj As TextBox, name As String) As Boolean
        ' ---------------------------------------------------------------
        'Validating the data entry from text field
        ' ---------------------------------------------------------------
        If obj.Text = "" Then
            Beep()
            MsgBox(name & " is a required field.", MsgBoxStyle.Information, "Entry Error")
            obj.Select()
            Return False
        Else
            Return True
        End If
    End Function

    Public Function IsDecimal(ByVal textBox As TextBox, _
        ByVal name As String) As Boolean
        ' ---------------------------------------------------------------
        ' Validating the incoming number by using the class of System
        ' ---------------------------------------------------------------
        Try
            ' Empty text raises FormatException and returns False. A number outside Decimal range
            ' raises OverflowException, which is not caught here.
            Convert.ToDecimal(textBox.Text)
            Return True
        Catch ex As FormatException
            MsgBox(name & " must be a decimal value.", _
                MsgBoxStyle.Information, "Entry Error")
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

    Public Function IsInt32(ByRef textBox As TextBox, _
    ByVal name As String) As Boolean
        ' ---------------------------------------------------------------
        ' Validating the incoming number by using the class of System
        ' ---------------------------------------------------------------
        Try
            ' A number outside Int32 range raises OverflowException, which is not caught here.
            Convert.ToInt32(textBox.Text)
            Return True
        Catch ex As FormatException
            MsgBox(name & " must be an integer value.", _
                MsgBoxStyle.Information, "Entry Error")
            textBox.Select()
            textBox.SelectAll()
            Return False
        End Try
    End Function

    Sub Get_Control_Coefficient()
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' -----------------------------------------------------------------------------------------------
        'Initialize the wrapper. 
        'You create a wrapper object for each OutputType. in this cases we have only one type, product
        '-----------------------------------------------------------------------------------------------
        Dim vecOfcoeffs As OmniDriver.CCoCoefficients
        ' This opens the spectrometers without closing them first and returns quietly when none is
        ' found.
        Dim i As Integer = wrapper.openAllSpectrometers
        If (i = 0) Then
            Exit Sub
        End If

        vecOfcoeffs = wrapper.getCalibrationCoefficientsFromEEProm(0)
        gCoefficient_1 = vecOfcoeffs.getWlFirst
        gCoefficient_2 = vecOfcoeffs.getWlSecond
        gCoefficient_3 = vecOfcoeffs.getWlThird
        gIntercept = vecOfcoeffs.getWlIntercept
        gDataSize = wrapper.getNumberOfPixels(0)
        g_numberOfPixels = gDataSize

        ' For a USB4000 the intercept is raised by 0.75. Because the intercept is additive, every
        ' converted wavelength shifts by 0.75.
        If (wrapper.getName(0) = "USB4000") Then
            gIntercept = vecOfcoeffs.getWlIntercept + 0.75
        End If

        ' store calibration equation in curve data structure
        g_curveInfo.coeffcient_1 = gCoefficient_1
        g_curveInfo.coeffcient_2 = gCoefficient_2
        g_curveInfo.coeffcient_3 = gCoefficient_3
        g_curveInfo.intercept = gIntercept
        ' The ReDim calls below replace data_1 and data_2 without Preserve, so any curve data they
        ' held is lost.
        g_curveInfo.dataSize = g_numberOfPixels

        ' Re-initialize array size in case the spectrometer is different
        ReDim g_curveInfo.data_1(0 To g_numberOfPixels - 1)
        ReDim g_curveInfo.data_2(0 To g_numberOfPixels - 1)


    End Sub

    ''' <summary>
    ''' This uses whatever margins and frame edge the last draw, CrossIndication or
    ''' MouseOnIndication call left in the module fields. Call it only after the layout of the
    ''' visible plot has been set. For example, width 800 and edge 30 give drawingWidth 740 and a
    ''' plot starting at 74.4 px and 680.8 px wide. With a 200-800 window, mouse X 415 maps to
    ''' 500.18.
    ''' </summary>
    Public Function Get_Wavelength(ByVal mousePoint As Point) As Single
        Dim wavelength As Single
        wavelength = mousePoint.X - msng_frameEdge - msng_drawingWidth * msng_marginLeft
        wavelength *= g_MyWindow.MaxWave - g_MyWindow.MinWave
        wavelength /= msng_drawingWidth * (1.0F - msng_marginLeft - msng_marginRight)
        wavelength += g_MyWindow.MinWave
        wavelength = Convert.ToSingle(Math.Round(wavelength, 2))

        If (g_MyWindow.MinWave > wavelength) Then
            wavelength = g_MyWindow.MinWave
        ElseIf (g_MyWindow.MaxWave < wavelength) Then
            wavelength = g_MyWindow.MaxWave
        End If

        Return wavelength
    End Function

    Function gf_CurveData_To_Excel(ByVal CurveID As Integer) As Boolean
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Exports the datasets from the data file to an Excel spreadsheet.
        'Assumptions:  1. This function requires a reference to "Microsoft Excel xx.x Object Library" where "xx.x" is the current version.

        Dim strTitle As String
        Dim dataColumn As Integer = 0         '  Column 0 = pixel number     Column 1 = data      Column 2 = data
        Dim numberOfCurve As Integer = 1
        strTitle = "Absorbance"


        ' The column layout is chosen from the extension of g_listFileName(0). ".uv" exports both
        ' paths, while ".uv1" and ".uv2" export one. The match is case-sensitive.
        Dim strExtension As String = Path.GetExtension(g_listFileName(0))
        If ".uv" = strExtension Then
            numberOfCurve = 2
            strTitle += " @ 1.0 mm"
        ElseIf ".uv1" = strExtension Then
            strTitle += " @ 1.0 mm"
        ElseIf ".uv2" = strExtension Then
            strTitle += " @ 0.2 mm"
        End If

        'Start the raw-data storage operation with appropriate error-trapping.
        Dim oExcel As Excel.Application = Nothing
        Try
            'start excel and get application object
            oExcel = New Excel.Application
            'get a new workbook
            oExcel.Workbooks.Add()
            'Set headers
            oExcel.Cells(1, 1) = "WaveLength"
            oExcel.Cells(1, 2) = strTitle
            If (numberOfCurve = 2) Then
                oExcel.Cells(1, 3) = "Absorbance @ 0.2 mm"
            End If

            For i As Integer = g_MyWindow.MinWave To g_MyWindow.MaxWave
                ' Each whole wavelength maps to its nearest pixel, so neighbouring rows can repeat
                ' a pixel when the dispersion is coarse.
                dataColumn = gf_WavelengthToPixel(i)
                ' Data starts on row 3, leaving row 2 empty. For example, MinWave 200 is written
                ' on row 3.
                oExcel.Cells(i - g_MyWindow.MinWave + 3, 1) = i

                oExcel.Cells(i - g_MyWindow.MinWave + 3, 2) = String.Format("{0:F4}", g_curveDictionary(CurveID).data_1(dataColumn))
                If (numberOfCurve = 2) Then
                    oExcel.Cells(i - g_MyWindow.MinWave + 3, 3) = String.Format("{0:F4}", g_curveDictionary(CurveID).data_2(dataColumn))
                End If

            Next i
            oExcel.Visible = True
            oExcel = Nothing
            gf_CurveData_To_Excel = True

        Catch ex As Exception
            gf_Quit_Excel(oExcel)
            Dim strErrorMessage As String = "Error was occured when export data to Excel." & vbCr
            strErrorMessage += "You may need to reinstall and/or update Microsoft Excel, Or contact your system administrator. " & vbCr
            strErrorMessage += vbCrLf
            strErrorMessage += "Click on 'OK' to save your data in a txt file."

            MessageBox.Show(strErrorMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
            gf_CurveData_To_Excel = False
        End Try

        Return gf_CurveData_To_Excel
    End Function

    Function gf_CurveData_To_Text(ByVal strFile_Target As String, ByVal intRecordID As Integer) As Boolean
        LOG(Now, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim objTextFile As System.IO.StreamWriter
        Dim strTitle As String
        Dim intDataColumn As Integer

        objTextFile = New System.IO.StreamWriter(strFile_Target)
        strTitle = "WaveLength" & ControlChars.Tab & "Absorbance"
        Dim numberOfCurve As Integer = 1

        Dim strExtension As String = Path.GetExtension(g_listFileName(0))
        If ".uv" = strExtension Then
            numberOfCurve = 2
            strTitle += " @ 1.0 mm" & ControlChars.Tab & "Absorbance @ 0.2 mm"
        ElseIf ".uv1" = strExtension Then
            strTitle += " @ 1.0 mm"
        ElseIf ".uv2" = strExtension Then
            strTitle += " @ 0.2 mm"
        End If

        Try
            'Write Channel and title into txt file
            objTextFile.WriteLine(strTitle)

            'Write data by wavelength into txt file
            If (1 = numberOfCurve) Then
                ' One line per whole wavelength from MinWave to MaxWave, with values written to
                ' four decimals.
                For i = g_MyWindow.MinWave To g_MyWindow.MaxWave
                    intDataColumn = gf_WavelengthToPixel(i)
                    strTitle = i.ToString & ControlChars.Tab & ControlChars.Tab & String.Format("{0:F4}", g_curveDictionary(intRecordID).data_1(intDataColumn))
                    objTextFile.WriteLine(strTitle)
                Next i
            ElseIf (2 = numberOfCurve) Then
                For i = g_MyWindow.MinWave To g_MyWindow.MaxWave
                    intDataColumn = gf_WavelengthToPixel(i)
                    strTitle = i.ToString & ControlChars.Tab & ControlChars.Tab & String.Format("{0:F4}", g_curveDictionary(intRecordID).data_1(intDataColumn)) & ControlChars.Tab & String.Format("{0:F4}", g_curveDictionary(intRecordID).data_2(intDataColumn))
                    objTextFile.WriteLine(strTitle)
                Next
            End If

            objTextFile.Close()
            objTextFile.Dispose()
            gf_CurveData_To_Text = True

        Catch ex As Exception
            Dim strErrorMessage As String = "Error was occured when export data to txt file." & vbCr
            strErrorMessage += "Please contact your system administrator. " & vbCr

            MessageBox.Show(strErrorMessage, gstr_modelNumber, MessageBoxButtons.OK, MessageBoxIcon.Information)
            gf_CurveData_To_Text = False
        End Try
        Return gf_CurveData_To_Text
    End Function

    Sub LOG(ByVal logTime As System.DateTime, ByVal logMessage As String)
        Dim mm As String = logTime.Minute.ToString.PadLeft(2, "0")
        Dim ss As String = logTime.Second.ToString.PadLeft(2, "0")
        Dim mi As String = logTime.Millisecond.ToString.PadLeft(3, "0")

        ' Only minutes, seconds and milliseconds are stamped. Output goes to the console only.
        logMessage = mm & ":" & ss & ":" & mi & "  " & logMessage
        Console.WriteLine(logMessage)
    End Sub

End Module
