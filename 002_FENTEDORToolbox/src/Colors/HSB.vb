' Holds a hue, saturation and brightness colour whose setters clamp each component into range, and
' converts it to a System.Drawing Color by the six-sector hue method. Every other conversion goes
' through that Color: ToRGB wraps it in an RGB, and the remaining To methods ask that RGB for the
' target model, so they all inherit the rounding done in ToColor. Equality compares the three
' clamped Double components exactly, and the hash combines the same three values.
Namespace Colors

    Public Class HSB
        ''' <summary>
        ''' Values pass through the property setters, so out-of-range input is clamped rather than
        ''' rejected; New HSB(400, 1.5, -0.2) stores 360, 1 and 0.
        ''' </summary>
        Public Sub New(ByVal h As Double, ByVal s As Double, ByVal b As Double)
            Me.Hue = h
            Me.Saturation = s
            Me.Brightness = b
        End Sub

        ''' <summary>
        ''' Compares all three components as exact Doubles, so hues 0 and 360 are unequal here even
        ''' though ToColor treats them as the same hue.
        ''' </summary>
        Public Shared Operator =(item1 As HSB, item2 As HSB) As Boolean
            Return item1.Hue = item2.Hue AndAlso
                   item1.Saturation = item2.Saturation AndAlso
                   item1.Brightness = item2.Brightness
        End Operator

        Public Shared Operator <>(item1 As HSB, item2 As HSB) As Boolean
            Return item1.Hue <> item2.Hue OrElse
                   item1.Saturation <> item2.Saturation OrElse
                   item1.Brightness <> item2.Brightness
        End Operator

        Private _Hue As Double
        ''' <summary>
        ''' Declared without a type, so it is Object-typed; the setter clamps to 0 through 360 and
        ''' stores the result as a Double.
        ''' </summary>
        Public Property Hue
            Get
                Return _Hue
            End Get
            Set(value)
                If value > 360 Then
                    _Hue = 360
                ElseIf value < 0 Then
                    _Hue = 0
                Else
                    _Hue = value
                End If
            End Set
        End Property

        Private _Saturation As Double
        ''' <summary>
        ''' Clamped to 0 through 1; at 0, ToColor returns a grey whose level is Brightness.
        ''' </summary>
        Public Property Saturation
            Get
                Return _Saturation
            End Get
            Set(value)
                If value > 1 Then
                    _Saturation = 1
                ElseIf value < 0 Then
                    _Saturation = 0
                Else
                    _Saturation = value
                End If
            End Set
        End Property

        Private _Brightness As Double
        ''' <summary>
        ''' Clamped to 0 through 1; in ToColor it is the level of the strongest channel before
        ''' scaling by 255.
        ''' </summary>
        Public Property Brightness
            Get
                Return _Brightness
            End Get
            Set(value)
                If value > 1 Then
                    _Brightness = 1
                ElseIf value < 0 Then
                    _Brightness = 0
                Else
                    _Brightness = value
                End If
            End Set
        End Property

        Public Overrides Function Equals(obj As Object) As Boolean
            ' Requires the exact same runtime type, so an instance of a derived type never equals
            ' a plain HSB; otherwise defers to the = operator.
            If obj Is Nothing OrElse Me.GetType() IsNot obj.GetType() Then
                Return False
            End If

            Return Me = DirectCast(obj, HSB)
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' XOR of the component hashes; components that compare equal hash equally, which keeps
            ' this consistent with Equals.
            Return ((Me.Hue.GetHashCode() Xor
                    Me.Saturation.GetHashCode()) Xor
                    Me.Brightness.GetHashCode())
        End Function

        Public Function ToRGB() As RGB
            Return New RGB(ToColor)
        End Function

        Public Function ToColor() As Color
            Dim r As Double = 0
            Dim g As Double = 0
            Dim b As Double = 0

            ' With no saturation there is no hue, so all three channels take the brightness level.
            If Saturation = 0 Then
                r = Brightness
                g = Brightness
                b = Brightness
            Else
                ' The hue picks one of six 60-degree sectors, where i is the sector and f the
                ' position within it. For example, hue 90 gives H 1.5, i 1 and f 0.5. Hue 360 is
                ' the same as 0.
                Dim H As Double = (Hue Mod 360) / 60
                Dim i As Integer = Math.Floor(H)
                Dim f As Double = H - i

                ' p is the lowest level, q falls and t rises across the sector; with hue 90 and S
                ' and B of 1, f is 0.5, so p is 0 and q and t are both 0.5.
                Dim p As Double = Brightness * (1 - Saturation)
                Dim q As Double = Brightness * (1 - (Saturation * f))
                Dim t As Double = Brightness * (1 - (Saturation * (1 - f)))

                ' Each sector sets one channel to Brightness, one to p and one to q or t; in the
                ' example, sector 1 gives r 0.5, g 1 and b 0.
                Select Case (i)
                    Case 0
                        r = Brightness
                        g = t
                        b = p
                    Case 1
                        r = q
                        g = Brightness
                        b = p
                    Case 2
                        r = p
                        g = Brightness
                        b = t
                    Case 3
                        r = p
                        g = q
                        b = Brightness
                    Case 4
                        r = t
                        g = p
                        b = Brightness
                    Case 5
                        r = Brightness
                        g = p
                        b = q
                End Select
            End If

            ' Each channel is scaled to 0 through 255 and rounded to two decimals by formatting
            ' and parsing, then converted to an Integer on the way into FromArgb, so the example's
            ' red of 127.5 arrives as 128.
            Return Color.FromArgb(
                Double.Parse(String.Format("{0:0.00}", (r * 255))),
                Double.Parse(String.Format("{0:0.00}", (g * 255))),
                Double.Parse(String.Format("{0:0.00}", (b * 255)))
            )
        End Function

        ''' <summary>
        ''' Goes through ToRGB and therefore through the rounded Color, as do the other To methods
        ''' below.
        ''' </summary>
        Public Function ToHEX() As String
            Return ToRGB.ToHEX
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

        Public Function ToHSV() As HSV
            Return ToRGB.ToHSV
        End Function

        Public Function ToYCbCr() As YCbCr
            Return ToRGB.ToYCbCr
        End Function

    End Class
End Namespace
