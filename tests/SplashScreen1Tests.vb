Public Class SplashScreen1Tests

    Private Shared Function LabelText(form As Form, name As String) As String
        ' Find also searches nested controls, and Single fails the test unless exactly one control
        ' has the name.
        Return form.Controls.Find(name, True).Single().Text
    End Function

    <Fact>
    Public Sub LoadFillsTheLabelsFromTheAssemblyInfo()
        Using splash As New _360resign.SplashScreen1()
            splash.Show()
            Dim copyright = CType(Attribute.GetCustomAttribute(GetType(_360resign.SplashScreen1).Assembly, GetType(AssemblyCopyrightAttribute)), AssemblyCopyrightAttribute)
            Assert.Equal("360resign", LabelText(splash, "ApplicationTitle"))
            Assert.Equal("Version 1.00", LabelText(splash, "Version"))
            Assert.Equal(If(copyright?.Copyright, ""), LabelText(splash, "Copyright"))
        End Using
    End Sub

    <Fact>
    Public Sub TheProgramStartsAndKeepsItsSplashOpen()
        ' The base directory, not the shadow copy, holds the program's .exe.config beside it.
        Using program = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "360resign.exe") & """")
            Try
                ' WaitForExit returns False when five seconds pass with the process still running.
                Assert.False(program.WaitForExit(5000), "the program ended at its start")
            Finally
                ' This runs even after a failed assertion, so the launched process never outlives
                ' the test.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

End Class
