Imports FENTEDOR.Toolbox.Colors.Enums

Namespace Colors
''' <summary>
'''  Represents the RGB color model.
''' </summary>
Public Class RGB
    Private _Red As Integer
    Private _Green As Integer
    Private _Blue As Integer

    ''' <summary>
    ''' Both operands must be non-null, because the components are read directly. Equality means all
    ''' three clamped components match.
    ''' </summary>
    Public Shared Operator =(ByVal item1 As RGB, ByVal item2 As RGB) As Boolean
        Return (item1.Red = item2.Red AndAlso item1.Green = item2.Green AndAlso item1.Blue = item2.Blue)
    End Operator
    Public Shared Operator <>(ByVal item1 As RGB, ByVal item2 As RGB) As Boolean
        Return ((item1.Red <> item2.Red OrElse item1.Green <> item2.Green) OrElse item1.Blue <> item2.Blue)
    End Operator

    ''' <summary>
    ''' Gets or sets the red component value for the current RGB structure.
    ''' </summary>
    Public Property Red() As Object
        Get
            Return _Red
        End Get
        Set(value As Object)
            ' The setter takes Object so any numeric type can be passed. 300 is stored as 255 and
            ' -5 as 0. CType rounds a fraction to the nearest even integer, so 12.5 becomes 12 and
            ' 13.5 becomes 14.
            If (value > 255) Then
                _Red = 255
            ElseIf (value < 0) Then
                _Red = 0
            Else
                _Red = CType(value, Int32)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the green component value for the current RGB structure.
    ''' </summary>
    Public Property Green() As Object
        Get
            Return _Green
        End Get
        Set(value As Object)
            If (value > 255) Then
                _Green = 255
            ElseIf (value < 0) Then
                _Green = 0
            Else
                _Green = CType(value, Int32)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the blue component value for the current RGB structure.
    ''' </summary>
    Public Property Blue() As Object
        Get
            Return _Blue
        End Get
        Set(value As Object)
            If (value > 255) Then
                _Blue = 255
            ElseIf (value < 0) Then
                _Blue = 0
            Else
                _Blue = CType(value, Int32)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Initializes a new instance of the <see cref="RGB" /> structure with values 0, 0, 0.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Initializes a new instance of the <see cref="RGB" /> structure with 3 values.
    ''' </summary>
    ''' <param name="r">The intinsity of red.</param>
    ''' <param name="g">The intinsity of green.</param>
    ''' <param name="b">The intinsity of blue.</param>
    Public Sub New(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        ' The constructors assign through the properties, so out-of-range arguments are clamped,
        ' not rejected.
        Me.Red = r
        Me.Green = g
        Me.Blue = b
    End Sub
    ''' <summary>
    ''' Initializes a new instance of the <see cref="RGB" /> structure from a known Colors.
    ''' </summary>
    ''' <param name="Color">The color to set the components of.</param>
    Public Sub New(ByVal Color As System.Drawing.Color)
        ' Color components are bytes and already in 0 to 255. Alpha is not kept.
        Me.Red = Color.R
        Me.Green = Color.G
        Me.Blue = Color.B
    End Sub

    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Types must match exactly, so the cast below cannot fail.
        If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
            Return False
        End If

        Return Me = CType(obj, RGB)
    End Function
    Public Overrides Function GetHashCode() As Integer
        Return ((Me.Red.GetHashCode() Xor Me.Green.GetHashCode()) Xor Me.Blue.GetHashCode())
    End Function

    ''' <summary>
    ''' Returns hexadecimal representation of the RGB model.
    ''' </summary>
    Public Function ToHEX() As String
        ' x2 pads each component to two hex digits. RGB(255, 128, 0) gives "#FF8000".
        Return String.Format("#{0:x2}{1:x2}{2:x2}", Me.Red, Me.Green, Me.Blue).ToUpper()
    End Function
    ''' <summary>
    ''' Returns a color equivalent of the RGB model.
    ''' </summary>
    Public Function ToColor() As System.Drawing.Color
        ' The three-argument FromArgb produces an opaque color with alpha 255.
        Return System.Drawing.Color.FromArgb(Me.Red, Me.Green, Me.Blue)
    End Function
    ''' <summary>
    ''' Returns the HSB model of the calling RGB instance.
    ''' </summary>
    Public Function ToHSB() As HSB
        Dim H As Double = 0.0
        Dim S As Double = 0.0
        Dim var_R As Double = Me.Red / 255.0
        Dim var_G As Double = Me.Green / 255.0
        Dim var_B As Double = Me.Blue / 255.0
        Dim var_Max As Double = Math.Max(var_R, Math.Max(var_G, var_B))
        Dim var_Min As Double = Math.Min(var_R, Math.Min(var_G, var_B))

        ' The hue sector follows the largest component. RGB(255, 128, 0) gives H = 60 * 0.502 / 1,
        ' about 30.1, with S = 1 and brightness 1.
        If (var_Max = var_R AndAlso var_G >= var_B) Then
            If (var_Max - var_Min = 0) Then
                H = 0
            Else
                H = 60 * (var_G - var_B) / (var_Max - var_Min)
            End If
        ElseIf (var_Max = var_R AndAlso var_G < var_B) Then
            ' When red is largest and blue exceeds green, the raw hue is negative, and adding 360
            ' brings it back into 0 to 360.
            H = (60 * (var_G - var_B) / (var_Max - var_Min)) + 360
        ElseIf (var_Max = var_G) Then
            H = (60 * (var_B - var_R) / (var_Max - var_Min)) + 120
        ElseIf (var_Max = var_B) Then
            H = (60 * (var_R - var_G) / (var_Max - var_Min)) + 240
        End If
        ' Black has a largest component of 0. This branch avoids dividing by it.
        If (var_Max = 0) Then
            S = 0
        Else
            S = 1 - (var_Min / var_Max)
        End If

        Return New HSB(H, S, var_Max)
    End Function
    ''' <summary>
    ''' Returns the HSL color model of the calling RGB instance.
    ''' </summary>
    Public Function ToHSL() As HSL
        Dim h As Double = 0.0
        Dim s As Double = 0.0
        Dim l As Double = 0.0

        Dim var_R As Double = CDbl(Me.Red) / 255.0
        Dim var_G As Double = CDbl(Me.Green) / 255.0
        Dim var_B As Double = CDbl(Me.Blue) / 255.0
        Dim var_Max As Double = Math.Max(var_R, Math.Max(var_G, var_B))
        Dim var_Min As Double = Math.Min(var_R, Math.Min(var_G, var_B))

        ' Grey has equal largest and smallest components. Hue is set to 0 here so no later branch
        ' divides by zero.
        If var_Max = var_Min Then
            h = 0
        ElseIf var_Max = var_R AndAlso var_G >= var_B Then
            h = 60 * (var_G - var_B) / (var_Max - var_Min)
        ElseIf var_Max = var_R AndAlso var_G < var_B Then
            h = 60 * (var_G - var_B) / (var_Max - var_Min) + 360
        ElseIf var_Max = var_G Then
            h = 60 * (var_B - var_R) / (var_Max - var_Min) + 120
        ElseIf var_Max = var_B Then
            h = 60 * (var_R - var_G) / (var_Max - var_Min) + 240
        End If

        ' Lightness is the midpoint of the largest and smallest components. RGB(255, 128, 0) gives
        ' l = 0.5 and s = 1.
        l = (var_Max + var_Min) / 2

        If l = 0 OrElse var_Max = var_Min Then
            s = 0
        ElseIf 0 < l AndAlso l <= 0.5 Then
            s = (var_Max - var_Min) / (var_Max + var_Min)
        ElseIf l > 0.5 Then
            s = (var_Max - var_Min) / (2 - (var_Max + var_Min))
        End If

        Return New HSL(h, s, l)
    End Function
    ''' <summary>
    ''' Returns the CMYK color model of the calling RGB instance.
    ''' </summary>
    Public Function ToCMYK() As CMYK
        Dim C As Double = CType(255 - Red, Double) / 255
        Dim M As Double = CType(255 - Green, Double) / 255
        Dim Y As Double = CType(255 - Blue, Double) / 255
        ' K comes from the brightest component. RGB(255, 128, 0) gives C = 0, M = 0.498, Y = 1, K
        ' = 0.
        Dim K As Double = Math.Min(C, Math.Min(M, Y))

        ' Pure black makes 1 - K zero, so it is returned directly instead of dividing.
        If K = 1.0 Then
            Return New CMYK(0.0, 0.0, 0.0, 1.0)
        Else
            Return New CMYK((C - K) / (1 - K), (M - K) / (1 - K), (Y - K) / (1 - K), K)
        End If
    End Function
    ''' <summary>
    ''' Returns the YUV color model of the calling RGB instance.
    ''' </summary>
    Public Function ToYUV() As YUV
        Dim yuv As New YUV
        Dim var_r As Double = CDbl(Me.Red) / 255.0
        Dim var_g As Double = CDbl(Me.Green) / 255.0
        Dim var_b As Double = CDbl(Me.Blue) / 255.0
        ' Y lies in 0 to 1, U in -0.436 to 0.436 and V in -0.615 to 0.615, matching the ranges the
        ' YUV setters clamp to. White gives Y = 1 with U and V near 0.
        yuv.Y = (0.299 * var_r + 0.587 * var_g + 0.114 * var_b)
        yuv.U = (-0.14713769751693 * var_r + -0.28886230248307 * var_g + 0.436 * var_b)
        yuv.V = (0.615 * var_r + -0.5149857346647646 * var_g + -0.10001426533523537 * var_b)
        Return yuv
    End Function
    ''' <summary>
    ''' Returns the ciexyz model of the calling RGB instance.
    ''' </summary>
    Public Function ToXYZ() As CIEXYZ
        Dim R As Double = Red / 255.0
        Dim G As Double = Green / 255.0
        Dim B As Double = Blue / 255.0
        Dim standard As Double = 0.04045

        If R > standard Then
            R = Math.Pow((R + 0.055) / 1.055, 2.4)
        Else
            R = R / 12.92
        End If
        If G > standard Then
            G = Math.Pow((G + 0.055) / 1.055, 2.4)
        Else
            G = G / 12.92
        End If
        If B > standard Then
            B = Math.Pow((B + 0.055) / 1.055, 2.4)
        Else
            B = B / 12.92
        End If

        ' X, Y and Z on the 0 to 1 scale CIEXYZ keeps, each from the same linear R, G and B.
        Return New CIEXYZ(R * 0.4124 + G * 0.3576 + B * 0.1805, R * 0.2126 + G * 0.7152 + B * 0.0722, R * 0.0193 + G * 0.1192 + B * 0.9505)
    End Function
    ''' <summary>
    ''' Returns the CIELab color model of the significant object.
    ''' </summary>
    Public Function ToLab() As CIELab
        Dim xyz As CIEXYZ = Me.ToXYZ()
        Dim lab As New CIELab
        Dim Xr As Double = 0.9505
        Dim Yr As Double = 1.0
        Dim Zr As Double = 1.089

        lab.L = 116 * Fxyz(xyz.Y / Yr) - 16
        lab.A = 500 * (Fxyz(xyz.X / Xr) - Fxyz(xyz.Y / Yr))
        lab.B = 200 * (Fxyz(xyz.Y / Yr) - Fxyz(xyz.Z / Zr))

        Return lab
    End Function

    ''' <summary>
    ''' Below 0.008856 a linear segment replaces the cube root, whose slope grows without bound near
    ''' zero.
    ''' </summary>
    Private Shared Function Fxyz(ByVal t As Double) As Double
        If (t > 0.008856) Then
            Return Math.Pow(t, 0.3333333333333333)
        Else
            Return (7.787 * t + 16 / 116)
        End If
    End Function
    ''' <summary>
    ''' Returns the HSV color model of the significant object.
    ''' </summary>
    Public Function ToHSV()
        Dim min As Double
        Dim max As Double
        Dim delta As Double
        Dim H As Double = 0
        Dim S As Double

        ' This works on 0 to 255 values, and only the returned value is divided by 255. RGB(255,
        ' 128, 0) gives S = 1, H = 128 / 255 * 60, about 30.1, and value 1.
        min = Math.Min(Math.Min(Me.Red, Me.Green), Me.Blue)
        max = Math.Max(Math.Max(Me.Red, Me.Green), Me.Blue)
        delta = max - min

        If ((max) = 0) Then
            S = 0
        Else
            S = delta / max
        End If

        ' S is 0 for both grey and black, so delta is never zero in the hue divisions below.
        If (S = 0) Then
            H = 0
        Else
            If (Red = max) Then
                H = (Green - Blue) / delta
            ElseIf (Green = max) Then
                H = 2 + (Blue - Red) / delta
            ElseIf (Blue = max) Then
                H = 4 + (Red - Green) / delta
            End If

            H *= 60

            ' A negative hue arises when red is largest and blue exceeds green.
            If (H < 0) Then
                H += 360
            End If
        End If

        Return New HSV(H, S, max / 255)
    End Function
    ''' <summary>
    ''' Returns the YCbCr color model of the significant object.
    ''' </summary>
    Public Function ToYCbCr() As YCbCr
        ' Y lies in 0 to 1, and Cb and Cr lie roughly in -0.5 to 0.5. White gives Y = 1.0, Cb = 0,
        ' Cr = 0, because each row of weights sums to 1 or 0.
        Dim r1 As Single = CSng(Red) / 255
        Dim g1 As Single = CSng(Green) / 255
        Dim b1 As Single = CSng(Blue) / 255
        Dim y1 As Single = CSng(0.2989 * r1 + 0.5866 * g1 + 0.1145 * b1)
        Dim cb1 As Single = CSng(-0.1687 * r1 - 0.3313 * g1 + 0.5 * b1)
        Dim cr1 As Single = CSng(0.5 * r1 - 0.4184 * g1 - 0.0816 * b1)

        Return New YCbCr(y1, cb1, cr1)
    End Function
    ''' <summary>
    ''' Returns the complementary color model of the significant object.
    ''' </summary>
    Public Function GetOppositeColor() As RGB
        ' Each component is mirrored around the middle of 0 to 255. RGB(255, 128, 0) gives RGB(0,
        ' 127, 255).
        Return New RGB(255 - Red, 255 - Green, 255 - Blue)
    End Function
    ''' <summary>
    ''' Returns component colors of the significant object.
    ''' </summary>
    ''' <param name="_Method">The compound mode.</param>
    ''' <param name="_Angle">The angle of the colors.</param>
    Public Function CompoundColors(_Method As CompoundModes, Optional _Angle As Int16 = 45) As List(Of System.Drawing.Color)
        ' Each mode returns colors in a fixed order. Split complements and analogous colors put
        ' the source in the middle, while the other modes put it first.
        Dim List As New List(Of System.Drawing.Color) With {.Capacity = 0}
        Dim c1 As HSV
        Dim c2 As HSV
        Dim c3 As HSV
        Dim c4 As HSV

        Select Case _Method
            Case CompoundModes.SplitComplements
                ' Each call to ToHSV builds a new HSV, so shifting one hue leaves the others
                ' unchanged.
                c1 = Me.ToHSV()
                c2 = Me.ToHSV()
                ' With the default angle of 45, the two hues sit 135 degrees on either side of the
                ' source hue.
                c1.H += 180 - _Angle
                c2.H -= 180 - _Angle

                List.Add(c1.ToColor)
                List.Add(Me.ToColor)
                List.Add(c2.ToColor)
            Case CompoundModes.Triads
                c1 = Me.ToHSV()
                c2 = Me.ToHSV()
                ' The offset of 120 is a third of 360, so the three hues are evenly spaced.
                c1.H += 120
                c2.H -= 120

                List.Add(Me.ToColor)
                List.Add(c1.ToColor)
                List.Add(c2.ToColor)
            Case CompoundModes.Tetrads
                c1 = Me.ToHSV()
                c2 = Me.ToHSV()
                c3 = Me.ToHSV()
                ' The offset of 90 is a quarter of 360, so the four hues are evenly spaced.
                c1.H += 90
                c2.H += 180
                c3.H -= 90

                List.Add(Me.ToColor)
                List.Add(c1.ToColor)
                List.Add(c2.ToColor)
                List.Add(c3.ToColor)
            Case CompoundModes.Quintads
                c1 = Me.ToHSV()
                c2 = Me.ToHSV()
                c3 = Me.ToHSV()
                c4 = Me.ToHSV()
                ' Steps of 72 divide 360 into five equal parts.
                c1.H += 72
                c2.H += 144
                c3.H += 216
                c4.H += 288

                List.Add(Me.ToColor)
                List.Add(c1.ToColor)
                List.Add(c2.ToColor)
                List.Add(c3.ToColor)
                List.Add(c4.ToColor)
            Case CompoundModes.Analogous
                c1 = Me.ToHSV()
                c2 = Me.ToHSV()
                ' With the default angle of 45, the neighbors sit 45 degrees on either side of the
                ' source hue.
                c1.H += _Angle
                c2.H -= _Angle

                List.Add(c1.ToColor)
                List.Add(Me.ToColor)
                List.Add(c2.ToColor)
            ' An unrecognized mode returns an empty list.
            Case Else
        End Select

        Return List
    End Function
End Class
End Namespace
