' Stand-in for the DTX radio (a device), not part of the DTXP2-PCPS program.
' The radio's memory (a 6145-byte image as RAM working copy and EEPROM copy, plus bootloader flash
' pages) and its answers to the text commands. Every reply is computed from this memory.
Public Class Radio
    Public Const ImageSize = 6145
    ' *08 sends "*08" CR and then this many image bytes: 4095 in all, what the pty holds at once.
    Const DumpLength = 4091
    Const PageBytes = 1536

    Public Ram(ImageSize - 1) As Byte
    Public Eeprom(ImageSize - 1) As Byte
    Public Pages As New Dictionary(Of Integer, Byte())
    Public BootMode As Boolean
    Dim firmware As String = "1.200", build As String = "123"
    Dim transmitting, monitor, tempMode As Boolean
    Dim activeChannel, pwrRow, pwrLevel, livePot As Integer
    Dim liveTx, liveRx, liveBalance, liveDeviation As Long

    Sub New(vhf As Boolean)
        Seed(vhf)
        Array.Copy(Ram, Eeprom, ImageSize)
        SaveImages()
        If File.Exists("radio_flash.bin") Then File.Delete("radio_flash.bin")
    End Sub

#Region "Seed"
    ' One radio of the program's model list: a UHF DTX-460 G-band (BNC, narrow, 6 W, 7.5 VDC) on
    ' 450-470 MHz, or with vhf a VHF DTX-160 0-band on 150-174 MHz. Unused bytes stay 0.
    Sub Seed(vhf As Boolean)
        Dim lowMHz = If(vhf, 150, 450), highMHz = If(vhf, 174, 470)
        Ram(0) = &H20 : Ram(1) = &H3 : Ram(2) = &H1     ' audio PA; pre-emphasis, RX squelch; HPF 250
        Ram(4) = 1 : Ram(6) = 2                         ' red LED: TX; green LED: carrier detect
        Ram(22) = 60                                    ' TX timeout, seconds
        PutWord(24, lowMHz * 1000000L, 4) : PutWord(28, highMHz * 1000000L, 4)
        PutHex(&H20, "050008000" & If(vhf, "C", "A") & "0005000A") ' &H24 lock-detect delay &H0A/&H0C
        PutText(44, CStr(lowMHz)) : PutText(50, CStr(highMHz))
        Ram(54) = 120 : Ram(58) = 136                   ' balance at the low / high edge
        PutWord(60, 100 * 3, 2) : PutWord(64, 110 * 3, 2) ' deviation at the low / high edge, times 3
        PutText(&H4E, If(vhf, "10BN6D", "4GBN6D"))
        PutHex(84, If(vhf, "24060160", "24060460"))     ' serial number
        Dim tx = If(vhf, {150.5, 152.0, 154.5275, 156.003125, 160.0, 162.55, 165.0, 170.0},
                         {451.0, 452.5, 455.00625, 457.5, 460.0, 462.5125, 465.0, 468.75})
        Dim rx = If(vhf, {155.5, 152.0, 154.5275, 161.003125, 160.0, 167.55, 165.0, 170.0},
                         {456.0, 457.5, 455.00625, 462.5, 460.0, 467.5125, 465.0, 468.75})
        For c = 0 To 7
            Dim b = 136 + 80 * c
            PutText(b, Format(Math.Round(tx(c) * 1000000.0), "000000000"))
            PutText(b + 9, Format(Math.Round(rx(c) * 1000000.0), "000000000"))
            PutWord(b + 48, (10 + 150) * 15, 2) : PutWord(b + 50, (0 + 150) * 15, 2) ' TX / RX ref
            PutWord(b + 56, &H2000, 2) : Ram(b + 58) = 1 ' TX gain 1.25
            PutWord(b + 60, &H4000, 2) : Ram(b + 62) = 2 ' RX gain 2.50
            Ram(b + 64) = 64                             ' PA gain
            PutWord(b + 66, 100, 2) : PutWord(b + 68, 600, 2) ' low / high power, W*100
            PutWord(b + 70, 400, 2) : PutWord(b + 72, 1200, 2)
            PutWord(b + 74, &H10000 - 800, 2) : PutWord(b + 76, &H10000 - 850, 2) ' CD on -80.0, off -85.0 dB
            Ram(b + 78) = Asc("N")                       ' clip filter
        Next
        Interpolate(True) : Interpolate(False)
        Dim levels = {50, 100, 200, 300, 400, 500, 600}
        For i = 0 To levels.Length - 1
            PutWord(1018 + 2 * i, levels(i), 2)
            For r = 0 To 4
                Ram(1044 + 13 * r + i) = CByte(60 + 20 * i + 3 * r)
            Next
        Next
        For r = 0 To 4
            PutWord(1110 + 4 * r, (lowMHz + r * (highMHz - lowMHz) \ 4) * 1000000L, 4)
        Next
        PutWord(1130, 100, 2) : PutWord(1132, 600, 2)   ' common low / high power
        PutWord(1166, &H10000 - 1200, 2) : PutWord(1170, &H10000 - 600, 2) ' CD cal -120.0 / -60.0
        PutHex(&H49A, "03000900")
    End Sub
#End Region

#Region "Image helpers"
    Sub PutWord(addr As Integer, value As Long, size As Integer)
        For i = 0 To size - 1
            Ram(addr + i) = CByte((value >> (8 * i)) And &HFF)
        Next
    End Sub

    Function GetWord(addr As Integer) As Integer
        Return Ram(addr) + 256 * Ram(addr + 1)
    End Function

    Sub PutText(addr As Integer, s As String)
        For i = 0 To s.Length - 1
            Ram(addr + i) = CByte(AscW(s(i)))
        Next
    End Sub

    Sub PutHex(addr As Integer, hex As String)
        For i = 0 To hex.Length \ 2 - 1
            Ram(addr + i) = Convert.ToByte(hex.Substring(2 * i, 2), 16)
        Next
    End Sub

    Function Text(addr As Integer, count As Integer) As String
        Dim s = ""
        For i = 0 To count - 1
            s &= ChrW(Ram(addr + i))
        Next
        Return s
    End Function

    Shared Function IsDec(s As String) As Boolean
        Return s.Length > 0 AndAlso s.Length <= 10 AndAlso Array.TrueForAll(s.ToCharArray(), Function(ch) Char.IsDigit(ch))
    End Function

    Shared Function IsHex(s As String) As Boolean
        Return s.Length > 0 AndAlso Array.TrueForAll(s.ToCharArray(), Function(ch) Uri.IsHexDigit(ch))
    End Function

    Shared Function Hex2(b As Integer) As String
        Return (b And &HFF).ToString("X2")
    End Function

    Function ModelText() As String
        Dim m = Text(&H4E, 6), highPower = m(5) = "H"c
        Return "DTX-" & m(0) & If(highPower, "65-", "60-") & m.Substring(1, If(highPower, 3, 5))
    End Function

    Sub SaveImages()
        SaveFile("radio_eeprom.bin", Eeprom)
        SaveFile("radio_ram.bin", Ram)
    End Sub

    ' Balance (+52) or deviation (+54..55, times 3) of each channel not marked custom, on the
    ' straight line between the values at the low and high alignment edges, by TX frequency.
    Sub Interpolate(balance As Boolean)
        Dim fLow = Val(Text(44, 3)) * 1000000.0, fHigh = Val(Text(50, 3)) * 1000000.0
        Dim vLow = If(balance, Ram(54), GetWord(60) And &H3FF), vHigh = If(balance, Ram(58), GetWord(64) And &H3FF)
        For c = 0 To 7
            Dim b = 136 + 80 * c
            If (Ram(b + If(balance, 53, 55)) And &H80) <> 0 Then Continue For
            Dim t = If(fHigh > fLow, (Val(Text(b, 9)) - fLow) / (fHigh - fLow), 0)
            Dim v = vLow + (vHigh - vLow) * Math.Max(0, Math.Min(1, t))
            If balance Then Ram(b + 52) = CByte(Math.Round(v)) Else SetDeviation(c, 3 * CInt(Math.Round(v / 3)))
        Next
    End Sub

    Sub SetDeviation(c As Integer, v As Integer)
        Dim b = 136 + 80 * c
        Ram(b + 54) = CByte(v And &HFF)
        Ram(b + 55) = CByte((Ram(b + 55) And &HFC) Or ((v >> 8) And 3))
    End Sub

    ' One channel digit (0-7) or all eight channels when there is none (or it is 8).
    Shared Function Channels(s As String) As Integer()
        If s.Length = 1 AndAlso s >= "0" AndAlso s <= "7" Then Return {CInt(s)}
        Return {0, 1, 2, 3, 4, 5, 6, 7}
    End Function
#End Region

#Region "Text commands"
    ' Answers one received line (ending in its CR): the echo of the line, then the payload, then
    ' CR LF. A malformed command gets "Not OK" as payload and changes nothing.
    Function Handle(line As Byte()) As Byte()
        Dim s = ""
        For Each b In line
            If b <> 13 Then s &= ChrW(b)
        Next
        Dim u = s.ToUpperInvariant(), code = If(u.StartsWith("*") AndAlso u.Length >= 3, u.Substring(1, 2), "")
        Dim arg = If(code = "", "", u.Substring(3)), changed = True, tail = vbCrLf
        Dim payload As String = Nothing
        Try
            payload = Command(code, arg, changed, tail)
        Catch ex As Exception
            Console.Error.WriteLine("   error: " & ex.Message)
        End Try
        If payload Is Nothing Then payload = "Not OK" : changed = False
        If changed Then SaveImages()
        Dim reply As New List(Of Byte)(line)
        For Each ch In payload & tail
            reply.Add(CByte(AscW(ch) And &HFF))
        Next
        Return reply.ToArray()
    End Function

    ' Does the work of one command; returns the payload, or Nothing for a malformed command. Sets
    ' changed to False when the RAM and EEPROM images were not touched.
    Function Command(code As String, arg As String, ByRef changed As Boolean, ByRef tail As String) As String
        Dim num = If(IsDec(arg), CLng(arg), -1L)
        Dim val4 = If(arg.Length >= 4 AndAlso IsDec(arg.Substring(0, 4)), CInt(arg.Substring(0, 4)), -1)
        Dim rest = If(arg.Length >= 4, arg.Substring(4), "")
        Select Case code
            Case "00"                                    ' reset: RAM <- EEPROM, live modes off
                Array.Copy(Eeprom, Ram, ImageSize)
                transmitting = False : monitor = False : tempMode = False
                Return vbCrLf & "RESET " & ModelText() & " FWVER" & firmware & " SN" & SerialText()
            Case "04"                                    ' commit RAM -> EEPROM
                Array.Copy(Ram, Eeprom, ImageSize)
                Return ""
            Case "02", "47"                              ' write bytes at aaaa upward
                If arg.Length < 6 OrElse arg.Length Mod 2 = 1 OrElse Not IsHex(arg) Then Return Nothing
                Dim addr = Convert.ToInt32(arg.Substring(0, 4), 16), data = arg.Substring(4)
                If addr + data.Length \ 2 > ImageSize Then Return Nothing
                PutHex(addr, data)
                Return ""
            Case "05"                                    ' read word, high byte first
                If arg.Length <> 4 OrElse Not IsHex(arg) Then Return Nothing
                Dim addr = Convert.ToInt32(arg, 16)
                If addr + 1 >= ImageSize Then Return Nothing
                changed = False
                Return vbCrLf & Hex2(Ram(addr + 1)) & Hex2(Ram(addr))
            Case "08"                                    ' dump: the image bytes, raw, no CR LF
                changed = False : tail = ""
                Return Text(0, DumpLength)
            Case "09"                                    ' frequency, Hz digits, t/r, channel
                Dim digits = ""
                Do While digits.Length < arg.Length AndAlso Char.IsDigit(arg(digits.Length))
                    digits &= arg(digits.Length)
                Loop
                Dim side = arg.Substring(digits.Length), hz = If(digits = "", -1L, CLng(digits))
                If hz < 0 OrElse digits.Length > 9 OrElse side = "" OrElse "TR".IndexOf(side(0)) < 0 Then Return Nothing
                If side.Length = 1 Then
                    changed = False
                    If side = "T" Then liveTx = hz Else liveRx = hz
                ElseIf side.Length = 2 AndAlso side(1) >= "0"c AndAlso side(1) <= "7"c Then
                    PutText(136 + 80 * CInt(side.Substring(1)) + If(side(0) = "T"c, 0, 9), hz.ToString("000000000"))
                Else
                    Return Nothing
                End If
                Return ""
            Case "10", "15"                              ' RX / TX audio gain mm.ff, all channels
                If arg.Length <> 4 OrElse num < 0 Then Return Nothing
                Dim off = If(code = "10", 60, 56)
                For c = 0 To 7
                    PutWord(136 + 80 * c + off, CInt(Int((num Mod 100) / 100 * 32768)), 2)
                    Ram(136 + 80 * c + off + 2) = CByte(num \ 100)
                Next
                Return ""
            Case "11", "12"                              ' carrier detect on / off, all channels
                If num < 0 OrElse num > &HFFFF Then Return Nothing
                For c = 0 To 7
                    PutWord(136 + 80 * c + If(code = "11", 74, 76), &H10000 - num, 2)
                Next
                Return ""
            Case "13", "14"
                transmitting = (code = "13") : changed = False
                Return ""
            Case "16"                                    ' TX ref when transmitting, else RX ref
                If arg.Length < 2 OrElse "+-".IndexOf(arg(0)) < 0 OrElse Not IsDec(arg.Substring(1)) Then Return Nothing
                Dim v = CInt(arg.Substring(1)) * If(arg(0) = "-"c, -1, 1)
                For c = 0 To 7
                    PutWord(136 + 80 * c + If(transmitting, 48, 50), v, 2)
                Next
                Return ""
            Case "17", "18"                              ' high / low power W*100
                If val4 < 0 OrElse rest.Length > 1 OrElse Not (rest = "" OrElse IsDec(rest)) Then Return Nothing
                For Each c In Channels(rest)
                    PutWord(136 + 80 * c + If(code = "17", 68, 66), val4, 2)
                Next
                If rest = "" OrElse rest = "8" Then PutWord(If(code = "17", 1132, 1130), val4, 2)
                Return ""
            Case "19", "20"                              ' balance / deviation*3 of a channel, or live
                If val4 < 0 OrElse rest.Length > 1 OrElse Not (rest = "" OrElse IsDec(rest)) Then Return Nothing
                If rest = "" OrElse rest > "7" Then
                    changed = False
                    If code = "19" Then liveBalance = val4 Else liveDeviation = val4
                ElseIf code = "19" Then
                    Ram(136 + 80 * CInt(rest) + 52) = CByte(val4 And &HFF)
                Else
                    SetDeviation(CInt(rest), val4)
                End If
                Return ""
            Case "01", "21"                              ' temporary-channel mode off / on
                tempMode = (code = "21") : changed = False
                Return ""
            Case "24", "26", "27", "29"                  ' alignment edges; reply 8 channel words
                If num < 0 Then Return Nothing
                Dim balance = (code = "24" OrElse code = "26")
                If balance Then Ram(If(code = "24", 54, 58)) = CByte(num And &HFF) Else PutWord(If(code = "27", 60, 64), num And &H3FF, 2)
                Interpolate(balance)
                Dim words = ""
                For c = 0 To 7
                    Dim b = 136 + 80 * c
                    words &= If(balance, Hex2(Ram(b + 53)) & Hex2(Ram(b + 52)), (GetWord(b + 54) And &H3FF).ToString("X4")) & " "
                Next
                Return words
            Case "41", "42"                              ' red / green LED
                If num < 0 OrElse num > 255 Then Return Nothing
                Ram(If(code = "41", 4, 6)) = CByte(num)
                Return ""
            Case "43"                                    ' PA gain of a channel
                If val4 < 0 OrElse val4 > 255 OrElse rest.Length > 1 Then Return Nothing
                For Each c In Channels(rest)
                    Ram(136 + 80 * c + 64) = CByte(val4)
                Next
                Return ""
            Case "44", "45"                              ' carrier-detect calibration high / low
                If num < 0 OrElse num > &HFFFF Then Return Nothing
                PutWord(If(code = "44", 1170, 1166), &H10000 - num, 2)
                Return ""
            Case "46", "60", "61"                        ' live pot; power-table row / level select
                If arg.Length <> 2 OrElse Not IsHex(arg) Then Return Nothing
                Dim v = Convert.ToInt32(arg, 16)
                If code <> "46" AndAlso v > If(code = "60", 4, 12) Then Return Nothing
                Select Case code
                    Case "46" : livePot = v
                    Case "60" : pwrRow = v
                    Case Else : pwrLevel = v
                End Select
                changed = False
                Return ""
            Case "48"                                    ' *481 opens the squelch (monitor), *480 closes it
                If num < 0 Then Return Nothing
                monitor = (num = 1) : changed = False
                Return ""
            Case "49", "71"                              ' RX / TX offset, signed
                If arg.Length < 2 OrElse "+-".IndexOf(arg(0)) < 0 OrElse Not IsDec(arg.Substring(1)) Then Return Nothing
                PutWord(If(code = "49", 10, 1176), CInt(arg.Substring(1)) * If(arg(0) = "-"c, -1, 1), 2)
                Return ""
            Case "64"                                    ' power-table frequency of the selected row
                If num < 0 OrElse arg.Length > 9 Then Return Nothing
                PutWord(1110 + 4 * pwrRow, num, 4)
                Return ""
            Case "65"                                    ' power level (W*100) of the selected level
                If arg.Length <> 4 OrElse Not IsHex(arg) Then Return Nothing
                PutWord(1018 + 2 * pwrLevel, Convert.ToInt32(arg, 16), 2)
                Return ""
            Case "68"                                    ' power pot: row, column, value
                If arg.Length <> 6 OrElse Not IsHex(arg) Then Return Nothing
                Dim r = Convert.ToInt32(arg.Substring(0, 2), 16), col = Convert.ToInt32(arg.Substring(2, 2), 16)
                If r > 4 OrElse col > 12 Then Return Nothing
                Ram(1044 + 13 * r + col) = Convert.ToByte(arg.Substring(4), 16)
                Return ""
            Case "06"                                    ' firmware: the number starts at character 12
                changed = False
                Return vbCrLf & "FWVER" & firmware
            Case "91"
                changed = False
                Return vbCrLf & build
            Case "07"                                    ' model: "DTX-" starts at character 13
                changed = False
                Return vbCrLf & "MODEL=" & ModelText()
            Case "96"                                    ' status: b3 TX, b0-2 channel, b4 temp mode, b5 monitor
                changed = False
                Return Hex2(activeChannel Or If(transmitting, 8, 0) Or If(tempMode, 16, 0) Or If(monitor, 32, 0))
            Case "77"                                    ' enter the bootloader
                BootMode = True : changed = False
                Return ""
            Case Else                                    ' *35/*37/*39, *990/*998 and anything else: echo only
                changed = False
                Return ""
        End Select
    End Function

    Function SerialText() As String
        Return Hex2(Ram(84)) & Hex2(Ram(85)) & Hex2(Ram(86)) & Hex2(Ram(87))
    End Function
#End Region

#Region "Bootloader"
    ' One binary frame: 03 A2 A1 A0 + 1536 bytes writes a page, 02 A2 A1 A0 reads one. The reply
    ' is the 4 command bytes, the page's 1536 bytes and the status byte &H01.
    Function BootFrame(frame As Byte()) As Byte()
        Dim addr = (CInt(frame(1)) << 16) Or (CInt(frame(2)) << 8) Or frame(3)
        Dim data(PageBytes - 1) As Byte
        If frame(0) = 3 Then
            Array.Copy(frame, 4, data, 0, PageBytes)
            Pages(addr) = data
            SaveFlash()
        ElseIf Pages.ContainsKey(addr) Then
            data = Pages(addr)
        Else
            For i = 0 To PageBytes - 1 : data(i) = &HFF : Next   ' erased flash
        End If
        Console.Error.WriteLine("rx: boot " & If(frame(0) = 3, "write ", "read ") & addr.ToString("X6"))
        Dim reply(PageBytes + 4) As Byte
        Array.Copy(frame, reply, 4)
        Array.Copy(data, 0, reply, 4, PageBytes)
        reply(PageBytes + 4) = 1
        Return reply
    End Function

    ' radio_flash.bin: the page at word address A at byte offset A*3/2 (three bytes per word pair),
    ' &HFF where nothing was written.
    Sub SaveFlash()
        Dim size = 0
        For Each a In Pages.Keys
            size = Math.Max(size, a * 3 \ 2 + PageBytes)
        Next
        Dim flash(size - 1) As Byte
        For i = 0 To size - 1 : flash(i) = &HFF : Next
        For Each kv In Pages
            Array.Copy(kv.Value, 0, flash, kv.Key * 3 \ 2, PageBytes)
        Next
        SaveFile("radio_flash.bin", flash)
    End Sub
#End Region
End Class
