' Stand-in for DevExpress (DevExpress.XtraBars), which can't be had here: only the types and
' members that this project calls. The ribbon is a panel at the top of the form that shows the
' application button's image; bar items show as labels of the ribbon's status bar.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Namespace DevExpress.XtraBars

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Class BarItem
        Inherits ToolStripStatusLabel

        Public ReadOnly Property ImageOptions As New ImageOptions(Sub(image) Me.Image = image)
        Public Property Id As Integer
        Private m_Alignment As BarItemLinkAlignment

        Public Shadows Property Alignment As BarItemLinkAlignment
            Get
                Return m_Alignment
            End Get
            Set(ByVal value As BarItemLinkAlignment)
                m_Alignment = value
                MyBase.Alignment = If(value = BarItemLinkAlignment.Right, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            End Set
        End Property
        ''' <summary>
        ''' EditWidth is only stored here and sizes nothing, unlike DevExpress, where it sets the
        ''' width of the item's editor.
        ''' </summary>
        Public Property EditWidth As Integer

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

    Public Class BarStaticItem
        Inherits BarItem
    End Class

End Namespace

Namespace DevExpress.XtraBars.Ribbon

    Public Class RibbonForm
        Inherits XtraForm
    End Class

    Public Class RibbonQuickAccessToolbar
        ''' <summary>
        ''' Only stored: this ribbon draws no quick access toolbar, so the setting has no effect.
        ''' </summary>
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    Public Class RibbonControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property ApplicationButtonImageOptions As New ImageOptions(Sub(image) BackgroundImage = image)
        Public ReadOnly Property ExpandCollapseItem As New BarItem
        Public ReadOnly Property SearchEditItem As New BarItem
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar

        Public Sub New()
            Dock = DockStyle.Top
            BackgroundImageLayout = ImageLayout.None
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip

        Public ReadOnly Property ItemLinks As ToolStripItemCollection
            Get
                Return Items
            End Get
        End Property
    End Class

End Namespace
