' Converts objects to and from XML text with two serializers: XmlSerializer in DeserializeObject
' and SerializeObject, and DataContractSerializer in the Async pair. The two formats differ, so
' text written by one pair should be read back by the same pair. The Async functions finish all
' their work before returning and hand back already completed tasks.
Option Strict On
Imports System.Runtime.CompilerServices
Imports System.Xml.Serialization
Imports System.Threading.Tasks

Public Module Serialization

    ''' <summary>
    ''' Only the runtime type of obj is used, to pick the serializer. Its contents are ignored, and
    ''' the caller must cast the result.
    ''' </summary>
    Public Function DeserializeObject(_Str As String, obj As Object) As Object

        Dim result As Object
        Using XReader = New IO.StreamReader(New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(_Str)))
            Dim xml As New XmlSerializer(obj.GetType())
            result = xml.Deserialize(XReader)
            XReader.Close()
        End Using

        Return result

    End Function

    Public Function SerializeObject(obj As Object) As String
        Dim xml As New XmlSerializer(obj.GetType())
        Dim xmlWriter As New IO.StringWriter()
        xml.Serialize(xmlWriter, obj)

        Return xmlWriter.ToString()
    End Function

    Public Function DeserializeObjectAsync(Of T)(xml As String) As Task(Of T)
        Using xmlReader As IO.StringReader = New IO.StringReader(xml)

            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(xmlReader)
                Dim serializer As New System.Runtime.Serialization.DataContractSerializer(GetType(T))
                Dim obj As T = CType(serializer.ReadObject(reader), T)
                Return Task.FromResult(obj)
            End Using

        End Using
    End Function

    Public Function SerializeObjectAsync(obj As Object) As Task(Of String)

        Using stream As New IO.MemoryStream()
            Using reader As New IO.StreamReader(stream)
                Dim serializer As New System.Runtime.Serialization.DataContractSerializer(obj.GetType)
                serializer.WriteObject(stream, obj)
                ' WriteObject leaves the stream at its end, so without rewinding, ReadToEnd would
                ' return an empty string.
                stream.Position = 0
                Return Task.FromResult(reader.ReadToEnd())
            End Using
        End Using

    End Function

End Module
