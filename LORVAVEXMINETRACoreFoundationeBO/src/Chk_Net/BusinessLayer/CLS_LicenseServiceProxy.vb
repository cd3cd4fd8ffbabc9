Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Xml.Serialization
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects

Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

    ''' <summary>
    ''' Client of the licence web service. Each call is a POST of form fields to Address + the
    ''' method's name; the service answers with the result, or refuses with an error status whose
    ''' body is the reason, which becomes an exception with that message.
    ''' </summary>
    Public Class CLS_LicenseServiceProxy

        ''' <summary>
        ''' Address of the service, from the setting LicenseServiceAddress.
        ''' </summary>
        Public Property Address As String = If(ConfigurationManager.AppSettings("LicenseServiceAddress"), "http://localhost:8731/")

        Public Function GetMinetraConnectionInfo() As CLS_DatabaseConnectionInfo
            Dim answer As String = CallService("GetMinetraConnectionInfo", New NameValueCollection())
            Return CType(New XmlSerializer(GetType(CLS_DatabaseConnectionInfo)).Deserialize(New StringReader(answer)), CLS_DatabaseConnectionInfo)
        End Function

        ''' <summary>
        ''' Registers the project under the licence and returns the Id the service gives it.
        ''' </summary>
        Public Function RegisterProject(ByVal LicenseInfo As CLS_LicenseInfo, ByVal ProjectInfo As CLS_ProjectInfo) As Integer
            Return CInt(CallService("RegisterProject", New NameValueCollection From {
                {"serialKey", LicenseInfo.SerialKey}, {"name", ProjectInfo.ConfigurationName}, {"key", ProjectInfo.ProjectKey}}))
        End Function

        Public Sub RegisterSatellite(ByVal ProjectId As Integer, ByVal Name As String)
            CallService("RegisterSatellite", New NameValueCollection From {{"projectId", CStr(ProjectId)}, {"name", Name}})
        End Sub

        Public Sub RegisterSatelliteSerialKey(ByVal ProjectId As Integer, ByVal Name As String, ByVal SerialKey As String)
            CallService("RegisterSatelliteSerialKey", New NameValueCollection From {{"projectId", CStr(ProjectId)}, {"name", Name}, {"serialKey", SerialKey}})
        End Sub

        Public Function ValidateSatelliteSerialKey(ByVal SerialKey As String) As Boolean
            Return CBool(CallService("ValidateSatelliteSerialKey", New NameValueCollection From {{"serialKey", SerialKey}}))
        End Function

        Private Function CallService(ByVal Method As String, ByVal Values As NameValueCollection) As String
            Using client As New WebClient()
                Try
                    Return Text.Encoding.UTF8.GetString(client.UploadValues(Address.TrimEnd("/"c) & "/" & Method, Values))
                Catch ex As WebException When ex.Response IsNot Nothing
                    Using reader As New StreamReader(ex.Response.GetResponseStream())
                        Throw New Exception(reader.ReadToEnd())
                    End Using
                Catch ex As WebException
                    Throw New Exception(String.Format("No fue posible comunicarse con el servicio de licencias ({0}): {1}", Address, ex.Message))
                End Try
            End Using
        End Function

    End Class

End Namespace
