' Stand-in for the spectrometer driver library, written for this project.

''' <summary>
''' The GPIO lines of spectrometer 0. The lines and the sample holder they drive belong to the
''' device, so every controller fetched from the same wrapper sees the same state.
''' </summary>
Public Class CCoGPIO

    Private ReadOnly mDevice As CCoWrapper

    Friend Sub New(ByVal device As CCoWrapper)
        mDevice = device
    End Sub

    ''' <summary>
    ''' 0 makes the line a plain GPIO line, 1 gives it its other function.
    ''' </summary>
    Public Sub setMuxBit(ByVal bit As Integer, ByVal mux As Integer)
        mDevice.SetGpioMux(bit, mux)
    End Sub

    ''' <summary>
    ''' 1 makes the line an output, 0 an input.
    ''' </summary>
    Public Sub setDirectionBit(ByVal bit As Integer, ByVal direction As Integer)
        mDevice.SetGpioDirection(bit, direction)
    End Sub

    Public Sub setValueBit(ByVal bit As Integer, ByVal value As Integer)
        mDevice.SetGpioValue(bit, value)
    End Sub

    Public Function getValueBits() As CCoBitSet
        Return New CCoBitSet(mDevice.GpioValues)
    End Function

End Class
