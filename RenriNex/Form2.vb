''' <summary>
''' Lets the user pick a left-click setting with a trackbar: each scroll writes the trackbar value
''' to the settings file, and loading the form reads it back.
''' </summary>
Public Class Form2


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        On Error GoTo err

        Dim n As String = TrackBar1.Value
        GarmezoWriteThis(n, GetSettingsPath("clicgauche.dat"))

        Exit Sub
err:
        MsgBox("Erreur du paramètre, SelvaZo Live n'arrive pas à acceder au fichier de configuration du clic gauche.")

    End Sub


    Private Sub OptionLeft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors are ignored, so a stored value that cannot be read or converted leaves the
        ' trackbar unchanged, and an empty stored value falls back to 6.
        On Error Resume Next

        TrackBar1.Value = (Rednagetclicleft())

        If Rednagetclicleft() = "" Then
            TrackBar1.Value = 6
        End If

    End Sub
End Class
