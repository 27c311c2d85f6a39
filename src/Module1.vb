''' <summary>
''' Declares the native Tcp_Qu_RW entry point that Form1's handlers call.
''' </summary>
Module Module1
  Public Declare Function Tcp_Qu_RW Lib "Qtvb_dll.dll" Alias "_Tcp_Qu_RW@12" (ByVal iPort As Integer, ByRef pbIp As Byte, ByRef pbData As Byte) As Boolean
End Module
