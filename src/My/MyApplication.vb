Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' An error that an event handler lets through is shown, and the program goes on, as on
        ''' Windows; Mono, where no one listens for it, would print it and end the program.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.ThreadException, Sub(s, ev) MsgBox(ev.Exception.Message, MsgBoxStyle.Critical)
        End Sub

    End Class

End Namespace
