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

    ''' <summary>Mono reads the names of the loader's listed processes one by one, and fails on one that ended meanwhile: nothing else runs or ends while it starts.</summary>
    Private Shared Function Start(ByVal desktop As Desktop) As Process
        Dim renrinex As Process = desktop.Run("mono", "RenriNex.exe")
        Threading.Thread.Sleep(4000)
        Return renrinex
    End Function

    Private Shared Function Main(ByVal desktop As Desktop) As Process
        Desktop.Setting("tlmsg", "activemsg.dat", "INACTIF")
        ' An empty clipboard, with no owner.
        desktop.Run("pkill", "xclip").WaitForExit()
        Dim renrinex As Process = Start(desktop)
        Assert.NotEqual("0", Desktop.Window("Form1"))
        Return renrinex
    End Function

    <Fact>
    Public Sub MissingUpdaterEnds()
        Dim updater As String = Path.Combine(Desktop.Bin, "tlmaj.exe")
        File.Move(updater, updater & ".away")
        Try
            Using desktop As New Desktop()
                Dim renrinex As Process = Start(desktop)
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
            ' The decoder shows in the tick that decodes: once it shows, its text is there.
            Copy("TWL2.0 1426")
            Dim decoder As String = Desktop.Window("RenriNex2: Auto Decrypteur")
            Copy("TWL2.0 zz")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live"))
            Desktop.Click("OK")
            Copy("TWL2.0 zz")
            Assert.Equal("0", Desktop.Window("SelvaZo Live", 3))
            ' Last: after the decoder's own copy, Mono's clipboard reading fails in the program. Mono takes the
            ' modifiers as they are when it handles a key, not when the key came: Ctrl is held until then.
            Process.Start("xdotool", "mousemove --window " & decoder & " 60 170 click 1 sleep 0.5 keydown ctrl sleep 0.5 key a sleep 0.5 key c sleep 0.5 keyup ctrl").WaitForExit()
            Threading.Thread.Sleep(1000)
            Assert.Equal("bA", Pasted())
        End Using
    End Sub

    ''' <summary>Starts trayer as the system tray, then the main program, whose icon docks in trayer's panel.</summary>
    Private Shared Function Tray(ByVal desktop As Desktop) As Process
        desktop.Run("trayer", "--distance 200 --expand false --widthtype pixel --width 100 --heighttype pixel --height 30")
        Assert.NotEqual("0", Desktop.Window("panel"))
        Return Main(desktop)
    End Function

    ''' <summary>Clicks the icon (at the panel's left end) with that button, then types those keys with the pointer
    ''' on the icon's lower left corner, clear of the menu, its submenu and the tooltip.</summary>
    Private Shared Sub Icon(ByVal button As Integer, Optional ByVal keys As String = "")
        Dim panel As String = Desktop.Window("panel")
        Process.Start("xdotool", "mousemove --window " & panel & " 13 13 click " & button & " mousemove --window " & panel & " 2 24 sleep 1 " & If(keys = "", "", "key " & keys)).WaitForExit()
        Threading.Thread.Sleep(1500)
    End Sub

    ''' <summary>Opens Clic gauche from the tray menu and moves its slider down one step.</summary>
    Private Shared Sub SlideDown()
        Icon(3, "Down Right Return")
        Dim dialog As String = Desktop.Window("SelvaZo Live Clic Gauche")
        Process.Start("xdotool", "mousemove --window " & dialog & " 200 200 key Down").WaitForExit()
        Threading.Thread.Sleep(1000)
        Desktop.Click("Fermer")
    End Sub

    <Fact>
    Public Sub ClicGaucheIsStoredAndReadBackThenQuitterEnds()
        Using desktop As New Desktop()
            Desktop.Setting("RenriNex", "clicgauche.dat", "3")
            Dim renrinex As Process = Tray(desktop)
            SlideDown()
            Assert.Equal("2", Desktop.Read("RenriNex", "clicgauche.dat"))
            SlideDown()
            Assert.Equal("1", Desktop.Read("RenriNex", "clicgauche.dat"))
            Icon(3, "Up Return")
            ' Mono's exit at times waits up to a minute on a form finalizer polling X.
            Assert.True(renrinex.WaitForExit(120000))
        End Using
    End Sub

    <Fact>
    Public Sub TrayIconOpensChosenSiteInChosenBrowserAndStartsTlmsg()
        Using desktop As New Desktop("alice=secret")
            Desktop.Setting("RenriNex", "clicgauche.dat", "1")
            Dim browser As String = Desktop.Read("RenriNex", "navigateurperso.dat")
            Desktop.Setting("RenriNex", "navigateurperso.dat", "/nonexistent")
            Tray(desktop)
            Icon(3, "Down Right Down Down Return")
            Process.Start("xdotool", "mousemove --window " & Desktop.Window("Navigateur") & " 200 200 sleep 1 type --delay 50 " & browser).WaitForExit()
            Process.Start("xdotool", "key Return").WaitForExit()
            Threading.Thread.Sleep(2000)
            Icon(1)
            Assert.Equal("http://www.selvazo.com/", desktop.Browsed())
            Desktop.Setting("tlmsg", "activemsg.dat", "ACTIF")
            Desktop.Setting("tlmsg", "connect.dat", "alice[|GARMEZO|]secret")
            Icon(3, "Down Right Down Return")
            Assert.NotEqual("0", Desktop.Window("SelvaZo Live Nouveau Message !", 20))
        End Using
    End Sub
End Class
