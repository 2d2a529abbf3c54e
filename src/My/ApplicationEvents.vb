Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Started with the switch /main, the program opens Form_Main instead of the free edition.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If e.CommandLine.Contains("/main") Then Me.MainForm = Global.LorvoRia.Form_Main
        End Sub
    End Class
End Namespace
