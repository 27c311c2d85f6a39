/* Stand-in for the lamp maker's Windows DLL Qtvb_dll.dll, built as libQtvb_dll.so; Mono maps the
   DLL's name and its entry _Tcp_Qu_RW@12 to it through the dllmap in WindowsApplication1.exe.config.
   Tcp_Qu_RW connects to ip[0..3]:port, sends data[0..7] (data[0] is 1 to write the lamp pattern
   of data[2..7], 0 to ask for the state), reads the tower's 8-byte answer back into data, and
   returns nonzero on success, 0 when it cannot connect, send or read. */
#include <arpa/inet.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

int Tcp_Qu_RW(int port, unsigned char *ip, unsigned char *data)
{
    struct sockaddr_in tower = {0};
    int s = socket(AF_INET, SOCK_STREAM, 0), got = 0, n = 0;
    if (s < 0)
        return 0;
    tower.sin_family = AF_INET;
    tower.sin_port = htons(port);
    memcpy(&tower.sin_addr, ip, 4);
    if (connect(s, (struct sockaddr *)&tower, sizeof tower) == 0 && send(s, data, 8, 0) == 8)
        while (got < 8 && (n = recv(s, data + got, 8 - got, 0)) > 0)
            got += n;
    close(s);
    return got == 8;
}
