Imports System.Reflection
Imports System.Threading
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects
Imports LORVAVEX.PROCNASA.DataAccess

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' The local MariaDB of scripts/start-mariadb.sh, and the databases of a test project.
''' </summary>
Friend Module Db
    ''' <summary>
    ''' Every connection string in the tests is built from these constants, so they must match the
    ''' login the local MariaDB was started with.
    ''' </summary>
    Public Const Server As String = "localhost"
    Public Const User As String = "minetra"
    Public Const Password As String = "minetra"
    ''' <summary>
    ''' Connects to the "minetra" database, where tests read and write tables such as SemanaDias and
    ''' Satellites.
    ''' </summary>
    Public ReadOnly SystemConnectionString As String = SqlHelper.GetConnectionString(Server, User, Password, "minetra")

    Public Sub Exec(ByVal Query As String)
        SqlHelper.ExecuteNonQuery(Query, SystemConnectionString)
    End Sub

    ''' <summary>
    ''' The ORDER BY returns the names sorted, so tests can compare them with a sorted array.
    ''' </summary>
    Public Function Tables(ByVal Database As String) As List(Of String)
        Return SqlHelper.ExecuteDatatable("SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = @Database ORDER BY 1", SystemConnectionString,
                                   New Dictionary(Of String, Object) From {{"@Database", Database}}).
            Rows.Cast(Of DataRow)().Select(Function(row) CStr(row(0))).ToList()
    End Function

    ''' <summary>
    ''' The table name is joined into the SQL as given, so it may carry a database prefix such as
    ''' "tst_e.Menus".
    ''' </summary>
    Public Function Count(ByVal Table As String) As Integer
        Return CInt(SqlHelper.ExecuteScalar("SELECT COUNT(*) FROM " & Table, SystemConnectionString))
    End Function

    ''' <summary>
    ''' Fresh tst_p (Usuarios, 2 rows), tst_s (Menus, 3 rows) and tst_e (Libros, 1 row), and a
    ''' project on them with its licence fields.
    ''' </summary>
    Public Function NewProject() As CLS_ProjectInfo
        ' Drops and recreates all three databases on every call, so each test gets the same tables
        ' and row counts whatever an earlier test left behind.
        Exec("DROP DATABASE IF EXISTS tst_p; DROP DATABASE IF EXISTS tst_s; DROP DATABASE IF EXISTS tst_e;" &
             "CREATE DATABASE tst_p; CREATE DATABASE tst_s; CREATE DATABASE tst_e;" &
             "CREATE TABLE tst_p.Usuarios (ID INT PRIMARY KEY); INSERT INTO tst_p.Usuarios VALUES (1), (2);" &
             "CREATE TABLE tst_s.Menus (ID INT PRIMARY KEY); INSERT INTO tst_s.Menus VALUES (1), (2), (3);" &
             "CREATE TABLE tst_e.Libros (ID INT PRIMARY KEY); INSERT INTO tst_e.Libros VALUES (1);")
        ' All three parts share the one server and login, and only the database names differ.
        Return New CLS_ProjectInfo With {
            .ConfigurationName = "Prueba", .ProjectKey = "PRUE", .IdSerial = 7, .ClientId = 3, .LicenseSerial = "ABCD-1234",
            .PasswordServer = Server, .PasswordUser = User, .PasswordPassword = Password, .PasswordDatabase = "tst_p",
            .EstuderServer = Server, .EstuderUser = User, .EstuderPassword = Password, .EstuderDatabase = "tst_s",
            .EbookServer = Server, .EbookUser = User, .EbookPassword = Password, .EbookDatabase = "tst_e"}
    End Function

    ''' <summary>
    ''' The licence carries the project's IdSerial, ClientId and LicenseSerial, and LicenseKey is
    ''' left unset.
    ''' </summary>
    Public Function LicenseOf(ByVal Project As CLS_ProjectInfo) As CLS_LicenseInfo
        Return New CLS_LicenseInfo With {.Id = Project.IdSerial, .ClientId = Project.ClientId, .SerialKey = Project.LicenseSerial}
    End Function
End Module

''' <summary>
''' Answers the message boxes shown while it lives, in turn with the given answers (then OK), and
''' keeps their texts.
''' </summary>
Friend Class MessageBoxes
    Implements IDisposable

    ''' <summary>
    ''' One entry per box, in the order the timer first saw them.
    ''' </summary>
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answers As Queue(Of DialogResult)
    ''' <summary>
    ''' A box already answered can stay open until its dialog closes. This set keeps that box from
    ''' being read and answered twice.
    ''' </summary>
    Private ReadOnly Answered As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it still runs while a modal message box
    ''' pumps messages and can close that box.
    ''' </summary>
    Private ReadOnly Timer As New System.Windows.Forms.Timer With {.Interval = 20}

    Public Sub New(ByVal ParamArray Answers() As DialogResult)
        ' Answers are used in the order given, and once they run out each box gets OK.
        Me.Answers = New Queue(Of DialogResult)(Answers)
        AddHandler Timer.Tick, AddressOf Answer
        Timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList copies the matches first, because setting DialogResult closes boxes and so
        ' changes Application.OpenForms during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            If Not Answered.Add(box) Then Continue For
            ' The box's text is read by reflection from its non-public "msgbox_text" field.
            Texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub
End Class

Friend Module Ui
    ''' <summary>
    ''' Searches all descendants of Root. Single throws unless exactly one control has the name.
    ''' </summary>
    Public Function Find(Of T As Control)(ByVal Root As Control, ByVal Name As String) As T
        Return CType(Root.Controls.Find(Name, True).Single(), T)
    End Function

    ''' <summary>
    ''' The caption that the layout control shows beside a field.
    ''' </summary>
    Public Function Caption(ByVal Root As Control, ByVal Text As String) As Label
        ' The caption is the label directly inside the layout control whose text matches. Single
        ' throws if none or several match.
        Return Root.Controls.Find("PrincipalLayoutControl", True).Single().Controls.OfType(Of Label)().Single(Function(label) label.Text = Text)
    End Function
End Module
