' Stand-in for DevExpress (DevExpress.XtraSplashScreen and DevExpress.XtraWaitForm), which can't be
' had here: only the types and members that this project calls. The wait form shows on the
' caller's thread, with its caption and description.

Imports DevExpress.XtraEditors
Imports DevExpress.XtraWaitForm

Namespace DevExpress.XtraWaitForm

    Public Class WaitForm
        Inherits XtraForm

        Public Overridable Sub SetCaption(ByVal Caption As String)
        End Sub

        Public Overridable Sub SetDescription(ByVal Description As String)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly ParentControl As Control
        Private ReadOnly FormType As Type
        Private m_WaitForm As WaitForm

        ''' <summary>
        ''' UseFadeIn, UseFadeOut and ParentType are ignored: the wait form appears and closes at
        ''' once, without the fades DevExpress gives when they are True.
        ''' </summary>
        Public Sub New(ByVal ParentControl As Control, ByVal FormType As Type, ByVal UseFadeIn As Boolean, ByVal UseFadeOut As Boolean, ByVal ParentType As Type)
            Me.ParentControl = ParentControl
            Me.FormType = FormType
        End Sub

        Public Sub ShowWaitForm()
            If m_WaitForm IsNot Nothing Then Return
            m_WaitForm = CType(Activator.CreateInstance(FormType), WaitForm)
            m_WaitForm.StartPosition = FormStartPosition.CenterScreen
            m_WaitForm.Show(ParentControl.FindForm())
            m_WaitForm.Refresh()
        End Sub

        Public Sub SetWaitFormCaption(ByVal Caption As String)
            m_WaitForm?.SetCaption(Caption)
            m_WaitForm?.Refresh()
        End Sub

        Public Sub SetWaitFormDescription(ByVal Description As String)
            m_WaitForm?.SetDescription(Description)
            m_WaitForm?.Refresh()
        End Sub

        Public Sub CloseWaitForm()
            If m_WaitForm Is Nothing Then Return
            m_WaitForm.Close()
            m_WaitForm.Dispose()
            m_WaitForm = Nothing
        End Sub
    End Class

End Namespace
