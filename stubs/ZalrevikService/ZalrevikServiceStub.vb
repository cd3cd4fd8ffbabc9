' Stand-in for the Zalrevik web service, which can't be had here. It answers
' GetZalrevikConnectionInfo with the server, login and password of its own settings, each
' encrypted as CLS_Encryption decrypts it: Base64 of a random 16-byte IV followed by the
' AES-256-CBC cipher text, under the SHA-256 of the shared passphrase.

Imports System.Configuration
Imports System.Net
Imports System.Security.Cryptography

Module ZalrevikServiceStub

    Sub Main()
        Dim settings As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        Dim listener As New HttpListener()
        listener.Prefixes.Add(settings("Address"))
        listener.Start()
        Console.WriteLine("Zalrevik service stand-in at {0}", settings("Address"))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.Url.AbsolutePath.TrimEnd("/"c).EndsWith("/GetZalrevikConnectionInfo") Then
                Dim answer As New XElement("ConnectionInfo",
                                           New XElement("Server", Encrypt(settings("Server"), settings("Passphrase"))),
                                           New XElement("Login", Encrypt(settings("Login"), settings("Passphrase"))),
                                           New XElement("Password", Encrypt(settings("Password"), settings("Passphrase"))))
                Dim body As Byte() = Text.Encoding.UTF8.GetBytes(answer.ToString())
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.OutputStream.Write(body, 0, body.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub

    Private Function Encrypt(ByVal Value As String, ByVal Passphrase As String) As String
        Using aes As Aes = Aes.Create()
            Using sha As SHA256 = SHA256.Create()
                aes.Key = sha.ComputeHash(Text.Encoding.UTF8.GetBytes(Passphrase))
            End Using
            aes.GenerateIV()
            Using encryptor As ICryptoTransform = aes.CreateEncryptor()
                Dim plain As Byte() = Text.Encoding.UTF8.GetBytes(Value)
                Return Convert.ToBase64String(aes.IV.Concat(encryptor.TransformFinalBlock(plain, 0, plain.Length)).ToArray())
            End Using
        End Using
    End Function

End Module
