''' <summary>The activation key, typed through the user32 stand-in, and finding the game.</summary>
Public Class KeyTests
    <Fact>
    Public Sub ActivationKeyTogglesTheLimiterWhileTheGameRuns()
        WithGame(
            Sub(form, game)
                Press(Keys.A)
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Enabled"))
                ' Enabled turns both limiter timers on and disables Button1 and both combo boxes;
                ' the second press below restores all five.
                Assert.Equal({True, True, False, False, False}, {form.Timer4.Enabled, form.Timer5.Enabled, form.Button1.Enabled, form.ComboBox1.Enabled, form.ComboBox2.Enabled})
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Disabled"))
                Assert.Equal({False, False, True, True, True}, {form.Timer4.Enabled, form.Timer5.Enabled, form.Button1.Enabled, form.ComboBox1.Enabled, form.ComboBox2.Enabled})
                ' A working toggle adds nothing to Messages, unlike pressing after the game has
                ' quit.
                Assert.Empty(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub ActivationKeyAfterTheGameQuitSaysLfsNotRunning()
        WithGame(
            Sub(form, game)
                ' Two presses make a full on-off cycle, so the limiter is off and Timer5 stopped
                ' before the game quits.
                Press(Keys.Home)
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Disabled" And Not form.Timer5.Enabled))
                game.Kill()
                ' Waiting for lfsfound to clear makes the next press meet the form's no-game path.
                Assert.True(WaitFor(Function() Not Field(form, "lfsfound")))
                Press(Keys.Home)
                ' With the limiter off and no game, the press yields exactly one message and the
                ' label stays Disabled.
                Assert.True(WaitFor(Function() Messages.Count > 0))
                Assert.Equal({"LFS Not Running"}, Messages)
                Assert.Equal("Disabled", form.Label2.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ActivationKeyAfterTheGameQuitWhileEnabledDisablesAndTurnsTheToggleOff()
        WithGame(
            Sub(form, game)
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Enabled"))
                game.Kill()
                Assert.True(WaitFor(Function() Not Field(form, "lfsfound")))
                ' Here the limiter was on when the game quit: the press turns it off and the form
                ' sends one Home down-and-up of its own, 36 being Home's virtual-key code.
                Dim said = StandIn(
                    Sub()
                        Press(Keys.Home)
                        Assert.True(WaitFor(Function() form.Label2.Text = "Disabled"))
                    End Sub)
                Assert.Equal("keybd_event 36 down" & vbLf & "keybd_event 36 up" & vbLf, said)
                Assert.Equal({False, False, True, True}, {form.Timer4.Enabled, form.Timer5.Enabled, form.ComboBox1.Enabled, form.ComboBox2.Enabled})
            End Sub)
    End Sub

    <Fact>
    Public Sub LimiterKeystrokesFromTelemetryReachKeybdEvent()
        WithGame(
            Sub(form, game)
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Enabled"))
                Dim said = StandIn(
                    Sub()
                        ' XRT at 7600 is above the 7500 set for XRT below, so the running Timer5
                        ' should tap the limiter key.
                        game.StandardInput.WriteLine("XRT 7600")
                        ' The condition never holds, so this waits out the whole timeout, giving
                        ' telemetry time to arrive and timers time to tick.
                        WaitFor(Function() False, 1)
                    End Sub)
                ' StartsWith tolerates further keystrokes recorded during the wait.
                Assert.StartsWith("keybd_event 73 down" & vbLf & "keybd_event 73 up" & vbLf, said)
            End Sub, "XRT=0,1,7100,7500")
    End Sub
End Class
