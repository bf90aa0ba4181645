''' <summary>
''' The limiter's rules, with the activation key on: the handlers of Timer5 (update_high_revs) and
''' Timer4 (update_low_revs) are called as the timers would, with the car and revs set as telemetry sets them.
''' </summary>
Public Class LimiterTests
    ''' <summary>
    ''' One down-and-up of key code 73, the keystroke these tests expect unless a Last setting picks
    ''' another key.
    ''' </summary>
    Private Const Tap As String = "keybd_event 73 down" & vbLf & "keybd_event 73 up" & vbLf

    ''' <summary>
    ''' Steps run only once Home has switched the limiter on and Label2 confirms it, so both timers
    ''' are enabled.
    ''' </summary>
    Private Sub WithLimiterOn(ByVal steps As Action(Of Form1), ByVal ParamArray settings As String())
        WithGame(
            Sub(form, game)
                Press(Keys.Home)
                Assert.True(WaitFor(Function() form.Label2.Text = "Enabled"))
                steps(form)
            End Sub, settings)
    End Sub

    ''' <summary>What one tick of the timer's handler sends for this car at these revs.</summary>
    Private Function Tick(ByVal form As Form1, ByVal handler As String, ByVal car As String, ByVal rpm As Integer) As String
        ' Setting veh and newvalue directly stands in for telemetry; the handler is then raised by
        ' name, and only what it sends during that call is returned.
        SetField(form, "veh", car)
        SetField(form, "newvalue", rpm)
        Return StandIn(Sub() Raise(form, handler))
    End Function

    <Fact>
    Public Sub RevLimiterTapsOnceAtTheHighBoxThenOnceAtTheLowBox()
        WithLimiterOn(
            Sub(form)
                ' With 7100 and 7500 set for XRT, 7300 sends nothing, reaching 7500 taps once and
                ' staying at 7600 does not repeat.
                Assert.Equal("", Tick(form, "Timer5_Tick", "XRT", 7300))
                Dim clock = Stopwatch.StartNew()
                Assert.Equal(Tap, Tick(form, "Timer5_Tick", "XRT", 7500))
                ' 170 \ 4 is integer division giving 42, so the tap must take between 42 ms and
                ' one second.
                Assert.InRange(clock.ElapsedMilliseconds, 170 \ 4, 1000)
                Assert.Equal("", Tick(form, "Timer5_Tick", "XRT", 7600))
                ' Dropping to 7300 sends nothing; only reaching 7100 taps again.
                Assert.Equal("", Tick(form, "Timer5_Tick", "XRT", 7300))
                Assert.Equal(Tap, Tick(form, "Timer5_Tick", "XRT", 7100))
                Assert.Equal("", Tick(form, "Timer5_Tick", "XRT", 7000))
                ' Cars with no settings line, UF1 and XXX, get no tap even at 9000.
                Assert.Equal("", Tick(form, "Timer5_Tick", "UF1", 9000))
                Assert.Equal("", Tick(form, "Timer5_Tick", "XXX", 9000))
            End Sub, "XRT=0,1,7100,7500")
    End Sub

    <Fact>
    Public Sub RacUfrAndFxrCutLikeTheOtherCars()
        WithLimiterOn(
            Sub(form)
                ' The downward tap depends on the state left by the upward one, so the order
                ' within each car matters.
                For Each car In {"RAC", "UFR", "FXR"}
                    Assert.Equal(Tap, Tick(form, "Timer5_Tick", car, 7500))
                    Assert.Equal(Tap, Tick(form, "Timer5_Tick", car, 7100))
                Next
            End Sub, "RAC=0,1,7100,7500", "UFR=0,1,7100,7500", "FXR=0,1,7100,7500")
    End Sub

    <Fact>
    Public Sub LowRevsSendTheKeyAndBackspaceTwiceInsideTheCarsBand()
        Dim twice = String.Concat(Enumerable.Repeat(Tap & "keybd_event 8 down" & vbLf & "keybd_event 8 up" & vbLf, 2))
        WithLimiterOn(
            Sub(form)
                ' At 900, inside XRT's band, Timer4 sends the key and a backspace twice over; 980
                ' and 850 send nothing.
                Assert.Equal(twice, Tick(form, "Timer4_Tick", "XRT", 900))
                Assert.Equal("", Tick(form, "Timer4_Tick", "XRT", 980))
                Assert.Equal("", Tick(form, "Timer4_Tick", "XRT", 850))
                Assert.Equal(twice, Tick(form, "Timer4_Tick", "UFR", 1300))
                Assert.Equal("", Tick(form, "Timer4_Tick", "UFR", 900))
                Assert.Equal("", Tick(form, "Timer4_Tick", "UF1", 900))
            End Sub, "XRT=1,0,7100,7500", "UFR=1,0,7100,7500")
    End Sub

    <Fact>
    Public Sub TheKeySavedForComboBox2IsTheOneSent()
        WithLimiterOn(
            Sub(form)
                ' The Last line changes the key sent from 73 to 90.
                Assert.Equal("keybd_event 90 down" & vbLf & "keybd_event 90 up" & vbLf, Tick(form, "Timer5_Tick", "XRT", 7600))
            End Sub, "XRT=0,1,7100,7500", "Last=170,3,25,PORT,3")
    End Sub
End Class
