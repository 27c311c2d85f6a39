''' <summary>
''' Sends byte commands to the device at My.Settings.TowerAddress on port 20000 through Tcp_Qu_RW
''' and shows the result in Text1. Each click builds its own 16-byte buffer and 5-byte address array
''' and passes their first elements. Button3 and Button2 send fixed patterns, and Button4 decodes
''' bytes 2, 3 and 7 of its buffer after the call.
''' </summary>
Public Class Form1
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim iRet As Boolean
        ' Mydata(15) declares 16 bytes, indices 0 to 15; only 0 to 7 are set here, and the rest
        ' stay zero.
        Dim Mydata(15) As Byte
        Dim ip(4) As Byte
        Mydata(0) = 1
        Mydata(1) = 0
        Mydata(2) = 1
        Mydata(3) = 2
        Mydata(4) = 100 ' 亮度
        Mydata(5) = 1
        Mydata(6) = 2
        Mydata(7) = 2
        ' An IPv4 address gives 4 bytes, which fit the 5-byte ip array. A 16-byte IPv6 address
        ' makes CopyTo throw, and an unparsable setting makes Parse throw, both before anything is
        ' sent.
        System.Net.IPAddress.Parse(My.Settings.TowerAddress).GetAddressBytes().CopyTo(ip, 0)
        ' Port 20000 is repeated in all three handlers, so keep it in step; the device address
        ' comes from My.Settings.TowerAddress.
        iRet = Tcp_Qu_RW(20000, ip(0), Mydata(0))
        If iRet Then
            Text1.Text = " Send Success"
        Else
            Text1.Text = " Send Error"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim iRet As Boolean
        Dim Mydata(15) As Byte
        Dim ip(4) As Byte
        Mydata(0) = 1
        Mydata(1) = 0
        Mydata(2) = 0
        Mydata(3) = 0
        Mydata(4) = 0
        Mydata(5) = 0
        Mydata(6) = 0
        Mydata(7) = 0
        System.Net.IPAddress.Parse(My.Settings.TowerAddress).GetAddressBytes().CopyTo(ip, 0)
        iRet = Tcp_Qu_RW(20000, ip(0), Mydata(0))
        If iRet Then
            Text1.Text = " All_off"
        Else
            Text1.Text = " Send Error"
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim iRet As Boolean
        Dim data(15) As Byte
        Dim ipdata(4) As Byte
        Dim st As String
        data(0) = &H0
        data(1) = &H0
        System.Net.IPAddress.Parse(My.Settings.TowerAddress).GetAddressBytes().CopyTo(ipdata, 0)
        ' data is passed ByRef, and the code below treats its bytes after the call as the device's
        ' reply.
        iRet = Tcp_Qu_RW(20000, ipdata(0), data(0))
        st = " "
        If iRet Then
            ' Any value other than 0 or 1 reads as blink; for example data(2)=1, data(3)=2,
            ' data(7)=0 gives " R-ON/Y-BLINK/Sound-OFF/".
            If (data(2) = 0) Then
                st = st + "R-OFF/"
            ElseIf (data(2) = 1) Then
                st = st + "R-ON/"
            Else
                st = st + "R-BLINK/"
            End If
            If (data(3) = 0) Then
                st = st + "Y-OFF/"
            ElseIf (data(3) = 1) Then
                st = st + "Y-ON/"
            Else
                st = st + "Y-BLINK/"
            End If
            If (data(7) = 0) Then
                st = st + "Sound-OFF/"
            Else
                st = st + "Sound-ON/"
            End If
        Else
            st = "Connect error"
        End If
        Text1.Text = st
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

End Class
