' Stand-in for the spectrometer driver library, written for this project.

''' <summary>
''' The memory of spectrometer 0 that holds the irradiance calibration factors: 3648 doubles,
''' kept in the memory file so that they survive a restart.
''' </summary>
Public Class CCoIrradianceCalibrationFactor

    Private ReadOnly mDevice As CCoWrapper

    Friend Sub New(ByVal device As CCoWrapper)
        mDevice = device
    End Sub

    Public Sub setIrradianceCalibrationFactors(ByVal factors As Double())
        mDevice.WriteMemory(factors)
    End Sub

    Public Function getIrradianceCalibrationFactors() As Double()
        Return mDevice.ReadMemory()
    End Function

End Class
