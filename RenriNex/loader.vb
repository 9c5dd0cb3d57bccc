''' <summary>
''' Prevents a second instance, shows Form1, launches two helper executables and starts a
''' clipboard-watching timer. On each tick, clipboard text containing the TWL2.0 marker that differs
''' from memoryredna1 is decoded into the rednadecrypt form. memoryredna1 starts with the clipboard
''' content at creation, so text already on the clipboard at startup is not decoded.
''' </summary>
Public Class loader

    Public memoryredna1 As String = Clipboard.GetData(DataFormats.Text)


    Private Sub loader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim PrListe() As Process = Process.GetProcesses

        Dim Cpt As Long

        Dim i As Integer

        ' The running instance is counted too, so a count above one means another copy exists.
        For i = 0 To UBound(PrListe)

            If PrListe(i).ProcessName.ToUpper(New System.Globalization.CultureInfo("fr-FR", False)) = "RENRINEX" Then
                Cpt = Cpt + 1
            End If

        Next

        If Cpt > 1 Then

            MsgBox("SelvaZo Live 2 ne peut pas être ouvert plusieurs fois !")
            End

        End If

        ' If either helper executable cannot be started, the program ends.
        On Error GoTo ERR

        Form1.Show()
        GarmezoClipBoardChak.Enabled = True
        Shell("tlmaj.exe", AppWinStyle.MinimizedFocus)
        Shell("tlmsg.exe", AppWinStyle.MinimizedFocus)


        Exit Sub
ERR:
        MsgBox("SelvaZo Live Maj or MSG TM not found !")
        End

    End Sub

    Private Sub GarmezoClipBoardChak_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GarmezoClipBoardChak.Tick

        Dim messga As Object
        messga = ""
        If InStr((Clipboard.GetData(DataFormats.Text)), "TWL2.0") Then

            If Clipboard.GetData(DataFormats.Text) = memoryredna1 Then
                Exit Sub
            End If

            memoryredna1 = Clipboard.GetData(DataFormats.Text)

            rednadecrypt.Show()



            rednadecrypt.InGarmezo.Text = Clipboard.GetData(DataFormats.Text)
            Dim deCr As String

            On Error GoTo err
            Dim t As String
            t = ""
            deCr = ""

            If rednadecrypt.InGarmezo.Text = "" Then
                MsgBox("Merci de saisir des données à décrypter", MsgBoxStyle.Information, "SelvaZo Live")
                rednadecrypt.InGarmezo.Focus()
                Exit Sub
            End If


            ' Spaces, line breaks and the marker are stripped before reversing, so only hex digits
            ' remain.
            t = Replace(rednadecrypt.InGarmezo.Text, vbLf, "")
            t = Replace(t, vbCr, "")
            t = Replace(t, vbCrLf, "")
            t = Replace(t, Chr(32), "")
            t = Replace(t, "TWL2.0", "")

            t = StrReverse(t)
            rednadecrypt.GarmezoBar.Visible = True
            rednadecrypt.GarmezoBar.Value = 0
            rednadecrypt.GarmezoBar.Maximum = Len(t)

            Dim X As Long
            ' Example: "TWL2.0 1484" becomes "1484", reversed "4841", pairs 48 and 41 give "HA". A
            ' trailing odd digit is ignored, and a non-hex pair jumps to err.
            For X = 0 To t.Length - 2 Step 2
                deCr += Chr(CInt("&H" & t.Substring(X, 2)))
                rednadecrypt.GarmezoBar.Value = rednadecrypt.GarmezoBar.Value + 1

            Next
            rednadecrypt.GarmezoBar.Visible = False

            ' The character Ú in the decoded text marks line breaks.
            messga = Replace(deCr, "Ú", vbCrLf)

            rednadecrypt.OutGarmezo.Text = messga
            ' An empty result falls through to the error message below; any output exits first.
            If rednadecrypt.OutGarmezo.Text = "" Then

            Else
                Exit Sub

            End If

err:
            MsgBox("RenriNex2: Auto Decrypteur, La chaine cryptée est illisible.", MsgBoxStyle.Exclamation, "SelvaZo Live")

            rednadecrypt.GarmezoBar.Visible = False


        End If

    End Sub
End Class
