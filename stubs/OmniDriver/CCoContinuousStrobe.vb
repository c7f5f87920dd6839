' Stand-in for the spectrometer driver library, written for this project.

''' <summary>
''' The continuous strobe of spectrometer 0. The delay is kept in the device; the simulated lamp
''' does not depend on it.
''' </summary>
Public Class CCoContinuousStrobe

    Private ReadOnly mDevice As CCoWrapper

    Friend Sub New(ByVal device As CCoWrapper)
        mDevice = device
    End Sub

    Public Sub setContinuousStrobeDelay(ByVal delay As Integer)
        mDevice.ContinuousStrobeDelay = delay
    End Sub

End Class
