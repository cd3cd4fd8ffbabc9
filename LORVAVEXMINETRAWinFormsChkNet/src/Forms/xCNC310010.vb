' This form drives a project "unification", delegating the work to the embedded
' UnitProjectXtraUserControl1. Callers set LicenseInfo, ProjectInfo, SourceProjectInfo and
' LicenseServiceProxy before the form loads. The proxy goes straight to the control, while
' LicenseInfo and ProjectInfo are held on the form and copied to the control during the first
' Load. Accept checks SourceProjectInfo, asks for confirmation, runs UnifyProject and closes with
' OK. The shared bEnableEvents flag is cleared while work runs, so handlers that test it ignore
' clicks made during that time.
Imports LORVAVEX.MINETRA.CoreFoundation.CHK_NET.EntityObjects
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Controls

Namespace Forms
Public Class xCNC310010

    Private m_LicenseInfo As CLS_LicenseInfo
    Public Property LicenseInfo() As CLS_LicenseInfo
        Get
            Return m_LicenseInfo
        End Get
        Set(value As CLS_LicenseInfo)
            m_LicenseInfo = value
        End Set
    End Property

    ''' <summary>
    ''' This is the project that Accept checks and unifies. It is separate from ProjectInfo, which
    ''' is only bound to the control. If it is Nothing, the check in Accept fails inside its Try and
    ''' the method returns.
    ''' </summary>
    Private m_SourceProjectInfo As CLS_ProjectInfo
    Public Property SourceProjectInfo() As CLS_ProjectInfo
        Get
            Return m_SourceProjectInfo
        End Get
        Set(value As CLS_ProjectInfo)
            m_SourceProjectInfo = value
        End Set
    End Property

    ''' <summary>
    ''' This has no backing field: it reads and writes the control's own property. Unlike
    ''' LicenseInfo and ProjectInfo, a value takes effect at once rather than waiting for Load.
    ''' </summary>
    Public Property LicenseServiceProxy() As CLS_LicenseServiceProxy
        Get
            Return UnitProjectXtraUserControl1.LicenseServiceProxy
        End Get
        Set(value As CLS_LicenseServiceProxy)
            UnitProjectXtraUserControl1.LicenseServiceProxy = value
        End Set
    End Property

    Private m_ProjectInfo As CLS_ProjectInfo
    Public Property ProjectInfo() As CLS_ProjectInfo
        Get
            Return m_ProjectInfo
        End Get
        Set(value As CLS_ProjectInfo)
            m_ProjectInfo = value
        End Set
    End Property

    Private m_ReadOnly As Boolean

    Private Sub xCNC310010_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clearing bStart makes this setup run only on the first Load.
        If bStart Then
            bStart = False
            If bEnableEvents Then
                bEnableEvents = False
                Me.Cursor = Cursors.WaitCursor
                FormNameBarStaticItem.Caption = Name
                UserNameBarStaticItem.Caption = ""

                Try
                    ' The license is copied only when set, so otherwise the control keeps whatever
                    ' it already had.
                    If Not LicenseInfo Is Nothing Then
                        UnitProjectXtraUserControl1.LicenseInfo = LicenseInfo
                    End If

                    ' With a project, the control is filled through BindControls. Without one, its
                    ' server fields are cleared instead.
                    If Not ProjectInfo Is Nothing Then
                        UnitProjectXtraUserControl1.ProjectInfo = ProjectInfo

                        UnitProjectXtraUserControl1.BindControls()
                    Else
                        UnitProjectXtraUserControl1.ClearServerInfo()
                    End If
                Catch ex As Exception
                    MessageBox.Show($"xCNC310010_Load: {ex.Message}")
                Finally
                    SetProgramMessage("")
                    bEnableEvents = True
                    Me.Cursor = Cursors.Default
                End Try
            End If
        End If
    End Sub

    Private Sub ValidateSimpleButton_Click(sender As Object, e As EventArgs)
        If bEnableEvents Then
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor

            Try
                ' The success box appears only when validation returns True. On False this handler
                ' shows nothing.
                If UnitProjectXtraUserControl1.ValidateActualConfiguration() Then
                    MessageBox.Show("Configuracion OK", "Informacion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                MessageBox.Show($"ValidateSimpleButton_Click: {ex.Message}")
            Finally
                SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub AcceptSimpleButton_Click(sender As Object, e As EventArgs) Handles AcceptSimpleButton.Click
        If bEnableEvents Then
            ' 1. Verificar si el proyecto ya está unificado
            Try
                Dim estuderDb As String = SourceProjectInfo.EstuderDatabase
                Dim passwordDb As String = SourceProjectInfo.PasswordDatabase
                Dim ebookDb As String = SourceProjectInfo.EbookDatabase

                ' A project counts as unified only when both names match Ebook, ignoring case. For
                ' example, Estuder "db1", Password "DB1" and Ebook "Db1" is unified. Estuder
                ' "db1", Password "db2" and Ebook "db1" is not, so the method continues.
                If String.Equals(estuderDb, ebookDb, StringComparison.OrdinalIgnoreCase) AndAlso
                       String.Equals(passwordDb, ebookDb, StringComparison.OrdinalIgnoreCase) Then
                    MessageBox.Show("Este proyecto ya fue unificado completamente. Ambas bases de datos (Estuder y Password) ya apuntan a Ebook.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    AcceptSimpleButton.Enabled = False
                    ' This returns before bEnableEvents is cleared, so the flag stays True.
                    Return
                End If
            Catch ex As Exception
                MessageBox.Show("Error al verificar el estado del proyecto: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ' salir si no se puede validar
            End Try

            ' 2. Proceso de unificacion de proyecto
            bEnableEvents = False
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim result As DialogResult = MessageBox.Show("Este proceso puede tardar varios minutos en completarse. ¿Confirma que desea continuar con la unificación del proyecto?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                ' Answering No skips the work. Finally still restores the cursor and flag, and the
                ' form stays open.
                If result = DialogResult.Yes Then
                    UnitProjectXtraUserControl1.UnifyProject(SourceProjectInfo)

                    MessageBox.Show("Proceso finalizado correctamente", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' DialogResult is set before Close, so a caller using ShowDialog receives OK.
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            Catch ex As Exception
                MessageBox.Show($"AcceptSimpleButton_Click: {ex.Message}")
            Finally
                SetProgramMessage("")
                bEnableEvents = True
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Public Function SuggestDatabaseNames() As Boolean
        ' LicenseInfo must be set, or reading SerialKey throws. The method returns True whatever
        ' the control does.
        UnitProjectXtraUserControl1.SuggestDatabaseNames(LicenseInfo.SerialKey)

        Return True
    End Function

    Public Function GetNewProjectDefaultDatabase() As Boolean
        Return UnitProjectXtraUserControl1.GetNewProjectDefaultDatabase()
    End Function

    Private Sub CancelSimpleButton_Click(sender As Object, e As EventArgs) Handles CancelSimpleButton.Click
    End Sub
End Class
End Namespace
