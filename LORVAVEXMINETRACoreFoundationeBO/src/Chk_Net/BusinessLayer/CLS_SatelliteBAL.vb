Imports LORVAVEX.PROCNASA
Imports LORVAVEX.PROCNASA.DataAccess

Namespace Global.LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer

    ''' <summary>
    ''' Records the satellites of this system in the system database (GLOBAL.CONFIG), table
    ''' Satellites.
    ''' </summary>
    Public Class CLS_SatelliteBAL

        ''' <summary>
        ''' Adds the satellite; one already recorded keeps its row.
        ''' </summary>
        Public Sub RegisterSatellite(ByVal Name As String, ByVal SerialKey As String)
            SqlHelper.ExecuteNonQuery("INSERT IGNORE INTO Satellites (NAME, SERIAL_KEY) VALUES (@Name, @SerialKey)", [GLOBAL].CONFIG.SystemConnectionString,
                                      New Dictionary(Of String, Object) From {{"@Name", Name}, {"@SerialKey", SerialKey}})
        End Sub

        Public Sub RegisterSatelliteSerialKey(ByVal Name As String, ByVal SerialKey As String)
            SqlHelper.ExecuteNonQuery("UPDATE Satellites SET SERIAL_KEY = @SerialKey WHERE NAME = @Name", [GLOBAL].CONFIG.SystemConnectionString,
                                      New Dictionary(Of String, Object) From {{"@Name", Name}, {"@SerialKey", SerialKey}})
        End Sub

    End Class

End Namespace
