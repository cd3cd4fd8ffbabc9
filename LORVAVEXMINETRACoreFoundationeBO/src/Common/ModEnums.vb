Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Common.DataLayer

    Public Module ModEnums

        ''' <summary>
        ''' How a field's value is sent to the database.
        ''' </summary>
        Public Enum FieldType
            Numero
            Texto
        End Enum

    End Module

End Namespace
