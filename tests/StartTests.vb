''' <summary>
''' Checks Form1's opening state on channel A: title, first three-people turn with box 4 hidden,
''' 05:00, and the minutes already sent.
''' </summary>
<Collection("Forms")>
Public Class StartTests
    <Fact>
    Sub Form1StartsOnChannelAWithTheFirstTurnAndSendsTheMinutes()
        WithForm1(0, Sub(f, listener)
            Assert.Equal("UniTimer5(親)", f.Text)
            Assert.NotNull(f.Icon)
            Assert.Equal("A", f.ComboBox1.Text)
            Assert.Equal("05 : 00", f.Label1.Text & " " & f.Label55.Text & " " & f.Label2.Text)
            Assert.Equal({Color.Orange, Color.Orange, Color.LightBlue}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
            Assert.False(f.TextBox4.Visible)
            ' The minute setting goes out on port index 5 at startup.
            Assert.Equal("5", listener.Collect()(5).Last())
        End Sub)
    End Sub
End Class
