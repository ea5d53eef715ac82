Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Forms share one display and the channel ports, so their tests run one at a time.
''' </summary>
<CollectionDefinition("Forms", DisableParallelization:=True)>
Public Class FormsCollection
End Class

Friend Module Loopback
    ''' <summary>
    ''' Points the send address at this machine, then makes and shows Form1 as the program does.
    ''' </summary>
    Function OpenForm1() As Global.UniShiftTimer5.Form1
        Global.UniShiftTimer5.My.MySettings.Default("SendAddress") = "127.0.0.1"
        Dim f As Global.UniShiftTimer5.Form1 = Global.UniShiftTimer5.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs a test on Form1 with a listener on the loopback ports of a channel, then closes both.
    ''' </summary>
    Sub WithForm1(channel As Integer, test As Action(Of Global.UniShiftTimer5.Form1, Listener))
        Using listener As New Listener(channel)
            Dim f = OpenForm1()
            Try
                test(f, listener)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    Sub Send(port As Integer, msg As String)
        Using c As New UdpClient()
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(msg)
            c.Send(bytes, bytes.Length, "127.0.0.1", port)
        End Using
    End Sub

    ''' <summary>
    ''' Raises a timer's Tick as one second passing would, without waiting for it.
    ''' </summary>
    Sub RaiseTick(timer As System.Windows.Forms.Timer)
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(timer, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Pumps the UI thread's messages until the condition holds or three seconds pass.
    ''' </summary>
    Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(3)
        While Not condition() AndAlso Date.Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condition()
    End Function
End Module

''' <summary>
''' Listens on the six loopback ports of a channel, as a receiver would.
''' </summary>
Friend Class Listener
    Implements IDisposable
    Private ReadOnly clients As New List(Of UdpClient)

    Sub New(channel As Integer)
        For i As Integer = 0 To 5
            clients.Add(New UdpClient(New IPEndPoint(IPAddress.Loopback, 7777 + 100 * channel + i)))
        Next
    End Sub

    ''' <summary>
    ''' What arrived on Port1 to Port6 (index 0 to 5) since the last call, in order.
    ''' </summary>
    Function Collect() As List(Of String)()
        Thread.Sleep(200)
        Dim got(5) As List(Of String)
        For i As Integer = 0 To 5
            got(i) = New List(Of String)
            Dim remote As IPEndPoint = Nothing
            While clients(i).Available > 0
                got(i).Add(Encoding.UTF8.GetString(clients(i).Receive(remote)))
            End While
        Next
        Return got
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        For Each c As UdpClient In clients
            c.Close()
        Next
    End Sub
End Class
