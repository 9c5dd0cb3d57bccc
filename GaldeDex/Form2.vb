''' <summary>
''' Posts a new topic in forum section 6, logged in with the stored user and password that load
''' splits on the "[|GARMEZO|]" marker. If any of the ten boxes is empty, Button1 only warns.
''' Otherwise a login reply containing "Connexion" ends the program, and the session id is cut from
''' between "sid=" and the next quote before the first FAQ link. The BBCode body keeps TextBox2 as
''' is when it holds "[url" and wraps it in [IMG] otherwise; it then drops quotes and ampersands and
''' replaces é, è, à, ü, ö and ç with plain letters. A reply containing "Message enregistr" opens
''' section 6 and ends the program; any other reply re-enables the button.
''' </summary>
Public Class Form2
    Dim GarmezoDone() As String
    Dim GarmezoGet As String
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate("http://my-frame.picturup.fr/")
        GarmezoDone = Split(Module1.Rednagetconnect, "[|GARMEZO|]")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or TextBox5.Text = "" Or TextBox6.Text = "" Or TextBox7.Text = "" Or TextBox8.Text = "" Or TextBox9.Text = "" Or TextBox10.Text = "" Then
            MsgBox("Remplir les champs correctement !", MsgBoxStyle.Information, "Selvazo Live")

        Else
            Button1.Enabled = False
            Button1.Text = "Loading..."
            GarmezoDone(1) = Replace(GarmezoDone(1), vbLf, "")
            GarmezoDone(1) = Replace(GarmezoDone(1), vbCr, "")
            GarmezoDone(0) = Replace(GarmezoDone(0), vbLf, "")
            GarmezoDone(0) = Replace(GarmezoDone(0), vbCr, "")
            Dim POST As String = Module1.GARMEZO_POST("http://forum.selvazo.com/login.php", "username=" & Uri.EscapeDataString(GarmezoDone(0)) & "&login=rednasubmit&password=" & Uri.EscapeDataString(GarmezoDone(1)))
            Module1.hbwait(1000)
            If InStr(POST, "Connexion") <> 0 Then
                MsgBox("Erreur, votre nom d'utilisateur ou votre mot de passe est faux.", MsgBoxStyle.Information, "Selvazo Live")
                End
            End If
            Dim ElementSid() As String = Split(POST, """>FAQ")
            Dim ElementSid2() As String = Split(ElementSid(0), "sid=")
            Dim ElementSid3() As String = Split(ElementSid2(1), "'")
            Dim POST2 As String
            Dim SujetSav As String
            If InStr(TextBox2.Text, "[url") <> 0 Then
                SujetSav = "[size=24][color=red]..:: " & TextBox1.Text & " ::..[/color][/size]" & vbCrLf & vbCrLf & TextBox2.Text & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/synopsis.png[/IMG][size=18][COLOR=orange][B][U]Description: [/U][/B][/COLOR][/size][IMG]http://www.prezup.com/images/icones/synopsis.png[/IMG]" & vbCrLf & vbCrLf & "[I]" & TextBox3.Text & "[/I]" & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/infosfilm.png[/IMG][size=18][B][COLOR=yellowgreen][U]Informations sur l'application: [/U][/COLOR][/B][/size][IMG]http://www.prezup.com/images/icones/infosfilm.png[/IMG]" & vbCrLf & vbCrLf & "[B]Auteur / Editeur: [/B]" & TextBox5.Text & vbCrLf & "[B]Date de sortie: [/B] " & TextBox6.Text & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/infosup.png[/IMG][size=18][B][COLOR=deepskyblue][U]Informations sur l'upload: [/U][/COLOR][/B][/size][IMG]http://www.prezup.com/images/icones/infosup.png[/IMG]" & vbCrLf & vbCrLf & "[B]Langue :[/B] " & TextBox7.Text & vbCrLf & "[B]Hebergement des fichiers: [/B] " & TextBox8.Text & vbCrLf & "[B]Decoupe avec: [/B] " & TextBox9.Text & vbCrLf & vbCrLf & "[U]Taille de l'upload: [/U][COLOR=Red][B] [size=18]" & TextBox10.Text & "[/size][/B][/COLOR] Mo " & vbCrLf & vbCrLf & "[B]Lien(s): [/B][I][CODE]" & TextBox4.Text & "[/CODE][/I]"
            Else
                SujetSav = "[size=24][color=red]..:: " & TextBox1.Text & " ::..[/color][/size]" & vbCrLf & vbCrLf & "[IMG]" & TextBox2.Text & "[/IMG]" & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/synopsis.png[/IMG][size=18][COLOR=orange][B][U]Description: [/U][/B][/COLOR][/size][IMG]http://www.prezup.com/images/icones/synopsis.png[/IMG]" & vbCrLf & vbCrLf & "[I]" & TextBox3.Text & "[/I]" & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/infosfilm.png[/IMG][size=18][B][COLOR=yellowgreen][U]Informations sur l'application: [/U][/COLOR][/B][/size][IMG]http://www.prezup.com/images/icones/infosfilm.png[/IMG]" & vbCrLf & vbCrLf & "[B]Auteur / Editeur: [/B]" & TextBox5.Text & vbCrLf & "[B]Date de sortie: [/B] " & TextBox6.Text & vbCrLf & vbCrLf & "[IMG]http://www.prezup.com/images/icones/infosup.png[/IMG][size=18][B][COLOR=deepskyblue][U]Informations sur l'upload: [/U][/COLOR][/B][/size][IMG]http://www.prezup.com/images/icones/infosup.png[/IMG]" & vbCrLf & vbCrLf & "[B]Langue :[/B] " & TextBox7.Text & vbCrLf & "[B]Hebergement des fichiers: [/B] " & TextBox8.Text & vbCrLf & "[B]Decoupe avec: [/B] " & TextBox9.Text & vbCrLf & vbCrLf & "[U]Taille de l'upload: [/U][COLOR=Red][B] [size=18]" & TextBox10.Text & "[/size][/B][/COLOR] Mo " & vbCrLf & vbCrLf & "[B]Lien(s): [/B][I][CODE]" & TextBox4.Text & "[/CODE][/I]"
            End If
            SujetSav = Replace(SujetSav, "é", "e")
            SujetSav = Replace(SujetSav, "è", "e")
            SujetSav = Replace(SujetSav, "&", "")
            SujetSav = Replace(SujetSav, "à", "a")
            SujetSav = Replace(SujetSav, "ü", "u")
            SujetSav = Replace(SujetSav, "ö", "o")
            SujetSav = Replace(SujetSav, "ç", "c")
            SujetSav = Replace(SujetSav, ControlChars.Quote, "")
            Dim LinkPost As String = "http://forum.selvazo.com/posting.php?sid=" & ElementSid3(0)
            POST2 = Module1.GARMEZO_POST(LinkPost, "mode=newtopic&f=6&post=Envoyer&subject=[FREEWARE] " & Uri.EscapeDataString(TextBox1.Text) & " &message=" & Uri.EscapeDataString(SujetSav) & "&sid=" & ElementSid3(0))
            Module1.hbwait(2000)
            If InStr(POST2, "Message enregistr") <> 0 Then
                MsgBox("Votre Message a été envoyé avec succès en section Cryptage !", MsgBoxStyle.Information, "Selvazo Live")
                If Module1.GarmezoGOTOURL("http://forum.selvazo.com/viewforum.php?f=6&sid=" & ElementSid3(0)) = False Then

                End If
                End
            Else

                MsgBox("Erreur: Requète non envoyé ! Peut être qu'il y a un problème sur le forum ...", MsgBoxStyle.Information, "Selvazo Live")
                Button1.Enabled = True
                Button1.Text = "Générer"
            End If
        End If
    End Sub
End Class
