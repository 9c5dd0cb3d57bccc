' The main program, run as RenriNex.exe: its start, its clipboard decoder and its tray form.
Public Class RenriNexTests

    Private Shared Sub Copy(ByVal text As String)
        Dim xclip As Process = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard") With {.UseShellExecute = False, .RedirectStandardInput = True})
        xclip.StandardInput.Write(text)
        xclip.StandardInput.Close()
        xclip.WaitForExit()
        Threading.Thread.Sleep(1500)
    End Sub

    Private Shared Function Pasted() As String
        Using xclip As Process = Process.Start(New ProcessStartInfo("xclip", "-o -selection clipboard") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return xclip.StandardOutput.ReadToEnd()
        End Using
    End Function

    Private Shared Function Main(ByVal desktop As Desktop) As Process
        Desktop.Setting("tlmsg", "activemsg.dat", "INACTIF")
        Copy("")
        Dim renrinex As Process = desktop.Run("mono", "RenriNex.exe")
        Assert.NotEqual("0", Desktop.Window("Form1"))
        Return renrinex
    End Function

    <Fact>
    Public Sub MissingUpdaterEnds()
        Dim updater As String = Path.Combine(Desktop.Bin, "tlmaj.exe")
        File.Move(updater, updater & ".away")
        Try
            Using desktop As New Desktop()
                Dim renrinex As Process = desktop.Run("mono", "RenriNex.exe")
                Assert.NotEqual("0", Desktop.Window("RenriNex"))
                Desktop.Click("OK")
                Assert.True(renrinex.WaitForExit(10000))
            End Using
        Finally
            File.Move(updater & ".away", updater)
        End Try
    End Sub

    <Fact>
    Public Sub ClipboardIsDecodedOnce()
        Using desktop As New Desktop()
            Main(desktop)
            Copy("TWL2.0 zz")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live"))
            Desktop.Click("OK")
            Copy("TWL2.0 zz")
            Assert.Equal("0", Desktop.Window("SelvaZo Live", 3))
            ' Last: after the decoder's own copy, Mono's clipboard reading fails in the program.
            Copy("TWL2.0 1426")
            Dim decoder As String = Desktop.Window("RenriNex2: Auto Decrypteur")
            Process.Start("xdotool", "mousemove --window " & decoder & " 60 170 click 1 key ctrl+a key ctrl+c").WaitForExit()
            Threading.Thread.Sleep(1000)
            Assert.Equal("bA", Pasted())
        End Using
    End Sub

    ''' <summary>Opens the tray icon's menu (trayer is the system tray) and walks it with the keys given.</summary>
    Private Shared Sub Menu(ByVal keys As String)
        Dim tray As Process = Process.Start("sh", "-c ""xwininfo -name panel -tree | grep 24x24 | awk '{print $1}' > /tmp/renrinex-icon""")
        tray.WaitForExit()
        Process.Start("xdotool", "mousemove --window " & File.ReadAllText("/tmp/renrinex-icon").Trim() & " 12 12 click 3 sleep 1 key " & keys).WaitForExit()
        Threading.Thread.Sleep(1500)
    End Sub

    <Fact>
    Public Sub TrayMenuAndLeftClick()
        Using desktop As New Desktop("alice=secret")
            Dim trayer As Process = desktop.Run("trayer", "--expand false --widthtype pixel --width 100 --heighttype pixel --height 30")
            Desktop.Setting("RenriNex", "clicgauche.dat", "3")
            Dim renrinex As Process = Main(desktop)
            Menu("Down Right Down Return")
            Dim dialog As String = Desktop.Window("SelvaZo Live Clic Gauche")
            Process.Start("xdotool", "mousemove --window " & dialog & " 200 200 key Down").WaitForExit()
            Threading.Thread.Sleep(1000)
            Assert.Equal("2", Desktop.Read("RenriNex", "clicgauche.dat"))
            Desktop.Click("Fermer")
            Menu("Down Right Down Return")
            Process.Start("xdotool", "mousemove --window " & Desktop.Window("SelvaZo Live Clic Gauche") & " 200 200 key Down").WaitForExit()
            Threading.Thread.Sleep(1000)
            Assert.Equal("1", Desktop.Read("RenriNex", "clicgauche.dat"))
            Desktop.Click("Fermer")
            Dim browser As String = Desktop.Read("RenriNex", "navigateurperso.dat")
            Desktop.Setting("RenriNex", "navigateurperso.dat", "/nonexistent")
            Menu("Down Right Down Down Down Return")
            Process.Start("xdotool", "mousemove --window " & Desktop.Window("Navigateur") & " 200 200 sleep 1 type --delay 50 " & browser).WaitForExit()
            Process.Start("xdotool", "key Return").WaitForExit()
            Threading.Thread.Sleep(2000)
            Assert.Equal(browser, Desktop.Read("RenriNex", "navigateurperso.dat"))
            Process.Start("sh", "-c ""xdotool mousemove --window $(cat /tmp/renrinex-icon) 12 12 click 1""").WaitForExit()
            Threading.Thread.Sleep(2000)
            Assert.Equal("http://www.selvazo.com/", desktop.Browsed())
            Desktop.Setting("tlmsg", "activemsg.dat", "ACTIF")
            Desktop.Setting("tlmsg", "connect.dat", "alice[|GARMEZO|]secret")
            Menu("Down Right Down Down Return")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live Nouveau Message !", 20))
            Menu("Up Return")
            Assert.True(renrinex.WaitForExit(10000))
        End Using
    End Sub
End Class
