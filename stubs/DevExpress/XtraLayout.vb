' Stand-in for DevExpress (DevExpress.XtraLayout), which can't be had here: only the types and
' members that this project calls. The layout control keeps each control where the designer put
' it, adds the item's caption at its left, and shows or hides both as the item's Visibility says.

Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils

Namespace DevExpress.XtraLayout.Utils

    Public Enum LayoutVisibility
        Always
        Never
        OnlyInCustomization
        OnlyInRuntime
    End Enum

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default]
        SupportHorzAlignment
        Custom
    End Enum

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class OptionsView
        Public Property UseDefaultDragAndDropRendering As Boolean = True
    End Class

    ''' <summary>
    ''' Items of a group, or the hidden items of a layout control; adding an item adopts it.
    ''' </summary>
    Public Class LayoutItemCollection
        Inherits List(Of BaseLayoutItem)

        Private ReadOnly Adopt As Action(Of BaseLayoutItem)

        Public Sub New(ByVal Adopt As Action(Of BaseLayoutItem))
            Me.Adopt = Adopt
        End Sub

        Public Shadows Sub AddRange(ByVal Items() As BaseLayoutItem)
            For Each item As BaseLayoutItem In Items
                Adopt(item)
                Add(item)
            Next
        End Sub
    End Class

    Public MustInherit Class BaseLayoutItem
        Implements ISupportInitialize

        Private m_Visibility As LayoutVisibility = LayoutVisibility.Always
        Friend OwnerControl As LayoutControl

        Public Property Name As String
        Public Property Text As String
        Public Property CustomizationFormText As String
        ''' <summary>
        ''' Location and Size, and also MaxSize, MinSize and SizeConstraintsType, are only stored:
        ''' the stub never moves or sizes a control by them. DevExpress places and sizes each
        ''' control through its item.
        ''' </summary>
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextSize As Size
        Public Property TextVisible As Boolean = True
        Public Property AllowHotTrack As Boolean = True
        Public Property Parent As LayoutControlGroup

        Public ReadOnly Property Owner As LayoutControl
            Get
                Return If(OwnerControl, Parent?.Owner)
            End Get
        End Property

        Public Property Visibility As LayoutVisibility
            Get
                Return m_Visibility
            End Get
            Set(ByVal value As LayoutVisibility)
                m_Visibility = value
                Owner?.UpdateVisibility()
            End Set
        End Property

        ''' <summary>
        ''' True when the item shows at run time: not one of the hidden items, and shown with its groups.
        ''' </summary>
        Public ReadOnly Property Visible As Boolean
            Get
                Return Not (OwnerControl IsNot Nothing AndAlso OwnerControl.HiddenItems.Contains(Me)) AndAlso (Visibility = LayoutVisibility.Always OrElse Visibility = LayoutVisibility.OnlyInRuntime) AndAlso (Parent Is Nothing OrElse Parent.Visible)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Friend CaptionLabel As Label

        Public Property Control As Control
        Public ReadOnly Property AppearanceItemCaption As New AppearanceObject
        Public Property MaxSize As Size
        Public Property MinSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New LayoutItemCollection(Sub(item) item.Parent = Me)
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default
        ''' <summary>
        ''' Only stored, like EnableIndentsWithoutBorders: the stub draws no group borders or
        ''' indents.
        ''' </summary>
        Public Property GroupBordersVisible As Boolean = True

        Friend Iterator Function AllItems() As IEnumerable(Of BaseLayoutItem)
            For Each item As BaseLayoutItem In Items
                Yield item
                If TypeOf item Is LayoutControlGroup Then
                    For Each child As BaseLayoutItem In CType(item, LayoutControlGroup).AllItems()
                        Yield child
                    Next
                End If
            Next
        End Function
    End Class

    Public Class LayoutControl
        Inherits ContainerControl
        Implements ISupportInitialize

        Private m_Root As LayoutControlGroup

        Public ReadOnly Property HiddenItems As New LayoutItemCollection(Sub(item) item.OwnerControl = Me)
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm
        Public ReadOnly Property OptionsView As New OptionsView

        Public Property Root As LayoutControlGroup
            Get
                Return m_Root
            End Get
            Set(ByVal value As LayoutControlGroup)
                m_Root = value
                value.OwnerControl = Me
            End Set
        End Property

        Public Function GetItemByControl(ByVal Control As Control) As LayoutControlItem
            Return Items().OfType(Of LayoutControlItem)().FirstOrDefault(Function(item) item.Control Is Control)
        End Function

        Private Function Items() As IEnumerable(Of BaseLayoutItem)
            Return If(Root Is Nothing, Enumerable.Empty(Of BaseLayoutItem)(), Root.AllItems()).Concat(HiddenItems)
        End Function

        Friend Sub UpdateVisibility()
            For Each item As LayoutControlItem In Items().OfType(Of LayoutControlItem)()
                If item.Control IsNot Nothing Then item.Control.Visible = item.Visible
                If item.CaptionLabel IsNot Nothing Then item.CaptionLabel.Visible = item.Visible
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Puts each item's caption at the left of its control, then shows what is visible.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each item As LayoutControlItem In Items().OfType(Of LayoutControlItem)()
                ' A caption is made only once per item, and item.Text is copied into it at that
                ' point, so later changes to Text, TextSize or TextVisible do not show. DevExpress
                ' updates the caption as these change.
                If item.Control Is Nothing OrElse Not item.TextVisible OrElse item.CaptionLabel IsNot Nothing Then Continue For
                ' The caption ends 5 pixels left of its control and is centred on it vertically.
                ' For a control at Left 120, Top 40, Height 20 with TextSize 80×13, the label goes
                ' to (120-80-5, 40+(20-13)\2) = (35, 43).
                Dim caption As New Label With {.Text = item.Text, .AutoSize = False, .Size = item.TextSize,
                                               .Location = New Point(item.Control.Left - item.TextSize.Width - 5, item.Control.Top + (item.Control.Height - item.TextSize.Height) \ 2)}
                If item.AppearanceItemCaption.Options.UseFont Then caption.Font = item.AppearanceItemCaption.Font
                If item.AppearanceItemCaption.Options.UseForeColor Then caption.ForeColor = item.AppearanceItemCaption.ForeColor
                item.CaptionLabel = caption
                Controls.Add(caption)
            Next
            UpdateVisibility()
        End Sub
    End Class

End Namespace
