Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects
Imports LORVAVEX.PROCNASA.DataAccess

Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

    ''' <summary>
    ''' Creates projects and merges their databases. Each step of the work adds a row to
    ''' ProgressTable while it runs, which the progress form follows.
    ''' </summary>
    Public Class CLS_Project

        Public ReadOnly Property ProgressTable As New DataTable("Progress")

        Public Sub New()
            ProgressTable.Columns.Add("Step", GetType(Integer))
            ProgressTable.Columns.Add("Description", GetType(String))
        End Sub

        ''' <summary>
        ''' Registers the project with the licence service, which gives it its Id, then creates
        ''' each database whose box is checked on the project's server.
        ''' </summary>
        Public Function CreateProject(ByVal LicenseInfo As CLS_LicenseInfo, ByVal ProjectInfo As CLS_ProjectInfo, ByVal CreatePass As Boolean, ByVal CreateEstuder As Boolean, ByVal CreateEbook As Boolean, ByVal LicenseServiceProxy As CLS_LicenseServiceProxy, ByVal WindowsAuth As Boolean) As Boolean
            AddProgress("Registrando el proyecto en el servicio de licencias")
            ProjectInfo.Id = LicenseServiceProxy.RegisterProject(LicenseInfo, ProjectInfo)
            With ProjectInfo
                If CreatePass Then CreateDatabase(.PasswordServer, .PasswordUser, .PasswordPassword, .PasswordDatabase, WindowsAuth)
                If CreateEstuder Then CreateDatabase(.EstuderServer, .EstuderUser, .EstuderPassword, .EstuderDatabase, WindowsAuth)
                If CreateEbook Then CreateDatabase(.EbookServer, .EbookUser, .EbookPassword, .EbookDatabase, WindowsAuth)
            End With
            AddProgress("Proyecto creado")
            Return True
        End Function

        ''' <summary>
        ''' Merges the Estuder and Password databases of SourceProjectInfo into ProjectInfo's eBook
        ''' database. A part whose database already is the eBook database is left alone. Otherwise,
        ''' unless its Create box is checked (the part then starts new in eBook), every table of
        ''' its database is copied with its rows into eBook on the same server; either way the part
        ''' then points at eBook. Returns the number of tables copied.
        ''' </summary>
        Public Function UnifyProject(ByVal LicenseInfo As CLS_LicenseInfo, ByVal SourceProjectInfo As CLS_ProjectInfo, ByVal ProjectInfo As CLS_ProjectInfo, ByVal LicenseServiceProxy As CLS_LicenseServiceProxy, ByVal WindowsAuth As Boolean, ByVal CreateEstuder As Boolean, ByVal CreatePass As Boolean) As Integer
            Dim Counter As Integer = 0
            Dim ebookConnection As String = GetConnectionString(ProjectInfo.EbookServer, ProjectInfo.EbookUser, ProjectInfo.EbookPassword, ProjectInfo.EbookDatabase, WindowsAuth)

            With SourceProjectInfo
                If Not String.Equals(.EstuderDatabase, ProjectInfo.EbookDatabase, StringComparison.OrdinalIgnoreCase) Then
                    If Not CreateEstuder Then Counter += CopyTables(.EstuderDatabase, ProjectInfo.EbookDatabase, ebookConnection)
                    .EstuderServer = ProjectInfo.EbookServer
                    .EstuderUser = ProjectInfo.EbookUser
                    .EstuderPassword = ProjectInfo.EbookPassword
                    .EstuderDatabase = ProjectInfo.EbookDatabase
                End If

                If Not String.Equals(.PasswordDatabase, ProjectInfo.EbookDatabase, StringComparison.OrdinalIgnoreCase) Then
                    If Not CreatePass Then Counter += CopyTables(.PasswordDatabase, ProjectInfo.EbookDatabase, ebookConnection)
                    .PasswordServer = ProjectInfo.EbookServer
                    .PasswordUser = ProjectInfo.EbookUser
                    .PasswordPassword = ProjectInfo.EbookPassword
                    .PasswordDatabase = ProjectInfo.EbookDatabase
                End If
            End With

            AddProgress("Unificación terminada")
            Return Counter
        End Function

        ''' <summary>
        ''' True when the Password, Estuder and eBook databases each accept a connection with their
        ''' own settings.
        ''' </summary>
        Public Function VerifyConnectionToProjectDatabases(ByVal ProjectInfo As CLS_ProjectInfo) As Boolean
            With ProjectInfo
                Return SqlHelper.VerifyDatabaseConnection(.PasswordServer, .PasswordUser, .PasswordPassword, .PasswordDatabase) AndAlso
                       SqlHelper.VerifyDatabaseConnection(.EstuderServer, .EstuderUser, .EstuderPassword, .EstuderDatabase) AndAlso
                       SqlHelper.VerifyDatabaseConnection(.EbookServer, .EbookUser, .EbookPassword, .EbookDatabase)
            End With
        End Function

        Private Sub CreateDatabase(ByVal Server As String, ByVal User As String, ByVal Password As String, ByVal Database As String, ByVal WindowsAuth As Boolean)
            AddProgress(String.Format("Creando la base de datos {0}", Database))
            SqlHelper.ExecuteNonQuery(String.Format("CREATE DATABASE IF NOT EXISTS {0}", QuoteName(Database)), GetConnectionString(Server, User, Password, "", WindowsAuth))
        End Sub

        Private Function CopyTables(ByVal SourceDatabase As String, ByVal TargetDatabase As String, ByVal ConnectionString As String) As Integer
            Dim tables As DataTable = SqlHelper.ExecuteDatatable("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = @Database AND TABLE_TYPE = 'BASE TABLE'",
                                                                 ConnectionString, New Dictionary(Of String, Object) From {{"@Database", SourceDatabase}})
            For Each row As DataRow In tables.Rows
                Dim tableName As String = CStr(row(0))
                AddProgress(String.Format("Copiando la tabla {0} de {1}", tableName, SourceDatabase))
                SqlHelper.ExecuteNonQuery(String.Format("CREATE TABLE {0}.{1} LIKE {2}.{1}; INSERT INTO {0}.{1} SELECT * FROM {2}.{1}",
                                                        QuoteName(TargetDatabase), QuoteName(tableName), QuoteName(SourceDatabase)), ConnectionString)
            Next
            Return tables.Rows.Count
        End Function

        Private Shared Function GetConnectionString(ByVal Server As String, ByVal User As String, ByVal Password As String, ByVal Database As String, ByVal WindowsAuth As Boolean) As String
            Return SqlHelper.GetConnectionString(Server, If(WindowsAuth, "", User), Password, Database)
        End Function

        Private Shared Function QuoteName(ByVal Name As String) As String
            Return "`" & Name.Replace("`", "``") & "`"
        End Function

        Private Sub AddProgress(ByVal Description As String)
            ProgressTable.Rows.Add(ProgressTable.Rows.Count + 1, Description)
        End Sub

    End Class

End Namespace
