' Stand-in for the three servers the program talks to and that cannot be reached here: the REST
' API, its GraphQL endpoint and the news site's front page. A console program; its argument is
' the port it listens on at 127.0.0.1.
Module Program
    Sub Main(args As String())
        Dim server As New StandInServer(Integer.Parse(args(0)))
        server.Start()
        Console.WriteLine("Stand-in server listening on " & server.BaseAddress)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
