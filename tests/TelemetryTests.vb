''' <summary>OutGauge telemetry from the game's stand-in, and a port that is not a number.</summary>
Public Class TelemetryTests
    <Fact>
    Public Sub TelemetryShowsRpmAndCarAndFeedsTheLimiter()
        WithGame(
            Sub(form, game)
                game.StandardInput.WriteLine("XRT 7600")
                Assert.True(WaitFor(Function() form.Label1.Text = "RPM: 7600"))
                Assert.Equal({"Car: XRT", "XRT"}, {form.Label3.Text, Field(form, "veh")})
                Assert.Equal(7600, Field(form, "newvalue"))
                ' 5400.7 shows as 5400, so the fraction is cut off rather than rounded to 5401.
                game.StandardInput.WriteLine("FZ5 5400.7")
                Assert.True(WaitFor(Function() form.Label1.Text = "RPM: 5400"))
                Assert.Equal({"Car: FZ5", "FZ5"}, {form.Label3.Text, Field(form, "veh")})
                Assert.Equal(5400, Field(form, "newvalue"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PortThatIsNotANumberShowsTheErrorAndTheStartGoesOn()
        WriteSettings("Last=170,3,8,no port,3")
        Dim said = StandIn(
            Sub()
                WithForm(
                    Sub(form)
                        ' The bad port yields one message naming the text, OutGauge stays Nothing
                        ' and the limiter stays off.
                        Assert.True(WaitFor(Function() Messages.Count > 0))
                        Assert.Contains("no port", Messages.Single())
                        Assert.Null(Field(form, "OutGauge"))
                        Assert.Equal("Disabled", form.Label2.Text)
                    End Sub)
            End Sub)
        ' The hook call is still recorded, so startup went on past the port error.
        Assert.Contains("SetWindowsHookEx 13", said)
    End Sub
End Class
