' Stand-in for the spectrometer driver library, written for this project.
' It simulates one spectrometer (index 0) of 3648 pixels, with no randomness: every pixel reads a
' constant dark level, plus, while the strobe lamp is enabled, the lamp light that passes the
' sample on the pedestal over the light path the sample holder is at.

Imports System.Globalization
Imports System.IO

''' <summary>
''' The spectrometer. It also keeps the state of the device that the controllers it hands out
''' share: the GPIO lines, the sample holder they drive, the strobe delay and the memory file.
''' </summary>
Public Class CCoWrapper

    Friend Const PixelCount As Integer = 3648
    Friend Const MemorySize As Integer = PixelCount
    Friend Const GpioLineCount As Integer = 10

    Friend Const WlIntercept As Double = 177.079986572267
    Friend Const WlFirst As Double = 0.220384657382966
    Friend Const WlSecond As Double = -5.31421983396285E-06
    Friend Const WlThird As Double = -3.64258012641727E-10

    Private Const DeviceName As String = "USB4000"
    Private Const DeviceSerialNumber As String = "USB4C00001"
    Private Const MinimumIntegrationTime As Integer = 3800
    Private Const MaximumIntegrationTime As Integer = 10000000

    Private Const DarkLevel As Double = 1500
    Private Const SaturationLevel As Double = 65535
    ' The lamp gives LampPeak counts above dark at LampCentre nm for the reference integration
    ' time, falling off as a Gaussian of standard deviation LampWidth nm.
    Private Const ReferenceIntegrationTime As Double = 10000
    Private Const LampPeak As Double = 26000
    Private Const LampCentre As Double = 450
    Private Const LampWidth As Double = 400
    ' The sample file gives absorbances for this path, in mm.
    Private Const SamplePath As Double = 10

    Private Const ClockBit As Integer = 7
    Private Const StrobeBit As Integer = 6
    Private Const FastStartBit As Integer = 3
    Private Const FastLongPathBit As Integer = 1
    Private Const FastShortPathBit As Integer = 7
    Private Const LongPath As Double = 1.0
    Private Const ShortPath As Double = 0.2

    Private ReadOnly mSampleFile As String
    Private ReadOnly mMemoryFile As String

    Private mOpen As Boolean = False
    Private mIntegrationTime As Integer = MinimumIntegrationTime
    Private mStrobeEnabled As Boolean = False
    Private mBoxcarWidth As Integer = 0
    Private mScansToAverage As Integer = 1
    Private mCorrectForElectricalDark As Integer = 0
    Private mCorrectForDetectorNonlinearity As Integer = 0
    Private mContinuousStrobeDelay As Integer = 0

    ' One bit per GPIO line: the value written, the direction (1 = output) and the function
    ' (mux 0 = plain GPIO). A line drives the holder only as a plain GPIO output.
    Private mGpioValues As Integer = 0
    Private mGpioDirections As Integer = 0
    Private mGpioMuxes As Integer = 0
    ' Rising edges of the clock line since the last rising edge of the strobe line.
    Private mClockEdges As Integer = 0
    ' The light path the sample holder is at, in mm. It rests at 0.2 mm.
    Private mPathLength As Double = ShortPath

    ''' <summary>
    ''' The sample file is named by OMNIDRIVER_SAMPLE and the memory file by OMNIDRIVER_MEMORY,
    ''' by default omnidriver-memory.txt. Relative names are taken from the current folder now.
    ''' </summary>
    Public Sub New()
        Dim name As String = Environment.GetEnvironmentVariable("OMNIDRIVER_SAMPLE")
        If Not String.IsNullOrEmpty(name) Then
            mSampleFile = Path.GetFullPath(name)
        End If

        name = Environment.GetEnvironmentVariable("OMNIDRIVER_MEMORY")
        If String.IsNullOrEmpty(name) Then
            name = "omnidriver-memory.txt"
        End If
        mMemoryFile = Path.GetFullPath(name)
    End Sub

#Region "Spectrometer"

    Public Function openAllSpectrometers() As Integer
        mOpen = True
        Return 1
    End Function

    Public Sub closeAllSpectrometers()
        mOpen = False
    End Sub

    Public Function getName(ByVal index As Integer) As String
        CheckIndex(index)
        Return DeviceName
    End Function

    Public Function getSerialNumber(ByVal index As Integer) As String
        CheckIndex(index)
        Return DeviceSerialNumber
    End Function

    Public Function getNumberOfPixels(ByVal index As Integer) As Integer
        CheckIndex(index)
        Return PixelCount
    End Function

    Public Function getMinimumIntegrationTime(ByVal index As Integer) As Integer
        CheckIndex(index)
        Return MinimumIntegrationTime
    End Function

    Public Function getMaximumIntegrationTime(ByVal index As Integer) As Integer
        CheckIndex(index)
        Return MaximumIntegrationTime
    End Function

    Public Function getCalibrationCoefficientsFromEEProm(ByVal index As Integer) As CCoCoefficients
        CheckIndex(index)
        Return New CCoCoefficients()
    End Function

    ''' <summary>
    ''' The integration time in microseconds.
    ''' </summary>
    Public Sub setIntegrationTime(ByVal index As Integer, ByVal microseconds As Integer)
        CheckIndex(index)
        If microseconds < MinimumIntegrationTime OrElse microseconds > MaximumIntegrationTime Then
            Throw New ArgumentOutOfRangeException("microseconds", microseconds, "The integration time is out of range.")
        End If
        mIntegrationTime = microseconds
    End Sub

    ''' <summary>
    ''' 1 turns the lamp on and 0 turns it off.
    ''' </summary>
    Public Sub setStrobeEnable(ByVal index As Integer, ByVal enable As Integer)
        CheckIndex(index)
        mStrobeEnabled = (enable <> 0)
    End Sub

    ''' <summary>
    ''' Each pixel of a spectrum is averaged with this many pixels on either side.
    ''' </summary>
    Public Sub setBoxcarWidth(ByVal index As Integer, ByVal width As Integer)
        CheckIndex(index)
        mBoxcarWidth = Math.Max(0, width)
    End Sub

    ''' <summary>
    ''' Stored only: the simulated scans have no noise, so their average is any one of them.
    ''' </summary>
    Public Sub setScansToAverage(ByVal index As Integer, ByVal scans As Integer)
        CheckIndex(index)
        mScansToAverage = Math.Max(1, scans)
    End Sub

    ''' <summary>
    ''' Stored only: the dark level stays in the counts.
    ''' </summary>
    Public Sub setCorrectForElectricalDark(ByVal index As Integer, ByVal enable As Integer)
        CheckIndex(index)
        mCorrectForElectricalDark = enable
    End Sub

    ''' <summary>
    ''' Stored only: the simulated detector is linear.
    ''' </summary>
    Public Sub setCorrectForDetectorNonlinearity(ByVal index As Integer, ByVal enable As Integer)
        CheckIndex(index)
        mCorrectForDetectorNonlinearity = enable
    End Sub

    ''' <summary>
    ''' Counts per pixel: the dark level, plus while the lamp is on
    ''' lamp(λ) × t / t_ref × 10^(−A(λ) × path / 10 mm), rounded to whole counts, clipped at
    ''' saturation, then boxcar averaged.
    ''' </summary>
    Public Function getSpectrum(ByVal index As Integer) As Double()
        CheckIndex(index)
        If Not mOpen Then
            Throw New InvalidOperationException("The spectrometer is closed.")
        End If
        Dim sample As PedestalSample = PedestalSample.Load(mSampleFile)
        Dim counts(PixelCount - 1) As Double

        For pixel As Integer = 0 To PixelCount - 1
            Dim value As Double = DarkLevel
            If mStrobeEnabled Then
                Dim wavelength As Double = PixelWavelength(pixel)
                Dim transmittance As Double = Math.Pow(10, -sample.AbsorbanceAt(wavelength) * mPathLength / SamplePath)
                value += Lamp(wavelength) * mIntegrationTime / ReferenceIntegrationTime * transmittance
            End If
            counts(pixel) = Math.Round(Math.Min(value, SaturationLevel))
        Next

        Return Boxcar(counts, mBoxcarWidth)
    End Function

    Friend Shared Function PixelWavelength(ByVal pixel As Integer) As Double
        Dim p As Double = pixel
        Return WlIntercept + WlFirst * p + WlSecond * p * p + WlThird * p * p * p
    End Function

    Private Shared Function Lamp(ByVal wavelength As Double) As Double
        Dim z As Double = (wavelength - LampCentre) / LampWidth
        Return LampPeak * Math.Exp(-0.5 * z * z)
    End Function

    Private Shared Function Boxcar(ByVal counts As Double(), ByVal width As Integer) As Double()
        If width = 0 Then
            Return counts
        End If

        Dim smoothed(counts.Length - 1) As Double
        For pixel As Integer = 0 To counts.Length - 1
            Dim first As Integer = Math.Max(0, pixel - width)
            Dim last As Integer = Math.Min(counts.Length - 1, pixel + width)
            Dim sum As Double = 0
            For other As Integer = first To last
                sum += counts(other)
            Next
            smoothed(pixel) = sum / (last - first + 1)
        Next
        Return smoothed
    End Function

    Friend Shared Sub CheckIndex(ByVal index As Integer)
        If index <> 0 Then
            Throw New ArgumentOutOfRangeException("index", index, "Only spectrometer 0 is attached.")
        End If
    End Sub

#End Region

#Region "Features"

    Public Function isFeatureSupportedGPIO(ByVal index As Integer) As Integer
        CheckIndex(index)
        Return 1
    End Function

    Public Function getFeatureControllerGPIO(ByVal index As Integer) As CCoGPIO
        CheckIndex(index)
        Return New CCoGPIO(Me)
    End Function

    Public Function getFeatureControllerContinuousStrobe(ByVal index As Integer) As CCoContinuousStrobe
        CheckIndex(index)
        Return New CCoContinuousStrobe(Me)
    End Function

    Public Function getFeatureControllerIrradianceCalibrationFactor(ByVal index As Integer) As CCoIrradianceCalibrationFactor
        CheckIndex(index)
        Return New CCoIrradianceCalibrationFactor(Me)
    End Function

#End Region

#Region "Device state shared with the controllers"

    Friend Property ContinuousStrobeDelay As Integer
        Get
            Return mContinuousStrobeDelay
        End Get
        Set(ByVal value As Integer)
            mContinuousStrobeDelay = value
        End Set
    End Property

    Friend ReadOnly Property GpioValues As Integer
        Get
            Return mGpioValues
        End Get
    End Property

    Friend Sub SetGpioValue(ByVal bit As Integer, ByVal value As Integer)
        Dim before As Integer = DrivenLines()
        mGpioValues = WithBit(mGpioValues, bit, value)
        MoveHolder(before)
    End Sub

    Friend Sub SetGpioDirection(ByVal bit As Integer, ByVal direction As Integer)
        Dim before As Integer = DrivenLines()
        mGpioDirections = WithBit(mGpioDirections, bit, direction)
        MoveHolder(before)
    End Sub

    Friend Sub SetGpioMux(ByVal bit As Integer, ByVal mux As Integer)
        Dim before As Integer = DrivenLines()
        mGpioMuxes = WithBit(mGpioMuxes, bit, mux)
        MoveHolder(before)
    End Sub

    Private Function DrivenLines() As Integer
        Return mGpioValues And mGpioDirections And Not mGpioMuxes
    End Function

    Private Shared Function WithBit(ByVal bits As Integer, ByVal bit As Integer, ByVal value As Integer) As Integer
        If bit < 0 OrElse bit >= GpioLineCount Then
            Throw New ArgumentOutOfRangeException("bit", bit, "There is no such GPIO line.")
        End If
        If value <> 0 Then
            Return bits Or (1 << bit)
        End If
        Return bits And Not (1 << bit)
    End Function

    Private Shared Function IsSet(ByVal bits As Integer, ByVal bit As Integer) As Boolean
        Return (bits And (1 << bit)) <> 0
    End Function

    ''' <summary>
    ''' Moves the sample holder on the rising edges among the driven lines. Low-speed arm: a
    ''' rising strobe edge after 2 clock edges goes to 1.0 mm, after 3 to 0.2 mm and after 4
    ''' home (0.2 mm); any other count moves nothing. High-speed arm: a rising start edge goes to
    ''' 1.0 mm if only line 1 is high, and to 0.2 mm if only line 7 is high.
    ''' </summary>
    Private Sub MoveHolder(ByVal before As Integer)
        Dim after As Integer = DrivenLines()
        Dim rising As Integer = after And Not before

        If IsSet(rising, ClockBit) Then
            mClockEdges += 1
        End If

        If IsSet(rising, StrobeBit) Then
            Select Case mClockEdges
                Case 2
                    mPathLength = LongPath
                Case 3, 4
                    mPathLength = ShortPath
            End Select
            mClockEdges = 0
        End If

        If IsSet(rising, FastStartBit) Then
            Dim longPathSet As Boolean = IsSet(after, FastLongPathBit)
            Dim shortPathSet As Boolean = IsSet(after, FastShortPathBit)
            If longPathSet AndAlso Not shortPathSet Then
                mPathLength = LongPath
            ElseIf shortPathSet AndAlso Not longPathSet Then
                mPathLength = ShortPath
            End If
        End If
    End Sub

    ''' <summary>
    ''' The device memory: MemorySize doubles, zeros where nothing was written.
    ''' </summary>
    Friend Function ReadMemory() As Double()
        Dim values(MemorySize - 1) As Double
        If File.Exists(mMemoryFile) Then
            Dim lines As String() = File.ReadAllLines(mMemoryFile)
            For slot As Integer = 0 To Math.Min(lines.Length, MemorySize) - 1
                If lines(slot).Trim().Length > 0 Then
                    values(slot) = Double.Parse(lines(slot), NumberStyles.Float, CultureInfo.InvariantCulture)
                End If
            Next
        End If
        Return values
    End Function

    ''' <summary>
    ''' Writes the values from slot 0 on; values past the memory's end are dropped, and slots past
    ''' the end of a shorter array keep what they held.
    ''' </summary>
    Friend Sub WriteMemory(ByVal values As Double())
        If values Is Nothing Then
            Throw New ArgumentNullException("values")
        End If

        Dim memory As Double() = ReadMemory()
        Array.Copy(values, memory, Math.Min(values.Length, MemorySize))

        Dim lines(MemorySize - 1) As String
        For slot As Integer = 0 To MemorySize - 1
            lines(slot) = RoundTripText(memory(slot))
        Next
        File.WriteAllLines(mMemoryFile, lines)
    End Sub

    ''' <summary>
    ''' "R" text, or "G17" where "R" would not read back to the same double.
    ''' </summary>
    Private Shared Function RoundTripText(ByVal value As Double) As String
        Dim culture As CultureInfo = CultureInfo.InvariantCulture
        Dim text As String = value.ToString("R", culture)
        If Double.Parse(text, culture) <> value Then
            text = value.ToString("G17", culture)
        End If
        Return text
    End Function

#End Region

End Class
