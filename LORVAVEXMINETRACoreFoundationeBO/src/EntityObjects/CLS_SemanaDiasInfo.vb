Namespace Global.LORVAVEX.MINETRA.CoreFoundation.eBOOK.EntityObjects.InternalBooks

    ''' <summary>
    ''' One row of the SemanaDias book. Id is NUM_DOC: positive while the row is live.
    ''' </summary>
    Public Class CLS_SemanaDiasInfo
        Public Property Id As Integer
        Public Property DiaNumeroEN As Integer
        Public Property DiaNombreCortoEN As String
        Public Property DiaNombreEN As String
        Public Property DiaNumeroES As Integer
        Public Property DiaNombreCortoES As String
        Public Property DiaNombreES As String
    End Class

End Namespace
