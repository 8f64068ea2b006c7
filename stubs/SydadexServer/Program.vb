' Stand-in for the product's server, which is not in the tree: the console program that starts it.
'   mono SydadexServer.exe <port> [repository .bi file, default SydadexServer.bi]
' serves http://127.0.0.1:<port>/ (Sydadex.svc and Configuration.ashx) until Enter is pressed.
Public Module Program

    Public Sub Main(ByVal args As String())
        Dim fichero = If(args.Length > 1, args(1), "SydadexServer.bi")
        Dim servidor As New ServidorSydadex(Integer.Parse(args(0)), fichero)
        servidor.Iniciar()
        Console.WriteLine("Sydadex server stand-in at {0} serving {1}. Press Enter to stop.", servidor.Direccion, IO.Path.GetFullPath(fichero))
        ' Without a console (started in the background) it serves until it is killed.
        If Console.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        servidor.Detener()
    End Sub

End Module
