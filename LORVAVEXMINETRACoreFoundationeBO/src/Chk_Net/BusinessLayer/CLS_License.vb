Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

    ''' <summary>
    ''' Business object of the licences. UnitProjectXtraUserControl creates it on load; none of
    ''' its members is called yet.
    ''' </summary>
    Public Class CLS_License
    End Class

End Namespace
