' A Windows Forms turn timer that counts each turn down in minutes and seconds, marks which player
' text boxes are active by colour, and sends its state as UDP text messages. When the countdown
' passes zero, TurnState advances. ChangeBkColor then recolours the boxes, sends a two-digit
' layout code on Port5 and calls synctyper to send each box's text on Port1 to Port4. The buttons
' send three-digit status codes on Port5, and the minute setting goes out on Port6. ComboBox1
' picks a channel that shifts all six ports together, and a single UdpClient is shared by every
' send.
Imports System.Net.Sockets
Imports System.Text

Public Class Form1
    Dim MinuteSet As Short = 5
    Dim MinuteLeft As Short = 0
    Dim SecondCount As Short = 0
    ''' <summary>
    ''' TurnState only ever grows here, and ChangeBkColor reduces it with Mod, so only its remainder
    ''' decides the layout.
    ''' </summary>
    Dim TurnState As Integer = 0
    ''' <summary>
    ''' With Coop = 2, two boxes are active at once; with Coop = 1, one box is active. Members is 3
    ''' or 4, set by CheckBox3.
    ''' </summary>
    Dim Coop As Short = 2
    Dim Members As Short = 3
    Dim udpClient As UdpClient = Nothing
    ''' <summary>
    ''' These are the channel 0 ports. Each ComboBox1 index adds 100 to all six. Port1 to Port4
    ''' carry box text, Port5 carries layout and status codes, and Port6 carries the minute setting.
    ''' </summary>
    Dim Port1 As Integer = 7777
    Dim Port2 As Integer = 7778
    Dim Port3 As Integer = 7779
    Dim Port4 As Integer = 7780
    Dim Port5 As Integer = 7781
    Dim Port6 As Integer = 7782
    Dim ActiveCl As Color = Color.Orange
    Dim NonactiveCl As Color = Color.LightBlue

    ''' <summary>
    ''' Moves every port up one channel. ComboBox1_SelectedIndexChanged calls it once per index step
    ''' after resetting the ports to their base values.
    ''' </summary>
    Private Sub ChngUpCh()
        Port1 = Port1 + 100
        Port2 = Port2 + 100
        Port3 = Port3 + 100
        Port4 = Port4 + 100
        Port5 = Port5 + 100
        Port6 = Port6 + 100
    End Sub
    ''' <summary>
    ''' Moves every port down one channel, the inverse of ChngUpCh.
    ''' </summary>
    Private Sub ChngDnCh()
        Port1 = Port1 - 100
        Port2 = Port2 - 100
        Port3 = Port3 - 100
        Port4 = Port4 - 100
        Port5 = Port5 - 100
        Port6 = Port6 - 100
    End Sub
    ''' <summary>
    ''' TextBox4's text is sent on Port4 even when the box is hidden in three-member mode.
    ''' </summary>
    Private Sub synctyper()
        SendMsg(TextBox1.Text, Port1)
        SendMsg(TextBox2.Text, Port2)
        SendMsg(TextBox3.Text, Port3)
        SendMsg(TextBox4.Text, Port4)
    End Sub

    ''' <summary>
    ''' Picks one of ten layouts from Members, Coop and TurnState and sends that layout's code ("00"
    ''' to "11") on Port5. For example, Members = 3, Coop = 2 and TurnState = 4 gives 4 Mod 3 = 1,
    ''' so boxes 2 and 3 are active and "07" is sent.
    ''' </summary>
    Private Sub ChangeBkColor()
        If Members = 4 Then
            If Coop = 2 Then
                ' Four members in pairs alternate: even turns make boxes 1 and 2 active, odd turns
                ' boxes 3 and 4.
                Select Case TurnState Mod 2
                    Case 0
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("00", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        TextBox4.BackColor = ActiveCl
                        SendMsg("01", Port5)
                End Select
            ElseIf Coop = 1 Then
                Select Case TurnState Mod 4
                    Case 0
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("02", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("03", Port5)
                    Case 2
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("04", Port5)
                    Case 3
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = ActiveCl
                        SendMsg("05", Port5)
                End Select
            End If
        ElseIf Members = 3 Then
            If Coop = 2 Then
                ' Three members in pairs rotate through the pairs 1+2, 2+3 and 1+3.
                Select Case TurnState Mod 3
                    Case 0
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("06", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("07", Port5)
                    Case 2
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("08", Port5)
                End Select
            ElseIf Coop = 1 Then
                Select Case TurnState Mod 3
                    Case 0
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("09", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("10", Port5)
                    Case 2
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("11", Port5)
                End Select
            End If
        End If

        ' Runs after every recolour, so receivers get the box text along with each layout code.
        Call synctyper()

    End Sub

    ''' <summary>
    ''' The starting colours match the default layout (Members = 3, Coop = 2, TurnState = 0), but
    ''' nothing is sent here. Setting SelectedIndex to 0 runs ComboBox1_SelectedIndexChanged, which
    ''' puts the ports on channel 0.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label2.ForeColor = Color.Black
        Button2.Enabled = False
        TextBox1.BackColor = ActiveCl
        TextBox2.BackColor = ActiveCl
        TextBox3.BackColor = NonactiveCl
        TextBox4.BackColor = NonactiveCl

        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If
    End Sub


    ''' <summary>
    ''' The text is encoded as UTF-8, and the byte count passed to BeginSend is the encoded length.
    ''' </summary>
    Private Sub SendMsg(TxtMsg As String, TgtPort As Integer)
        Dim msg As Byte() = Encoding.UTF8.GetBytes(TxtMsg)
        If udpClient Is Nothing Then udpClient = New UdpClient()
        ' Sends go to the SendAddress setting (broadcast by default) and are asynchronous. The one
        ' UdpClient is created on first use and reused for every port.
        udpClient.BeginSend(msg, msg.Length, My.Settings.SendAddress, TgtPort, AddressOf SendCallback, udpClient)
    End Sub

    ''' <summary>
    ''' StartBtn has already synced through ChangeBkColor, so the box text is sent a second time
    ''' here.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        StartBtn()
        Call synctyper()
    End Sub


    ''' <summary>
    ''' Runs when an asynchronous send finishes. Socket errors, and a client closed while a send was
    ''' still pending, are written to the console instead of being raised.
    ''' </summary>
    Private Sub SendCallback(ar As IAsyncResult)
        Dim uc As UdpClient = CType(ar.AsyncState, UdpClient)
        Try
            uc.EndSend(ar)
        Catch e As SocketException
            Console.WriteLine("送信エラー({0}/{1})", e.Message, e.ErrorCode)
        Catch e As ObjectDisposedException
            Console.WriteLine("Socketは閉じられています。")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ResumeBtn()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        StopBtn()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Call NextBtn()
    End Sub

    ''' <summary>
    ''' SecondCount goes below zero to signal a rollover. From 5:00, the first tick gives 4:59. From
    ''' 0:00, the next tick gives MinuteLeft = -1, which resets to MinuteSet - 1 with 59 seconds, so
    ''' each turn lasts MinuteSet × 60 ticks. Label1 is only rewritten when the minute changes.
    ''' </summary>
    Private Sub TimerS_Tick(sender As Object, e As EventArgs) Handles TimerS.Tick
        SecondCount -= 1
        If SecondCount < 0 Then
            MinuteLeft -= 1
            SecondCount = 59
            If MinuteLeft < 0 Then
                MinuteLeft = MinuteSet - 1
                TurnState = TurnState + 1
                ChangeBkColor()
                SendMsg("101", Port5)

            End If
            Label1.Text = Format(MinuteLeft, "00")
        End If
        Label2.Text = Format(SecondCount, "00")
    End Sub

    ''' <summary>
    ''' Only fires when the seconds text actually changes. In the last minute, 30 seconds turns the
    ''' digits red and the form gold, and 0 turns the form red. At 55 seconds into the next turn's
    ''' first minute, the normal colours return.
    ''' </summary>
    Private Sub Label2_TextChanged(sender As Object, e As EventArgs) Handles Label2.TextChanged
        If SecondCount = 30 And MinuteLeft = 0 Then
            Label2.ForeColor = Color.Red
            Me.BackColor = Color.Gold
        ElseIf SecondCount = 0 And MinuteLeft = 0 Then
            Label2.ForeColor = Color.Black
            Me.BackColor = Color.Red
        ElseIf SecondCount = 55 And MinuteLeft = MinuteSet - 1 Then
            Label2.ForeColor = Color.Black
            Me.BackColor = Color.WhiteSmoke
        End If

    End Sub

    ''' <summary>
    ''' The new value is sent at once, but a running countdown only uses it at the next turn
    ''' rollover or start.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        MinuteSet = Convert.ToInt16(Me.NumericUpDown1.Value)
        SendMsg(MinuteSet.ToString, Port6)
    End Sub

    ''' <summary>
    ''' TextBox3 is moved left or right so the visible boxes stay centred. Recolouring also resends
    ''' the layout and text.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Members = 4
            TextBox4.Visible = True
            TextBox4.Enabled = True
            TextBox3.Left = 9
        Else
            Members = 3
            TextBox4.Visible = False
            TextBox4.Enabled = False
            TextBox3.Left = 46
        End If

        ChangeBkColor()
    End Sub

    ''' <summary>
    ''' Checked means one player at a time (Coop = 1); unchecked means pairs (Coop = 2).
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Coop = 1
        Else
            Coop = 2
        End If

        ChangeBkColor()
    End Sub
    ''' <summary>
    ''' SecondCount keeps its old value (0 at first and after StopBtn), so the first tick shows
    ''' MinuteSet - 1 with 59 seconds. Button5 and ComboBox1 are disabled, so the form and channel
    ''' cannot change while the timer runs.
    ''' </summary>
    Private Sub StartBtn()
        MinuteLeft = MinuteSet
        SendMsg(MinuteSet.ToString, Port6)
        Label1.Text = Format(MinuteLeft, "00")
        Label2.Text = Format(SecondCount, "00")
        TimerS.Enabled = True
        Button5.Enabled = False
        ComboBox1.Enabled = False
        ChangeBkColor()
        Button2.Enabled = True
        Button1.Enabled = False


        SendMsg("200", Port5)

    End Sub
    ''' <summary>
    ''' Toggles the timer. The status code sent tells receivers whether it paused (201) or resumed
    ''' (202).
    ''' </summary>
    Private Sub ResumeBtn()
        If TimerS.Enabled = True Then
            TimerS.Enabled = False
            Button2.Text = "再開"
            SendMsg("201", Port5)
        Else
            TimerS.Enabled = True
            Button2.Text = "一時停止"
            SendMsg("202", Port5)
        End If
    End Sub

    ''' <summary>
    ''' Resets the countdown and the colours but not TurnState, so the next start continues the
    ''' rotation where it stopped.
    ''' </summary>
    Private Sub StopBtn()
        Me.BackColor = Color.WhiteSmoke
        Button2.Text = "一時停止"
        TimerS.Enabled = False
        Button5.Enabled = True
        ComboBox1.Enabled = True

        MinuteLeft = MinuteSet
        Label1.Text = Format(MinuteLeft, "00")
        SecondCount = 0
        Label2.Text = Format(SecondCount, "00")
        Button2.Enabled = False
        Button1.Enabled = True

        ChangeBkColor()

        Label2.ForeColor = Color.Black
        ' Setting Label2.Text can fire Label2_TextChanged, so the form colour is set again after
        ' that update.
        Me.BackColor = Color.WhiteSmoke

        SendMsg("203", Port5)

    End Sub
    ''' <summary>
    ''' Advances one turn by hand without touching the countdown.
    ''' </summary>
    Private Sub NextBtn()
        TurnState += 1
        ChangeBkColor()
    End Sub

    ''' <summary>
    ''' Does nothing until a turn has passed (TurnState &gt; 0). After that, "3" sets TurnState to
    ''' 2. CInt throws if the text is not a number.
    ''' </summary>
    Private Sub TurnStateAdd(addnum As String)
        If TurnState > 0 Then TurnState = CInt(addnum) - 1
    End Sub

    ''' <summary>
    ''' The shared client is closed before Form2 opens, since this form is closing.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If
        Dim frm2 As New Form2()
        frm2.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ports are reset first so the shifts do not pile up. Index 3 gives Port1 = 8077 and Port6 =
    ''' 8082, and an index outside 0 to 6 leaves channel 0.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Port1 = 7777
        Port2 = 7778
        Port3 = 7779
        Port4 = 7780
        Port5 = 7781
        Port6 = 7782

        Select Case ComboBox1.SelectedIndex
            Case 0

            Case 1
                Call ChngUpCh()
            Case 2
                Call ChngUpCh()
                Call ChngUpCh()
            Case 3
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
            Case 4
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
            Case 5
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
            Case 6
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
                Call ChngUpCh()
        End Select

    End Sub

    ''' <summary>
    ''' If the dialog is cancelled, the colour stays the same, but the boxes are still recoloured
    ''' and the layout resent.
    ''' </summary>
    Private Sub 色設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 色設定ToolStripMenuItem.Click
        Dim cd As New ColorDialog()
        cd.Color = ActiveCl
        cd.AllowFullOpen = False
        cd.SolidColorOnly = False

        If cd.ShowDialog() = DialogResult.OK Then

            ActiveCl = cd.Color
        End If

        ChangeBkColor()
    End Sub

    ''' <summary>
    ''' Same as the active colour picker, but for the inactive box colour.
    ''' </summary>
    Private Sub 待機中色設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 待機中色設定ToolStripMenuItem.Click
        Dim cd As New ColorDialog()
        cd.Color = NonactiveCl
        cd.AllowFullOpen = False
        cd.SolidColorOnly = False

        If cd.ShowDialog() = DialogResult.OK Then

            NonactiveCl = cd.Color
        End If

        ChangeBkColor()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
