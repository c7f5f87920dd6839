' Stand-in for the spectrometer driver library, written for this project.

Imports System.Globalization
Imports System.IO

''' <summary>
''' The sample on the pedestal: its absorbance for a 10 mm path, from a text file of lines
''' "wavelength absorbance". Lines that do not start with two numbers are skipped. Between the
''' listed wavelengths the absorbance is interpolated linearly, and beyond the ends it stays at
''' the end values. No file, or a file with no such lines, is a blank.
''' </summary>
Friend Class PedestalSample

    Private ReadOnly mWavelengths As Double()
    Private ReadOnly mAbsorbances As Double()

    Private Sub New(ByVal wavelengths As Double(), ByVal absorbances As Double())
        mWavelengths = wavelengths
        mAbsorbances = absorbances
    End Sub

    Public Shared Function Load(ByVal fileName As String) As PedestalSample
        Dim wavelengths As New List(Of Double)
        Dim absorbances As New List(Of Double)

        If fileName IsNot Nothing AndAlso File.Exists(fileName) Then
            For Each line As String In File.ReadAllLines(fileName)
                Dim fields As String() = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim wavelength, absorbance As Double
                If fields.Length >= 2 _
                AndAlso Double.TryParse(fields(0), NumberStyles.Float, CultureInfo.InvariantCulture, wavelength) _
                AndAlso Double.TryParse(fields(1), NumberStyles.Float, CultureInfo.InvariantCulture, absorbance) Then
                    wavelengths.Add(wavelength)
                    absorbances.Add(absorbance)
                End If
            Next
        End If

        Dim sortedWavelengths As Double() = wavelengths.ToArray()
        Dim sortedAbsorbances As Double() = absorbances.ToArray()
        Array.Sort(sortedWavelengths, sortedAbsorbances)
        Return New PedestalSample(sortedWavelengths, sortedAbsorbances)
    End Function

    Public Function AbsorbanceAt(ByVal wavelength As Double) As Double
        Dim count As Integer = mWavelengths.Length
        If count = 0 Then
            Return 0
        End If
        If wavelength <= mWavelengths(0) Then
            Return mAbsorbances(0)
        End If
        If wavelength >= mWavelengths(count - 1) Then
            Return mAbsorbances(count - 1)
        End If

        ' The first listed wavelength above this one; the one before it is at or below.
        Dim upper As Integer = 1
        While mWavelengths(upper) <= wavelength
            upper += 1
        End While
        Dim lower As Integer = upper - 1
        Dim fraction As Double = (wavelength - mWavelengths(lower)) / (mWavelengths(upper) - mWavelengths(lower))
        Return mAbsorbances(lower) + fraction * (mAbsorbances(upper) - mAbsorbances(lower))
    End Function

End Class
