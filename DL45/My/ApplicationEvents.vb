Namespace My

    Partial Friend Class MyApplication

        ' MyMain checks the licence; the main window opens only when the splash showed it or a
        ' session runs from the command line (MDIForm1_Load then closes it and ends the process).
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            MyMain()
            e.Cancel = Not (DLR OrElse MDIForm1.Visible)
        End Sub
    End Class
End Namespace
