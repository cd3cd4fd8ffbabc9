Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Common.DataLayer

    ''' <summary>
    ''' One column of a book's row: its name, its value as text and how the value is sent.
    ''' </summary>
    Public Class CLS_FieldValues

        Public Property FieldName As String
        Public Property Value As String
        Public Property Type As FieldType

        Public Sub New(ByVal FieldName As String, ByVal Value As String, ByVal Type As FieldType)
            Me.FieldName = FieldName
            Me.Value = Value
            Me.Type = Type
        End Sub

    End Class

End Namespace
