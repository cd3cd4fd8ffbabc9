Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

Namespace Forms
''' <summary>
''' Asks for the serial key of a satellite.
''' </summary>
Public Class xCNC250010

    ''' <summary>
    ''' The proxy is kept in the embedded control, whose IsValid calls it; if it is left Nothing,
    ''' validation shows the resulting error and gives False.
    ''' </summary>
    Public Property LicenseServiceProxy() As CLS_LicenseServiceProxy
        Get
            Return ValidateSatelliteSerialKeyXtraUserControl1.LicenseServiceProxy
        End Get
        Set(value As CLS_LicenseServiceProxy)
            ValidateSatelliteSerialKeyXtraUserControl1.LicenseServiceProxy = value
        End Set
    End Property

    ''' <summary>
    ''' The key as typed in the control, with surrounding spaces trimmed.
    ''' </summary>
    Public ReadOnly Property SerialKey() As String
        Get
            Return ValidateSatelliteSerialKeyXtraUserControl1.SerialKey
        End Get
    End Property
End Class
End Namespace
