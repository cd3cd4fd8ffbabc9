Imports System.Data.Common
Imports MySqlConnector

Namespace Global.LORVAVEX.PROCNASA.DataAccess

    ''' <summary>
    ''' Runs queries against the program's databases. SQL Server can't be had here, so this speaks
    ''' to MariaDB through MySqlConnector: connection strings keep the SQL Server form ("Data
    ''' Source=host,port\instance;Initial Catalog=...;User ID=...;Password=..." or "Integrated
    ''' Security=True") and are translated; Windows authentication becomes the current OS user
    ''' with no password.
    ''' </summary>
    Public Class SqlHelper

        ''' <summary>
        ''' Each call opens its own connection, runs the query and fills a disconnected DataTable,
        ''' so the table stays usable after the command and connection are disposed on return.
        ''' </summary>
        Public Shared Function ExecuteDatatable(ByVal Query As String, ByVal ConnectionString As String, Optional ByVal Parameters As Dictionary(Of String, Object) = Nothing) As DataTable
            Using connection As MySqlConnection = OpenConnection(ConnectionString)
                Using command As MySqlCommand = CreateCommand(Query, connection, Parameters)
                    Dim table As New DataTable()
                    Using adapter As New MySqlDataAdapter(command)
                        adapter.Fill(table)
                    End Using
                    Return table
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Returns the number of rows the statement matched.
        ''' </summary>
        Public Shared Function ExecuteNonQuery(ByVal Query As String, ByVal ConnectionString As String, Optional ByVal Parameters As Dictionary(Of String, Object) = Nothing) As Integer
            Using connection As MySqlConnection = OpenConnection(ConnectionString)
                Using command As MySqlCommand = CreateCommand(Query, connection, Parameters)
                    ' The whole query text goes to one connection in one call, so CopyTables'
                    ' CREATE TABLE and INSERT run together; an exception leaves both Using blocks
                    ' and closes the connection.
                    Return command.ExecuteNonQuery()
                End Using
            End Using
        End Function

        Public Shared Function ExecuteScalar(ByVal Query As String, ByVal ConnectionString As String, Optional ByVal Parameters As Dictionary(Of String, Object) = Nothing) As Object
            Using connection As MySqlConnection = OpenConnection(ConnectionString)
                Using command As MySqlCommand = CreateCommand(Query, connection, Parameters)
                    ' Returns the first column of the first row of the first result set; for
                    ' InsertinBook's INSERT followed by SELECT LAST_INSERT_ID() that is the
                    ' SELECT's value, which holds because both statements run on this same
                    ' connection.
                    Return command.ExecuteScalar()
                End Using
            End Using
        End Function

        ''' <summary>
        ''' True when a connection to the database opens with the given SQL login.
        ''' </summary>
        Public Shared Function VerifyDatabaseConnection(ByVal Server As String, ByVal User As String, ByVal Password As String, ByVal Database As String) As Boolean
            ' Any failure gives False instead of an exception: an unknown host, a refused login, a
            ' missing database or a port that isn't a number.
            Try
                ' The connection is opened only to prove that it can be, and is closed again as
                ' the Using ends, even on the Return.
                Using connection As MySqlConnection = OpenConnection(GetConnectionString(Server, User, Password, Database))
                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True when a connection to the database opens with Windows authentication.
        ''' </summary>
        Public Shared Function VerifyDatabaseConnectionWithWindowsAuth(ByVal Server As String, ByVal Database As String) As Boolean
            ' An empty user makes GetConnectionString write Integrated Security=True, which
            ' ToMariaDbConnectionString turns into the current OS user with an empty password.
            Return VerifyDatabaseConnection(Server, "", "", Database)
        End Function

        ''' <summary>
        ''' Builds a connection string in SQL Server form. An empty user means Windows authentication.
        ''' </summary>
        Public Shared Function GetConnectionString(ByVal Server As String, ByVal User As String, ByVal Password As String, ByVal Database As String) As String
            ' DbConnectionStringBuilder quotes values that hold separators such as ';', so a
            ' password containing one is read back whole by ToMariaDbConnectionString.
            Dim builder As New DbConnectionStringBuilder()
            builder("Data Source") = Server
            builder("Initial Catalog") = Database
            ' A null or an empty user both choose Windows authentication, and the Password
            ' argument is then dropped.
            If String.IsNullOrEmpty(User) Then
                builder("Integrated Security") = "True"
            Else
                builder("User ID") = User
                builder("Password") = Password
            End If
            Return builder.ConnectionString
        End Function

        Private Shared Function OpenConnection(ByVal ConnectionString As String) As MySqlConnection
            Dim connection As New MySqlConnection(ToMariaDbConnectionString(ConnectionString))
            ' If Open fails, the connection is disposed before the exception is rethrown; on
            ' success the caller owns it and closes it with its Using.
            Try
                connection.Open()
            Catch
                connection.Dispose()
                Throw
            End Try
            Return connection
        End Function

        Private Shared Function CreateCommand(ByVal Query As String, ByVal Connection As MySqlConnection, ByVal Parameters As Dictionary(Of String, Object)) As MySqlCommand
            Dim command As New MySqlCommand(Query, Connection)
            If Parameters IsNot Nothing Then
                For Each parameter As KeyValuePair(Of String, Object) In Parameters
                    ' Nothing becomes DBNull, so the database gets NULL; AddWithValue takes the
                    ' type from the .NET value, so the Decimal or String that GetParameters picks
                    ' decides how a field is sent.
                    command.Parameters.AddWithValue(parameter.Key, If(parameter.Value, DBNull.Value))
                Next
            End If
            Return command
        End Function

        Private Shared Function ToMariaDbConnectionString(ByVal ConnectionString As String) As String
            Dim source As New DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim target As New MySqlConnectionStringBuilder()
            ' Keys are applied in the order they appear, so a later key replaces what an earlier
            ' one set, for example a User ID written after Integrated Security replaces the OS
            ' user; keys not listed below are dropped.
            For Each key As String In source.Keys
                Dim value As String = CStr(source(key))
                Select Case key.ToLowerInvariant()
                    Case "data source", "server", "address", "addr"
                        ' "host,port\instance": MariaDB has no named instances, and "." is this machine.
                        Dim host As String = value.Trim()
                        If host.Contains(",") Then
                            ' For "db01\SQLEXPRESS,3307" the text after the comma gives port 3307
                            ' and the host becomes "db01\SQLEXPRESS", then db01 once the instance
                            ' is cut; a port that isn't a whole number makes CUInt throw.
                            target.Port = CUInt(host.Substring(host.IndexOf(","c) + 1).Trim())
                            host = host.Substring(0, host.IndexOf(","c))
                        End If
                        If host.Contains("\") Then host = host.Substring(0, host.IndexOf("\"c))
                        If host = "." OrElse host = "" OrElse String.Equals(host, "(local)", StringComparison.OrdinalIgnoreCase) Then host = "localhost"
                        target.Server = host
                    Case "initial catalog", "database"
                        target.Database = value
                    Case "user id", "uid", "user"
                        target.UserID = value
                    Case "password", "pwd"
                        target.Password = value
                    Case "integrated security", "trusted_connection"
                        ' Only true, sspi or yes, in any case, switch to the OS user; false or no
                        ' leaves any explicit User ID and Password in place.
                        If value.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse value.Equals("sspi", StringComparison.OrdinalIgnoreCase) OrElse value.Equals("yes", StringComparison.OrdinalIgnoreCase) Then
                            target.UserID = Environment.UserName
                            target.Password = ""
                        End If
                End Select
            Next
            Return target.ConnectionString
        End Function

    End Class

End Namespace
