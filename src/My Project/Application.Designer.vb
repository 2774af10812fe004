Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global._360resign.SplashScreen1
        End Sub

    End Class

End Namespace
