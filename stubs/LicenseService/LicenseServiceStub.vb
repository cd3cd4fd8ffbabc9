' Stand-in for the licence web service, which can't be had here. It answers every call, whatever
' it asks, with a refusal (status 403 and the reason as text): nothing makes it accept.

Imports System.Configuration
Imports System.Net

Module LicenseServiceStub

    Sub Main()
        Dim address As String = ConfigurationManager.AppSettings("Address")
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address)
        listener.Start()
        Console.WriteLine("Licence service stand-in refusing every call at {0}", address)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim reason As Byte() = Text.Encoding.UTF8.GetBytes(String.Format("El servicio de licencias rechazó la solicitud {0}: licencia no válida.", context.Request.Url.AbsolutePath.Trim("/"c)))
            context.Response.StatusCode = 403
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.OutputStream.Write(reason, 0, reason.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
