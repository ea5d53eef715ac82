Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Receive-mode form. It listens on the six ports of the chosen channel and shows what a parent on
''' the same channel sends: the box texts, the turn colours and layout, the minute setting and the
''' countdown.
''' </summary>
Public Class Form2
    Dim MinuteSet As Short = 5
    Dim MinuteLeft As Short = 0
    Dim SecondCount As Short = 0
    Dim ActiveCl As Color = Color.Orange
    Dim NonactiveCl As Color = Color.LightBlue
    ''' <summary>
    ''' Receiver i listens on Port1 + i of the channel, as in Form1: 0 to 3 the box texts, 4 the
    ''' turn and timer codes, 5 the minute setting.
    ''' </summary>
    Dim udpClients(5) As UdpClient
    ''' <summary>
    ''' The active boxes for each turn code "00" to "11", as Form1.ChangeBkColor colours them.
    ''' </summary>
    Dim TurnPatterns() As String = {"1100", "0011", "1000", "0100", "0010", "0001", "110", "011", "101", "100", "010", "001"}

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turn 0 of the parent's startup mode, three people in pairs.
        ShowTurn(6)
        ' Setting the index raises SelectedIndexChanged, which opens the first channel's ports.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        CloseReceivers()
    End Sub

    Private Sub CloseReceivers()
        For Each uc As UdpClient In udpClients
            If uc IsNot Nothing Then uc.Close()
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Each channel step adds 100 to all six ports, as in Form1, so index 2 listens on 7977 to
        ' 7982.
        CloseReceivers()
        For i As Integer = 0 To 5
            udpClients(i) = New UdpClient(7777 + 100 * ComboBox1.SelectedIndex + i)
            udpClients(i).BeginReceive(AddressOf ReceiveCallback, udpClients(i))
        Next
    End Sub

    ''' <summary>
    ''' This runs off the UI thread. What arrives is handed to the UI thread, and the receiver then
    ''' waits for the next datagram until it is closed.
    ''' </summary>
    Private Sub ReceiveCallback(ar As IAsyncResult)
        Dim uc As UdpClient = CType(ar.AsyncState, UdpClient)
        Dim remote As IPEndPoint = Nothing
        Try
            Dim msg As String = Encoding.UTF8.GetString(uc.EndReceive(ar, remote))
            Me.BeginInvoke(New Action(Of Integer, String)(AddressOf Received), Array.IndexOf(udpClients, uc), msg)
            uc.BeginReceive(AddressOf ReceiveCallback, uc)
        Catch e As ObjectDisposedException
            ' The channel changed or the form closed.
        End Try
    End Sub

    Private Sub Received(index As Integer, msg As String)
        ' A receiver closed by a channel change is no longer in udpClients, and its index is -1.
        Select Case index
            Case 0 To 3
                Boxes()(index).Text = msg
            Case 4
                ReceiveCode(msg)
            Case 5
                MinuteSet = Convert.ToInt16(msg)
                Label6.Text = msg
        End Select
    End Sub

    Private Sub ReceiveCode(code As String)
        Select Case code
            Case "200"
                MinuteLeft = MinuteSet
                SecondCount = 0
                ShowTime()
                TimerS.Enabled = True
            Case "201"
                TimerS.Enabled = False
            Case "202"
                TimerS.Enabled = True
            Case "203"
                TimerS.Enabled = False
                MinuteLeft = MinuteSet
                SecondCount = 0
                ShowTime()
            Case "101"
                ' The parent's turn rolled over, as in Form1.TimerS_Tick.
                MinuteLeft = MinuteSet - 1
                SecondCount = 59
                ShowTime()
            Case Else
                ShowTurn(CInt(code))
        End Select
    End Sub

    Private Sub ShowTurn(code As Integer)
        ' Codes 0 to 5 are for four people and 6 to 11 for three, laid out as
        ' Form1.CheckBox3_CheckedChanged does.
        Dim four As Boolean = code <= 5
        TextBox4.Visible = four
        TextBox4.Enabled = four
        TextBox3.Left = If(four, 9, 46)
        For i As Integer = 0 To TurnPatterns(code).Length - 1
            Boxes()(i).BackColor = If(TurnPatterns(code)(i) = "1"c, ActiveCl, NonactiveCl)
        Next
    End Sub

    Private Function Boxes() As TextBox()
        Return {TextBox1, TextBox2, TextBox3, TextBox4}
    End Function

    Private Sub TimerS_Tick(sender As Object, e As EventArgs) Handles TimerS.Tick
        SecondCount -= 1
        If SecondCount < 0 Then
            MinuteLeft -= 1
            SecondCount = 59
            If MinuteLeft < 0 Then MinuteLeft = MinuteSet - 1
        End If
        ShowTime()
    End Sub

    Private Sub ShowTime()
        Label1.Text = Format(MinuteLeft, "00")
        Label2.Text = Format(SecondCount, "00")
    End Sub
End Class
