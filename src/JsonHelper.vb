Imports System.IO
Imports System.Runtime.Serialization.Json
Imports System.Text

''' <summary>
''' Reads a JSON text into an object of type T, as NService does with the licence service's answer.
''' </summary>
Public Class JsonHelper
    Public Shared Function JsonDeserialize(Of T)(ByVal jsonString As String) As T
        Dim ser As New DataContractJsonSerializer(GetType(T))
        Using ms As New MemoryStream(Encoding.UTF8.GetBytes(jsonString))
            Return DirectCast(ser.ReadObject(ms), T)
        End Using
    End Function
End Class
