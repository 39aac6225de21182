' Holds a CIE Lab color as three Integer components and converts it to other color models. Every
' conversion goes through ToXYZ and then CIEXYZ.ToColor, so each result passes through an 8-bit
' Drawing.Color before reaching RGB and the models derived from it. Equality and hashing compare
' the three rounded components.
Imports System.Drawing

Namespace Colors	
	Public Class CIELab

		Private _L As Integer = 0
		Private _A As Integer = 0
		Private _B As Integer = 0

		Sub New() : End Sub

		''' <summary>
		''' The Double arguments are stored through the Integer properties, so they are rounded on
		''' assignment, with halves going to the even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
		''' </summary>
		Sub New(l As Double, a As Double, b As Double)
			Me.L = l
			Me.A = a
			Me.B = b
		End Sub

		Public Shared Operator =(ByVal item1 As CIELab, ByVal item2 As CIELab) As Boolean
			Return (item1.L = item2.L AndAlso item1.A = item2.A AndAlso item1.B = item2.B)
		End Operator
		Public Shared Operator <>(ByVal item1 As CIELab, ByVal item2 As CIELab) As Boolean
			' By De Morgan's law this equals Not (item1 = item2), so the two operators always
			' agree.
			Return (Not (item1.L = item2.L AndAlso item1.A = item2.A)) OrElse Not (item1.B = item2.B)
		End Operator

		Public Property L() As Integer
			Get
				Return _L
			End Get
			Set(ByVal value As Integer)
				_L = value
			End Set
		End Property
		Public Property A() As Integer
			Get
				Return _A
			End Get
			Set(ByVal value As Integer)
				_A = value
			End Set
		End Property
		Public Property B() As Integer
			Get
				Return _B
			End Get
			Set(ByVal value As Integer)
				_B = value
			End Set
		End Property

		Public Overrides Function Equals(ByVal obj As Object) As Boolean
			If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
				Return False
			End If
			Return Me = CType(obj, CIELab)
		End Function

		''' <summary>
		''' XOR of the component hashes, so objects equal under = get equal hashes. Components that
		''' are permutations of each other, such as (1, 2, 3) and (3, 2, 1), collide.
		''' </summary>
		Public Overrides Function GetHashCode() As Integer
			Return ((L.GetHashCode() Xor A.GetHashCode()) Xor B.GetHashCode())
		End Function

		''' <summary>
		''' Inverts the CIE Lab transform and scales by the D65 reference white (0.9505, 1, 1.089).
		''' Values at or below the bound use the linear segment, with 16/116 as its offset. CIEXYZ
		''' then clamps the result. For example, L=100, A=0, B=0 gives X=0.9505, Y=1, Z=1.089. L=0
		''' gives 0 on the linear segment.
		''' </summary>
		Private Function ToXYZ() As CIEXYZ
			Dim x As New Double, y As New Double, z As New Double

			' For L=50, A=0, B=0, y = 66/116 ≈ 0.569, which is above the bound and cubes to about
			' 0.184. Because A and B are zero, x and z take the same value before scaling.
			y = (L + 16) / 116
			x = (A / 500) + y
			z = y - (B / 200)

			Const bound As Double = 0.206897
			If x > bound Then
				x = x ^ 3
			Else
				x = (x - 0.13793103448275862) / 7.787
			End If
			If y > bound Then
				y = y ^ 3
			Else
				y = (y - 0.13793103448275862) / 7.787
			End If
			If z > bound Then
				z = z ^ 3
			Else
				z = (z - 0.13793103448275862) / 7.787
			End If

			Return New CIEXYZ(x * 0.9505, y, z * 1.089)
		End Function

		Public Function ToColor() As Color
			Return ToXYZ().ToColor()
		End Function

		''' <summary>
		''' Built from the Color that ToColor returns, so the channels are whole numbers from 0 to
		''' 255.
		''' </summary>
		Public Function ToRGB() As RGB
			Return New RGB(ToColor())
		End Function

		Public Function ToHEX() As String
			Return ToRGB().ToHEX()
		End Function

		Public Function ToHSB() As HSB
			Return New RGB(ToColor()).ToHSB()
		End Function

		Public Function ToHSL() As HSL
			Return New RGB(ToColor()).ToHSL()
		End Function

		Public Function ToCMYK() As CMYK
			Return New RGB(ToColor()).ToCMYK()
		End Function

		Public Function ToYUV() As YUV
			Return New RGB(ToColor()).ToYUV()
		End Function

		Public Function ToHSV() As HSV
			Return ToRGB().ToHSV()
		End Function

        Public Function ToYCbCr() As YCbCr
            Return ToRGB().ToYCbCr()
        End Function

    End Class
End Namespace
