''' <summary>
''' Opens the receiver the way the program does and feeds it UTF-8 datagrams on channel A's loopback
''' ports. WaitFor then pumps the UI thread until the BeginInvoke from the receive callback has
''' applied each datagram. Port 7777 + i reaches receiver i.
''' </summary>
<Collection("Forms")>
Public Class Form2Tests
    ''' <summary>
    ''' Opens Form2 through Form1's 受信モード, as the program does.
    ''' </summary>
    Private Function OpenForm2() As Global.UniShiftTimer5.Form2
        Dim parent = OpenForm1()
        parent.Button5.PerformClick()
        ' The parent is gone, so the receiver is found through Application.OpenForms.
        Assert.True(parent.IsDisposed)
        Return Application.OpenForms.OfType(Of Global.UniShiftTimer5.Form2)().Single()
    End Function

    <Fact>
    Sub ReceiveModeShowsTheTextsTurnAndCountdownOfChannelA()
        Dim f = OpenForm2()
        Try
            Send(7777, "あ")
            Send(7780, "d")
            Assert.True(WaitFor(Function() f.TextBox1.Text = "あ" AndAlso f.TextBox4.Text = "d"))

            ' Four in pairs, second turn: boxes 3 and 4 active, box 4 shown and box 3 moved left.
            Send(7781, "01")
            Assert.True(WaitFor(Function() f.TextBox4.Visible))
            Assert.Equal({Color.LightBlue, Color.LightBlue, Color.Orange, Color.Orange}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor, f.TextBox4.BackColor})
            Assert.Equal(9, f.TextBox3.Left)
            ' Three solo, third turn: box 4 hidden again and box 3 back under the gap.
            Send(7781, "11")
            Assert.True(WaitFor(Function() Not f.TextBox4.Visible))
            Assert.Equal({Color.LightBlue, Color.LightBlue, Color.Orange}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
            Assert.Equal(46, f.TextBox3.Left)

            Send(7782, "7")
            Assert.True(WaitFor(Function() f.Label6.Text = "7"))
            ' The minutes arrive first, so that 200 loads 07:00 from MinuteSet.
            Send(7781, "200")
            Assert.True(WaitFor(Function() f.TimerS.Enabled))
            Assert.Equal("07:00", f.Label1.Text & ":" & f.Label2.Text)
            RaiseTick(f.TimerS)
            Assert.Equal("06:59", f.Label1.Text & ":" & f.Label2.Text)
            Send(7781, "201")
            Assert.True(WaitFor(Function() Not f.TimerS.Enabled))
            ' With the timer stopped, 101 alone sets 7 - 1 = 6 minutes and 59 seconds.
            Send(7781, "101")
            Assert.True(WaitFor(Function() f.Label2.Text = "59" AndAlso f.Label1.Text = "06"))
            Send(7781, "203")
            Assert.True(WaitFor(Function() f.Label1.Text = "07" AndAlso f.Label2.Text = "00"))
            Assert.False(f.TimerS.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Sub ChangingTheChannelMovesToItsPorts()
        Dim f = OpenForm2()
        Try
            f.ComboBox1.SelectedIndex = 2
            Send(7777, "old")
            Send(7977, "new")
            Assert.True(WaitFor(Function() f.TextBox1.Text = "new"))
            ' One more pump lets anything still queued run first, so a late "old" would replace
            ' "new" before the check.
            Application.DoEvents()
            Assert.Equal("new", f.TextBox1.Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
