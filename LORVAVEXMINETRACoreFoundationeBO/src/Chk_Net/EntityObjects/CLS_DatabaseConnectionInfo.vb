Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects

    ''' <summary>
    ''' Where a database server is and how to log in to it.
    ''' </summary>
    Public Class CLS_DatabaseConnectionInfo
        Public Property Server As String
        Public Property UserName As String
        Public Property Password As String
    End Class

End Namespace
