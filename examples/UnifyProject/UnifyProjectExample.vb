' Example: opens the unify dialog (xCNC310010) for the project of an XML file (a serialized
' CLS_ProjectInfo, which also holds its licence) and, when the dialog returns OK, writes the
' merged project back to the file.
'   mono UnifyProject.exe project.xml

Imports System.IO
Imports System.Xml.Serialization
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.BusinessLayer
Imports LORVAVEX.MINETRA.CoreFoundation.Chk_Net.EntityObjects
Imports LORVAVEX.MINETRA.WinForms.Chk_Net.Forms

Module UnifyProjectExample

    <STAThread>
    Sub Main(ByVal args() As String)
        Dim serializer As New XmlSerializer(GetType(CLS_ProjectInfo))
        Dim project As CLS_ProjectInfo
        Using reader As New StreamReader(args(0))
            project = CType(serializer.Deserialize(reader), CLS_ProjectInfo)
        End Using

        Dim license As New CLS_LicenseInfo With {.Id = project.IdSerial, .ClientId = project.ClientId, .SerialKey = project.LicenseSerial, .LicenseKey = project.LicenseObjectId}
        Using dialog As New xCNC310010 With {.LicenseInfo = license, .ProjectInfo = project, .SourceProjectInfo = project,
                                              .LicenseServiceProxy = New CLS_LicenseServiceProxy()}
            If dialog.ShowDialog() = DialogResult.OK Then
                Using writer As New StreamWriter(args(0))
                    serializer.Serialize(writer, project)
                End Using
                Console.WriteLine("Proyecto unificado; guardado en {0}", args(0))
            End If
        End Using
    End Sub

End Module
