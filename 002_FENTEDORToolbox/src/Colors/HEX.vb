' Wraps a color as a #RRGGBB style string and turns it into a Drawing.Color, and every other model
' is reached from that color through RGB. Option Strict Off lets ToColor pass &h strings where
' FromArgb expects Integers.
Option Strict Off
Option Explicit On

Imports System.Drawing

Namespace Colors	
	Public Class HEX
		Private _hexValue As String = ""

		Sub New()
			_hexValue = ""
		End Sub

		Sub New(ByVal code As String)
			' Adds the leading # when it is missing, so FF00AA is stored as #FF00AA. The digits
			' themselves are not checked here.
			If Not code.StartsWith("#") Then code = "#" & code
			_hexValue = code
		End Sub

		Sub New(ByVal R As Byte, ByVal G As Byte, ByVal B As Byte)
			' Each byte is formatted as two lowercase hex digits and the result is uppercased, so
			' (255, 0, 170) gives #FF00AA.
			_hexValue = String.Format("#{0:x2}{1:x2}{2:x2}", R, G, B).ToUpper()
		End Sub
		Sub New(ByVal Color As Drawing.Color)
			_hexValue = String.Format("#{0:x2}{1:x2}{2:x2}", Color.R, Color.G, Color.B).ToUpper()
		End Sub

		Public Function ToString() As String
			Return _hexValue
		End Function
		Public Function ToColor() As Color
			Try
				If _hexValue = "" Then Return Color.Transparent
				If _hexValue = "none" Then Return Color.Transparent
				If _hexValue.StartsWith("#") Then
					Dim shorthexcode As String = _hexValue
					' A string of up to four characters, counting the #, is read as shorthand and
					' each digit is doubled, so #F0A becomes #FF00AA.
					If shorthexcode.Length <= 4 Then ''Short hex format
						Dim hexcode As New System.Text.StringBuilder

						For k = 0 To shorthexcode.Length - 1
							If shorthexcode(k) = "#" Then hexcode.Append(shorthexcode(k)) Else hexcode.Append(shorthexcode(k)) : hexcode.Append(shorthexcode(k))
						Next
						shorthexcode = hexcode.ToString()

					End If
					Dim digits As String = shorthexcode
					If digits.StartsWith("#") Then digits = digits.Substring(1)
					' Each pair, prefixed with &h, is converted as a hex literal to an Integer, so
					' FF gives 255.
					Return Color.FromArgb("&h" + digits.Substring(0, 2), "&h" + digits.Substring(2, 2), "&h" + digits.Substring(4, 2))
				Else
					Return Color.FromName(_hexValue)
				End If
			Catch ex As Exception
				' Any failure, such as non-hex digits or too few digits, returns black instead of
				' raising an exception.
				Return Color.Black ''Black Color
			End Try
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
