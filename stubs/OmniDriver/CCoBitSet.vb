' Stand-in for the spectrometer driver library, written for this project.

''' <summary>
''' The GPIO line levels read at one moment. Each line reads back the value last written to it,
''' except line 0, which the high-speed arm holds low to say it has arrived; the simulated arm
''' arrives at once.
''' </summary>
Public Class CCoBitSet

    Private ReadOnly mBits As Integer

    Friend Sub New(ByVal bits As Integer)
        mBits = bits
    End Sub

    Public Function [get](ByVal bit As Integer) As Boolean
        If bit < 0 OrElse bit >= CCoWrapper.GpioLineCount Then
            Throw New ArgumentOutOfRangeException("bit", bit, "There is no such GPIO line.")
        End If
        If bit = 0 Then
            Return False
        End If
        Return (mBits And (1 << bit)) <> 0
    End Function

End Class
