Imports System.Net

''' <summary>
''' Stand-in for the vendor's update server, which ? > Updates asks for the latest release of the
''' program (004's DownLoadUpdates.CheckVersion, at My.Settings.UpdateServer). It listens on
''' 127.0.0.1 at the port given and answers a GET of .../swc5090.cfm with a page whose fourth
''' ">"-separated field is the version given (digits without dots: 212 is 2.1.2), as CheckVersion
''' reads it; any other address gets 404. It prints "ready" once it listens.
''' Usage: mono UpdateServer.exe PORT VERSION
''' </summary>
Module UpdateServer

    Sub Main(ByVal args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("ready")
        Dim page As Byte() = Text.Encoding.UTF8.GetBytes("<html><body><p>" & args(1))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.Url.AbsolutePath.EndsWith("/swc5090.cfm") Then
                context.Response.OutputStream.Write(page, 0, page.Length)
            Else
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub

End Module
