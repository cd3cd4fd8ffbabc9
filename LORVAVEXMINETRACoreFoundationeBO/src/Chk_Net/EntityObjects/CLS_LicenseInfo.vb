Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects

    ''' <summary>
    ''' The licence a project is created under.
    ''' </summary>
    Public Class CLS_LicenseInfo
        Public Property Id As Integer
        Public Property ClientId As Integer
        Public Property SerialKey As String
        Public Property LicenseKey As String
    End Class

End Namespace
