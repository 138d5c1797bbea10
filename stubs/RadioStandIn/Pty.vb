' Stand-in for the DTX radio (a device), not part of the DTXP2-PCPS program.
' The serial line: a pseudo-terminal opened through libc. The stand-in reads and writes the master;
' it keeps the slave open itself (so the master never sees EIO when the program closes the port)
' and links the slave's path as ./COM<n> in the working folder.
Module Pty
    <StructLayout(LayoutKind.Sequential)>
    Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    Declare Function posix_openpt Lib "libc" (flags As Integer) As Integer
    Declare Function grantpt Lib "libc" (fd As Integer) As Integer
    Declare Function unlockpt Lib "libc" (fd As Integer) As Integer
    Declare Function ptsname Lib "libc" (fd As Integer) As IntPtr
    Declare Ansi Function open Lib "libc" (path As String, flags As Integer) As Integer
    Declare Function read Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    Declare Function write Lib "libc" (fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    Declare Function tcgetattr Lib "libc" (fd As Integer, termios As Byte()) As Integer
    Declare Sub cfmakeraw Lib "libc" (termios As Byte())
    Declare Function tcsetattr Lib "libc" (fd As Integer, act As Integer, termios As Byte()) As Integer
    Declare Function fcntl Lib "libc" (fd As Integer, cmd As Integer, arg As Integer) As Integer
    Declare Function poll Lib "libc" (ByRef fds As PollFd, nfds As ULong, timeout As Integer) As Integer
    Declare Ansi Function symlink Lib "libc" (target As String, linkpath As String) As Integer
    Declare Ansi Function unlink Lib "libc" (path As String) As Integer
    Declare Ansi Function rename Lib "libc" (oldpath As String, newpath As String) As Integer

    Const O_RDWR = 2, O_NOCTTY = &H100, O_NONBLOCK = &H800, F_SETFL = 4, POLLIN As Short = 1, POLLOUT As Short = 4

    Public Master As Integer = -1
    Private slave As Integer = -1

    ' Opens the pty, makes both ends raw, and links the slave as linkName. Returns the slave path.
    Function OpenPty(linkName As String) As String
        Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If Master < 0 OrElse grantpt(Master) <> 0 OrElse unlockpt(Master) <> 0 Then Throw New IOException("cannot open a pseudo-terminal")
        Dim name = Marshal.PtrToStringAnsi(ptsname(Master))
        slave = open(name, O_RDWR Or O_NOCTTY)
        If slave < 0 Then Throw New IOException("cannot open " & name)
        Dim t(511) As Byte ' larger than any struct termios
        For Each fd In {slave, Master}
            If tcgetattr(fd, t) = 0 Then cfmakeraw(t) : tcsetattr(fd, 0, t)
        Next
        fcntl(Master, F_SETFL, O_NONBLOCK)
        unlink(linkName)
        If symlink(name, linkName) <> 0 Then Throw New IOException("cannot link " & linkName)
        Return name
    End Function

    ' Waits up to timeoutMs for input; returns the number of bytes read into buf (0 on timeout).
    Function ReadSome(buf As Byte(), timeoutMs As Integer) As Integer
        Dim p As New PollFd With {.Fd = Master, .Events = POLLIN}
        If poll(p, 1, timeoutMs) <= 0 Then Return 0
        Dim n = read(Master, buf, New IntPtr(buf.Length)).ToInt32()
        If n < 0 Then Threading.Thread.Sleep(50) : Return 0
        Return n
    End Function

    ' Writes all of data at once; what the other end leaves unread for a second is dropped.
    Sub WriteAll(data As Byte())
        Do While data.Length > 0
            Dim n = write(Master, data, New IntPtr(data.Length)).ToInt32()
            If n > 0 Then
                Dim rest(data.Length - n - 1) As Byte
                Array.Copy(data, n, rest, 0, rest.Length)
                data = rest
            Else
                Dim p As New PollFd With {.Fd = Master, .Events = POLLOUT}
                If poll(p, 1, 1000) <= 0 Then Console.Error.WriteLine("tx: dropped " & data.Length & " bytes") : Return
            End If
        Loop
    End Sub

    ' Replaces path with data in one step, so a reader never sees a half-written file.
    Sub SaveFile(path As String, data As Byte())
        File.WriteAllBytes(path & ".tmp", data)
        rename(path & ".tmp", path)
    End Sub
End Module
