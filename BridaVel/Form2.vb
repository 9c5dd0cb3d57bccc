Public Class Form2

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Shell(Application.ExecutablePath, AppWinStyle.Hide, False, -1)
        End
    End Sub
End Class
