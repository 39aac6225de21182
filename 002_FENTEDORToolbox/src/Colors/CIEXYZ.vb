' Holds a CIE XYZ color and clamps its components to 0 to 0.9505, 0 to 1 and 0 to 1.089 on every
' assignment, including in the constructor. ToColor is the one conversion computed here: it maps
' XYZ to an sRGB Drawing.Color. Every other method, ToLab included, goes from that color through
' RGB, so values after a round trip carry 8-bit precision.
Namespace Colors   
	Public Class CIEXYZ

		Private _X As Double = 0R
		Private _Y As Double = 0R
		Private _Z As Double = 0R

		Sub New(x As Double, y As Double, z As Double)
			Me.X = x
			Me.Y = y
			Me.Z = z
		End Sub

		Public Shared Operator =(ByVal item1 As CIEXYZ, ByVal item2 As CIEXYZ) As Boolean
			Return (item1.X = item2.X AndAlso item1.Y = item2.Y AndAlso item1.Z = item2.Z)
		End Operator
		Public Shared Operator <>(ByVal item1 As CIEXYZ, ByVal item2 As CIEXYZ) As Boolean
			Return Not (item1.X = item2.X AndAlso item1.Y = item2.Y) OrElse Not (item1.Z = item2.Z)
		End Operator

		Public Property X() As Double
			Get
				Return _X
			End Get
			Set(ByVal value As Double)
				' For example, 1.2 is stored as 0.9505 and -0.1 as 0.
				If value > 0.9505 Then
					_X = 0.9505
				ElseIf value < 0 Then
					_X = 0
				Else
					_X = value
				End If
			End Set
		End Property
		Public Property Y() As Double
			Get
				Return _Y
			End Get
			Set(ByVal value As Double)
				If value > 1.0 Then
					_Y = 1.0
				ElseIf value < 0 Then
					_Y = 0
				Else
					_Y = value
				End If
			End Set
		End Property
		Public Property Z() As Double
			Get
				Return _Z
			End Get
			Set(ByVal value As Double)
				If value > 1.089 Then
					_Z = 1.089
				ElseIf value < 0 Then
					_Z = 0
				Else
					_Z = value
				End If
			End Set
		End Property

		Public Overrides Function Equals(ByVal obj As Object) As Boolean
			If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
				Return False
			End If
			Return Me = CType(obj, CIEXYZ)
		End Function

		Public Overrides Function GetHashCode() As Integer
			Return ((X.GetHashCode() Xor Y.GetHashCode()) Xor Z.GetHashCode())
		End Function

		Public Function ToColor() As Color
			Dim c(2) As Double
			' Converts XYZ to linear sRGB. Inputs outside the sRGB gamut give channels below 0 or
			' above 1, which are clamped to 0 to 1 after companding.
			c(0) = X * 3.241 - Y * 1.5374 - Z * 0.4986
			c(1) = -X * 0.9692 + Y * 1.876 + Z * 0.0416
			c(2) = X * 0.0556 - Y * 0.204 + Z * 1.057
			Dim i As Integer = 0
			While i <= 2
				' Values at or below the threshold use the linear part of the sRGB curve, so 0.002
				' becomes 0.02584. Values above it use the power curve, which maps 1 to 1.
				If c(i) <= 0.0031308 Then
					c(i) = 12.92 * c(i)
				Else
					c(i) = 1.055 * c(i) ^ (1 / 2.4) - 0.055
				End If
				c(i) = Math.Min(1, Math.Max(0, c(i)))
				i += 1
			End While
			' Each channel is scaled to 255, rounded to two decimals through a string, then
			' rounded to Integer, always within the 0 to 255 that Color.FromArgb accepts. X=Y=Z=0
			' gives black.
			Return Color.FromArgb(Double.Parse(String.Format("{0:0.00}", c(0) * 255)), Double.Parse(String.Format("{0:0.00}", c(1) * 255)), Double.Parse(String.Format("{0:0.00}", c(2) * 255)))
		End Function

		Public Function ToHEX() As String
			Return ToRGB().ToHEX()
		End Function

		Public Function ToRGB() As RGB
			Return New RGB(ToColor())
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

		''' <summary>
		''' Goes through ToRGB, so the Lab result is computed from the 8-bit color rather than
		''' directly from these XYZ values.
		''' </summary>
		Public Function ToLab() As CIELab
			Return ToRGB().ToLab()
		End Function

		Public Function ToHSV() As HSV
			Return ToRGB().ToHSV()
		End Function

        Public Function ToYCbCr() As YCbCr
            Return ToRGB().ToYCbCr()
        End Function

    End Class
End Namespace
