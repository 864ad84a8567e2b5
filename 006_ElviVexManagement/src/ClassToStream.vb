Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Turns a serializable object into bytes for the command channel and back (binary serializer).
''' </summary>
Public Class ClassToStream
    Public Shared Function SerializeToArray(ByVal obj As Object) As Byte()
        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter
        bf.Serialize(ms, obj)
        Return ms.ToArray()
    End Function

    Public Shared Function DeserializeObject(ByVal data As Byte()) As Object
        Dim bf As New BinaryFormatter
        Return bf.Deserialize(New MemoryStream(data))
    End Function
End Class
