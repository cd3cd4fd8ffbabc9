' Stand-in for DevExpress (DevExpress.Utils), which can't be had here: only the types and members
' that this project calls, each doing the work of the WinForms class it rests on.

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    ''' <summary>
    ''' An image setting; the owner shows the image it is given.
    ''' </summary>
    Public Class ImageOptions
        Private ReadOnly ApplyImage As Action(Of Image)
        Private m_Image As Image

        Public Sub New(ByVal ApplyImage As Action(Of Image))
            Me.ApplyImage = ApplyImage
        End Sub

        Public Property Image As Image
            Get
                Return m_Image
            End Get
            Set(ByVal value As Image)
                m_Image = value
                ApplyImage(value)
            End Set
        End Property

        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    ''' <summary>
    ''' Font and colour of a caption; each applies only where its Use option is set.
    ''' </summary>
    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class BaseToolTipItem
        Public Property Text As String
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    ''' <summary>
    ''' A tooltip made of items; a control shows it as a plain tooltip, one line per item.
    ''' </summary>
    Public Class SuperToolTip
        Private Shared ReadOnly ToolTip As New ToolTip()

        Public ReadOnly Property Items As New List(Of BaseToolTipItem)

        Public Overrides Function ToString() As String
            Return String.Join(Environment.NewLine, Items.Select(Function(item) item.Text))
        End Function

        Friend Shared Sub Show(ByVal Control As Control, ByVal Tip As SuperToolTip)
            ToolTip.SetToolTip(Control, If(Tip Is Nothing, Nothing, Tip.ToString()))
        End Sub
    End Class

    ''' <summary>
    ''' The images of an ImageCollection, as one horizontal strip of ImageSize tiles (a PNG).
    ''' </summary>
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Public ReadOnly Property Strip As Image

        Public Sub New(ByVal Strip As Image)
            Me.Strip = Strip
        End Sub
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is Byte() Then Return New ImageCollectionStreamer(Image.FromStream(New IO.MemoryStream(CType(value, Byte()))))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    ''' <summary>
    ''' A list of images of one size, kept in an ImageList.
    ''' </summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly List As New ImageList()
        Private m_ImageStream As ImageCollectionStreamer

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public ReadOnly Property Images As ImageList.ImageCollection
            Get
                Return List.Images
            End Get
        End Property

        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return m_ImageStream
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                m_ImageStream = value
                List.Images.Clear()
                If value Is Nothing Then Return
                Dim tile As Size = List.ImageSize
                For x As Integer = 0 To value.Strip.Width - tile.Width Step tile.Width
                    Dim image As New Bitmap(tile.Width, tile.Height)
                    Using g As Graphics = Graphics.FromImage(image)
                        g.DrawImage(value.Strip, New Rectangle(Point.Empty, tile), New Rectangle(x, 0, tile.Width, tile.Height), GraphicsUnit.Pixel)
                    End Using
                    List.Images.Add(image)
                Next
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Behaviors

    ''' <summary>
    ''' Holds the behaviours attached to controls; this project attaches none.
    ''' </summary>
    Public Class BehaviorManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
