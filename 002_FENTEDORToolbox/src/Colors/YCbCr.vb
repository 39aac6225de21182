Namespace Colors
''' <summary>
'''  Represents the YCbCr color model.
''' </summary>
Public Class YCbCr
    ''' <summary>
    ''' Any Single is accepted without clamping. Values from RGB.ToYCbCr have Y in 0 to 1 and Cb, Cr
    ''' roughly in -0.5 to 0.5.
    ''' </summary>
    Private _y As Single
    Private _cb As Single
    Private _cr As Single

    ''' <summary>
    ''' Initializes a new instance of the <see cref="YCbCr" /> structure with values 0, 0, 0.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Initializes a new instance of the <see cref="YCbCr" /> structure with 3 values.
    ''' </summary>
    ''' <param name="y">The Y component value of the significant object.</param>
    ''' <param name="cb">The Cb component value of the significant object.</param>
    ''' <param name="cr">The Cr component value of the significant object.</param>
    Public Sub New(ByVal y As Single, ByVal cb As Single, ByVal cr As Single)
        Me._y = y
        Me._cb = cb
        Me._cr = cr
    End Sub

    Public Property Y() As Single
        Get
            Return _y
        End Get
        Set(value As Single)
            _y = value
        End Set
    End Property
    Public Property Cb() As Single
        Get
            Return _cb
        End Get
        Set(value As Single)
            _cb = value
        End Set
    End Property
    Public Property Cr() As Single
        Get
            Return _cr
        End Get
        Set(value As Single)
            _cr = value
        End Set
    End Property

    ''' <summary>
    ''' The argument must not be Nothing. Components are compared exactly as Singles. This overload
    ''' does not override Object.Equals.
    ''' </summary>
    Public Function Equals(ByVal ycbcr As YCbCr) As Boolean
        If Me.Y <> ycbcr.Y Then
            Return False
        ElseIf Me.Cb <> ycbcr.Cb Then
            Return False
        ElseIf Me.Cr <> ycbcr.Cr Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns a color equivalent of the YCbCr model.
    ''' </summary>
    Public Function ToColor() As System.Drawing.Color
        Dim r1 As Single
        Dim g1 As Single
        Dim b1 As Single
        Dim y1 As Single
        Dim cb1 As Single
        Dim cr1 As Single

        y1 = Me.Y
        cb1 = Me.Cb
        cr1 = Me.Cr
        ' Each channel is clamped to 0 to 1 before scaling, so the Byte conversions below stay
        ' within 0 to 255.
        r1 = Math.Max(0, Math.Min(1, y1 + 0 * cb1 + 1.4022 * cr1))
        g1 = Math.Max(0, Math.Min(1, y1 - 0.3456 * cb1 - 0.7145 * cr1))
        b1 = Math.Max(0, Math.Min(1, y1 + 1.771 * cb1 + 0 * cr1))

        ' Truncation drops the fraction, so 0.999 * 255 = 254.7 becomes 254, and a round trip can
        ' lose one step per channel.
        Return System.Drawing.Color.FromArgb(CType(Math.Truncate(r1 * 255), Byte), CType(Math.Truncate(g1 * 255), Byte), CType(Math.Truncate(b1 * 255), Byte))
    End Function
    ''' <summary>
    ''' Returns the RGB color model of the significant object.
    ''' </summary>
    Public Function ToRGB() As RGB
        ' Every other conversion passes through RGB, so the values are first reduced to whole 0 to
        ' 255 components.
        Return New RGB(Me.ToColor)
    End Function
    ''' <summary>
    ''' Returns hexadecimal representation of the YCbCr model.
    ''' </summary>
    Public Function ToHEX() As String
        Return Me.ToRGB.ToHEX
    End Function
    ''' <summary>
    ''' Returns the HSB color model of the significant object.
    ''' </summary>
    Public Function ToHSB() As HSB
        Return Me.ToRGB.ToHSB
    End Function
    ''' <summary>
    ''' Returns the HSL color model of the significant object.
    ''' </summary>
    Public Function ToHSL() As HSL
        Return Me.ToRGB.ToHSL
    End Function
    ''' <summary>
    ''' Returns the CMYK color model of the significant object.
    ''' </summary>
    Public Function ToCMYK() As CMYK
        Return Me.ToRGB.ToCMYK
    End Function
    ''' <summary>
    ''' Returns the YUV color model of the significant object.
    ''' </summary>
    Public Function ToYUV() As YUV
        Return Me.ToRGB.ToYUV
    End Function
    ''' <summary>
    ''' Returns the ciexyz model of the calling RGB instance.
    ''' </summary>
    Public Function ToXYZ() As CIEXYZ
        Return Me.ToRGB.ToXYZ
    End Function
    ''' <summary>
    ''' Returns the CIELab color model of the significant object.
    ''' </summary>
    Public Function ToLab() As CIELab
        Return Me.ToRGB.ToLab
    End Function
    ''' <summary>
    ''' Returns the HSV color model of the significant object.
    ''' </summary>
    Public Function ToHSV() As HSV
        Return Me.ToRGB.ToHSV
    End Function
End Class
End Namespace
