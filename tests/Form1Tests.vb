''' <summary>
''' Drives Form1 through its buttons, check boxes and timer while a Listener on the channel's six
''' loopback ports records what it sends. Each test runs inside WithForm1, which opens both and
''' closes both. Collect is called just before the step under test, so earlier traffic is drained
''' and only that step's datagrams are checked. Ticks are raised directly, so each RaiseTick is
''' exactly one second of countdown.
''' </summary>
<Collection("Forms")>
Public Class Form1Tests
    Private Shared Function Time(f As Global.UniShiftTimer5.Form1) As String
        Return f.Label1.Text & ":" & f.Label2.Text
    End Function

    Private Shared Function Colours(f As Global.UniShiftTimer5.Form1) As Color()
        Return {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor, f.TextBox4.BackColor}
    End Function

    <Fact>
    Sub StartSendsTheMinutesTurnTextsAndStartCode()
        WithForm1(0, Sub(f, listener)
            f.TextBox1.Text = "a"
            f.TextBox2.Text = "b"
            f.TextBox3.Text = "c"
            f.TextBox4.Text = "d"
            listener.Collect()
            f.Button1.PerformClick()
            Dim got = listener.Collect()
            Assert.Equal({"5"}, got(5))
            ' Port index 4 gets the turn code before the start code. 06 is the opening
            ' three-people turn, which Form2 maps to pattern 110.
            Assert.Equal({"06", "200"}, got(4))
            ' Only the last datagram on each box port is compared, so the test does not depend on
            ' how many sends carried the text.
            Assert.Equal({"a", "b", "c", "d"}, {got(0).Last(), got(1).Last(), got(2).Last(), got(3).Last()})
            Assert.Equal("05:00", Time(f))
            Assert.True(f.TimerS.Enabled)
            Assert.False(f.ComboBox1.Enabled)
        End Sub)
    End Sub

    <Fact>
    Sub PauseResumesAndStopResets()
        WithForm1(0, Sub(f, listener)
            f.Button1.PerformClick()
            listener.Collect()
            f.Button2.PerformClick()
            Assert.Equal("再開", f.Button2.Text)
            Assert.False(f.TimerS.Enabled)
            Assert.Equal({"201"}, listener.Collect()(4))
            f.Button2.PerformClick()
            Assert.Equal("一時停止", f.Button2.Text)
            Assert.True(f.TimerS.Enabled)
            Assert.Equal({"202"}, listener.Collect()(4))

            ' Stop from the gold of the last 30 seconds.
            For i As Integer = 1 To 270
                RaiseTick(f.TimerS)
            Next
            ' Counting down 270 ticks from 05:00 leaves 00:30, which is where gold is expected.
            Assert.Equal(Color.Gold, f.BackColor)
            f.Button3.PerformClick()
            Assert.Equal("203", listener.Collect()(4).Last())
            Assert.Equal("05:00", Time(f))
            Assert.Equal(Color.WhiteSmoke, f.BackColor)
            Assert.False(f.TimerS.Enabled)
            Assert.True(f.Button1.Enabled)
        End Sub)
    End Sub

    <Fact>
    Sub CountdownGoesGoldThenRedThenRollsOverToTheNextTurn()
        WithForm1(0, Sub(f, listener)
            ' Two minutes keeps the trace short: 120 ticks reach 00:00, and tick 121 rolls over.
            f.NumericUpDown1.Value = 2
            f.Button1.PerformClick()
            listener.Collect()
            RaiseTick(f.TimerS)
            Assert.Equal("01:59", Time(f))
            For i As Integer = 2 To 90
                RaiseTick(f.TimerS)
            Next
            ' Ticks 1 to 90 leave 120 - 90 = 30 seconds.
            Assert.Equal("00:30", Time(f))
            Assert.Equal(Color.Gold, f.BackColor)
            Assert.Equal(Color.Red, f.Label2.ForeColor)
            For i As Integer = 91 To 120
                RaiseTick(f.TimerS)
            Next
            Assert.Equal("00:00", Time(f))
            Assert.Equal(Color.Red, f.BackColor)
            ' Reaching 00:00 sends nothing on the code port. The rollover waits for the next tick.
            Assert.Empty(listener.Collect()(4))

            RaiseTick(f.TimerS)
            Assert.Equal("01:59", Time(f))
            ' The next turn code goes out before 101. A receiver recolours first and then resets
            ' to MinuteSet - 1 and 59 seconds.
            Assert.Equal({"07", "101"}, listener.Collect()(4))
            ' Code 07 is pattern 011 in Form2's table, so box 1 turns light blue and boxes 2 and 3
            ' orange.
            Assert.Equal({Color.LightBlue, Color.Orange, Color.Orange}, Colours(f).Take(3))
        End Sub)
    End Sub

    <Fact>
    Sub NextSendsTheNextTurnWithoutRollover()
        WithForm1(0, Sub(f, listener)
            listener.Collect()
            f.Button4.PerformClick()
            ' Next alone advances 06 to 07 and sends no 101, unlike the rollover.
            Assert.Equal({"07"}, listener.Collect()(4))
            Assert.Equal({Color.LightBlue, Color.Orange, Color.Orange}, Colours(f).Take(3))
        End Sub)
    End Sub

    <Fact>
    Sub MinutesAreSentAndUsedByTheNextStart()
        WithForm1(0, Sub(f, listener)
            listener.Collect()
            f.NumericUpDown1.Value = 7
            ' Changing the value sends the bare number on port index 5 at once, before any start.
            Assert.Equal({"7"}, listener.Collect()(5))
            f.Button1.PerformClick()
            Assert.Equal("07:00", Time(f))
        End Sub)
    End Sub

    <Fact>
    Sub SoloAndFourPeopleChooseTheTurnCodeAndLayout()
        WithForm1(0, Sub(f, listener)
            listener.Collect()
            f.CheckBox3.Checked = True
            Assert.True(f.TextBox4.Visible)
            Assert.Equal(9, f.TextBox3.Left)
            ' Checking the fourth-person box gives code 00, pattern 1100, with box 3 at Left 9.
            Assert.Equal({Color.Orange, Color.Orange, Color.LightBlue, Color.LightBlue}, Colours(f))
            f.CheckBox2.Checked = True
            f.Button4.PerformClick()
            Assert.Equal({Color.LightBlue, Color.Orange, Color.LightBlue, Color.LightBlue}, Colours(f))
            f.CheckBox3.Checked = False
            Assert.False(f.TextBox4.Visible)
            Assert.Equal(46, f.TextBox3.Left)
            f.CheckBox2.Checked = False
            ' The exact list shows that each of the five actions sends exactly one code, in order.
            Assert.Equal({"00", "02", "03", "10", "07"}, listener.Collect()(4))
        End Sub)
    End Sub

    <Fact>
    Sub ChannelCSendsOnItsPortsEvenWhenChosenAgain()
        WithForm1(2, Sub(f, listener)
            ' Reselecting index 2, including after a move to 3, must leave one sender on ports
            ' 7977 to 7982, since each port gets exactly one datagram.
            f.ComboBox1.SelectedIndex = 2
            f.ComboBox1.SelectedIndex = 3
            f.ComboBox1.SelectedIndex = 2
            f.TextBox1.Text = "c"
            f.Button4.PerformClick()
            Dim got = listener.Collect()
            Assert.Equal({"07"}, got(4))
            Assert.Equal({"c"}, got(0))
        End Sub)
    End Sub
End Class
