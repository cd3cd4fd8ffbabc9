Namespace Global.LORVAVEX.PROCNASA

    ''' <summary>
    ''' Settings shared by the whole program. The caller sets CONFIG before any data access that
    ''' relies on the system database.
    ''' </summary>
    Public Class [GLOBAL]

        Public Shared Property CONFIG As CLS_Config

        Public Class CLS_Config
            ''' <summary>
            ''' Connection string of the system database, e.g.
            ''' "Data Source=localhost;Initial Catalog=minetra;User ID=minetra;Password=minetra".
            ''' </summary>
            Public Property SystemConnectionString As String
        End Class

    End Class

End Namespace
