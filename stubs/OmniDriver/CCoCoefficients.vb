' Stand-in for the spectrometer driver library, written for this project.

''' <summary>
''' The wavelength calibration held in the spectrometer:
''' λ(p) = intercept + first × p + second × p² + third × p³ nm at pixel p.
''' </summary>
Public Class CCoCoefficients

    Friend Sub New()
    End Sub

    Public Function getWlIntercept() As Double
        Return CCoWrapper.WlIntercept
    End Function

    Public Function getWlFirst() As Double
        Return CCoWrapper.WlFirst
    End Function

    Public Function getWlSecond() As Double
        Return CCoWrapper.WlSecond
    End Function

    Public Function getWlThird() As Double
        Return CCoWrapper.WlThird
    End Function

End Class
