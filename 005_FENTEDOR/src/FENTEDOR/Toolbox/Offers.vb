Namespace FENTEDOR.Toolbox

    ''' <summary>
    ''' The offers of the activation window, read from the server's reply: one offer a line, fields
    ''' split by "|" (id, product, price or edition); a "Course ID" header line is skipped.
    ''' </summary>
    Public Class Offers
        Inherits List(Of String())

        Public Sub Parse(reply As String)
            Clear()
            For Each line As String In reply.Split({vbCr, vbLf, "~"}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As String() = line.Split("|"c)
                If fields.Length > 1 AndAlso fields(0).Trim.ToLower <> "course id" Then Add(fields)
            Next
        End Sub

        ''' <summary>The lines lstOffers shows: product, then the rest of the offer.</summary>
        Public Function Lines() As String()
            Return Me.Select(Function(f) String.Join("  ", f.Skip(1).Where(Function(s) s.Trim <> ""))).ToArray()
        End Function

    End Class

End Namespace
