Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' Starts the stand-in server once for every test and points the program's three addresses at it,
''' as the README's start command does.
''' </summary>
Public Class StandInFixture
    Public ReadOnly Server As StandIn.StandInServer

    Public Sub New()
        ' An exception in the program's handlers fails the test instead of opening a dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        ' A control touched from a thread other than its own throws, as it does on Windows under
        ' a debugger.
        Control.CheckForIllegalCrossThreadCalls = True
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Server = New StandIn.StandInServer(port)
        Server.Start()
        With Global.PokeApiNet.My.MySettings.Default
            .Item("PokeApiUrl") = Server.BaseAddress & "api/v2/"
            .Item("GraphQLUrl") = Server.BaseAddress & "graphql/v1beta"
            .Item("NewsUrl") = Server.BaseAddress & "news/"
        End With
    End Sub
End Class

<CollectionDefinition("stand-in")>
Public Class StandInCollection
    Implements ICollectionFixture(Of StandInFixture)
End Class

''' <summary>
''' Drives the program's controls as a user does, pumping messages while its pages load.
''' </summary>
Public Module Ui
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("The page did not get there in " & seconds & " s.")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' The page on top, once Form1 shows one of type T.
    ''' </summary>
    Public Function Page(Of T As Control)(form As Form1) As T
        WaitFor(Function() form.Controls.OfType(Of T).Any)
        Return form.Controls.OfType(Of T).Single
    End Function

    ''' <summary>
    ''' Form1 past its splash, on the home page with its news loaded.
    ''' </summary>
    Public Function OpenHome() As Form1
        Dim form As New Form1
        form.Show()
        Click(form.PokeDex_Splash1)
        Dim home = Page(Of PokeDex_Home)(form)
        WaitFor(Function() home.NewsArticleList1.FlowLayoutPanel1.Controls.Count > 0)
        Return form
    End Function

    ''' <summary>
    ''' The list's item buttons once each has its resource in Tag.
    ''' </summary>
    Public Function LoadedTiles(list As Control) As List(Of PokemonButton)
        Dim tiles = Function() list.Controls.OfType(Of Panel).SelectMany(Function(p) p.Controls.OfType(Of PokemonButton)).ToList
        WaitFor(Function() tiles().Count > 0 AndAlso tiles().All(Function(b) b.Tag IsNot Nothing))
        Return tiles()
    End Function

    ''' <summary>
    ''' The address that action opens in the browser, as a fake xdg-open first on PATH is given it.
    ''' </summary>
    Public Function OpenedInBrowser(action As Action) As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        IO.Directory.CreateDirectory(folder)
        Dim opener = IO.Path.Combine(folder, "xdg-open"), log = opener & ".log"
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & log & ".part"" && mv """ & log & ".part"" """ & log & """" & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & IO.Path.PathSeparator & path)
        Try
            action()
            WaitFor(Function() IO.File.Exists(log))
            Return IO.File.ReadAllText(log).Trim
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(folder, True)
        End Try
    End Function

    ''' <summary>
    ''' Raises the control's mouse handler (OnMouseMove, OnMouseClick) at location, left button.
    ''' </summary>
    Public Sub Mouse(control As Control, handler As String, location As Point)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, location.X, location.Y, 0)})
    End Sub

    ''' <summary>
    ''' Runs action and waits until the program shows a message box, which is then closed.
    ''' </summary>
    Public Sub AwaitMessageBox(action As Action)
        Dim closed = 0
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick, Sub()
                                       For Each box In Application.OpenForms.OfType(Of Form).Where(Function(f) f.Modal).ToArray
                                           box.Close()
                                           closed += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
            WaitFor(Function() closed > 0)
        End Using
    End Sub

    ''' <summary>
    ''' Pumps messages for a while, so that requests still under way can finish.
    ''' </summary>
    Public Sub Settle()
        Dim until = Date.Now.AddMilliseconds(500)
        WaitFor(Function() Date.Now > until)
    End Sub

    ''' <summary>
    ''' An address on this machine where nothing listens.
    ''' </summary>
    Public Const Unreachable As String = "http://127.0.0.1:1/"

    Public Function PrivateField(target As Object, name As String) As Object
        Return target.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module
