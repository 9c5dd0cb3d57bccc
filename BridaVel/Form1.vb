' Polls a forum account for new private messages. At load it checks the stored activation flag and
' the connection, then sends the stored credentials to the forum until the reply is "OK", trying
' at most 32 times, and only then starts the GarmezoChecker timer. Each tick logs in, cuts the
' session id out of the returned page into result3 and, when the page reports new messages, stops
' the timer and shows the form. Button1 opens the inbox with that id and restarts the timer.
Imports Microsoft.Win32
Public Class Form1
    Public GarmezoDone() As String
    Public GarmezoGet, user, pass, URLGO, result As String
    ''' <summary>
    ''' These hold the stages of the session id extraction done on each tick. result3(0) ends up as
    ''' the id that Button1 puts in the inbox URL.
    ''' </summary>
    Private result1() As String
    Private result2() As String
    Private result3() As String

    ''' <summary>
    ''' This is the Win32 wininet call. It gives True when the system reports an internet
    ''' connection; IsConnected ignores the flags it writes back.
    ''' </summary>
    Private Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Integer, _
           ByVal dwReserved As Integer) As Boolean
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The err_ label sits just above the first step, so an error anywhere in this handler
        ' jumps back and reruns it from the top.
        On Error GoTo err_
err_:
        GarmezoChecker.Enabled = False
        ' End stops the whole process at once; no later step of the load runs.
        If Rednagetconnected() <> "ACTIF" Then
            End
        End If
        If IsConnected() <> True Then
            Form2.Show()
            Me.Close()
            Exit Sub
        End If
check:
        ' The stored text is split on the marker into the user at index 0 and the password at
        ' index 1, and both lose CR and LF.
        GarmezoDone = Split(Rednagetconnect, "[|GARMEZO|]")
        user = GarmezoDone(0)
        user = Replace(user, vbLf, "")
        user = Replace(user, vbCr, "")
        pass = GarmezoDone(1)
        pass = Replace(pass, vbLf, "")
        pass = Replace(pass, vbCr, "")
        Dim i As Long
        i = 0
        ' There is no pause between tries. The check follows each failed request and i counts from
        ' 0, so the 32nd failure (i = 31) shows the message and ends the program.
        Do
redo:
            URLGO = "http://forum.example/tlconnectingusers.php?psredna=" & Uri.EscapeDataString(user) & "&passredna=" & Uri.EscapeDataString(pass)
            URLGO = Replace(URLGO, vbLf, "")
            URLGO = Replace(URLGO, vbCr, "")
            GarmezoGet = GarmezoGetCS(URLGO)

            If GarmezoGet = "OK" Then
                Exit Do
            End If

            If i > 30 Then
                MsgBox("Attention: SelvaZo Live Message Error, votre connexion semble être inopérente.", MsgBoxStyle.Exclamation, "SelvaZo Live Message Privé")
                End
            End If
            i = i + 1
        Loop
        GarmezoChecker.Enabled = True
    End Sub
    Function IsConnected() As Boolean
        Dim dwFlags As Int32
        On Error GoTo erra
erra:
        Return InternetGetConnectedState(dwFlags, 0)
    End Function

    Private Sub GarmezoChecker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GarmezoChecker.Tick
        On Error GoTo err_
err_:
        Dim loginData As String
        loginData = ""
        If IsConnected() <> True Then
            Exit Sub
        End If
        GarmezoDone = Split(Rednagetconnect, "[|GARMEZO|]")
        user = GarmezoDone(0)
        pass = GarmezoDone(1)
        loginData = "username=" & Uri.EscapeDataString(user) & "&password=" & Uri.EscapeDataString(pass) & "&login=rednasubmit"
        loginData = Replace(loginData, vbLf, "")
        loginData = Replace(loginData, vbCr, "")
        result = GARMEZO_POST("http://forum.example/login.php", loginData)

        If result = "Denied" Then
            Exit Sub
        End If
        ' This test must come before the ones below, because a page saying "n'avez pas de nouveaux
        ' messages" also contains "nouveaux messages".
        If InStr(result, "avez pas de") Then

            Exit Sub
        Else
            ' Take a page holding <a href='index.php?sid=abc'>Index</a> <a
            ' href="faq.php?sid=abc">FAQ</a>. The split keeps the text before the FAQ link, the
            ' second element after "sid=" is "abc'>Index...", and cutting at the quote leaves
            ' result3(0) = "abc".
            result1 = Split(result, """>FAQ")
            result2 = Split(result1(0), "sid=")
            ' A page with no "sid=" before the FAQ link skips the notice, and result3 keeps the id
            ' from an earlier tick.
            If UBound(result2) < 1 Then Exit Sub
            result3 = Split(result2(1), "'")

        End If
        If InStr(result, "nouveaux messages") Then
            MsgBox("Nouveau(x) message(s) personnel sur SelvaZo !", MsgBoxStyle.Information, "SelvaZo Live 2")
            ' The timer stays off while the notice is up, and Button1 turns it back on. Setting
            ' Visible to False and then True shows the now opaque form again.
            GarmezoChecker.Enabled = False
            Me.Opacity = 1
            Me.ShowInTaskbar = True
            Me.ShowIcon = True
            Me.Visible = False
            Me.Visible = True

        ElseIf InStr(result, "nouveau message") Then
            MsgBox("Nouveau(x) message(s) personnel sur SelvaZo !", MsgBoxStyle.Information, "SelvaZo Live 2")
            GarmezoChecker.Enabled = False
            Me.Opacity = 1
            Me.ShowInTaskbar = True
            Me.ShowIcon = True
            Me.Visible = False
            Me.Visible = True

        Else

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo err_
err_:
        ' This uses the id from the last tick that got past the sid checks.
        GarmezoGOTOURL("http://forum.example/privmsg.php?folder=inbox&sid=" & result3(0))
        Me.Opacity = 0
        hbwait(2000)


        GarmezoChecker.Enabled = True
        Me.result = ""
        ShowInTaskbar = False
        ShowIcon = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo err_
err_:
        MsgBox("Service désactivé momentanément, il se réactivera de manière automatique au démarrage de Windows, clic droit, puis configuration, puis message privé, pour le réactiver.", MsgBoxStyle.Exclamation, "SelvaZo Live 2")
        End
    End Sub
End Class
