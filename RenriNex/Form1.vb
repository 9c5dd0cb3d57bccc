''' <summary>
''' Handles the tray icon and menu of the main program. A left click reads the stored slider value,
''' using 6 when it is empty, and opens the site at that index of GarmezoSites through
''' GarmezoGOTOURL. The menu opens the Form2 slider dialog, starts tlmsg.exe minimized, passes a
''' file picked in OpenFileDialog1 to GarmezoOTHER, or ends the process.
''' </summary>
Public Class Form1

    ' The sites of OptionLeft's slider, by its value: 0 at the bottom, 6 at the top.
    Private ReadOnly GarmezoSites() As String = {"http://www.renrinex.com/", "http://www.selvazo.com/", "http://forum.selvazo.com/", _
        "http://forum.selvazo.com/viewforum.php?f=6", "http://forum.selvazo.com/", "http://forum.selvazo.com/", "http://www.selvazo.com/"}

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button <> MouseButtons.Left Then Exit Sub
        Dim rednaclic As String = Rednagetclicleft()
        If rednaclic = "" Then rednaclic = "6"
        GarmezoGOTOURL(GarmezoSites(CInt(rednaclic)))
    End Sub

    Private Sub ClicGaucheToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClicGaucheToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub MessagePriveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessagePriveToolStripMenuItem.Click
        Shell("tlmsg.exe", AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub NavigateurToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavigateurToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            GarmezoOTHER(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        End
    End Sub
End Class
