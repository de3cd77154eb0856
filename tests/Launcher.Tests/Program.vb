Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Launcher.My

''' <summary>
''' The run's own folder and the stand-in server that all tests share, and the program's start as a
''' user would repeat it: each test begins with no stored settings and no registry values.
''' </summary>
<SetUpFixture>
Public Class Program
    Public Shared Folder As String
    Public Shared Served As String
    Public Shared Proxy As IWebProxy
    Private Shared Server As Process

    <OneTimeSetUp>
    Public Sub Begin()
        Folder = Path.Combine(Path.GetTempPath(), "Launcher.Tests." & Process.GetCurrentProcess().Id)
        Served = Path.Combine(Folder, "served")
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As Integer = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        Server = Process.Start(New ProcessStartInfo(Stub("Server", "Server.exe"), Port & " """ & Served & """") With {.UseShellExecute = False})
        Proxy = New WebProxy("http://127.0.0.1:" & Port)
        WebRequest.DefaultWebProxy = Proxy
        Pump(Function()
                 Try
                     Using Probe As New Sockets.TcpClient("127.0.0.1", Port)
                         Return True
                     End Using
                 Catch ex As Exception
                     Return False
                 End Try
             End Function)
    End Sub

    <OneTimeTearDown>
    Public Sub Finish()
        Server.Kill()
        Process.Start("chattr", "-R -i """ & Folder & """").WaitForExit()
        Directory.Delete(Folder, True)
    End Sub

    Friend Shared ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Public Shared Function Stub(ByVal Name As String, ByVal Exe As String) As String
        Return Path.Combine(TestContext.CurrentContext.TestDirectory, "stubs", Name, Exe)
    End Function

    ''' <summary>
    ''' No stored settings, no registry values, and a server folder that answers the start quietly:
    ''' no newer launcher, no newer updater.
    ''' </summary>
    Public Shared Sub Clean()
        Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Renbetra Launcher", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Blizzard Entertainment", False)
        If UserConfig() IsNot Nothing Then File.Delete(UserConfig())
        MySettings.Default.Reload()
        WebRequest.DefaultWebProxy = Proxy
        If Directory.Exists(Served) Then Directory.Delete(Served, True)
        Serve("Keybinder/LauncherVB/Version.txt", lVersion)
        Serve("Keybinder/LauncherVB/UVersion.txt", "1.0.0.0")
    End Sub

    Public Shared Sub Serve(ByVal Name As String, ByVal Text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Served, Name)))
        File.WriteAllText(Path.Combine(Served, Name), Text)
    End Sub

    ''' <summary>
    ''' Ends the program's run as its exit would and readies the next: the settings saved on exit are
    ''' read back and Module1 reads the registry again.
    ''' </summary>
    Public Shared Sub Restart()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Open.GetType().Name <> "BalloonWindow" Then Open.Close()
        Next
        MyProject.Forms.Main = Nothing
        MyProject.Forms.Einstellung = Nothing
        MyProject.Forms.Addons = Nothing
        DefaultTextHandler.RemoveAll()
        MySettings.Default.Save()
        MySettings.Default.Reload()
        GetType(Module1).TypeInitializer.Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Starts the program anew and shows Main. Returns the text of the balloon the start left, and
    ''' closes it.
    ''' </summary>
    Public Shared Function Start() As String
        Restart()
        MyProject.Forms.Main.Show()
        Pump()
        Return Balloon()
    End Function

    ''' <summary>
    ''' The program's own start through My.Application, which shows its main form; Action then works
    ''' on that form as the user would, and the start returns once the program's run has ended.
    ''' </summary>
    Public Shared Sub Run(ByVal Action As Action)
        Restart()
        Dim Later As New Timer With {.Interval = 300}
        AddHandler Later.Tick, Sub()
                                   Later.Stop()
                                   Action()
                               End Sub
        Later.Start()
        MyProject.Application.Run({})
    End Sub

    ''' <summary>
    ''' The user.config that My.Settings wrote under the run's HOME, which the next process reads;
    ''' Nothing before the first save.
    ''' </summary>
    Public Shared Function UserConfig() As String
        Return Directory.GetFiles(Environment.GetEnvironmentVariable("HOME"), "user.config", SearchOption.AllDirectories).SingleOrDefault()
    End Function

    ''' <summary>
    ''' Runs the message loop until Done holds, ten seconds at most; without Done, a fifth of a second.
    ''' </summary>
    Public Shared Sub Pump(Optional ByVal Done As Func(Of Boolean) = Nothing)
        Dim Until As Date = Now.AddSeconds(If(Done Is Nothing, 0.2, 10))
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop Until Now > Until OrElse (Done IsNot Nothing AndAlso Done())
    End Sub

    ''' <summary>
    ''' The text of the tray balloon on the screen, which is closed once read; Nothing if none shows.
    ''' </summary>
    Public Shared Function Balloon() As String
        For Each Open As Form In Application.OpenForms
            If Open.GetType().Name = "BalloonWindow" Then
                Balloon = Open.Text
                Open.Close()
                Return Balloon
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Raises a control's event as the user's mouse or keyboard would, through its On... method.
    ''' </summary>
    Public Shared Sub Raise(ByVal Target As Control, ByVal Name As String, ByVal Args As EventArgs)
        GetType(Control).GetMethod(Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, {Args})
    End Sub

    ''' <summary>
    ''' A game folder with the stand-in client of Patch (WotLK or Cataclysm), its realmlist under
    ''' Data\Lang and a filled cache. Returns the path of its Wow.exe.
    ''' </summary>
    Public Shared Function Game(ByVal Patch As String, Optional ByVal Lang As String = "deDE") As String
        Dim Root As String = Path.Combine(Folder, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Root, "Data", Lang))
        File.WriteAllText(Path.Combine(Root, "Data", Lang, "realmlist.wtf"), "set realmlist old.example" & vbCrLf)
        For Each Cache As String In {"WDB", "ADB"}
            Directory.CreateDirectory(Path.Combine(Root, "Cache", Cache))
            File.WriteAllText(Path.Combine(Root, "Cache", Cache, "cache.wdb"), "x")
        Next
        File.Copy(Stub(Patch, "Wow.exe"), Path.Combine(Root, "Wow.exe"))
        Return Path.Combine(Root, "Wow.exe")
    End Function

    ''' <summary>
    ''' A zip of the given files, as an add-on's download holds them.
    ''' </summary>
    Public Shared Sub Zip(ByVal Name As String, ParamArray Files As String())
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Served, Name)))
        Using Archive As ZipArchive = ZipFile.Open(Path.Combine(Served, Name), ZipArchiveMode.Create)
            For Each Entry As String In Files
                Using Writer As New StreamWriter(Archive.CreateEntry(Entry).Open())
                    Writer.Write(Entry)
                End Using
            Next
        End Using
    End Sub

    <DllImport("libc")>
    Private Shared Function dup(ByVal Fd As Integer) As Integer
    End Function

    <DllImport("libc")>
    Private Shared Function dup2(ByVal Fd As Integer, ByVal Target As Integer) As Integer
    End Function

    ''' <summary>
    ''' What a program that Action starts prints. It inherits this process's standard output, which
    ''' points at a file until the program has printed.
    ''' </summary>
    Public Shared Function Printed(ByVal Action As Action) As String
        Dim Datei As String = Path.Combine(Folder, "printed.txt")
        Using Out As New FileStream(Datei, FileMode.Create)
            Dim Saved As Integer = dup(1)
            dup2(Out.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            Try
                Action()
                Pump(Function() New FileInfo(Datei).Length > 0)
            Finally
                dup2(Saved, 1)
            End Try
        End Using
        Return File.ReadAllText(Datei).Trim()
    End Function

    ''' <summary>
    ''' Answers the settings window's next file dialog as a user would who types Datei into it and
    ''' presses Open.
    ''' </summary>
    Public Shared Sub Choose(ByVal Datei As String)
        MyProject.Forms.Einstellung.OpenFileDialog1.FileName = Datei
        Dim Later As New Timer With {.Interval = 300}
        AddHandler Later.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms
                                       If Open.Modal Then
                                           Later.Stop()
                                           Open.Controls.OfType(Of Button).First(Function(B) B.Text = "Open").PerformClick()
                                           Return
                                       End If
                                   Next
                               End Sub
        Later.Start()
    End Sub
End Class

''' <summary>
''' Each test starts from a clean slate: see Program.Clean.
''' </summary>
Public MustInherit Class Fixture
    <SetUp>
    Public Sub Fresh()
        Program.Clean()
    End Sub
End Class
