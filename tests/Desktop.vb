' Runs the suite's programs from the shared output folder under the display of the test run
' (Xvfb), with the forum stand-in as their HTTP proxy, and works their windows with xdotool.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Desktop
    Implements IDisposable

    Public Shared ReadOnly Bin As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
    Public Const Proxy As String = "http://127.0.0.1:18181/"
    Public ReadOnly BrowserLog As String = Path.GetTempFileName()
    Private ReadOnly Started As New List(Of Process)

    Public Sub New(ByVal ParamArray users() As String)
        Started.Add(Run("mono", "forum.exe 18181 " & String.Join(" ", users)))
        Threading.Thread.Sleep(1500)
        For Each name As String In Directory.GetFiles(Bin, "*.exe:*")
            File.Delete(name)
        Next
        Dim browser As String = BrowserLog & ".sh"
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$@"" >> " & BrowserLog & vbLf)
        Run("chmod", "+x " & browser).WaitForExit()
        For Each program As String In New String() {"tlmsg", "RenriNex", "GaldeDex"}
            Setting(program, "navigateur.dat", "GarmezoOther")
            Setting(program, "navigateurperso.dat", browser)
        Next
    End Sub

    ''' <summary>A settings file where GetSettingsPath puts it under Mono: beside the exe.</summary>
    Private Shared Function SettingsFile(ByVal program As String, ByVal name As String) As String
        Return Path.Combine(Bin, program & ".exe:\Program Files\SelvaZo Live 2\" & name)
    End Function

    Public Shared Sub Setting(ByVal program As String, ByVal name As String, ByVal value As String)
        File.WriteAllText(SettingsFile(program, name), value & vbCrLf)
    End Sub

    Public Shared Function Read(ByVal program As String, ByVal name As String) As String
        Return File.ReadAllText(SettingsFile(program, name)).Trim()
    End Function

    Public Function Run(ByVal program As String, ByVal arguments As String) As Process
        Dim start As New ProcessStartInfo(program, arguments) With {.WorkingDirectory = Bin, .UseShellExecute = False}
        start.EnvironmentVariables("http_proxy") = Proxy
        Dim running As Process = Process.Start(start)
        Started.Add(running)
        Return running
    End Function

    ''' <summary>Asks the forum stand-in for a page, as a browser behind the same proxy.</summary>
    Public Shared Function Forum(ByVal url As String) As String
        Using client As New WebClient With {.Proxy = New WebProxy(Proxy), .Encoding = Text.Encoding.UTF8}
            Return client.DownloadString(url)
        End Using
    End Function

    ''' <summary>The newest visible window of that exact name (Mono leaves the old one when a form's handle is remade), waited for up to the given seconds; 0 if none.</summary>
    Public Shared Function Window(ByVal name As String, Optional ByVal seconds As Integer = 10) As String
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        ' Mono may pass arguments to xdotool in another encoding: accented letters match any letter.
        Dim pattern As String = System.Text.RegularExpressions.Regex.Replace(name, "[^\x20-\x7E]", ".*")
        Do
            Dim search As New ProcessStartInfo("xdotool", "search --onlyvisible --name ""^" & pattern & "$""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using xdotool As Process = Process.Start(search)
                Dim found As String = xdotool.StandardOutput.ReadToEnd().Trim()
                xdotool.WaitForExit()
                If found <> "" Then Return found.Split(CChar(vbLf)).Last()
            End Using
            If Date.Now > deadline Then Return "0"
            Threading.Thread.Sleep(500)
        Loop
    End Function

    Public Shared Sub Click(ByVal name As String)
        Dim id As String = Window(name)
        Assert.NotEqual("0", id)
        Process.Start("xdotool", "mousemove --window " & id & " 8 8 click 1").WaitForExit()
        Threading.Thread.Sleep(1000)
    End Sub

    Public Function Browsed() As String
        Return File.ReadAllText(BrowserLog).Trim()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each running As Process In Started
            If Not running.HasExited Then
                running.Kill()
                running.WaitForExit()
            End If
        Next
        Run("pkill", "-f ""tlmsg.exe|RenriNex.exe|GaldeDex.exe""").WaitForExit()
        Threading.Thread.Sleep(1000)
    End Sub
End Class
