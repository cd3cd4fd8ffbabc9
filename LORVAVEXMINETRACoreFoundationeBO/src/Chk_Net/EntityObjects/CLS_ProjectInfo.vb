Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects

    ''' <summary>
    ''' A project's configuration: its licence and the connection of each of its three databases
    ''' (Password, Estuder and eBook). An empty user means Windows authentication.
    ''' </summary>
    Public Class CLS_ProjectInfo
        Public Property Id As Integer
        Public Property ClientId As Integer
        Public Property ConfigurationName As String
        Public Property ProjectKey As String
        Public Property CreationDate As Date
        Public Property Exe_Version As String
        Public Property IdSerial As Integer
        Public Property LicenseObjectId As String
        Public Property LicenseSerial As String

        Public Property PasswordServer As String
        Public Property PasswordUser As String
        Public Property PasswordPassword As String
        Public Property PasswordDatabase As String

        Public Property EstuderServer As String
        Public Property EstuderUser As String
        Public Property EstuderPassword As String
        Public Property EstuderDatabase As String

        Public Property EbookServer As String
        Public Property EbookUser As String
        Public Property EbookPassword As String
        Public Property EbookDatabase As String
    End Class

End Namespace
