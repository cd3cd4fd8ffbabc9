Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

Namespace Controls
''' <summary>
''' Takes a satellite's serial key and checks it with the licence service.
''' </summary>
Public Class ValidateSatelliteSerialKeyXtraUserControl

    Public Property LicenseServiceProxy() As CLS_LicenseServiceProxy

    Public ReadOnly Property SerialKey() As String
        Get
            Return Me.SerialKeyTextEdit.Text.Trim
        End Get
    End Property

    ''' <summary>
    ''' True when the licence service accepts the key; its refusal, or a service that can't be
    ''' reached, is shown and gives False.
    ''' </summary>
    Public Function IsValid() As Boolean
        Try
            Return LicenseServiceProxy.ValidateSatelliteSerialKey(SerialKey)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Clave de serie", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function
End Class
End Namespace
