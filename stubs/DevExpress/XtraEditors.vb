' Stand-in for DevExpress (DevExpress.XtraEditors), which can't be had here: only the types and
' members that this project calls, each doing the work of the WinForms control it rests on.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class XtraUserControl
        Inherits UserControl
    End Class

    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property IconOptions As New FormIconOptions(Me)
    End Class

    Public Class FormIconOptions
        Private ReadOnly Form As Form

        Public Sub New(ByVal Form As Form)
            Me.Form = Form
        End Sub

        Public Property Icon As Icon
            Get
                Return Form.Icon
            End Get
            Set(ByVal value As Icon)
                Form.Icon = value
            End Set
        End Property
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property ImageOptions As New ImageOptions(Sub(image) Me.Image = image)

        Public Sub New()
            ImageAlign = ContentAlignment.MiddleLeft
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox

        Private m_SuperTip As SuperToolTip

        Public ReadOnly Property Properties As New RepositoryItemTextEdit(Me)

        ''' <summary>
        ''' Only stored and never applied, unlike DevExpress, where a style controller passes its
        ''' appearance to the editor.
        ''' </summary>
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                ' The value is kept only as text, so reading it back gives a String: setting 5
                ' reads back "5", and Nothing reads back "". DevExpress keeps the assigned object.
                Text = Convert.ToString(value)
            End Set
        End Property

        Public Property SuperTip As SuperToolTip
            Get
                Return m_SuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                m_SuperTip = value
                ' Shown as a plain WinForms tooltip with one line per item's Text. Titles are not
                ' styled, and a separator with no Text becomes an empty line, unlike DevExpress's
                ' rich tooltip.
                SuperToolTip.Show(Me, value)
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private m_SuperTip As SuperToolTip

        Public ReadOnly Property Properties As New RepositoryItemCheckEdit(Me)

        Public Property StyleController As Object

        Public Property SuperTip As SuperToolTip
            Get
                Return m_SuperTip
            End Get
            Set(ByVal value As SuperToolTip)
                m_SuperTip = value
                SuperToolTip.Show(Me, value)
            End Set
        End Property
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar

        Public ReadOnly Property Properties As New RepositoryItemProgressBar(Me)

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(ByVal value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public MustInherit Class RepositoryItem
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The settings of a TextEdit, applied to its text box.
    ''' </summary>
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ReadOnly Edit As TextBox

        Public Sub New(ByVal Edit As TextBox)
            Me.Edit = Edit
        End Sub

        Public Property [ReadOnly] As Boolean
            Get
                Return Edit.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                Edit.ReadOnly = value
            End Set
        End Property

        Public Property MaxLength As Integer
            Get
                Return Edit.MaxLength
            End Get
            Set(ByVal value As Integer)
                Edit.MaxLength = value
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return Edit.PasswordChar
            End Get
            Set(ByVal value As Char)
                Edit.PasswordChar = value
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return Edit.CharacterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                Edit.CharacterCasing = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The settings of a CheckEdit, applied to its check box; a read-only box ignores clicks.
    ''' </summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private ReadOnly Edit As CheckBox

        Public Sub New(ByVal Edit As CheckBox)
            Me.Edit = Edit
        End Sub

        Public Property Caption As String
            Get
                Return Edit.Text
            End Get
            Set(ByVal value As String)
                Edit.Text = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Not Edit.AutoCheck
            End Get
            Set(ByVal value As Boolean)
                Edit.AutoCheck = Not value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The settings of a progress bar; standing alone (as the repository of a bar item) it only
    ''' keeps them.
    ''' </summary>
    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Private ReadOnly Bar As ProgressBar
        Private m_Maximum As Integer = 100

        Public Sub New()
        End Sub

        Public Sub New(ByVal Bar As ProgressBar)
            Me.Bar = Bar
        End Sub

        Public Property Maximum As Integer
            Get
                Return m_Maximum
            End Get
            Set(ByVal value As Integer)
                m_Maximum = value
                ' A repository item created without a bar only stores Maximum, so nothing on
                ' screen follows it.
                If Bar IsNot Nothing Then Bar.Maximum = value
            End Set
        End Property
    End Class

End Namespace
