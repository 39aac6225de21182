' Builds license keys of six four-hex-digit groups joined by dashes, and resolves assembly
' metadata and the application path. BuildLicenseKey, BuildPrimaryKey and BuildSecondaryKey differ
' only in which segment sources they hash and which cache field they consult. Each runs under
' SyncRoot and, when its cache holds a full 29-character key, hands it to FormatKey instead of
' hashing again. A disabled segment is filled from a hash of the key text built so far, so every
' group depends on all earlier groups. CreateLicenseKey picks the builder by comparing GetKeyMode
' against a fixed literal.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text

Namespace App.Licensing
Partial Friend Class KeyLicenseProvider
    Inherits LicenseProvider

#Region "Class Members"

    ''' <summary>
    ''' Lock shared by all three key builders; SyncLock throws on a Nothing object, so this must be
    ''' assigned before any key is built.
    ''' </summary>
    Friend Shared SyncRoot As Object
    ''' <summary>
    ''' Cached full key for BuildLicenseKey; like the primary and secondary caches below, it is used
    ''' only when it holds at least 29 characters, the length of a complete key.
    ''' </summary>
    Private Shared _cachedKeyDefault As String
    Private Shared _cachedKeyPrimary As String
    Private Shared _cachedKeySecondary As String
    ''' <summary>
    ''' Result of GetApplicationPath; it stays Nothing until a lookup succeeds, so a failed lookup
    ''' is retried on the next call.
    ''' </summary>
    Private Shared _cachedAppPath As String

    ''' <summary>
    ''' Returns the text of the first attribute of the requested type found on the assembly, with
    ''' two special cases: the version comes from the assembly name with its dots removed, and
    ''' passing GetType(AssemblyName) yields the simple name. A type outside the handled list
    ''' returns "", and a missing attribute makes the (0) index throw, which the Catch also turns
    ''' into "".
    ''' </summary>
    Private Function GetAssemblyAttribute(asm As Assembly, ByVal attributeType As Type) As String
        Try
            If attributeType Is GetType(AssemblyCompanyAttribute) Then
                Dim o As AssemblyCompanyAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyCompanyAttribute)

                Return o.Company.ToString()

            End If

            If attributeType Is GetType(AssemblyCopyrightAttribute) Then
                Dim o As AssemblyCopyrightAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyCopyrightAttribute)

                Return o.Copyright.ToString()

            End If

            If attributeType Is GetType(AssemblyDescriptionAttribute) Then
                Dim o As AssemblyDescriptionAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyDescriptionAttribute)

                Return o.Description.ToString()

            End If

            If attributeType Is GetType(AssemblyProductAttribute) Then
                Dim o As AssemblyProductAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyProductAttribute)

                Return o.Product.ToString()

            End If

            If attributeType Is GetType(AssemblyTitleAttribute) Then
                Dim o As AssemblyTitleAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyTitleAttribute)

                Return o.Title.ToString()

            End If

            If attributeType Is GetType(AssemblyTrademarkAttribute) Then
                Dim o As AssemblyTrademarkAttribute = CType(asm.GetCustomAttributes(attributeType, False)(0), AssemblyTrademarkAttribute)

                Return o.Trademark.ToString()

            End If

            If attributeType Is GetType(AssemblyVersionAttribute) Then
                Dim o As Version = asm.GetName().Version

                Return o.ToString().Replace("..", "").Replace(".", "")

            End If

            ' AssemblyName is not an attribute; it is accepted here as a selector for the
            ' assembly's simple name.
            If attributeType Is GetType(AssemblyName) Then

                Return asm.GetName().Name

            End If

        Catch
            Return ""
        End Try

        Return ""

    End Function

    Friend Shared Sub ShowMessage(ByVal message As String)

    End Sub

    Friend Shared Sub ReportError(ByVal message As String)

    End Sub

    ''' <summary>
    ''' Resolves the entry assembly's location once and caches it in _cachedAppPath; any exception
    ''' returns "" without caching.
    ''' </summary>
    Private Shared Function GetApplicationPath() As String
        Try
            ' Only the first successful call does the lookup; later calls return the cached string
            ' directly.
            If IsNothing(_cachedAppPath) Then
                Dim entryAssembly As Assembly = Assembly.GetEntryAssembly()

                If entryAssembly Is Nothing Then
                    Try
                        Dim buffer As New System.Text.StringBuilder(260)
                        GetModuleFileName(System.IntPtr.Zero, buffer, buffer.Capacity)
                        _cachedAppPath = System.IO.Path.GetFullPath(buffer.ToString())
                        Return _cachedAppPath
                    Catch
                        Dim fallbackCodeBase As String = entryAssembly.EscapedCodeBase
                        Dim fallbackUri As New System.Uri(fallbackCodeBase)

                        If fallbackUri.Scheme = "file" Then
                            _cachedAppPath = ToLocalFilePath(fallbackCodeBase)
                        Else
                            _cachedAppPath = fallbackUri.ToString()
                        End If

                        Return _cachedAppPath
                    End Try
                End If

                ' EscapedCodeBase is a URI, so a file URI is turned into a local path while any
                ' other scheme is kept as the full URI text.
                Dim codeBase As String = entryAssembly.EscapedCodeBase
                Dim codeBaseUri As New System.Uri(codeBase)

                If codeBaseUri.Scheme = "file" Then
                    _cachedAppPath = ToLocalFilePath(codeBase)
                Else
                    _cachedAppPath = codeBaseUri.ToString()
                End If
            End If

            Return _cachedAppPath
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Uri.LocalPath leaves out the fragment, so a path containing '#' would lose its tail;
    ''' appending Fragment, which includes the leading '#', puts that part back.
    ''' </summary>
    Friend Shared Function ToLocalFilePath(ByVal uriString As String) As String

        Dim fileUri = New Uri(uriString)
        Return fileUri.LocalPath & fileUri.Fragment

    End Function

    ''' <summary>
    ''' Builds the six groups left to right. An enabled group takes bytes 3 and 11 of the hash of
    ''' its segment source; a disabled one hashes the key text so far and takes a different byte
    ''' pair per position. The byte pairs used for disabled groups match FormatKey position by
    ''' position, so a cached full key reformatted with the same flags gives the same string as a
    ''' fresh build.
    ''' </summary>
    Friend Shared Function BuildLicenseKey(ByVal includeSegment2 As Boolean, ByVal includeSegment3 As Boolean, ByVal includeSegment4 As Boolean, ByVal includeSegment5 As Boolean, ByVal includeSegment1 As Boolean, ByVal includeSegment6 As Boolean, ByVal useCache As Boolean) As String

        SyncLock SyncRoot

            ' The cached key is stored with every group present; FormatKey re-masks whichever
            ' groups the flags turn off.
            If useCache AndAlso Not _cachedKeyDefault Is Nothing AndAlso _cachedKeyDefault.Length >= 29 Then Return FormatKey(_cachedKeyDefault, includeSegment2, includeSegment3, includeSegment4, includeSegment5, includeSegment1, includeSegment6)

            Dim key As String = ""

            If includeSegment1 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource1()))

                ' An enabled segment is bytes 3 and 11 of the hash, each as two hex digits. For
                ' example, bytes 7 and 42 give "072A-".
                key = hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else
                ' A fixed mask for the first group means the later hash-filled groups still have a
                ' known five-character prefix to hash.
                key = "****-"

            End If

            If includeSegment2 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource2()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                ' With group 1 masked, this hashes the Unicode bytes of "****-" and appends bytes
                ' 6 and 7, so the filler changes whenever any earlier group changes.
                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment3 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource3()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(15).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment4 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource4()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(2).ToString("X2")
                key &= hash(14).ToString("X2") & "-"

            End If

            If includeSegment5 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource5()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(1).ToString("X2")
                key &= hash(9).ToString("X2") & "-"

            End If

            ' The last group gets no trailing dash, giving 6 × 4 hex digits plus 5 dashes = 29
            ' characters.
            If includeSegment6 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource6()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2")

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(8).ToString("X2")

            End If

            Return key

        End SyncLock

    End Function

    Friend Shared Function GetKeyPrefix() As String
        ' GetKeyPrefix and GetKeyMode return the same literal.
        Dim prefix As String = "tryErxDmB"
        Return prefix
    End Function
    Friend Shared Function GetKeyMode() As String
        Dim mode As String = "tryErxDmB"
        Return mode
    End Function


    ''' <summary>
    ''' GetKeyMode returns exactly the literal compared here, so this always returns
    ''' BuildPrimaryKey's result with the cache allowed.
    ''' </summary>
    Friend Shared Function CreateLicenseKey(ByVal includeSegment2 As Boolean, ByVal includeSegment3 As Boolean, ByVal includeSegment4 As Boolean, ByVal includeSegment5 As Boolean, ByVal includeSegment1 As Boolean, ByVal includeSegment6 As Boolean) As String
        If GetKeyMode() = "tryErxDmB" Then
            Return BuildPrimaryKey(includeSegment2, includeSegment3, includeSegment4, includeSegment5, includeSegment1, includeSegment6, True)
        End If
        Return BuildSecondaryKey(includeSegment2, includeSegment3, includeSegment4, includeSegment5, includeSegment1, includeSegment6, True)
    End Function
    ''' <summary>
    ''' Same construction as BuildLicenseKey, except group 5 hashes GetSegmentSource5Primary and the
    ''' cache used is _cachedKeyPrimary.
    ''' </summary>
    Friend Shared Function BuildPrimaryKey(ByVal includeSegment2 As Boolean, ByVal includeSegment3 As Boolean, ByVal includeSegment4 As Boolean, ByVal includeSegment5 As Boolean, ByVal includeSegment1 As Boolean, ByVal includeSegment6 As Boolean, ByVal useCache As Boolean) As String

        SyncLock SyncRoot

            ' A cached primary key of at least 29 characters skips all hashing and goes through
            ' FormatKey under the same lock.
            If useCache AndAlso Not _cachedKeyPrimary Is Nothing AndAlso _cachedKeyPrimary.Length >= 29 Then Return FormatKey(_cachedKeyPrimary, includeSegment2, includeSegment3, includeSegment4, includeSegment5, includeSegment1, includeSegment6)

            Dim key As String = ""

            If includeSegment1 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource1()))

                key = hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else
                key = "****-"

            End If

            If includeSegment2 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource2()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment3 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource3()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(15).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment4 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource4()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(2).ToString("X2")
                key &= hash(14).ToString("X2") & "-"

            End If

            If includeSegment5 = True Then

                ' This source is the one place where the primary key differs from the default key.
                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource5Primary()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(1).ToString("X2")
                key &= hash(9).ToString("X2") & "-"

            End If

            If includeSegment6 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource6()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2")
            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(8).ToString("X2")

            End If

            Return key

        End SyncLock
    End Function

    ''' <summary>
    ''' get the licence Key from a stored Key
    ''' </summary>
    Friend Shared Function FormatKey(ByVal storedKey As String, ByVal includeSegment2 As Boolean, ByVal includeSegment3 As Boolean, ByVal includeSegment4 As Boolean, ByVal includeSegment5 As Boolean, ByVal includeSegment1 As Boolean, ByVal includeSegment6 As Boolean) As String
        ' Rebuilds a key from a stored full key: enabled groups are copied from fixed offsets 0,
        ' 5, 10, 15, 20 and 25, which requires storedKey to be at least 29 characters, as the
        ' builders check before calling. Disabled groups are recomputed from the text assembled so
        ' far, never taken from storedKey.
        Dim key As String = ""

        If includeSegment1 = True Then

            ' Each stored group is four characters followed by a dash, hence the stride of five
            ' between offsets.
            key = storedKey.Substring(0, 4) & "-"

        Else

            key = "****-"

        End If


        If includeSegment2 = True Then

            key &= storedKey.Substring(5, 4) & "-"

        Else

            ' Because this hashes the reformatted prefix, a masked group 2 depends on whether
            ' group 1 was copied or replaced by "****-".
            Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
            key &= hash(6).ToString("X2")
            key &= hash(7).ToString("X2") & "-"

        End If

        If includeSegment3 = True Then

            key &= storedKey.Substring(10, 4) & "-"

        Else

            Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
            key &= hash(15).ToString("X2")
            key &= hash(7).ToString("X2") & "-"

        End If


        If includeSegment4 = True Then

            key &= storedKey.Substring(15, 4) & "-"

        Else

            Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
            key &= hash(2).ToString("X2")
            key &= hash(14).ToString("X2") & "-"

        End If


        If includeSegment5 = True Then

            key &= storedKey.Substring(20, 4) & "-"

        Else

            Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
            key &= hash(1).ToString("X2")
            key &= hash(9).ToString("X2") & "-"

        End If

        If includeSegment6 = True Then

            ' The final group is copied without a dash so the result keeps the 29-character shape.
            key &= storedKey.Substring(25, 4)

        Else

            Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
            key &= hash(6).ToString("X2")
            key &= hash(8).ToString("X2")

        End If

        Return key
    End Function

    ''' <summary>
    ''' Same construction as BuildLicenseKey, except groups 3 and 5 hash GetSegmentSource3Secondary
    ''' and GetSegmentSource5Secondary and the cache used is _cachedKeySecondary.
    ''' </summary>
    Friend Shared Function BuildSecondaryKey(ByVal includeSegment2 As Boolean, ByVal includeSegment3 As Boolean, ByVal includeSegment4 As Boolean, ByVal includeSegment5 As Boolean, ByVal includeSegment1 As Boolean, ByVal includeSegment6 As Boolean, ByVal useCache As Boolean) As String
        SyncLock SyncRoot

            ' As in the other builders, the cache only short-circuits when useCache is True;
            ' passing False always recomputes every group.
            If useCache AndAlso Not _cachedKeySecondary Is Nothing AndAlso _cachedKeySecondary.Length >= 29 Then Return FormatKey(_cachedKeySecondary, includeSegment2, includeSegment3, includeSegment4, includeSegment5, includeSegment1, includeSegment6)

            Dim key As String = ""

            If includeSegment1 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource1()))

                key = hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else
                key = "****-"

            End If

            If includeSegment2 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource2()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment3 = True Then

                ' Group 3 differs from the default key only through this source; the filler bytes
                ' for a masked group 3 remain 15 and 7.
                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource3Secondary()))

                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(15).ToString("X2")
                key &= hash(7).ToString("X2") & "-"

            End If

            If includeSegment4 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource4()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(2).ToString("X2")
                key &= hash(14).ToString("X2") & "-"

            End If

            If includeSegment5 = True Then

                ' Group 5 also uses its own source here, so a secondary key can differ from the
                ' primary key in groups 3 and 5.
                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource5Secondary()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2") & "-"

            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(1).ToString("X2")
                key &= hash(9).ToString("X2") & "-"

            End If

            If includeSegment6 = True Then

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(GetSegmentSource6()))
                key &= hash(3).ToString("X2")
                key &= hash(11).ToString("X2")
            Else

                Dim hash = StringTable.ComputeHash(System.Text.Encoding.Unicode.GetBytes(key))
                key &= hash(6).ToString("X2")
                key &= hash(8).ToString("X2")

            End If

            Return key

        End SyncLock
    End Function

#End Region
End Class
End Namespace
