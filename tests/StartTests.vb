''' <summary>The program started as a user starts it, on this display.</summary>
Public Class StartTests

    Private Shared Function Windows(ByVal name As String) As String()
        ' xdotool prints one window id per line, and name is matched as a regular expression.
        Return Xdo("search --onlyvisible --name """ & name & """").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub StartShowsSplashMainWindowAndWelcomeAndSalirEndsTheProgram()
        Dim f = OpenMain()
        ' A form opened inside the test process is used only to read where the Salir item sits.
        Dim salir = f.SalirToolStripMenuItem1.Bounds
        Close(f)
        ' The program is started as its own process under mono, the way a user would run it.
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Dorvevan.exe") & """") With {.UseShellExecute = False})
        Try
            Assert.True(WaitUntil(Function() Windows("^Creative web design$").Any(), 20000))
            Assert.True(WaitUntil(Function() Windows("^Creative web design - ").Any() AndAlso Windows("^Bienvenido$").Any(), 20000))
            ' The bounds read earlier are used as coordinates relative to the main window that
            ' xdotool found.
            Xdo("mousemove --window " & Windows("^Creative web design - ")(0) & " " & salir.X + salir.Width \ 2 & " " & salir.Y + salir.Height \ 2 & " click 1")
            Assert.True(p.WaitForExit(15000))
        Finally
            ' Killing the process makes sure a program that failed to exit does not outlive the
            ' test.
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub
End Class
