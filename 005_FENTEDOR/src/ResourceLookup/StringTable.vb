Namespace ResourceLookup

    ''' <summary>
    ''' The program's table of hidden strings, read by id. Nothing here decodes it: GetString returns the
    ''' id as text, so a caption shows its id.
    ''' </summary>
    Public Class StringTable

        Public Shared Function GetString(id As Integer) As String
            Return id.ToString()
        End Function

        ' The licence file's format, not hidden strings: its 16-byte digest and its symmetric cipher.
        Public Shared Function ComputeHash(data As Byte()) As Byte()
            Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
                Return md5.ComputeHash(data)
            End Using
        End Function

        Public Shared Function CreateAlgorithm() As Security.Cryptography.SymmetricAlgorithm
            Return Security.Cryptography.Aes.Create()
        End Function

    End Class

End Namespace

Namespace StringTable

    ''' <summary>The same string table under the name App/Licensing uses.</summary>
    Public Class StringTable
        Inherits ResourceLookup.StringTable
    End Class

    ''' <summary>The digest under the short name the key builders use (StringTable.ComputeHash).</summary>
    Public Module LicenseFormat
        Public Function ComputeHash(data As Byte()) As Byte()
            Return ResourceLookup.StringTable.ComputeHash(data)
        End Function
    End Module

End Namespace
