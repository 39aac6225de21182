Imports System.Xml.Linq

Namespace FENTEDOR.Toolbox

    ''' <summary>The data of an activation request, written as the offline request file (mgreq.xml).</summary>
    Public Class ActivationSession

        Public Property Serial As String
        Public Property HardwareID As String
        Public Property Title As String
        Public Property FirstName As String
        Public Property LastName As String
        Public Property Country As String
        Public Property Email As String

        ''' <summary>
        ''' Writes each property as a child element of an ActivationRequest root, then adds the
        ''' current edition, the application's version and the creation time; XElement.Save creates
        ''' the file at path or overwrites one already there.
        ''' </summary>
        Public Sub Save(path As String)
            ' A property left as Nothing still gets its element, written empty, such as <Email />.
            ' The "s" format writes local time with no offset, as yyyy-MM-ddTHH:mm:ss.
            Dim request As New XElement("ActivationRequest",
                New XElement("Serial", Serial),
                New XElement("HardwareID", HardwareID),
                New XElement("Title", Title),
                New XElement("FirstName", FirstName),
                New XElement("LastName", LastName),
                New XElement("Country", Country),
                New XElement("Email", Email),
                New XElement("Edition", LicenseCodes.CurrentSoftwareEdition),
                New XElement("AppVersion", Global.My.Application.Info.Version.ToString()),
                New XElement("Created", Date.Now.ToString("s")))
            request.Save(path)
        End Sub

    End Class

End Namespace
