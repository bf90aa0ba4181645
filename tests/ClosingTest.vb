Imports System.IO

Public Class ClosingTest
    ''' <summary>Program.vb's run: the activation key is pressed while the game runs, then the window closes.</summary>
    <Fact>
    Public Sub ClosingUnregistersTurnsTheToggleOffAndSavesTheWindow()
        Dim game = StartGame(WriteSettings())
        Try
            Dim program = Process.Start(New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, "RevLimiter.Tests.exe") With {
                .WorkingDirectory = Application.StartupPath, .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
            ' Keys.Home is 36, and ComboBox3 index 3 in the written settings selects Home, so this
            ' press matches the activation key.
            program.StandardInput.WriteLine(CInt(Keys.Home))
            program.StandardInput.Flush()
            Assert.True(program.WaitForExit(30000))
            Assert.Equal({"RegisterHotKey 1020", "SetWindowsHookEx 13", "UnregisterHotKey 1020", "UnhookWindowsHookEx 1", "keybd_event 36 down", "keybd_event 36 up"},
                         program.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
            ' WriteSettings wrote UF1 as 0,0,7100,7500, so the changed high bound shows the file
            ' was written again on closing.
            Assert.Equal("0,0,7100,7123", File.ReadAllLines(SettingsPath)(0))
        Finally
            game.Kill()
        End Try
    End Sub
End Class
