' The main program, run as RenriNex.exe: its start and its clipboard decoder.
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
End Class
