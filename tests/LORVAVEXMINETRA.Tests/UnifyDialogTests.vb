Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Controls
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Forms

<TestFixture>
Public Class UnifyDialogTests

    ''' <summary>
    ''' A test may open the dialog several times, and Open and Close each dispose the one open
    ''' before.
    ''' </summary>
    Private Dialog As xCNC310010

    ''' <summary>
    ''' Source and target are the same object, so the dialog changes the test's own project in
    ''' place. With no project, the licence is Nothing too.
    ''' </summary>
    Private Sub Open(ByVal Project As CLS_ProjectInfo)
        Dialog?.Dispose()
        Dialog = New xCNC310010 With {.LicenseInfo = If(Project Is Nothing, Nothing, Db.LicenseOf(Project)), .ProjectInfo = Project,
                                      .SourceProjectInfo = Project, .LicenseServiceProxy = New CLS_LicenseServiceProxy()}
        Dialog.Show()
        ' Lets the dialog's load finish before the test reads its fields.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Looks the control up afresh on each use, so it always belongs to the dialog open now.
    ''' </summary>
    Private ReadOnly Property Unit As UnitProjectXtraUserControl
        Get
            Return Find(Of UnitProjectXtraUserControl)(Dialog, "UnitProjectXtraUserControl1")
        End Get
    End Property

    ''' <summary>
    ''' Presses "Unificar", answering the message boxes in turn; returns their texts.
    ''' </summary>
    Private Function Unify(ByVal ParamArray Answers() As DialogResult) As List(Of String)
        ' Boxes are answered with Answers in turn, then OK. PerformClick runs the whole handler
        ' before returning, so every box has been shown by then.
        Using boxes As New MessageBoxes(Answers)
            Find(Of Button)(Dialog, "AcceptSimpleButton").PerformClick()
            ' Disposing the MessageBoxes stops its timer, so the returned list gets no more
            ' entries.
            Return boxes.Texts
        End Using
    End Function

    <TearDown>
    Public Sub Close()
        Dialog?.Dispose()
    End Sub

    ''' <summary>
    ''' When Estuder already points at the eBook database, its field, check box and caption are
    ''' hidden. The Passwords row still names a separate database and stays shown.
    ''' </summary>
    <Test>
    Public Sub LoadShowsTheProjectAndHidesTheRowsThatAreEbook()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        project.EstuderDatabase = "tst_e"
        Open(project)

        Assert.AreEqual({"Prueba", "PRUE", "localhost", "minetra", "minetra", "tst_p", "tst_e", "tst_e"},
                        {Unit.ProjectNameTextEdit.Text, Unit.ProjectCodeTextEdit.Text, Unit.ServerTextEdit.Text, Unit.UserNameTextEdit.Text,
                         Unit.PasswordTextEdit.Text, Unit.PassDatabaseTextEdit.Text, Unit.EstuderDatabaseTextEdit.Text, Unit.eBookDatabaseTextEdit.Text})
        Assert.IsFalse(Unit.EstuderDatabaseTextEdit.Visible OrElse Unit.CreateEstuderDatabaseCheckEdit.Visible OrElse Caption(Unit, "Base de datos de Estuder:").Visible)
        Assert.IsTrue(Unit.PassDatabaseTextEdit.Visible AndAlso Unit.CreatePassDatabaseCheckEdit.Visible AndAlso Caption(Unit, "Base de datos de Passwords:").Visible)
    End Sub

    <Test>
    Public Sub LoadWithNoProjectClearsTheServerFields()
        ' With no project the server, user and password fields stay empty rather than showing the
        ' SQL Express login.
        Open(Nothing)

        Assert.AreEqual({"", "", ""}, {Unit.ServerTextEdit.Text, Unit.UserNameTextEdit.Text, Unit.PasswordTextEdit.Text})
    End Sub

    ''' <summary>
    ''' Answering Yes copies the Menus and Usuarios tables into tst_e and repoints Estuder and
    ''' Passwords at tst_e. The dialog then closes with OK and ends on a success message.
    ''' </summary>
    <Test>
    Public Sub UnifyCopiesEstuderAndPasswordIntoEbookThenReportsItUnified()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        Open(project)
        Assert.IsTrue(Unit.EstuderDatabaseTextEdit.Visible AndAlso Unit.PassDatabaseTextEdit.Visible)

        Dim texts As List(Of String) = Unify(DialogResult.Yes)

        Assert.AreEqual("Proceso finalizado correctamente", texts.Last())
        Assert.AreEqual(DialogResult.OK, Dialog.DialogResult)
        Assert.AreEqual({"Libros", "Menus", "Usuarios"}, Db.Tables("tst_e"))
        ' All three Menus rows come across, not only the table.
        Assert.AreEqual(3, Db.Count("tst_e.Menus"))
        Assert.AreEqual({"tst_e", "minetra", "tst_e", "localhost"}, {project.EstuderDatabase, project.EstuderUser, project.PasswordDatabase, project.PasswordServer})

        ' Reopened on the project that is now unified, the dialog reports it in a single box and
        ' disables the button.
        Open(project)
        StringAssert.StartsWith("Este proyecto ya fue unificado completamente.", Unify().Single())
        Assert.IsFalse(Find(Of Button)(Dialog, "AcceptSimpleButton").Enabled)
    End Sub

    ''' <summary>
    ''' A part already on the eBook database is not copied again. A part marked for creation is
    ''' pointed at the eBook database without its old tables, so tst_e never gets Menus.
    ''' </summary>
    <Test>
    Public Sub UnifyLeavesAlonePartsThatAreEbookAndStartsNewThoseToCreate()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        project.EstuderDatabase = "tst_e"
        Open(project)
        Unify(DialogResult.Yes)
        Assert.AreEqual({"Libros", "Usuarios"}, Db.Tables("tst_e"))

        project = Db.NewProject()
        Open(project)
        ' Checking creation for Estuder leaves tst_s's Menus out. The Passwords part is still
        ' copied, which adds Usuarios to the freshly recreated tst_e.
        Unit.CreateEstuderDatabaseCheckEdit.Checked = True
        Unify(DialogResult.Yes)
        Assert.AreEqual({"Libros", "Usuarios"}, Db.Tables("tst_e"))
        Assert.AreEqual("tst_e", project.EstuderDatabase)
    End Sub

    ''' <summary>
    ''' Each refusal shows its message in a box and leaves tst_e as it was. The last case also
    ''' leaves the project unchanged.
    ''' </summary>
    <Test>
    Public Sub UnifyRefusalsShowTheirMessageAndLeaveTheDatabases()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        ' An empty project name is refused at the field check.
        project.ConfigurationName = ""
        Open(project)
        StringAssert.EndsWith("No especificó el nombre del proyecto.", Unify(DialogResult.Yes).Last())

        Open(Db.NewProject())
        ' A wrong password in the shared field makes the connection to the eBook target, tst_e,
        ' fail.
        Unit.PasswordTextEdit.Text = "wrong"
        StringAssert.Contains("No fue posible conectarse a la base de datos destino Ebook [tst_e]", Unify(DialogResult.Yes).Last())

        Open(Db.NewProject())
        ' Without a source project the state check fails before any confirmation is asked, so only
        ' one box is shown.
        Dialog.SourceProjectInfo = Nothing
        StringAssert.StartsWith("Error al verificar el estado del proyecto:", Unify().Single())

        project = Db.NewProject()
        ' A Menus table already in tst_e makes the copy fail inside the click handler. The dialog
        ' doesn't close with OK, tst_e keeps its empty Menus and gets no Usuarios, and Estuder
        ' still points at tst_s.
        Db.Exec("CREATE TABLE tst_e.Menus (ID INT)")
        Open(project)
        StringAssert.StartsWith("AcceptSimpleButton_Click:", Unify(DialogResult.Yes).Last())
        Assert.AreNotEqual(DialogResult.OK, Dialog.DialogResult)

        Assert.AreEqual({"Libros", "Menus"}, Db.Tables("tst_e"))
        Assert.AreEqual(0, Db.Count("tst_e.Menus"))
        Assert.AreEqual("tst_s", project.EstuderDatabase)
    End Sub

    ''' <summary>
    ''' Each case breaks one input and restores it before the next, so each message belongs to that
    ''' one input.
    ''' </summary>
    <Test>
    Public Sub ValidateActualConfigurationChecksTheFieldsTheLicenceAndTheConnection()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        project.PasswordUser = ""
        Open(project)

        ' An empty user connects with Windows authentication, as the OS user.
        Assert.IsTrue(Unit.ValidateActualConfiguration())
        ' A key of only spaces counts as missing.
        Unit.ProjectCodeTextEdit.Text = " "
        Assert.AreEqual("No ha especificado la clave del proyecto.", Assert.Throws(Of Exception)(Sub() Unit.ValidateActualConfiguration()).Message)
        Unit.ProjectCodeTextEdit.Text = "PRUE"
        Unit.LicenseInfo.SerialKey = ""
        Assert.AreEqual("No se ha especificado la información de la licencia.", Assert.Throws(Of Exception)(Sub() Unit.ValidateActualConfiguration()).Message)
        Unit.LicenseInfo.SerialKey = "ABCD-1234"
        Unit.eBookDatabaseTextEdit.Text = ""
        StringAssert.Contains("incompleta", Assert.Throws(Of Exception)(Sub() Unit.ValidateActualConfiguration()).Message)
    End Sub

    <Test>
    Public Sub ValidateExistingProjectConnectsToEachDatabase()
        Dim project As CLS_ProjectInfo = Db.NewProject()
        Open(project)

        ' Validation connects to each part's database. A database that doesn't exist makes it
        ' return False rather than throw.
        Assert.IsTrue(Unit.ValidateExistingProject(project))
        project.PasswordUser = ""
        Assert.IsTrue(Unit.ValidateExistingProject(project))
        project.EstuderDatabase = "tst_missing"
        Assert.IsFalse(Unit.ValidateExistingProject(project))
    End Sub

End Class
