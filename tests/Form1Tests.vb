' Each test clicks a button of Form1, which calls Tcp_Qu_RW through the stubs/ library over TCP.
Public Class Form1Tests
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' Under the test host Mono reads no exe config for My.Settings, so the test points the
        ' tower address at this machine itself.
        Global.WindowsApplication1.My.MySettings.Default("TowerAddress") = "127.0.0.1"
        form.Show()
    End Sub

    ' Plays the tower on 127.0.0.1 port 20000 for one packet, answering with state; returns the
    ' packet it received.
    Private Function ClickWithTower(ByVal button As Windows.Forms.Button, ByVal state As Byte()) As Byte()
        Dim tower As New TcpListener(IPAddress.Loopback, 20000)
        tower.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        tower.Start()
        Dim received = Task.Run(Function()
                                    Using client = tower.AcceptTcpClient(), stream = client.GetStream()
                                        Dim packet = New IO.BinaryReader(stream).ReadBytes(8)
                                        stream.Write(state, 0, 8)
                                        Return packet
                                    End Using
                                End Function)
        Try
            button.PerformClick()
        Finally
            tower.Stop()
        End Try
        Return received.Result
    End Function

    <Fact>
    Public Sub LampWriteSendsThePattern()
        Assert.Equal(New Byte() {1, 0, 1, 2, 100, 1, 2, 2}, ClickWithTower(form.Button3, New Byte(7) {}))
        Assert.Equal(" Send Success", form.Text1.Text)
    End Sub

    <Fact>
    Public Sub AllOffSendsZeros()
        Assert.Equal(New Byte() {1, 0, 0, 0, 0, 0, 0, 0}, ClickWithTower(form.Button2, New Byte(7) {}))
        Assert.Equal(" All_off", form.Text1.Text)
    End Sub

    <Fact>
    Public Sub ReadStateShowsTheAnsweredState()
        Assert.Equal(0, ClickWithTower(form.Button4, New Byte() {0, 0, 1, 2, 0, 0, 0, 1})(0))
        Assert.Equal(" R-ON/Y-BLINK/Sound-ON/", form.Text1.Text)
        Assert.Equal(0, ClickWithTower(form.Button4, New Byte() {0, 0, 0, 1, 0, 0, 0, 0})(0))
        Assert.Equal(" R-OFF/Y-ON/Sound-OFF/", form.Text1.Text)
    End Sub

    <Fact>
    Public Sub NoTowerGivesErrors()
        form.Button3.PerformClick()
        Assert.Equal(" Send Error", form.Text1.Text)
        form.Button2.PerformClick()
        Assert.Equal(" Send Error", form.Text1.Text)
        form.Button4.PerformClick()
        Assert.Equal("Connect error", form.Text1.Text)
    End Sub
End Class
