' Stand-in for SQL Server Management Objects (SMO). The real package loads under Mono, but its
' SmoApplication.EnumAvailableSqlServers throws there, as SqlDataSourceEnumerator is not
' implemented. This one lists the database servers that answer on this machine; MariaDB stands in
' for SQL Server.

Imports System.Net.Sockets

Namespace Microsoft.SqlServer.Management.Smo

    Public Class SmoApplication

        ''' <summary>
        ''' One row (Name, Server, Instance, IsLocal) for each port of this machine where a server
        ''' accepts a connection. The ports looked at are those of the environment variable
        ''' SMO_SERVER_PORTS (comma separated), by default SQL Server's 1433 and MariaDB's 3306.
        ''' Name is the server as a connection string takes it ("localhost,port").
        ''' </summary>
        Public Shared Function EnumAvailableSqlServers(ByVal LocalOnly As Boolean) As DataTable
            Dim servers As New DataTable("SqlServers")
            servers.Columns.Add("Name", GetType(String))
            servers.Columns.Add("Server", GetType(String))
            servers.Columns.Add("Instance", GetType(String))
            servers.Columns.Add("IsLocal", GetType(Boolean))
            For Each port As String In If(Environment.GetEnvironmentVariable("SMO_SERVER_PORTS"), "1433,3306").Split(","c)
                Using client As New TcpClient()
                    Try
                        If client.ConnectAsync("127.0.0.1", CInt(port)).Wait(1000) Then
                            servers.Rows.Add(String.Format("localhost,{0}", port.Trim()), "localhost", "", True)
                        End If
                    Catch ex As AggregateException
                        ' Nothing answers on that port.
                    End Try
                End Using
            Next
            Return servers
        End Function

    End Class

End Namespace
