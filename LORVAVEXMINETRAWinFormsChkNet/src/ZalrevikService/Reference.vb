Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Xml.Serialization

Namespace ZalrevikService

    ''' <summary>
    ''' Connection of the Zalrevik database; each field comes encrypted (CLS_Encryption.Decrypt).
    ''' </summary>
    Public Class ConnectionInfo
        Public Property Server As String
        Public Property Login As String
        Public Property Password As String
    End Class

    ''' <summary>
    ''' Client of the Zalrevik web service, at the address of the setting ZalrevikServiceAddress.
    ''' Each operation is a GET of the address and the operation's name, answered in XML.
    ''' </summary>
    Public Class ServiceClient
        Implements IDisposable

        Private ReadOnly Address As String = If(ConfigurationManager.AppSettings("ZalrevikServiceAddress"), "http://localhost:8732/")
        Private ReadOnly Client As New WebClient()

        Public Function GetZalrevikConnectionInfo() As ConnectionInfo
            Dim answer As String = Client.DownloadString(Address.TrimEnd("/"c) & "/GetZalrevikConnectionInfo")
            Return CType(New XmlSerializer(GetType(ConnectionInfo)).Deserialize(New StringReader(answer)), ConnectionInfo)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Client.Dispose()
        End Sub
    End Class

End Namespace
