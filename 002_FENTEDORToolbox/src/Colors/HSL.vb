' Holds a hue, saturation and luminance colour with clamped components and converts it to a
' System.Drawing Color using the two-level HSL method. Construction from a Color or a hex string
' goes the other way, through RGB.ToHSL. Each component has two accessors sharing one backing
' field: Hue, Saturation and Luminance take degrees and fractions directly, while H, S and L also
' accept other scales. The other To methods convert via ToRGB, so their results carry ToColor's
' rounding.
Namespace Colors
    Public Class HSL
#Region "Constructors"
        ''' <summary>
        ''' Leaves all three components at 0, which ToColor renders as black.
        ''' </summary>
        Public Sub New()

        End Sub
        Public Sub New(ByVal h As Double, ByVal s As Double, ByVal l As Double)
            Me.Hue = h
            Me.Saturation = s
            Me.Luminance = l
        End Sub

        Public Sub New(ByVal color As Color)
            ' Builds an RGB from the colour, asks it for its HSL and copies the three values, each
            ' passing through the clamping setters.
            With New RGB(color).ToHSL()
                Me.Hue = .Hue
                Me.Saturation = .Saturation
                Me.Luminance = .Luminance
            End With
        End Sub

        Public Sub New(ByVal hex As String)
            ' Parses the string with HEX, then reuses the Color constructor.
            Me.New(New HEX(hex).ToColor())
        End Sub

#End Region

#Region "Operators"
        Public Shared Operator =(item1 As HSL, item2 As HSL) As Boolean
            ' Two Nothing operands are equal and a single Nothing is unequal, so the component
            ' comparison below only ever sees two instances.
            If item1 Is Nothing OrElse item2 Is Nothing Then Return item1 Is item2
            Return item1.Hue = item2.Hue AndAlso
                   item1.Saturation = item2.Saturation AndAlso
                   item1.Luminance = item2.Luminance
        End Operator

        Public Shared Operator <>(item1 As HSL, item2 As HSL) As Boolean
            ' Mirrors the = operator: a single Nothing operand gives True, two give False.
            If item1 Is Nothing OrElse item2 Is Nothing Then Return item1 IsNot item2
            Return item1.Hue <> item2.Hue OrElse
                   item1.Saturation <> item2.Saturation OrElse
                   item1.Luminance <> item2.Luminance
        End Operator

#End Region

#Region "Properties"
        Private _Hue As Double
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
        ''' <summary>
        ''' Reads the hue as a fraction of the circle, so 180 degrees reads as 0.5.
        ''' </summary>
        Public Property H As Double
            Get
                Return _Hue / 360
            End Get
            Set(value As Double)
                ' Values below 1 are taken as fractions and scaled to degrees, so 0.5 becomes 180;
                ' values of 1 or more are taken as degrees, so exactly 1 stays 1 degree.
                If value < 1 Then
                    value *= 360
                End If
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
        ''' <summary>
        ''' Reads the fraction but accepts two scales on write: below 1 is a fraction, 1 or more a
        ''' percentage, so 50 becomes 0.5 and 1 becomes 0.01; Saturation then clamps it.
        ''' </summary>
        Public Property S As Double
            Get
                Return _Saturation
            End Get
            Set(value As Double)
                If value < 1 Then
                    Saturation = value
                Else
                    Saturation = value / 100
                End If
            End Set
        End Property
        Private _Luminance As Double
        Public Property Luminance
            Get
                Return _Luminance
            End Get
            Set(value)
                If value > 1 Then
                    _Luminance = 1
                ElseIf value < 0 Then
                    _Luminance = 0
                Else
                    _Luminance = value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same two scales as S: writing 75 or 0.75 both set Luminance to 0.75.
        ''' </summary>
        Public Property L As Double
            Get
                Return _Luminance
            End Get
            Set(value As Double)
                If value < 1 Then
                    Luminance = value
                Else
                    Luminance = value / 100
                End If
            End Set
        End Property
#End Region

        ''' <summary>
        ''' With the defaults, hue 180 and 0.5 for the rest print as H=180; S=0.5; L=0.5, using the
        ''' current culture's number format; without headers only the values and separators remain.
        ''' </summary>
        Public Overloads Function ToString(Optional ByVal ShowHeaders As Boolean = True, Optional ByVal Separator As String = ";") As String
            If ShowHeaders Then
                Return String.Format("H={0}{1} S={2}{3} L={4}", Me.Hue, Separator, Me.Saturation, Separator, Me.Luminance)
            Else
                Return String.Format("{0}{1} {2}{3} {4}", Me.Hue, Separator, Me.Saturation, Separator, Me.Luminance)
            End If
        End Function

        Public Overrides Function Equals(obj As Object) As Boolean
            ' Same exact-type check as in HSB before deferring to the = operator.
            If obj Is Nothing OrElse Me.GetType() IsNot obj.GetType() Then
                Return False
            End If

            Return Me = DirectCast(obj, HSL)
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' XOR of the component hashes, consistent with the = operator because equal components
            ' hash equally.
            Return ((Me.Hue.GetHashCode() Xor
                    Me.Saturation.GetHashCode()) Xor
                    Me.Luminance.GetHashCode())
        End Function

        Public Function ToColor() As Color
            'https://www.programmingalgorithms.com/algorithm/hsl-to-rgb/
            If Me.Saturation = 0 Then

                ' With no saturation every channel is the luminance; 0.5 gives 127.5, which
                ' survives the two-decimal format and parse and arrives in FromArgb as 128.
                Return Color.FromArgb(
                    Double.Parse(String.Format("{0:0.00}", (Me.Luminance * 255))),
                    Double.Parse(String.Format("{0:0.00}", (Me.Luminance * 255))),
                    Double.Parse(String.Format("{0:0.00}", (Me.Luminance * 255)))
                )
            Else
                Dim temp1 As Double
                ' temp1 is the highest channel level and temp2 the lowest; for hue 120, S 1 and L
                ' 0.5, temp1 is 1 and temp2 is 0.
                If Me.Luminance < 0.5 Then
                    temp1 = Me.Luminance * (1 + Me.Saturation)
                Else
                    temp1 = Me.Luminance + Me.Saturation - Me.Luminance * Me.Saturation
                End If

                Dim temp2 As Double = 2 * Me.Luminance - temp1
                Dim H01 As Double = Me.Hue / 360

                ' Red, green and blue sample the hue a third of the circle ahead, at it, and a
                ' third behind; for hue 120 that is 2/3, 1/3 and 0.
                Dim temp3(2) As Double
                temp3(0) = H01 + 0.3333333333333333
                temp3(1) = H01
                temp3(2) = H01 - 0.3333333333333333

                ' Each sample is first wrapped into 0 through 1, then mapped piecewise: rising
                ' from temp2 to temp1 over the first sixth, flat at temp1 up to one half, falling
                ' back to temp2 by two thirds, and temp2 after that.
                For i As Integer = 0 To 2
                    If temp3(i) < 0 Then
                        temp3(i) += 1
                    End If
                    If temp3(i) > 1 Then
                        temp3(i) -= 1
                    End If

                    If temp3(i) * 6 < 1 Then
                        temp3(i) = temp2 + (temp1 - temp2) * 6 * temp3(i)
                    Else
                        If temp3(i) * 2 < 1 Then
                            temp3(i) = temp1
                        Else
                            If temp3(i) * 3 < 2 Then
                                temp3(i) = temp2 + (temp1 - temp2) * (0.6666666666666666 - temp3(i)) * 6
                            Else
                                temp3(i) = temp2
                            End If
                        End If
                    End If
                Next

                ' In the example red sits at the two-thirds boundary and gives 0, green at 1/3
                ' lies on the flat part and gives 1, and blue at 0 starts the ramp at 0, so the
                ' result is (0, 255, 0).
                Return Color.FromArgb(
                    Double.Parse(String.Format("{0:0.00}", (temp3(0) * 255))),
                    Double.Parse(String.Format("{0:0.00}", (temp3(1) * 255))),
                    Double.Parse(String.Format("{0:0.00}", (temp3(2) * 255)))
                )
            End If
        End Function


        ''' <summary>
        ''' The conversions below all build on this Color, so they start from channel values already
        ''' rounded to whole numbers.
        ''' </summary>
        Public Function ToRGB() As RGB
            Return New RGB(ToColor)
        End Function
        Public Function ToHEX() As String
            Return ToRGB.ToHEX
        End Function
        Public Function ToHSB() As HSB
            Return ToRGB.ToHSB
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
