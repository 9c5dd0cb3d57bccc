' The poster, run as GaldeDex.exe against the forum stand-in.
Public Class GaldeDexTests
    ''' <summary>
    ''' This is the window name of Form2's Button1. Desktop.Window turns each accented letter into a
    ''' wildcard when it searches.
    ''' </summary>
    Private Const Button As String = "Générer et Poster en section Cryptage"

    Private Shared Function Poster(ByVal desktop As Desktop, ByVal password As String, ParamArray fields() As String) As Process
        ' The settings value joins user and password with the marker that Form2 splits on.
        Desktop.Setting("GaldeDex", "connect.dat", "alice[|GARMEZO|]" & password)
        Dim galdedex As Process = desktop.Run("mono", "GaldeDex.exe")
        Dim form As String = Desktop.Window("FreeWare")
        Threading.Thread.Sleep(1500)
        ' The click puts the focus in the form so the first entry lands in a box. Each Tab then
        ' moves on by the form's tab order, one entry of fields per stop.
        Process.Start("xdotool", "mousemove --window " & form & " 300 30 click 1").WaitForExit()
        For Each field As String In fields
            Process.Start("xdotool", "type --delay 20 """ & field & """").WaitForExit()
            Process.Start("xdotool", "key Tab").WaitForExit()
        Next
        Desktop.Click(Button)
        Return galdedex
    End Function

    ''' <summary>
    ''' This array is shared by the tests. PostsTopicInSectionSixAndOpensIt overwrites index 1 in
    ''' place, so any test run after it sees the last image it used.
    ''' </summary>
    Private Shared ReadOnly Filled() As String = {"Outil", "http://images.example/outil.png", "Un outil", "http://files.example/outil.zip", "Alice", "2008", "Francais", "Hebergeur", "", "12"}

    <Fact>
    Public Sub EmptyFieldIsRefused()
        Using desktop As New Desktop("alice=secret")
            ' Only one box gets text, so Form2 warns and stays open, and no topic reaches section
            ' 6.
            Dim galdedex As Process = Poster(desktop, "secret", "Outil")
            Assert.NotEqual("0", Desktop.Window("Selvazo Live"))
            Desktop.Click("OK")
            Assert.False(galdedex.HasExited)
            Assert.DoesNotContain("FREEWARE", Desktop.Forum("http://forum.selvazo.com/viewforum.php?f=6"))
        End Using
    End Sub

    <Fact>
    Public Sub PostsTopicInSectionSixAndOpensIt()
        For Each image As String In New String() {"http://images.example/outil.png", "[url=http://images.example/]outil[/url]"}
            ' The password holds &, + and %, which reach the forum unchanged only if the login
            ' body escapes them.
            Using desktop As New Desktop("alice=s&c+r%et")
                Filled(1) = image
                Dim galdedex As Process = Poster(desktop, "s&c+r%et", Filled)
                ' The wait is 20 seconds because the notice comes only after the login, the post
                ' and Form2's two waits.
                Assert.NotEqual("0", Desktop.Window("Selvazo Live", 20))
                Desktop.Click("OK")
                Assert.True(galdedex.WaitForExit(10000))
                ' Browsed reads the log that the fake browser script appends to, so this is the
                ' URL Form2 opened after posting.
                Dim section As String = desktop.Browsed()
                Assert.StartsWith("http://forum.selvazo.com/viewforum.php?f=6&sid=", section)
                Dim topics As String = Desktop.Forum(section)
                Assert.Contains("[FREEWARE] Outil", topics)
                ' A value starting with [url is posted as is and any other is wrapped in [IMG]
                ' tags, following Form2's "[url" test.
                Assert.Contains(If(image.StartsWith("[url"), image, "[IMG]" & image & "[/IMG]"), topics)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub WrongPasswordAndRefusedPostHaveTheirMessages()
        Using desktop As New Desktop("alice=secret")
            ' With the wrong password the forum answers with its login page, which contains
            ' "Connexion", so Form2 shows its error and ends.
            Dim galdedex As Process = Poster(desktop, "wrong", Filled)
            Assert.NotEqual("0", Desktop.Window("Selvazo Live", 20))
            Desktop.Click("OK")
            Assert.True(galdedex.WaitForExit(10000))
        End Using
        Using desktop As New Desktop()
            desktop.Dispose()
            Dim galdedex As Process = Poster(desktop, "secret", Filled)
            Assert.NotEqual("0", Desktop.Window("Selvazo Live", 20))
            Desktop.Click("OK")
            Assert.NotEqual("0", Desktop.Window("Générer"))
            Assert.False(galdedex.HasExited)
        End Using
    End Sub
End Class
