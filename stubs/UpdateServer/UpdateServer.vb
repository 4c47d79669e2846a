' Stand-in for Photo Stamper's update server: serves the version document that CheckForUpdates reads,
' on this machine only. Usage: UpdateServer.exe [version] [port]; it runs until stopped.
Imports System.Net

Module UpdateServer

    Sub Main(ByVal args As String())
        Dim version As String = If(args.Length > 0, args(0), "3.7.2.1")
        Dim port As String = If(args.Length > 1, args(1), "8917")
        Dim site As String = "http://localhost:" & port & "/"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(site)
        listener.Start()
        Console.WriteLine("Serving version " & version & " at " & site & "version.xml")
        Dim document As Byte() = Text.Encoding.UTF8.GetBytes(
            "<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<PhotoStamper version=""" & version & """ source=""" & site & "photostamper"" download=""" & site & "photostamper/download"" />")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.Url.AbsolutePath = "/version.xml" Then
                context.Response.ContentType = "text/xml"
                context.Response.OutputStream.Write(document, 0, document.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        End While
    End Sub

End Module
