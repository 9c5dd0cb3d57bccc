' The private-message notifier, run as tlmsg.exe against the forum stand-in.
Public Class TlmsgTests

    ''' <summary>
    ''' Writes the active flag and the user name joined to the password by a fixed separator into
    ''' tlmsg's settings, then starts it under mono. The active flag defaults to "ACTIF"; tests pass
    ''' another value to change how it starts.
    ''' </summary>
    Private Shared Function Notifier(ByVal desktop As Desktop, ByVal password As String, Optional ByVal active As String = "ACTIF") As Process
        Desktop.Setting("tlmsg", "activemsg.dat", active)
        Desktop.Setting("tlmsg", "connect.dat", "alice[|GARMEZO|]" & password)
        Return desktop.Run("mono", "tlmsg.exe")
    End Function

    <Fact>
    Public Sub EndsUnlessActive()
        Using desktop As New Desktop("alice=secret")
            ' With any flag other than the default, the notifier must exit by itself within 20
            ' seconds.
            Assert.True(Notifier(desktop, "secret", "INACTIF").WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordGivesUpWithItsMessage()
        Using desktop As New Desktop("alice=secret")
            Dim tlmsg As Process = Notifier(desktop, "wrong")
            ' The assertions treat "0" as no window, so a window with this title must appear
            ' within 60 seconds, and clicking OK must then let the process end.
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live Message Privé", 60))
            Desktop.Click("OK")
            Assert.True(tlmsg.WaitForExit(10000))
        End Using
    End Sub

    <Fact>
    Public Sub OfflineStartsAgainAfterAMinute()
        Using desktop As New Desktop("alice=secret")
            Desktop.Setting("tlmsg", "activemsg.dat", "ACTIF")
            ' unshare -n starts tlmsg in a new network namespace with only loopback up, so it
            ' cannot reach the forum.
            Dim offline As Process = desktop.Run("unshare", "-n sh -c ""ip link set lo up && exec mono tlmsg.exe""")
            ' The process must still be running at 50 seconds and must end within 30 more. After
            ' that, pgrep must still find a tlmsg.exe process.
            Assert.False(offline.WaitForExit(50000))
            Assert.True(offline.WaitForExit(30000))
            Using again As Process = Process.Start(New ProcessStartInfo("pgrep", "-f tlmsg.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Assert.NotEqual("", again.StandardOutput.ReadToEnd().Trim())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub NoNewMessageShowsNothing()
        Using desktop As New Desktop("alice=secret")
            Dim tlmsg As Process = Notifier(desktop, "secret")
            ' The message box's OK button: RenriNex's tray icon window bears the title "SelvaZo Live 2" too.
            Assert.Equal("0", Desktop.Window("OK", 75))
            Assert.False(tlmsg.HasExited)
            ' The next poll gets the login page, which holds no session id.
            Desktop.Setting("tlmsg", "connect.dat", "alice[|GARMEZO|]wrong")
            ' After the password is switched mid-run, 65 more seconds pass with no box and the
            ' process keeps running.
            Assert.Equal("0", Desktop.Window("OK", 65))
            Assert.False(tlmsg.HasExited)
        End Using
    End Sub

    <Fact>
    Public Sub NewMessageShowsWindowLireOpensInboxAndDesactiverEnds()
        ' The password holds &, + and %, so login works only if these characters are sent intact.
        Using desktop As New Desktop("alice=s&c+r%et")
            Assert.Contains("Message envoyé", Desktop.Forum("http://forum.example/privmsg.php?mode=post&to=alice&message=Bonjour"))
            Dim tlmsg As Process = Notifier(desktop, "s&c+r%et")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live 2", 75))
            Desktop.Click("OK")
            Desktop.Click("Lire")
            ' Clicking Lire must open the inbox with a session id, and that page must show the
            ' posted text.
            Dim inbox As String = desktop.Browsed()
            Assert.StartsWith("http://forum.example/privmsg.php?folder=inbox&sid=", inbox)
            Assert.Contains("Bonjour", Desktop.Forum(inbox))
            ' A second message must bring the window back. Clicking "Désactiver ce service" and
            ' then OK must end the process within 10 seconds.
            Desktop.Forum("http://forum.example/privmsg.php?mode=post&to=alice&message=Encore")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live 2", 75))
            Desktop.Click("OK")
            Desktop.Click("Désactiver ce service")
            Desktop.Click("OK")
            Assert.True(tlmsg.WaitForExit(10000))
        End Using
    End Sub
End Class
