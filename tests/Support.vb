Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The stub IPTV server on a free loopback port, fresh data folders, and a way to let the forms
''' run until something has happened.
''' </summary>
Friend Module Support
    Private _server As Diagnostics.Process
    Private _url As String

    Public ReadOnly Property ServerUrl As String
        Get
            If _url Is Nothing Then
                Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                probe.Start()
                Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
                probe.Stop()
                Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "IptvServer", "bin", "Debug", "net48", "IptvServer.exe")
                ' Both streams redirected, so the server holds no pipe of the runner's open.
                _server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & exe & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() _server.Kill()
                _server.StandardOutput.ReadLine()
                _url = "http://127.0.0.1:" & port & "/"
            End If
            Return _url
        End Get
    End Property

    ''' <summary>
    ''' The program's own settings path, as it stood before the first StartFresh.
    ''' </summary>
    Public DefaultSettingsFolder As String

    ''' <summary>
    ''' Points the program's data folders at new empty ones and lets the workers' completions come
    ''' back to this thread, as they do on the program's UI thread; returns the accounts file.
    ''' </summary>
    Public Function StartFresh() As String
        If DefaultSettingsFolder Is Nothing Then DefaultSettingsFolder = SystemHelpers.SettingsFolder
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        SystemHelpers.UserDataFolder = folder
        SystemHelpers.SettingsFolder = IO.Path.Combine(IO.Directory.CreateDirectory(folder).FullName, "settings.ini")
        SystemHelpers.NetworkCache = Nothing
        SystemHelpers.Prepare()
        Return SystemHelpers.AccountsFile
    End Function

    Public Function SignIn(user As String, password As String) As JObject
        Using client As New Net.WebClient()
            Return JObject.Parse(client.DownloadString(ServerUrl & "player_api.php?username=" & user & "&password=" & password))
        End Using
    End Function

    Public Sub WaitFor(condition As Func(Of Boolean), what As String)
        Dim deadline As Date = Date.Now.AddSeconds(20)
        Do Until condition()
            If Date.Now > deadline Then Throw New Xunit.Sdk.XunitException("timed out waiting for " & what)
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Raises a control's event the way a user's action does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(target As Control, method As String, args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub
End Module
