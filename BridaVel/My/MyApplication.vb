Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Mono's OnRun returns once the main form is closed, whatever ShutDownStyle says; with
        ''' AfterAllFormsClose the program goes on while another form (Form2, offline) is open.
        ''' </summary>
        Protected Overrides Sub OnRun()
            MyBase.OnRun()
            If Me.ShutDownStyle = ApplicationServices.ShutdownMode.AfterAllFormsClose AndAlso Application.OpenForms.Count > 0 Then
                System.Windows.Forms.Application.Run()
            End If
        End Sub
    End Class
End Namespace
