Imports LORVAVEX.PROCNASA.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects
Imports LORVAVEX.PROCNASA.DataAccess.SqlHelper
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects.InternalBooks
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Forms
Imports Microsoft.SqlServer.Management.Smo


Namespace Controls
''' <summary>
''' Hosts the project connection editor. On Load it either shows an existing ProjectInfo or falls
''' back to local SQL Express defaults. Validation and GetProjectConfigurationObject turn the screen
''' into a CLS_ProjectInfo, and CreateProject or UnifyProject hand that object to a fresh
''' CLS_Project while a progress form is shown. The SQL Express download and install helpers share
''' SplashScreenManager1 and must run between ShowWaitForm and CloseWaitForm.
''' </summary>
Public Class UnitProjectXtraUserControl

#Region "Variables"

    Private bEnableEvents As Boolean = True ' Valid to avoid raising events manualy

#End Region

#Region "BAL Properties"
    Private LicenseBAL As CLS_License
    ''' <summary>
    ''' Created in the Load handler, so ValidateExistingProject only works after the control has
    ''' loaded; CreateProject and UnifyProject use their own CLS_Project instead.
    ''' </summary>
    Private ProjectBAL As CLS_Project
#End Region

#Region "Properties"
    ''' <summary>
    ''' Reset by AskZalrevikSerialKey and filled only from a validated dialog result; CreateProject
    ''' registers it only when it is not empty.
    ''' </summary>
    Private ZalrevikSerialKey As String = ""

    ''' <summary>
    ''' Raised only by DownloadSql, after the user accepts the download and the installer has
    ''' returned.
    ''' </summary>
    Public Event ActionComplited(ByVal Sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' The setter enables or disables all three creation check boxes together, but the getter
    ''' reports only the Pass check box, so it reads back correctly only when the three are kept in
    ''' step.
    ''' </summary>
    Property AllowSelectDatabaseCreation() As Boolean
        Get
            Return Me.CreatePassDatabaseCheckEdit.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.CreatePassDatabaseCheckEdit.Enabled = Value
            Me.CreateEstuderDatabaseCheckEdit.Enabled = Value
            Me.CreateeBookDatabaseCheckEdit.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AllowSelectDatabaseCreation: the setter checks all three boxes, the getter
    ''' reads only the Pass box.
    ''' </summary>
    Property CreateDatabases() As Boolean
        Get
            Return Me.CreatePassDatabaseCheckEdit.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.CreatePassDatabaseCheckEdit.Checked = Value
            Me.CreateEstuderDatabaseCheckEdit.Checked = Value
            Me.CreateeBookDatabaseCheckEdit.Checked = Value
        End Set
    End Property

    Private m_LicenseInfo As CLS_LicenseInfo
    ''' <summary>
    ''' Load binds controls only when this is set and has a non-empty SerialKey.
    ''' ValidateActualConfiguration needs the SerialKey, and GetProjectConfigurationObject needs Id
    ''' &gt; 0 and copies ClientId, Id, LicenseKey and SerialKey into the project.
    ''' </summary>
    Public Property LicenseInfo() As CLS_LicenseInfo
        Get
            Return m_LicenseInfo
        End Get
        Set(ByVal value As CLS_LicenseInfo)
            m_LicenseInfo = value
        End Set
    End Property

    Private m_ProjectInfo As CLS_ProjectInfo
    ''' <summary>
    ''' Read by BindControls to fill the screen. GetProjectConfigurationObject overwrites this same
    ''' object in place, or creates one when it is Nothing, so a bound project is edited directly
    ''' rather than copied.
    ''' </summary>
    Public Property ProjectInfo() As CLS_ProjectInfo
        Get
            Return m_ProjectInfo
        End Get
        Set(ByVal value As CLS_ProjectInfo)
            m_ProjectInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Reading reports only ProjectNameTextEdit; writing goes through SetAsReadOnly, which covers
    ''' the text fields and the eBook creation box.
    ''' </summary>
    Property [ReadOnly]() As Boolean
        Get
            Return Me.ProjectNameTextEdit.Properties.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            Me.SetAsReadOnly(Value)
        End Set
    End Property


    ''' <summary>
    ''' Service proxy used for the default connection lookup, the creation and unification calls,
    ''' satellite registration and the serial-key dialog; nothing here creates it, so the host must
    ''' assign it first.
    ''' </summary>
    Public Property LicenseServiceProxy() As CLS_LicenseServiceProxy

    ''' <summary>
    ''' Toggles the group through LayoutVisibility, Always or Never, while the getter reads the
    ''' group's Visible flag.
    ''' </summary>
    Property ShowProjectInfo() As Boolean
        Get
            Return Me.ProjectInfoLayoutControlGroup.Visible
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                Me.ProjectInfoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Else
                Me.ProjectInfoLayoutControlGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Se crean los objetos businesslayer requeridos por la forma
    ''' </summary>
    Private Sub UnitProjectXtraUserControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both business objects are built here, before any binding, so later handlers that use
        ' ProjectBAL depend on Load having run.
        LicenseBAL = New CLS_License
        ProjectBAL = New CLS_Project
        Dim bBound As Boolean = False
        If Not Me.LicenseInfo Is Nothing Then
            If Not String.IsNullOrEmpty(Me.LicenseInfo.SerialKey) Then
                ' BindControls reads ProjectInfo, not LicenseInfo, so a license with a serial key
                ' but no ProjectInfo still leaves bBound False.
                bBound = BindControls()
            End If
        End If

        ' With nothing bound, the connection fields get the local SQL Express defaults; the focus
        ' then goes to the first editable field, the project name when it is visible, otherwise
        ' the password.
        If Not bBound Then GetSQLExpressConnectionInfo()
        If Me.ProjectNameTextEdit.Visible Then
            Me.ProjectNameTextEdit.Focus()
        Else
            Me.PasswordTextEdit.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Se crean los nombres sugeridos para las bases de datos del proyecto
    ''' </summary>
    ''' <param name="LicenseSerialKey"></param>
    ''' <remarks></remarks>
    Public Sub SuggestDatabaseNames(ByVal LicenseSerialKey As String)
        Try
            Dim iCount As Integer
            Dim sSuffix As String = ""
            ' Seeded from the current millisecond, so only 1000 distinct seeds exist and two calls
            ' in the same millisecond produce the same suffix.
            Dim RndObj As New Random(Now.Millisecond)
            For iCount = 1 To 4
                ' Appends four digits, each 0 to 9, giving a suffix such as "0371"; leading zeros
                ' are kept because the digits are concatenated as text.
                sSuffix = sSuffix & RndObj.Next(0, 10)
            Next
            ' The first four characters of the serial key form the shared prefix. With a key
            ' starting "XY12" and suffix "0371", the names become dbPXY120371, dbSXY120371 and
            ' dbEXY120371. A key shorter than four characters throws here and the error goes to
            ' the message box.
            Dim sPrefix As String = LicenseSerialKey.Substring(0, 4)
            Me.PassDatabaseTextEdit.Text = String.Format("dbP{0}{1}", sPrefix, sSuffix)
            Me.EstuderDatabaseTextEdit.Text = String.Format("dbS{0}{1}", sPrefix, sSuffix)
            Me.eBookDatabaseTextEdit.Text = String.Format("dbE{0}{1}", sPrefix, sSuffix)
        Catch ex As Exception
            MessageBox.Show(String.Format("SuggestDatabaseNames: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Se obtiene la información de conección del proyecto misceláneo
    ''' </summary>
    Public Function GetNewProjectDefaultDatabase() As Boolean
        Try
            ' Any failure, including an unassigned LicenseServiceProxy, lands in the Catch and
            ' yields False.
            Dim ConnetionInfo As CLS_DatabaseConnectionInfo = LicenseServiceProxy.GetMinetraConnectionInfo
            ' A Nothing result leaves the fields untouched but still returns True, so True means
            ' only that the call did not throw.
            If ConnetionInfo IsNot Nothing Then
                Me.ServerTextEdit.Text = ConnetionInfo.Server
                Me.UserNameTextEdit.Text = ConnetionInfo.UserName
                Me.PasswordTextEdit.Text = ConnetionInfo.Password
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Oculta los campos de las bases de datos que comparten nombre con la base de datos del eBook
    ''' y muestra siempre los del eBook
    ''' </summary>
    Private Sub UpdateDatabaseFieldsVisibility()
        Try
            ' The layout control is needed only for the eBook check-box lookup at the end, and it
            ' is taken from whichever of two known items exists.
            Dim layoutControl As DevExpress.XtraLayout.LayoutControl = Nothing

            If Me.ServerLayoutControlItem IsNot Nothing Then
                layoutControl = CType(Me.ServerLayoutControlItem.Owner, DevExpress.XtraLayout.LayoutControl)
            ElseIf Me.EstuderDatabaseLayoutControlItem IsNot Nothing Then
                layoutControl = CType(Me.EstuderDatabaseLayoutControlItem.Owner, DevExpress.XtraLayout.LayoutControl)
            Else
                Throw New Exception("No se pudo encontrar el LayoutControl principal.")
            End If

            Dim estuderDbName As String = Me.EstuderDatabaseTextEdit.Text
            Dim passDbName As String = Me.PassDatabaseTextEdit.Text
            Dim ebookDbName As String = Me.eBookDatabaseTextEdit.Text

            ' Names are compared case-insensitively, so "dbEXY120371" and "DBEXY120371" count as
            ' the same database and the Estuder fields get hidden.
            Dim areStuderAndEbookCombined As Boolean = String.Equals(estuderDbName, ebookDbName, StringComparison.OrdinalIgnoreCase)
            Dim arePassAndEbookCombined As Boolean = String.Equals(passDbName, ebookDbName, StringComparison.OrdinalIgnoreCase)

            If areStuderAndEbookCombined Then
                Me.EstuderDatabaseLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                Me.EstuderDatabaseLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

            If arePassAndEbookCombined Then
                Me.PassDatabaseLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                Me.PassDatabaseLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

            ' LayoutControlItem1 follows the Pass comparison and LayoutControlItem2 the Estuder
            ' comparison, so each is hidden together with the database field it is paired with.
            If arePassAndEbookCombined Then
                Me.LayoutControlItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                Me.LayoutControlItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

            If areStuderAndEbookCombined Then
                Me.LayoutControlItem2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                Me.LayoutControlItem2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

            ' The eBook field and its creation box are always shown, whatever the other two names
            ' are.
            Me.eBookDatabaseLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Dim eBookCheckItem As DevExpress.XtraLayout.LayoutControlItem = layoutControl.GetItemByControl(Me.CreateeBookDatabaseCheckEdit)
            If eBookCheckItem IsNot Nothing Then
                eBookCheckItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

        Catch ex As Exception
            MessageBox.Show("Error al intentar ajustar la visibilidad: " & ex.Message, "Error de UI", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Se despliega la información de conección la base de datos de zalrevik en pantalla
    ''' </summary>
    ''' <returns></returns>
    Public Function GetZalrevikConnectionInfo() As Boolean
        ' The Using block disposes the service client even if the call or a decrypt throws.
        ' Nothing is caught, so errors go to the caller and the method returns True only on
        ' success.
        Using ZalrevikService As New ZalrevikService.ServiceClient
            Dim ConnectionInfo As ZalrevikService.ConnectionInfo
            ConnectionInfo = ZalrevikService.GetZalrevikConnectionInfo
            ' The service returns server, login and password encrypted; each one is decrypted with
            ' CLS_Encryption before it is shown.
            Me.ServerTextEdit.Text = CLS_Encryption.Decrypt(ConnectionInfo.Server)
            Me.UserNameTextEdit.Text = CLS_Encryption.Decrypt(ConnectionInfo.Login)
            Me.PasswordTextEdit.Text = CLS_Encryption.Decrypt(ConnectionInfo.Password)
        End Using
        Return True
    End Function

    Public Function GetSQLExpressConnectionInfo() As Boolean
        ' Points at the local named instance SQLExpress with the sa login. The password comes from
        ' the same SqlExpressSaPassword setting that GetArguments passes to the installer, so a
        ' fresh install matches these defaults.
        Me.ServerTextEdit.Text = ".\SQLEXPRESS"
        Me.UserNameTextEdit.Text = "sa"
        Me.PasswordTextEdit.Text = System.Configuration.ConfigurationManager.AppSettings("SqlExpressSaPassword")
        Return True
    End Function

    ''' <summary>
    ''' Se ocultan los controles de la conección a la base de datos
    ''' </summary>
    ''' <returns></returns>
    Function HideConnectionControls() As Boolean
        ' Only visibility changes; the text values stay and are still read by validation and
        ' GetProjectConfigurationObject.
        Me.ServerLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.UserNameLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.PasswordLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.EmptySpaceItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Return True
    End Function

    ''' <summary>
    ''' Se muestran los controles de la conección a la base de datos
    ''' </summary>
    ''' <returns></returns>
    Function ShowConnectionControls() As Boolean
        Me.ServerLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.UserNameLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.PasswordLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.EmptySpaceItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Return True
    End Function

    Public Function ClearServerInfo() As Boolean
        Me.ServerTextEdit.Text = String.Empty
        Me.UserNameTextEdit.Text = String.Empty
        Me.PasswordTextEdit.Text = String.Empty
        Return True
    End Function

    ''' <summary>
    ''' Se valida la configuración actual del proyecto (se compubra si la información de configuración es correcta, está llena y podemos conectarnos a la base de datos)
    ''' </summary>
    ''' <returns></returns>
    Function ValidateActualConfiguration() As Boolean
        ' ValidateProjectNameAndCode throws on a blank field instead of returning False, so
        ' callers see exceptions for every validation failure.
        If Not Me.ValidateProjectNameAndCode Then Return False

        If Me.LicenseInfo Is Nothing OrElse String.IsNullOrEmpty(Me.LicenseInfo.SerialKey) Then
            Throw New Exception("No se ha especificado la información de la licencia.")
        End If
        Dim ebookServer As String = Me.ServerTextEdit.Text.Trim
        Dim ebookUser As String = Me.UserNameTextEdit.Text.Trim
        Dim ebookPassword As String = Me.PasswordTextEdit.Text.Trim
        Dim ebookDatabase As String = Me.eBookDatabaseTextEdit.Text.Trim

        ' Windows authentication is chosen from an empty user name, not from WindowsAuthCheckEdit;
        ' the check box's handler clears the user name, so the two agree when it is used.
        Dim useWindowsAuth As Boolean = String.IsNullOrEmpty(ebookUser)

        If String.IsNullOrEmpty(ebookServer) OrElse String.IsNullOrEmpty(ebookDatabase) Then
            Throw New Exception("La información de conexión de Ebook en el proyecto original está incompleta.")
        End If

        Dim canConnectToTargetEbook As Boolean = False
        Try
            ' A database that is still to be created is checked by its server alone.
            Dim checkedDatabase As String = If(Me.CreateeBookDatabaseCheckEdit.Checked, "", ebookDatabase)
            If useWindowsAuth Then
                canConnectToTargetEbook = LORVAVEX.PROCNASA.DataAccess.SqlHelper.VerifyDatabaseConnectionWithWindowsAuth(ebookServer, checkedDatabase)
            Else
                canConnectToTargetEbook = LORVAVEX.PROCNASA.DataAccess.SqlHelper.VerifyDatabaseConnection(ebookServer, ebookUser, ebookPassword, checkedDatabase)
            End If

            ' This exception is thrown inside the Try, so the Catch below wraps it again and the
            ' caller sees the "Error al conectar" message with this text after it.
            If Not canConnectToTargetEbook Then
                Throw New Exception(String.Format("No fue posible conectarse a la base de datos destino Ebook [{0}] del proyecto original.", ebookDatabase))
            End If
        Catch ex As Exception
            Throw New Exception(String.Format("Error al conectar a la BD destino Ebook [{0}] del proyecto original: {1}", ebookDatabase, ex.Message))
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Se valida que el nombre y clave del proyecto se han capturado
    ''' </summary>
    ''' <returns></returns>
    Function ValidateProjectNameAndCode() As Boolean
        If Me.ProjectNameTextEdit.Text.Trim = "" Then
            Throw New Exception("No especificó el nombre del proyecto.")
        End If
        If Me.ProjectCodeTextEdit.Text.Trim = "" Then
            Throw New Exception("No ha especificado la clave del proyecto.")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Confirma que en un proyecto existente se tiene una conexión válida a la base de datos del mismo
    ''' </summary>
    ''' <returns></returns>
    Function ValidateExistingProject(ByVal ProjectInfo As CLS_ProjectInfo) As Boolean
        ' Depends on ProjectBAL from the Load handler; the argument is checked, not the control's
        ' own ProjectInfo.
        Return Me.ProjectBAL.VerifyConnectionToProjectDatabases(ProjectInfo)
    End Function

    ''' <summary>
    ''' Arma un objeto que contiene la información de la configuración del proyecto
    ''' </summary>
    ''' <returns></returns>
    Function GetProjectConfigurationObject() As CLS_ProjectInfo
        Try
            ' Reusing an existing ProjectInfo keeps its Id and any fields not set below, such as
            ' the ones loaded by BindControls.
            If Me.ProjectInfo Is Nothing Then Me.ProjectInfo = New CLS_ProjectInfo 'Se crea unu objeto tipo proyecto
            ' A LicenseInfo of Nothing throws a NullReferenceException here, which the Catch wraps
            ' like the missing-license case.
            If Me.LicenseInfo.Id > 0 Then
                Dim sDatabaseServer, sDatabaseUserName, sDatabasePassword, sDatabaseName As String
                sDatabaseServer = Me.ServerTextEdit.Text.Trim
                sDatabaseUserName = Me.UserNameTextEdit.Text.Trim
                sDatabasePassword = Me.PasswordTextEdit.Text.Trim
                sDatabaseName = Me.eBookDatabaseTextEdit.Text.Trim

                ' All three database sets (eBook, Estuder, Password) get the same server, user,
                ' password and database name, all taken from the server fields and the eBook
                ' database field. The Pass and Estuder name fields are not read here.
                With Me.ProjectInfo

                    .ClientId = LicenseInfo.ClientId
                    .ConfigurationName = Me.ProjectNameTextEdit.Text.Trim
                    ' CreationDate is reset to the current time on every call, even when an
                    ' existing project is reused.
                    .CreationDate = Now
                    .EbookDatabase = sDatabaseName
                    .EbookPassword = sDatabasePassword
                    .EbookServer = sDatabaseServer
                    .EbookUser = sDatabaseUserName

                    .EstuderDatabase = sDatabaseName
                    .EstuderPassword = sDatabasePassword
                    .EstuderServer = sDatabaseServer
                    .EstuderUser = sDatabaseUserName
                    .Exe_Version = "5.2.8.0"
                    .IdSerial = LicenseInfo.Id
                    .LicenseObjectId = LicenseInfo.LicenseKey
                    .LicenseSerial = LicenseInfo.SerialKey
                    .PasswordDatabase = sDatabaseName
                    .PasswordPassword = sDatabasePassword
                    .PasswordServer = sDatabaseServer
                    .PasswordUser = sDatabaseUserName
                    .ProjectKey = Me.ProjectCodeTextEdit.Text.Trim
                End With

            Else
                Throw New Exception("No fue posible encontrar la configuración de la licencia.")
            End If

            Return ProjectInfo
        Catch ex As Exception
            ' Every error is written to the console and rethrown with a prefix; the original stack
            ' trace is not kept as an inner exception.
            Dim sMessage = String.Format("CreateProjectXtraUserControl.GetProjectConfigurationObjet: {0}", ex.Message)
            System.Console.WriteLine(sMessage)
            Throw New Exception(sMessage)
        End Try
    End Function

    Public Function BindControls() As Boolean
        Try
            If ProjectInfo IsNot Nothing Then
                Me.ProjectNameTextEdit.Text = ProjectInfo.ConfigurationName
                ' Server, user and password are taken from the Password* fields of the project,
                ' while the three database names come from their own fields.
                Me.ServerTextEdit.Text = ProjectInfo.PasswordServer
                Me.ProjectCodeTextEdit.Text = ProjectInfo.ProjectKey
                Me.UserNameTextEdit.Text = ProjectInfo.PasswordUser
                Me.PasswordTextEdit.Text = ProjectInfo.PasswordPassword
                Me.PassDatabaseTextEdit.Text = ProjectInfo.PasswordDatabase
                Me.EstuderDatabaseTextEdit.Text = ProjectInfo.EstuderDatabase
                Me.eBookDatabaseTextEdit.Text = ProjectInfo.EbookDatabase

                If Me.UserNameTextEdit.Text = "" Then
                    ' Checking this raises WindowsAuthCheckEdit_CheckedChanged, which disables and
                    ' clears the user and password fields, so a stored password for an empty user
                    ' is dropped from the screen.
                    Me.WindowsAuthCheckEdit.Checked = True
                End If
                ' Runs after all three names are set, because the visibility depends on comparing
                ' them with the eBook name.
                Call UpdateDatabaseFieldsVisibility()
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function SetAsReadOnly(ByVal Value As Boolean) As Boolean
        Try
            ' The creation check boxes for Pass and Estuder are not part of this list; only the
            ' eBook creation box becomes read-only.
            Me.ProjectNameTextEdit.Properties.ReadOnly = Value
            Me.ProjectCodeTextEdit.Properties.ReadOnly = Value
            Me.ServerTextEdit.Properties.ReadOnly = Value
            Me.UserNameTextEdit.Properties.ReadOnly = Value
            Me.PasswordTextEdit.Properties.ReadOnly = Value
            Me.eBookDatabaseTextEdit.Properties.ReadOnly = Value
            Me.PassDatabaseTextEdit.Properties.ReadOnly = Value
            Me.EstuderDatabaseTextEdit.Properties.ReadOnly = Value
            Me.CreateeBookDatabaseCheckEdit.Properties.ReadOnly = Value

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Function CreateProject() As Boolean
        ' A fresh business object is used so its ProgressTable feeds only this run's progress
        ' form.
        Dim objProject As New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project
        ' Validation throws on failure, so the code below runs only with a complete, reachable
        ' configuration.
        If ValidateActualConfiguration() Then
            ' Built from the screen before creation; the same object is then passed to
            ' CreateProject and its Id is later used for satellite registration.
            ProjectInfo = GetProjectConfigurationObject()
            Using xFrmProgress = New xFrmProgress(objProject.ProgressTable)
                xFrmProgress.ProgressBarControl1.Properties.Maximum = 100
                ' Shown non-modal with the hosting form as owner; DoEvents lets it paint before
                ' the blocking CreateProject call runs on the UI thread.
                xFrmProgress.Show(Me.FindForm)
                Application.DoEvents()
                objProject.CreateProject(LicenseInfo, ProjectInfo, Me.CreatePassDatabaseCheckEdit.Checked, Me.CreateEstuderDatabaseCheckEdit.Checked, Me.CreateeBookDatabaseCheckEdit.Checked, LicenseServiceProxy, WindowsAuthCheckEdit.Checked)
                xFrmProgress.Close()
            End Using

            ' Must run before the server test below, because it resets ZalrevikSerialKey and fills
            ' it only for the same servers.
            AskZalrevikSerialKey()
            ' The trimmed server text is compared case-insensitively with two fixed server values;
            ' only those servers trigger satellite registration.
            If String.Compare(Me.ServerTextEdit.Text.Trim, "www.satellite-host.example", True) = 0 OrElse String.Compare(Me.ServerTextEdit.Text.Trim, "203.0.113.36", True) = 0 Then
                ' Registration is done twice, remotely against the project Id through the proxy
                ' and locally through CLS_SatelliteBAL, and each one adds the serial key only when
                ' one was obtained.
                Me.LicenseServiceProxy.RegisterSatellite(ProjectInfo.Id, "Zalrevik")
                If Not String.IsNullOrEmpty(Me.ZalrevikSerialKey) Then
                    Me.LicenseServiceProxy.RegisterSatelliteSerialKey(ProjectInfo.Id, "Zalrevik", Me.ZalrevikSerialKey)
                End If

                Dim SatelliteBAL As New MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_SatelliteBAL
                SatelliteBAL.RegisterSatellite("Zalrevik", "")
                If Not String.IsNullOrEmpty(Me.ZalrevikSerialKey) Then
                    SatelliteBAL.RegisterSatelliteSerialKey("Zalrevik", Me.ZalrevikSerialKey)
                End If

            End If

        End If
        Return True
    End Function

    ''' <summary>
    ''' Pide la clave de serie de zalrevik
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AskZalrevikSerialKey()
        ' Cleared first so a key from an earlier run is never reused when the dialog is skipped or
        ' cancelled.
        Me.ZalrevikSerialKey = ""
        If String.Compare(Me.ServerTextEdit.Text.Trim, "www.satellite-host.example", True) = 0 OrElse String.Compare(Me.ServerTextEdit.Text.Trim, "203.0.113.36", True) = 0 Then
            Dim objSatelliteSerialKeyForm As New xCNC250010

            objSatelliteSerialKeyForm.LicenseServiceProxy = Me.LicenseServiceProxy

            Using objSatelliteSerialKeyForm
                ' The key is kept only when the dialog returns OK and its validation control
                ' reports the key as valid.
                If objSatelliteSerialKeyForm.ShowDialog(Me.FindForm) = Windows.Forms.DialogResult.OK Then
                    If objSatelliteSerialKeyForm.ValidateSatelliteSerialKeyXtraUserControl1.IsValid Then
                        Me.ZalrevikSerialKey = objSatelliteSerialKeyForm.SerialKey
                    End If
                End If
            End Using
        End If

    End Sub

    Function UnifyProject(ByVal SourceProjectInfo As CLS_ProjectInfo) As Integer
        Dim objProject As New LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer.CLS_Project
        Dim Counter As Integer = 0
        If ValidateActualConfiguration() Then
            Using xFrmProgress = New xFrmProgress(objProject.ProgressTable)
                ' The bar's maximum is 16 steps here, against 100 in CreateProject. The form is
                ' shown without an owner.
                xFrmProgress.ProgressBarControl1.Properties.Maximum = 16
                xFrmProgress.Show()
                Application.DoEvents()
                ' The control's own ProjectInfo is the target, and its creation flags are passed
                ' Estuder first, then Pass. The count returned is whatever
                ' CLS_Project.UnifyProject reports, and it stays 0 if validation does not pass.
                Counter = objProject.UnifyProject(LicenseInfo, SourceProjectInfo, ProjectInfo, LicenseServiceProxy, WindowsAuthCheckEdit.Checked, CreateEstuderDatabaseCheckEdit.Checked, CreatePassDatabaseCheckEdit.Checked)
                xFrmProgress.Close()
            End Using
        End If
        Return Counter
    End Function

    ''' <summary>
    ''' Detecta una instancia de SQL instalada o, si no existe, descarga e instala SQL Express
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DownLoadSqlExpress() As String
        Try
            ' The wait form must be open before SetProgresDescription and the caption calls; every
            ' exit path below closes it again, including the error path.
            SplashScreenManager1.ShowWaitForm()
            Me.SplashScreenManager1.SetWaitFormCaption("Buscando instancias instaladas")
            Me.SetProgresDescription("Buscando Informacion de SQL")
            ' Passing True limits the search to local instances. Any non-zero row count converts
            ' to True, and the first column of the first row is taken as the instance name.
            Dim dtSQl = SmoApplication.EnumAvailableSqlServers(True)
            If Not dtSQl Is Nothing AndAlso dtSQl.Rows.Count Then
                Dim instancia As String = dtSQl.Rows(0).Item(0).ToString()
                MessageBox.Show(String.Format("Detectamos que tiene la siguiente instacnia de sql: {0}", instancia), "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.SplashScreenManager1.CloseWaitForm()
                Return instancia
            End If

            Me.DownloadSql()
            Me.SplashScreenManager1.CloseWaitForm()
            ' Returns Nothing both after an install and when the user declines, so the caller
            ' cannot tell these apart from the return value.
            Return Nothing
        Catch ex As Exception
            Dim messaje = ex.Message
            Me.SplashScreenManager1.CloseWaitForm()
            Console.WriteLine(String.Format("Error en DownLoadSqlExpress:{0}{1}", vbCrLf, messaje))
            ' Rethrown with only the message, after the wait form has been closed so it is not
            ' left open.
            Throw New Exception(messaje)
        End Try

    End Function

    ''' <summary>
    ''' Retruna URL de descarga del sistema
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDownloadURl() As Hashtable
        Try

            Dim downloadURL As Hashtable = New Hashtable()
            Dim DownloadSQlDirection As String
            Dim SqlFileName As String
            'Verificação de Arquitetura
            SetProgresDescription("Comprobando la aquitectura del procesador...")
            ' The installer is picked by the bitness of the operating system, not of the process.
            If (Environment.Is64BitOperatingSystem = True) Then
                DownloadSQlDirection = "https://downloads.vendor.example/Downloads/SQLEXPR_x64_ENU.exe"
                SqlFileName = "SQLEXPR_x64_ENU.exe"
            Else
                DownloadSQlDirection = "https://downloads.vendor.example/Downloads/SQLEXPR_x86_ENU.exe"
                SqlFileName = "SQLEXPR_x86_ENU.exe"
            End If
            ' DownloadSql reads these two keys by their exact names, so renaming them here breaks
            ' the lookup there.
            downloadURL.Add("DownloadSQlDirection", DownloadSQlDirection)
            downloadURL.Add("SqlName", SqlFileName)
            Return downloadURL
        Catch ex As Exception
            Throw New Exception(String.Format("Error en GetDownloadURl: {0}", ex.Message))
        End Try

    End Function

    ''' <summary>
    ''' Ejecuta el programa de instalacion de Sql
    ''' </summary>
    ''' <param name="SQlName"></param>
    ''' <remarks></remarks>
    Private Sub InstalSql(ByVal SQlName As String)
        Try
            Me.SetProgresDescription("Instalando SQL....")
            Using pinstalador As Process = New Process()
                Dim psinfo = New ProcessStartInfo()
                ' The installer is expected in the application's startup folder, where DownloadSql
                ' saves it.
                Dim path As String = String.Format("{0}\{1}", Application.StartupPath, SQlName)
                Dim arguments As String = Me.GetArguments(SQlName)
                psinfo.FileName = path
                psinfo.Arguments = arguments
                ' UseShellExecute is False so the file is started directly with the arguments.
                ' WaitForExit blocks the UI thread until setup ends, and the exit code is not
                ' read.
                psinfo.UseShellExecute = False
                pinstalador.StartInfo = psinfo
                pinstalador.Start()
                pinstalador.WaitForExit()
            End Using
        Catch ex As Exception
            Throw New Exception(String.Format("Error en InstalSql: {0}", ex.Message))
        End Try
    End Sub
    Private Function GetArguments(ByVal SQlName As String) As String
        ' Requests a quiet install with a progress display of only the database engine, with SQL
        ' authentication and the sa password from SqlExpressSaPassword. The instance is named
        ' SQLExpress to match the ".\SQLEXPRESS" default in GetSQLExpressConnectionInfo.
        Dim arguments As String = String.Format("{0} /QS /ACTION=Install /FEATURES=SQLEngine /SECURITYMODE=SQL /SAPWD=""{1}"" /INSTANCENAME=SQLExpress /SQLSVCACCOUNT=""NT AUTHORITY\SYSTEM"" ", SQlName, System.Configuration.ConfigurationManager.AppSettings("SqlExpressSaPassword"))
        arguments += "/SQLSYSADMINACCOUNTS=""BUILTIN\ADMINISTRATORS"" /AGTSVCACCOUNT=""NT AUTHORITY\Network Service"" /IACCEPTSQLSERVERLICENSETERMS "
        Return arguments
    End Function

    Private Sub SetProgresDescription(ByVal Message As String)
        ' Only used while DownLoadSqlExpress has the wait form open.
        SplashScreenManager1.SetWaitFormDescription(Message)
    End Sub

    ''' <summary>
    ''' se encarga de descargar e instalr el sql
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DownloadSql()
        SplashScreenManager1.SetWaitFormDescription("Obteniendo URL de descarga")
        Dim DownloadSQlDirection As String = ""
        Dim SqlName As String = ""
        Dim DownLoad As Hashtable = Me.GetDownloadURl()
        ' Hashtable lookups return Object and are converted to String here; a missing key gives
        ' Nothing, which the check below treats like empty.
        DownloadSQlDirection = DownLoad("DownloadSQlDirection")
        SqlName = DownLoad("SqlName")

        If Not String.IsNullOrEmpty(SqlName) AndAlso Not String.IsNullOrEmpty(DownloadSQlDirection) Then
            If System.Windows.Forms.MessageBox.Show("El asistente de configuracion de base de datos ha detectado que no cuenta con Sql, desea que lo descargemos e instalemos por usted? ", "Informacion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim path As String = String.Format("{0}\{1}", Application.StartupPath, SqlName)
                ' A copy already in the startup folder is installed directly, so a retry after a
                ' failed install does not download again.
                If System.IO.File.Exists(path) = True Then
                    SplashScreenManager1.SetWaitFormCaption("Instalamos sql...")
                    Me.InstalSql(SqlName)
                Else

                    Using client As New System.Net.WebClient()
                        SplashScreenManager1.SetWaitFormCaption("Descargando sql...")
                        Me.SetProgresDescription(String.Format("Descargando sql {0}", SqlName))
                        ' The download blocks until the whole file is saved to the startup-folder
                        ' path that InstalSql later runs.
                        client.DownloadFile(DownloadSQlDirection, path)
                        Me.InstalSql(SqlName)
                    End Using

                End If
                ' Raised after either branch, but not when the user answers No.
                RaiseEvent ActionComplited(Me, New EventArgs())
            End If

        End If
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub WindowsAuthCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles WindowsAuthCheckEdit.CheckedChanged
        ' Clearing the user name here is what makes ValidateActualConfiguration choose Windows
        ' authentication.
        If Me.WindowsAuthCheckEdit.Checked Then
            UserNameTextEdit.Enabled = False
            PasswordTextEdit.Enabled = False
            UserNameTextEdit.Text = ""
            PasswordTextEdit.Text = ""
        Else
            ' Unchecking only re-enables the fields; the cleared user name and password are not
            ' restored.
            UserNameTextEdit.Enabled = True
            PasswordTextEdit.Enabled = True
        End If
    End Sub

    Private Sub CreatePassDatabaseCheckEdit_CheckedChanged(sender As Object, e As EventArgs) Handles CreatePassDatabaseCheckEdit.CheckedChanged

    End Sub

#End Region


End Class
End Namespace
