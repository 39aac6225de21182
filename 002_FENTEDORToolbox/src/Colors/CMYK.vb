' Holds a CMYK color with each component clamped to 0 to 1 and converts it to other models. The
' properties are typed Object over Double fields, so the setters, the comparisons and the ToColor
' arithmetic rely on late-bound conversion. ToColor is computed here, and every other conversion
' goes through ToRGB and the Color it wraps.
Namespace Colors	
	Public Class CMYK

		Private _Cyan As Double
		Private _Magenta As Double
		Private _Yellow As Double
		Private _Black As Double
		Sub New(c As Double, m As Double, y As Double, k As Double)
			Me.Cyan = c
			Me.Magenta = m
			Me.Yellow = y
			Me.Black = k
		End Sub

		''' <summary>
		''' Accepts any Object. The comparisons with 1 and 0 are late-bound and the stored value is
		''' converted to Double, so 1.5 is kept as 1 and -2 as 0. The getter returns the Double
		''' boxed.
		''' </summary>
		Public Property Cyan() As Object
			Get
				Return _Cyan
			End Get
			Set(ByVal value As Object)
				If value > 1 Then
					_Cyan = 1
				ElseIf value < 0 Then
					_Cyan = 0
				Else
					_Cyan = value
				End If
			End Set
		End Property
		Public Property Magenta() As Object
			Get
				Return _Magenta
			End Get
			Set(ByVal value As Object)
				If value > 1 Then
					_Magenta = 1
				ElseIf value < 0 Then
					_Magenta = 0
				Else
					_Magenta = value
				End If
			End Set
		End Property
		Public Property Yellow() As Object
			Get
				Return _Yellow
			End Get
			Set(ByVal value As Object)
				If value > 1 Then
					_Yellow = 1
				ElseIf value < 0 Then
					_Yellow = 0
				Else
					_Yellow = value
				End If
			End Set
		End Property
		Public Property Black() As Object
			Get
				Return _Black
			End Get
			Set(ByVal value As Object)
				If value > 1 Then
					_Black = 1
				ElseIf value < 0 Then
					_Black = 0
				Else
					_Black = value
				End If
			End Set
		End Property

		Public Shared Operator =(ByVal item1 As CMYK, ByVal item2 As CMYK) As Boolean
			' The boxed Doubles are compared late-bound, so equality is numeric rather than by
			' reference.
			Return (item1.Cyan = item2.Cyan AndAlso item1.Magenta = item2.Magenta AndAlso item1.Yellow = item2.Yellow AndAlso item1.Black = item2.Black)
		End Operator

		Public Shared Operator <>(ByVal item1 As CMYK, ByVal item2 As CMYK) As Boolean
			Return (item1.Cyan <> item2.Cyan OrElse item1.Magenta <> item2.Magenta OrElse item1.Yellow <> item2.Yellow OrElse item1.Black <> item2.Black)
		End Operator

		Public Overrides Function Equals(ByVal obj As Object) As Boolean
			If obj Is Nothing OrElse Not Me.GetType() Is obj.GetType() Then
				Return False
			End If

			Return Me = CType(obj, CMYK)
		End Function

		Public Overrides Function GetHashCode() As Integer
			Return ((Cyan.GetHashCode() Xor Magenta.GetHashCode()) Xor Yellow.GetHashCode()) Xor Black.GetHashCode()
		End Function

		Public Function ToColor() As Color
			' Each channel is (1 - ink) × (1 - K) × 255, converted to Integer by rounding, and
			' because the components are clamped the result stays within 0 to 255. For C=0, M=0.5,
			' Y=1, K=0.2 this gives r=204, g=102, b=0.
			Dim r As Integer = ((1 - Cyan) * (1 - Black) * 255)
			Dim g As Integer = ((1 - Magenta) * (1 - Black) * 255)
			Dim b As Integer = ((1 - Yellow) * (1 - Black) * 255)
			Return Color.FromArgb(r, g, b)
		End Function

		Public Function ToHEX() As String
			Return ToRGB().ToHEX()
		End Function

		Public Function ToRGB() As RGB
			Return New RGB(ToColor())
		End Function

		Public Function ToHSB() As HSB
			Return ToRGB().ToHSB()
		End Function

		Public Function ToHSL() As HSL
			Return ToRGB().ToHSL()
		End Function

		Public Function ToYUV() As YUV
			Return ToRGB().ToYUV()
		End Function

		Public Function ToXYZ() As CIEXYZ
			Return ToRGB().ToXYZ()
		End Function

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
