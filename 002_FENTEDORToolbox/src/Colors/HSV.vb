' Holds a hue, saturation and value colour whose components are stored exactly as given, with no
' clamping, and converts it to a System.Drawing Color by the chroma method. The other To methods
' go through ToRGB and therefore through that Color.
Namespace Colors
    Public Class HSV

        Private _h As Double
        Private _s As Double
        Private _v As Double

        Public Sub New()

        End Sub

        Public Sub New(ByVal h As Double, ByVal s As Double, ByVal v As Double)
            ' Stored without range checks; the ranges in the property summaries are expected, not
            ' enforced.
            _h = h
            _s = s
            _v = v
        End Sub

        ''' <summary>
        ''' From 0 to 360
        ''' </summary>
        Public Property H As Double
            Get
                Return _h
            End Get
            Set(value As Double)
                _h = value
            End Set
        End Property

        ''' <summary>
        ''' From 0 to 1
        ''' </summary>
        Public Property S As Double
            Get
                Return _s
            End Get
            Set(value As Double)
                _s = value
            End Set
        End Property

        ''' <summary>
        ''' From 0 to 1
        ''' </summary>
        Public Property V As Double
            Get
                Return _v
            End Get
            Set(value As Double)
                _v = value
            End Set
        End Property

        Public Overloads Function Equals(ByVal hsv As HSV) As Boolean
            ' Compares the three components as exact Doubles.
            Return H = hsv.H AndAlso S = hsv.S AndAlso V = hsv.V
        End Function

        Public Function ToColor() As Color
            Dim chroma As Double = V * S
            ' Wraps any hue, negative ones included, into 0 through 360 before dividing it into
            ' six sectors: -30 becomes 330 and then 5.5.
            Dim hue As Double = ((H Mod 360 + 360) Mod 360) / 60
            ' x is the middle channel before shifting; with chroma 1 and hue 5.5, x is 1 times (1
            ' - |1.5 - 1|), or 0.5.
            Dim x As Double = chroma * (1 - Math.Abs(hue Mod 2 - 1))

            Dim r, g, b As Double
            ' Chooses which channel gets chroma, which gets x and which gets 0; sector 5 falls to
            ' the last branch, so the example gives r 1, g 0 and b 0.5.
            If hue >= 0 AndAlso hue < 1 Then
                r = chroma
                g = x
                b = 0
            ElseIf hue >= 1 AndAlso hue < 2 Then
                r = x
                g = chroma
                b = 0
            ElseIf hue >= 2 AndAlso hue < 3 Then
                r = 0
                g = chroma
                b = x
            ElseIf hue >= 3 AndAlso hue < 4 Then
                r = 0
                g = x
                b = chroma
            ElseIf hue >= 4 AndAlso hue < 5 Then
                r = x
                g = 0
                b = chroma
            Else
                r = chroma
                g = 0
                b = x
            End If

            ' Adding V minus chroma lifts every channel so the largest equals V, and Math.Max
            ' keeps each result at 0 or above; the example becomes (255, 0, 127.5), and FromArgb
            ' receives 128 for blue.
            Dim min As Double = V - chroma
            r = Math.Max((r + min) * 255, 0)
            g = Math.Max((g + min) * 255, 0)
            b = Math.Max((b + min) * 255, 0)

            Return Color.FromArgb(r, g, b)
        End Function

        Public Function ToRGB() As RGB
            Return New RGB(ToColor)
        End Function
        Public Function ToHEX() As String
            Return ToRGB.ToHEX
        End Function
        Public Function ToHSB() As HSB
            Return ToRGB.ToHSB
        End Function
        Public Function ToHSL() As HSL
            Return ToRGB.ToHSL
        End Function
        Public Function ToCMYK() As CMYK
            Return ToRGB.ToCMYK
        End Function
        Public Function ToYUV() As YUV
            Return ToRGB.ToYUV
        End Function
        Public Function ToXYZ() As CIEXYZ
            Return ToRGB.ToXYZ
        End Function
        Public Function ToLab() As CIELab
            Return ToRGB.ToLab
        End Function
        Public Function ToYCbCr() As YCbCr
            Return ToRGB.ToYCbCr
        End Function
    End Class
End Namespace
