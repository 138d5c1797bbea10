' Stand-in for the DTX radio (a device), not part of the DTXP2-PCPS program.
'
' It plays the radio on a pseudo-terminal so that the program, and tests, can talk to it as to a
' serial port. Start it in the folder where the program looks for its port (the program's working
' directory; Mono opens "COM3" as a file there):
'     mono RadioStandIn.exe [n] [--vhf]
' n (default 3) names the link ./COM<n> to the pty's slave (an existing one is replaced); --vhf
' seeds a VHF DTX-160-0BN6D (150-174 MHz) instead of the UHF DTX-460-GBN6D (450-470 MHz).
' It prints "ready COM<n> /dev/pts/N" on stdout once it listens, and logs each received command
' line on stderr ("rx: ..."). Its state, for tests to inspect, is kept in the working folder:
'     radio_eeprom.bin, radio_ram.bin  the 6145-byte EEPROM and RAM images, rewritten after each change
'     radio_flash.bin                  bootloader pages: word address A at byte offset A*3/2, &HFF unwritten
' Text mode answers each CR with one write: the echo of the line (with its CR), the payload, CR LF
' (Radio.vb); LF is ignored. After *77 it takes binary bootloader frames (02/03 A2 A1 A0 ...) and
' goes back to text mode when a byte other than 02/03 starts a frame (e.g. "*" or CR) or after
' IdleSeconds without input. The program's serial port needs LD_PRELOAD=../libptyioctl.so.
Module Program
    Const IdleSeconds = 8 ' the program pauses about 3.7 s between bootloader frames (ReadPage)

    Function Main(args As String()) As Integer
        Dim port = 3, vhf = False
        For Each a In args
            If a = "--vhf" OrElse a.ToLowerInvariant() = "vhf" Then
                vhf = True
            ElseIf IsNumeric(a) Then
                port = CInt(a)
            End If
        Next
        Dim radio As New Radio(vhf)
        Dim slaveName = OpenPty("COM" & port)
        Console.WriteLine("ready COM" & port & " " & slaveName)
        Console.Out.Flush()

        Dim buf(8191) As Byte, line As New List(Of Byte), frame As New List(Of Byte)
        Dim lastInput = DateTime.Now
        Do
            Dim n = ReadSome(buf, 500)
            If n = 0 Then
                If radio.BootMode AndAlso (DateTime.Now - lastInput).TotalSeconds > IdleSeconds Then
                    Console.Error.WriteLine("boot: idle, back to text mode" & If(frame.Count > 0, " (dropped " & frame.Count & " bytes)", ""))
                    radio.BootMode = False : frame.Clear()
                End If
                Continue Do
            End If
            lastInput = DateTime.Now
            For i = 0 To n - 1
                Dim b = buf(i)
                If radio.BootMode Then
                    If frame.Count > 0 OrElse b = 2 OrElse b = 3 Then
                        frame.Add(b)
                        If frame.Count = If(frame(0) = 3, 4 + 1536, 4) Then
                            WriteAll(radio.BootFrame(frame.ToArray()))
                            frame.Clear()
                        End If
                        Continue For
                    End If
                    Console.Error.WriteLine("boot: back to text mode")
                    radio.BootMode = False
                End If
                If b = 10 Then Continue For
                line.Add(b)
                If b = 13 Then
                    Console.Error.WriteLine("rx: " & Printable(line))
                    WriteAll(radio.Handle(line.ToArray()))
                    line.Clear()
                End If
            Next
        Loop
    End Function

    Function Printable(bytes As List(Of Byte)) As String
        Dim s = ""
        For Each b In bytes
            s &= If(b >= 32 AndAlso b < 127, ChrW(b).ToString(), "<" & b.ToString("X2") & ">")
        Next
        Return s
    End Function
End Module
