' Draws a label-style control with its text at the left, centred vertically, then a 2-pixel line
' in the fore colour from just past the text to the right edge.
Namespace FENTEDOR.PDF.SplitMerge
Public Class CustomLabel
    Inherits Control

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        With e.Graphics
            .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            .PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

            ' get the length of the string - used to start the line after the text.
            Dim strWidth As Integer = CInt(e.Graphics.MeasureString(Text, Font).Width + 2)

            ' With empty text there is no gap, so the line spans the full width from x = 0.
            If Text = "" Then
                strWidth = 0
            End If

            ' The string format, brush and pen are created and disposed on every paint.
            Using sf As New StringFormat, brush As New SolidBrush(ForeColor), pen As New Pen(ForeColor, 2)
                With sf
                    .Alignment = StringAlignment.Near
                    .LineAlignment = StringAlignment.Center
                End With

                .DrawString(Text, Me.Font, brush, New Rectangle(0, 0, Me.Width, Me.Height), sf)
                ' The line sits at half the height; a height of 21 gives CInt(10.5), which rounds
                ' to even, so y = 10.
                .DrawLine(pen, New Point(strWidth, CInt(Me.Height / 2)), New Point(Me.Width, CInt(Me.Height / 2)))
            End Using
        End With

    End Sub
End Class
End Namespace
