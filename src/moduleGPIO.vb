''' <summary>
''' Drives a motorised arm through the spectrometer's GPIO pins, using one of two pin protocols
''' chosen by gbln_isMotor_HighSpeed. When that flag is True, GPIO_Enabled has to run first. It sets
''' pins 0, 1, 3 and 7 to GPIO outputs, and the two _SMA routines use the shared gpioController
''' without fetching it again. GPIO_MoveTo maps a path code to a move. On the high-speed branch it
''' sets pins 1, 7 and 3 and waits for pin 0 to read low. Otherwise it pulses pin 7 a set number of
''' times and then pulses pin 6 once. All routines share gpioController and gpioBitSet from
''' moduleVariable.
''' </summary>
Module moduleGPIO
    Public Sub GPIO_Enabled()

        If gbln_isMotor_HighSpeed = True Then
            gpioController = wrapper.getFeatureControllerGPIO(0)

            gpioController.setMuxBit(0, 0)
            gpioController.setDirectionBit(0, 1)
            gpioController.setMuxBit(1, 0)
            gpioController.setDirectionBit(1, 1)
            gpioController.setMuxBit(3, 0)
            gpioController.setDirectionBit(3, 1)
            gpioController.setMuxBit(7, 0)
            gpioController.setDirectionBit(7, 1)

        Else
            gpioController = wrapper.getFeatureControllerGPIO(0)
            gpioController.setMuxBit(7, 0)
            gpioController.setDirectionBit(7, 1)
            ' On the low-speed branch, pins 7 and 6 are each driven low and then high, so both end
            ' high.
            gpioController.setValueBit(7, 0)
            gpioController.setValueBit(7, 1)

            gpioController.setMuxBit(6, 0)
            gpioController.setDirectionBit(6, 1)
            gpioController.setValueBit(6, 0)
            gpioController.setValueBit(6, 1)
        End If

    End Sub

    Public Sub GPIO_MoveTo(ByVal path As Integer)
        If gbln_isMotor_HighSpeed = True Then
            Select Case path
                Case 0
                    Call MoveTo1mm_SMA()
                    ' Path 0 on the high-speed branch moves to 1 mm, waits half a second, and then
                    ' moves to 0.2 mm.
                    System.Threading.Thread.Sleep(500)
                    Call MoveTo02mm_SMA()

                Case 1
                    Call MoveTo1mm_SMA()
                Case 2
                    Call MoveTo02mm_SMA()
                Case 5

            End Select
        Else
            Select Case path
                Case 0
                    'MoveToHome
                    Call MoveToHome()
                Case 1
                    'MoveTo1mm
                    Call MoveTo1mm()
                Case 2
                    'MoveTo02mm
                    Call MoveTo02mm()
                Case 5

            End Select

        End If

        Dim ua As Integer, ub As Integer

    End Sub

    Private Sub MoveToHome()

        ' A result of 0 from isFeatureSupportedGPIO means there is no GPIO. The user gets a
        ' warning titled with the model number, and no pin is touched.
        If wrapper.isFeatureSupportedGPIO(0) = 0 Then
            Dim information As String = "The GPIO feature is not supported for this type of spectrometer."

            MessageBox.Show(information, gstr_modelNumber, _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        gpioController = wrapper.getFeatureControllerGPIO(0)

        gpioController.setMuxBit(7, 0)
        gpioController.setDirectionBit(7, 1)
        ' The target is encoded in how many low-to-high transitions pin 7 makes. Home makes four
        ' (at 84, 86, 88, 90), 1 mm makes two, and 0.2 mm makes three. Pin 6 is pulsed once after
        ' each.
        gpioController.setValueBit(7, 0)
        System.Threading.Thread.Sleep(100)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(7, 1)
        gpioController.setMuxBit(6, 0)
        gpioController.setDirectionBit(6, 1)
        gpioController.setValueBit(6, 0)
        gpioController.setValueBit(6, 1)

    End Sub

    Private Sub MoveTo1mm()

        If wrapper.isFeatureSupportedGPIO(0) = 0 Then
            Dim information As String = "The GPIO feature is not supported for this type of spectrometer."

            MessageBox.Show(information, gstr_modelNumber, _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        gpioController = wrapper.getFeatureControllerGPIO(0)

        gpioController.setMuxBit(7, 0)
        gpioController.setDirectionBit(7, 1)
        gpioController.setValueBit(7, 0)
        System.Threading.Thread.Sleep(200)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(7, 1)
        gpioController.setMuxBit(6, 0)
        gpioController.setDirectionBit(6, 1)
        gpioController.setValueBit(6, 0)
        gpioController.setValueBit(6, 1)

        ' Holds the caller for one more second after the pulses. GPIO_Motor_Initialazing also
        ' waits 500 ms before moving on to 0.2 mm.
        System.Threading.Thread.Sleep(1000)
    End Sub

    Private Sub MoveTo02mm()

        If wrapper.isFeatureSupportedGPIO(0) = 0 Then
            Dim information As String = "The GPIO feature is not supported for this type of spectrometer."

            MessageBox.Show(information, gstr_modelNumber, _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        gpioController = wrapper.getFeatureControllerGPIO(0)

        gpioController.setMuxBit(7, 0)
        gpioController.setDirectionBit(7, 1)
        gpioController.setValueBit(7, 0)
        System.Threading.Thread.Sleep(200)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)

        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(7, 1)

        gpioController.setMuxBit(6, 0)
        gpioController.setDirectionBit(6, 1)
        gpioController.setValueBit(6, 0)
        gpioController.setValueBit(6, 1)
    End Sub

#Region "GPIO control for SMA type spectrometer"
    Private Sub MoveTo1mm_SMA()
        ' Any exception from the driver calls jumps to errHandler. The handler shows a warning and
        ' clears pins 3, 1 and 7.
        On Error GoTo errHandler
        ' Pin 0 becomes an input to read feedback. The target is set by pins 1 and 7: for 1 mm,
        ' pin 1 is high and pin 7 low; MoveTo02mm uses the opposite. Pin 3 is raised last.
        gpioController.setDirectionBit(0, 0)
        gpioController.setValueBit(1, 1)
        gpioController.setValueBit(7, 0)
        gpioController.setValueBit(3, 1)

        'wait for feedback
        Pin_0_Input()

        ' Pin 0 goes back to output, which is the direction GPIO_Enabled left it in.
        gpioController.setDirectionBit(0, 1)
        Exit Sub
errHandler:
        MessageBox.Show("Moving to 1 mm error. Please contact technical support." _
                        , "Warning 010" _
                        , MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Reset_BitValue()
    End Sub

    Private Sub MoveTo02mm_SMA()
        On Error GoTo errHandler

        gpioController.setDirectionBit(0, 0)
        ' For 0.2 mm, pin 1 is low and pin 7 is high, the reverse of MoveTo1mm_SMA.
        gpioController.setValueBit(1, 0)
        gpioController.setValueBit(7, 1)
        gpioController.setValueBit(3, 1)

        'wait for feedback
        Pin_0_Input()

        gpioController.setDirectionBit(0, 1)
        Exit Sub
errHandler:
        MessageBox.Show("Moving to 0.2 mm error. Please contact technical support." _
                        , "Warning 002" _
                        , MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Reset_BitValue()
    End Sub

    ''' <summary>
    ''' Polls pin 0 in a tight loop with no delay, up to 2000 reads. The first low reading counts as
    ''' feedback and clears the drive pins. If none comes, it clears the pins, waits 2 s, and polls
    ''' 2000 more times.
    ''' </summary>
    Private Sub Pin_0_Input()
        Dim blnFound As Boolean = False
        For i As Integer = 1 To 2000
            gpioBitSet = gpioController.getValueBits
            If gpioBitSet.get(0) = 0 Then
                blnFound = True
                Reset_BitValue()
                Exit For
            End If
        Next
        If blnFound = True Then
            Exit Sub
        Else
            'Duplicate the gpio command to avoid abnormal aborted
            Reset_BitValue()

            System.Threading.Thread.Sleep(2000)

            blnFound = False
            For j As Integer = 1 To 2000
                gpioBitSet = gpioController.getValueBits
                If gpioBitSet.get(0) = 0 Then
                    blnFound = True

                    Reset_BitValue()

                    Exit For
                End If
            Next j

            If blnFound = False Then
                MessageBox.Show("No feedback of arm moving. Please contact technical support." _
                                 , "Time Out !" _
                                 , MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Reset_BitValue()

                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drives low the three pins that the SMA moves raise.
    ''' </summary>
    Private Sub Reset_BitValue()
        gpioController.setValueBit(3, 0)
        gpioController.setValueBit(1, 0)
        gpioController.setValueBit(7, 0)
    End Sub
#End Region

    ''' <summary>
    ''' Returns False without moving when the motor is high-speed. Otherwise it runs 1 mm, waits 500
    ''' ms, runs 0.2 mm, and returns True. It has no declared return type.
    ''' </summary>
    Private Function GPIO_Motor_Initialazing()

        If gbln_isMotor_HighSpeed = True Then Return False

        Call MoveTo1mm()
        System.Threading.Thread.Sleep(500)
        Call MoveTo02mm()

        Return True
    End Function

End Module
