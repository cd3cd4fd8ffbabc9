Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Controls
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Forms
Imports LORVAVEX.PROCNASA
Imports LORVAVEX.PROCNASA.DataAccess

''' <summary>
''' Each test gets a fresh control hosted in a shown form from Open, and Close disposes it, so no
''' field text or handler state carries over from one test to the next.
''' </summary>
<TestFixture>
Public Class ProjectControlTests

    ''' <summary>
    ''' The form that hosts Unit. Disposing it in Close also disposes Unit and any other control a
    ''' test added to it.
    ''' </summary>
    Private Host As Form
    Private Unit As UnitProjectXtraUserControl

    <SetUp>
    Public Sub Open()
        ' The proxy is set in the initializer, so it is already in place when the host form shows
        ' the control.
        Unit = New UnitProjectXtraUserControl With {.LicenseServiceProxy = New CLS_LicenseServiceProxy()}
        ' Sizing the client area to the control keeps every field inside the visible form.
        Host = New Form With {.ClientSize = Unit.Size}
        Host.Controls.Add(Unit)
        Host.Show()
        ' Pumps pending window messages so the control's load handling has run before a test reads
        ' its fields.
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub Close()
        Host.Dispose()
    End Sub

    ''' <summary>
    ''' Fills every field a new project needs, taking the connection from the Db module and the
    ''' eBook database from the argument. The name carries spaces so tests can check it comes back
    ''' trimmed as "Nuevo".
    ''' </summary>
    Private Sub FillNewProject(ByVal Database As String)
        ' Id 5 and ClientId 9 come back as IdSerial and ClientId of the built project. Setting Id
        ' to 0 is what makes GetProjectConfigurationObject fail.
        Unit.LicenseInfo = New CLS_LicenseInfo With {.Id = 5, .ClientId = 9, .SerialKey = "ABCD-1234", .LicenseKey = "LK"}
        Unit.ProjectNameTextEdit.Text = " Nuevo "
        Unit.ProjectCodeTextEdit.Text = "NUEV"
        Unit.ServerTextEdit.Text = Db.Server
        Unit.UserNameTextEdit.Text = Db.User
        Unit.PasswordTextEdit.Text = Db.Password
        Unit.eBookDatabaseTextEdit.Text = Database
    End Sub

    ''' <summary>
    ''' An unbound control shows the SQL Express login with an empty Passwords database. A control
    ''' given a ProjectInfo shows that project's server, login and Passwords database instead.
    ''' </summary>
    <Test>
    Public Sub LoadFillsTheSqlExpressLoginUnlessItBindsAProject()
        ' The password is the setting SqlExpressSaPassword of App.config.
        Assert.AreEqual({".\SQLEXPRESS", "sa", "Sa-Test-1", ""},
                        {Unit.ServerTextEdit.Text, Unit.UserNameTextEdit.Text, Unit.PasswordTextEdit.Text, Unit.PassDatabaseTextEdit.Text})

        ' NewProject recreates tst_p, tst_s and tst_e, so the bound control shows "tst_p" as its
        ' Passwords database.
        Dim project As CLS_ProjectInfo = Db.NewProject()
        Using bound As New UnitProjectXtraUserControl With {.LicenseInfo = Db.LicenseOf(project), .ProjectInfo = project}
            ' Adding the control to the shown host form creates it and runs its load, and DoEvents
            ' lets that load finish.
            Host.Controls.Add(bound)
            Application.DoEvents()
            Assert.AreEqual({"localhost", "minetra", "minetra", "tst_p"},
                            {bound.ServerTextEdit.Text, bound.UserNameTextEdit.Text, bound.PasswordTextEdit.Text, bound.PassDatabaseTextEdit.Text})
        End Using
    End Sub

    ''' <summary>
    ''' The key's first four characters follow "dbP", "dbS" and "dbE", then four digits shared by
    ''' all three names. For "ABCD-1234" that is "dbPABCD" plus the digits.
    ''' </summary>
    <Test>
    Public Sub SuggestDatabaseNamesTakesTheKeysFirstFourCharacters()
        Unit.SuggestDatabaseNames("ABCD-1234")

        StringAssert.IsMatch("^dbPABCD\d{4}$", Unit.PassDatabaseTextEdit.Text)
        ' Substring(3) drops "dbP" and leaves "ABCD" plus the digits, which is the part the other
        ' two names must share.
        Dim suffix As String = Unit.PassDatabaseTextEdit.Text.Substring(3)
        Assert.AreEqual({"dbS" & suffix, "dbE" & suffix}, {Unit.EstuderDatabaseTextEdit.Text, Unit.eBookDatabaseTextEdit.Text})

        ' "AB" is shorter than four characters, so the method reports the error in a message box
        ' instead of throwing.
        Using boxes As New MessageBoxes()
            Unit.SuggestDatabaseNames("AB")
            StringAssert.StartsWith("SuggestDatabaseNames:", boxes.Texts.Single())
        End Using
        ' The failed call leaves the names from the first call in place.
        Assert.AreEqual("dbP" & suffix, Unit.PassDatabaseTextEdit.Text)
    End Sub

    ''' <summary>
    ''' While the licence service refuses, no default database is taken and the SQL Express login
    ''' from load stays in the fields.
    ''' </summary>
    <Test>
    Public Sub GetNewProjectDefaultDatabaseIsFalseWhileTheServiceRefuses()
        Assert.IsFalse(Unit.GetNewProjectDefaultDatabase())
        Assert.AreEqual({".\SQLEXPRESS", "sa"}, {Unit.ServerTextEdit.Text, Unit.UserNameTextEdit.Text})
    End Sub

    <Test>
    Public Sub GetProjectConfigurationObjectBuildsTheProjectFromTheFields()
        ' GetProjectConfigurationObject reads only the fields and LicenseInfo, so filling them is
        ' all it needs.
        FillNewProject("tst_new")

        Dim project As CLS_ProjectInfo = Unit.GetProjectConfigurationObject()
        ' The one eBook database name serves all three parts, and the single server and login go
        ' to the Estuder and Password parts alike. The project name comes back trimmed.
        Assert.AreEqual({"Nuevo", "NUEV", "tst_new", "tst_new", "tst_new", "localhost", "minetra", "minetra", "ABCD-1234", "LK"},
                        {project.ConfigurationName, project.ProjectKey, project.PasswordDatabase, project.EstuderDatabase, project.EbookDatabase,
                         project.EstuderServer, project.PasswordUser, project.EbookPassword, project.LicenseSerial, project.LicenseObjectId})
        Assert.AreEqual({5, 9}, {project.IdSerial, project.ClientId})

        Unit.LicenseInfo.Id = 0
        ' Id 0 counts as no licence configuration found. The message ends with that reason, after
        ' whatever prefix the method adds.
        StringAssert.EndsWith("No fue posible encontrar la configuración de la licencia.", Assert.Throws(Of Exception)(Sub() Unit.GetProjectConfigurationObject()).Message)
    End Sub

    ''' <summary>
    ''' Both failures come before any database is made, because the field check and the licence
    ''' request run first. That is why tst_new must still be absent at the end.
    ''' </summary>
    <Test>
    Public Sub CreateProjectChecksTheFieldsThenReportsTheLicenceRefusalAndCreatesNothing()
        ' Dropping tst_new first makes the final schema count show that CreateProject made
        ' nothing.
        Db.Exec("DROP DATABASE IF EXISTS tst_new")
        FillNewProject("tst_new")
        Unit.CreateDatabases = True

        ' No project set yet, and its eBook database is still to be created.
        StringAssert.Contains("rechazó la solicitud RegisterProject", Assert.Throws(Of Exception)(Sub() Unit.CreateProject()).Message)
        ' A stored project that can't connect does not count: the fields do.
        Unit.ProjectInfo = Db.NewProject()
        ' The stored project can no longer reach its eBook database, yet the fields still pass, so
        ' the call goes on to the licence service.
        Unit.ProjectInfo.EbookPassword = "wrong"
        ' Pointing the proxy at an address where nothing answers turns the refusal into a failure
        ' to reach the service.
        Unit.LicenseServiceProxy.Address = "http://localhost:1/"
        StringAssert.StartsWith("No fue posible comunicarse con el servicio de licencias", Assert.Throws(Of Exception)(Sub() Unit.CreateProject()).Message)
        ' Counting schemas named tst_new checks that neither attempt left the eBook database
        ' behind.
        Assert.AreEqual(0, SqlHelper.ExecuteScalar("SELECT COUNT(*) FROM INFORMATION_SCHEMA.SCHEMATA WHERE SCHEMA_NAME = @Name", Db.SystemConnectionString,
                                                   New Dictionary(Of String, Object) From {{"@Name", "tst_new"}}))
    End Sub

    ''' <summary>
    ''' Registering the same satellite twice keeps one row, and the second registration keeps the
    ''' serial key that was set between the two calls.
    ''' </summary>
    <Test>
    Public Sub SatellitesAreRecordedWithTheirKeys()
        ' CLS_SatelliteBAL takes its connection from the global config, so the test points that
        ' config at the local database.
        [GLOBAL].CONFIG = New [GLOBAL].CLS_Config With {.SystemConnectionString = Db.SystemConnectionString}
        Db.Exec("DELETE FROM Satellites")
        Dim satellites As New CLS_SatelliteBAL()

        satellites.RegisterSatellite("Zalrevik", "")
        satellites.RegisterSatelliteSerialKey("Zalrevik", "KEY-1")
        ' This repeat, with an empty key, must not blank the stored "KEY-1".
        satellites.RegisterSatellite("Zalrevik", "")
        Assert.AreEqual("KEY-1", SqlHelper.ExecuteScalar("SELECT SERIAL_KEY FROM Satellites", Db.SystemConnectionString))
        Assert.AreEqual(1, Db.Count("Satellites"))
    End Sub

    ''' <summary>
    ''' The form trims the typed key. Its validating control reports the service refusal in a
    ''' message box and returns False.
    ''' </summary>
    <Test>
    Public Sub SatelliteSerialKeyIsNotValidWhileTheServiceRefuses()
        Using form As New xCNC250010 With {.LicenseServiceProxy = New CLS_LicenseServiceProxy()}
            form.Show()
            ' The trailing space checks that SerialKey comes back trimmed.
            Find(Of TextBox)(form, "SerialKeyTextEdit").Text = "SAT-1 "
            Assert.AreEqual("SAT-1", form.SerialKey)
            Using boxes As New MessageBoxes()
                Assert.IsFalse(Find(Of ValidateSatelliteSerialKeyXtraUserControl)(form, "ValidateSatelliteSerialKeyXtraUserControl1").IsValid())
                StringAssert.Contains("rechazó la solicitud ValidateSatelliteSerialKey", boxes.Texts.Single())
            End Using
        End Using
    End Sub

    <Test>
    Public Sub GetZalrevikConnectionInfoFillsTheDecryptedLogin()
        ' Returns True and fills the server and login with the decrypted values that the Zalrevik
        ' service stub serves.
        Assert.IsTrue(Unit.GetZalrevikConnectionInfo())
        ' The settings of stubs/ZalrevikService/App.config.
        Assert.AreEqual({"localhost", "minetra", "minetra"}, {Unit.ServerTextEdit.Text, Unit.UserNameTextEdit.Text, Unit.PasswordTextEdit.Text})
    End Sub

    ''' <summary>
    ''' SMO_SERVER_PORTS steers the instance search: port 3306 finds the local server, port 1 finds
    ''' none, and "x" makes the search throw. The Finally clears the variable so later tests search
    ''' normally.
    ''' </summary>
    <Test>
    Public Sub DownLoadSqlExpressReportsAFoundInstanceOrOffersTheDownload()
        Try
            Environment.SetEnvironmentVariable("SMO_SERVER_PORTS", "3306")
            Using boxes As New MessageBoxes()
                ' A found instance comes back as "server,port" and is also reported in a message
                ' box.
                Assert.AreEqual("localhost,3306", Unit.DownLoadSqlExpress())
                StringAssert.EndsWith("localhost,3306", boxes.Texts.Single())
            End Using
            Environment.SetEnvironmentVariable("SMO_SERVER_PORTS", "1")
            ' Answering No to the download offer makes the method return Nothing.
            Using boxes As New MessageBoxes(DialogResult.No)
                Assert.IsNull(Unit.DownLoadSqlExpress())
                StringAssert.Contains("desea que lo descargemos e instalemos", boxes.Texts.Single())
            End Using
            ' The search fails: the error reaches the caller and the wait form closes.
            Environment.SetEnvironmentVariable("SMO_SERVER_PORTS", "x")
            Assert.Throws(Of Exception)(Sub() Unit.DownLoadSqlExpress())
            ' The wait form opened for the search must be closed even when the search throws.
            Assert.IsFalse(Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "WaitForm1"))
        Finally
            Environment.SetEnvironmentVariable("SMO_SERVER_PORTS", Nothing)
        End Try
    End Sub

    <Test>
    Public Sub ConnectionControlsHideShowAndClear()
        ' Only these three fields and the server caption are checked. ClearServerInfo must empty
        ' the text of each field.
        Dim fields() As TextBox = {Unit.ServerTextEdit, Unit.UserNameTextEdit, Unit.PasswordTextEdit}
        Unit.HideConnectionControls()
        Assert.IsFalse(fields.Any(Function(f) f.Visible) OrElse Caption(Unit, "Servidor:").Visible)
        Unit.ShowConnectionControls()
        Assert.IsTrue(fields.All(Function(f) f.Visible) AndAlso Caption(Unit, "Servidor:").Visible)
        Unit.ClearServerInfo()
        Assert.IsTrue(fields.All(Function(f) f.Text = ""))
    End Sub

    <Test>
    Public Sub WindowsAuthBoxDisablesAndEmptiesTheLogin()
        ' Checking the box empties and disables user and password, and unchecking enables them
        ' again. The test does not check whether the old text returns.
        Dim box As CheckBox = Find(Of CheckBox)(Unit, "WindowsAuthCheckEdit")
        box.Checked = True
        Assert.AreEqual({"", ""}, {Unit.UserNameTextEdit.Text, Unit.PasswordTextEdit.Text})
        Assert.IsFalse(Unit.UserNameTextEdit.Enabled OrElse Unit.PasswordTextEdit.Enabled)
        box.Checked = False
        Assert.IsTrue(Unit.UserNameTextEdit.Enabled AndAlso Unit.PasswordTextEdit.Enabled)
    End Sub

    <Test>
    Public Sub SettersApplyToTheFields()
        ' ReadOnly is applied to the fields' Properties, the creation check boxes included.
        Unit.ReadOnly = False
        Assert.IsFalse(Unit.ProjectNameTextEdit.Properties.ReadOnly OrElse Unit.eBookDatabaseTextEdit.Properties.ReadOnly OrElse Unit.CreateeBookDatabaseCheckEdit.Properties.ReadOnly)
        Unit.ReadOnly = True
        Assert.IsTrue(Unit.ReadOnly AndAlso Unit.PasswordTextEdit.Properties.ReadOnly)

        Unit.ShowProjectInfo = False
        Assert.IsFalse(Unit.ShowProjectInfo OrElse Unit.ProjectNameTextEdit.Visible OrElse Unit.ProjectCodeTextEdit.Visible)
        Unit.ShowProjectInfo = True
        Assert.IsTrue(Unit.ProjectCodeTextEdit.Visible)

        ' With selection disallowed, CreateDatabases checks all three creation boxes and leaves
        ' them disabled, so the user can't change them.
        Unit.AllowSelectDatabaseCreation = False
        Unit.CreateDatabases = True
        Assert.IsFalse(Unit.CreatePassDatabaseCheckEdit.Enabled OrElse Unit.CreateEstuderDatabaseCheckEdit.Enabled OrElse Unit.CreateeBookDatabaseCheckEdit.Enabled)
        Assert.IsTrue(Unit.CreatePassDatabaseCheckEdit.Checked AndAlso Unit.CreateEstuderDatabaseCheckEdit.Checked AndAlso Unit.CreateeBookDatabaseCheckEdit.Checked)
    End Sub

    <Test>
    Public Sub ProgressFormFollowsTheStepsOfTheWork()
        ' Estuder and Passwords both point at tst_e, the eBook database, so there is nothing to
        ' copy. UnifyProject returns 0 and the progress form still reaches its finished step.
        Dim project As CLS_ProjectInfo = Db.NewProject()
        project.EstuderDatabase = "tst_e"
        project.PasswordDatabase = "tst_e"
        Dim work As New CLS_Project()
        ' The progress form is built on work.ProgressTable, so it must come from the same
        ' CLS_Project whose UnifyProject runs.
        Using progress As New xFrmProgress(work.ProgressTable)
            progress.Show()
            Assert.AreEqual(0, work.UnifyProject(Db.LicenseOf(project), project, project, Nothing, False, False, False))
            Assert.AreEqual(1, Find(Of ProgressBar)(progress, "ProgressBarControl1").Value)
            Assert.AreEqual("Unificación terminada", Find(Of Label)(progress, "StepLabel").Text)
        End Using
    End Sub

End Class
