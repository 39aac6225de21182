Namespace Colors
''' <summary>
'''  Represents the YUV color model.
''' </summary>
Public Class YUV
    ''' <summary>
    ''' The constructor assigns through the properties, so Y is kept in 0 to 1, U in -0.436 to 0.436
    ''' and V in -0.615 to 0.615.
    ''' </summary>
    Private _Y As Double
    Private _U As Double
    Private _V As Double

    Public Sub New()

    End Sub
    Public Sub New(ByVal y As Double, ByVal u As Double, ByVal v As Double)
        Me.Y = y
        Me.U = u
        Me.V = v
    End Sub

    Public Property Y() As Object
        Get
            Return _Y
        End Get
        Set(value As Object)
            ' The Object setter compares late-bound, so 1.2 is stored as 1.0 and -0.3 as 0.0.
            If (value > 1) Then
                _Y = 1.0
            ElseIf (value < 0) Then
                _Y = 0.0
            Else
                _Y = CType(value, Double)
            End If
        End Set
    End Property
    Public Property U() As Object
        Get
            Return _U
        End Get
        Set(value As Object)
            If (value > 0.436) Then
                _U = 0.436
            ElseIf (value < -0.436) Then
                _U = -0.436
            Else
                _U = CType(value, Double)
            End If
        End Set
    End Property
    Public Property V() As Object
        Get
            Return _V
        End Get
        Set(value As Object)
            If (value > 0.615) Then
                _V = 0.615
            ElseIf (value < -0.615) Then
                _V = -0.615
            Else
                _V = CType(value, Double)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both operands must be non-null. The clamped components are compared exactly as Doubles.
    ''' </summary>
    Public Shared Operator =(ByVal item1 As YUV, ByVal item2 As YUV) As Boolean
        Return (item1.Y = item2.Y AndAlso item1.U = item2.U AndAlso item1.V = item2.V)
    End Operator
    Public Shared Operator <>(ByVal item1 As YUV, ByVal item2 As YUV) As Boolean
        Return ((item1.Y <> item2.Y OrElse item1.U <> item2.U) OrElse item1.V <> item2.V)
    End Operator

    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
            Return False
        End If

        Return Me = CType(obj, YUV)
    End Function
    Public Overrides Function GetHashCode() As Integer
        Return ((Me.Y.GetHashCode() Xor Me.U.GetHashCode()) Xor Me.V.GetHashCode())
    End Function

    ''' <summary>
    ''' Returns a color equivalent of the YUV model.
    ''' </summary>
    Public Function ToColor() As System.Drawing.Color
        ' Assigning to Integer rounds to the nearest even value. A channel outside 0 to 255 is
        ' clamped, so Y = 1 with V = 0.615 (red of about 434) gives red 255.
        Dim r As Integer = Math.Min(255, Math.Max(0, (Me.Y + (1.1398373983739838 * Me.V)) * 255))
        Dim g As Integer = Math.Min(255, Math.Max(0, (Me.Y - (0.39465170435897035 * Me.U) - (0.5805986066674976 * Me.V)) * 255))
        Dim b As Integer = Math.Min(255, Math.Max(0, (Me.Y + (2.032110091743119 * Me.U)) * 255))

        Return System.Drawing.Color.FromArgb(r, g, b)
    End Function
    ''' <summary>
    ''' Returns the RGB color model of the significant object.
    ''' </summary>
    Public Function ToRGB() As RGB
        ' Other conversions go through this RGB, so they inherit its rounding to whole components.
        Return New RGB(Me.ToColor)
    End Function
    ''' <summary>
    ''' Returns hexadecimal representation of the YUV model.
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
    ''' Returns the CMYK color model of the significant object.
    ''' </summary>
    Public Function ToCMYK() As CMYK
        Return Me.ToRGB.ToCMYK
    End Function
    ''' <summary>
    ''' Returns the HSL color model of the significant object.
    ''' </summary>
    Public Function ToHSL() As HSL
        Return Me.ToRGB.ToHSL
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
    ''' <summary>
    ''' Returns the YCbCr color model of the significant object.
    ''' </summary>
    Public Function ToYCbCr() As YCbCr
        Return Me.ToRGB.ToYCbCr
    End Function
End Class
End Namespace
