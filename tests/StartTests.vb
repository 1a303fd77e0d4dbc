''' <summary>
''' The program as its users start it: the built exe under mono, on the display that xvfb-run sets.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Program_StaysUpWithItsMainForm()
        ' Started as its users start it, with no arguments, in the test's output folder.
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", "ComGageControl.exe") With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            Dim windows As String = ""
            Dim deadline As Date = Date.Now.AddSeconds(20)
            ' Polls the X window tree every 250 ms until the main window's title appears, the
            ' program exits or 20 seconds pass.
            Do Until program.HasExited OrElse windows.Contains("Test DRALARA_ComGage_Control.DLL") OrElse Date.Now > deadline
                Thread.Sleep(250)
                Dim lister As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True})
                windows = lister.StandardOutput.ReadToEnd()
                lister.WaitForExit()
            Loop
            ' Checked before the title, so a crash at start is reported as such.
            Assert.False(program.HasExited, "the program ended at its start")
            Assert.Contains("Test DRALARA_ComGage_Control.DLL", windows)
        Finally
            ' Kills the program only if it's still running, so no test leaves it behind.
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

End Class
