Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the images of Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LORVAVEX.MINETRA.WinForms.Chk_Net.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Symbol_Check() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Symbol_Check"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Symbol_Delete_12x12() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Symbol_Delete_12x12"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
