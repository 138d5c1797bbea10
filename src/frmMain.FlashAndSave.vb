' Programs radio firmware over SerialPort1 one page at a time and verifies each page, and also
' saves configuration files and resets selections when tabs change. WriteFlash sends a boot
' command and writes page 0 at address 0. It then writes 34 pages from &HC00 up to &H8C00 out of
' Srec_image and, when Preload is set, four more pages from SrecPreLoad. After each acknowledged
' write the device echo is kept in Echo, and ReadPage reads the page back into Echo2; the two
' strings must match. ReadPage also appends the sent, echoed and read-back text to FWEcho.txt.
' FwUpgradeExtras sends a fixed command sequence chosen by model, SaveCFG writes outBuf as hex
' text, and tcMain_Selecting resets channel and power-table selections.
Imports System.Threading
Imports DTXP2_PCPS.Globals


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every page was acknowledged and its echo matched the read-back. A
    ''' write without acknowledgement, or a second mismatch or timeout on one page, shows a message
    ''' and jumps to ProgError, which restores the form and returns False. A page spans 1024
    ''' addresses, each address supplies three bytes, and the loops step addresses by 2, so one page
    ''' sends 512 × 3 = 1536 data bytes.
    ''' </summary>
    Private Function WriteFlash() As Boolean
        BootInProcess = False
        Dim Success As Boolean = True

        ' ReadPage opens FWEcho.txt in append mode, so deleting it here leaves a log of this run
        ' only.
        If IO.File.Exists(MyPath & "\FWEcho.txt") Then
            Kill(MyPath & "\FWEcho.txt")
        End If

        Me.Refresh()
        Dim verifyFailures As Int16
        Me.Cursor = Cursors.WaitCursor
        ' Maximum 33 equals the last page index of the main loop, (&H9000 - &HC00) / 1024 = 33, so
        ' the bar fills on the final page; page 0 at address 0 also uses value 0.
        ProgressBar1.Maximum = 33
        ProgressBar1.Step = 1
        lblProg.Text = "Programming Firmware"
        ProgressBar1.Value = 0
        gbStatus.BringToFront()
        ProgressBar1.Visible = True
        gbStatus.Visible = True
        gbStatus.Refresh()
        SendChar("*77" & Chr(13), 500)  'Boots the BT side of the radio
        Thread.Sleep(550)
        ' BootInProcess is shared state, held True from here until ProgError for the whole page
        ' transfer.
        BootInProcess = True
        Dim endAddress As Int32
        Dim page As Int32
        Dim bytesPerPage As Int32
        Dim Buf() As Byte
        Dim echoBuf() As Byte

        ' endAddress is exclusive: the main loop's last page starts at &HC00 + 33 × 1024 = &H8C00
        ' and ends at &H8FFF.
        endAddress = &H9000&
        bytesPerPage = 1024

        verifyFailures = 0
' Page 0 at address 0 is written on its own before the main loop, and RetryFirstPage is its retry point.
RetryFirstPage:
        Dim pageAddress As Int32
        pageAddress = 0

        page = 0
        Me.ProgressBar1.Value = page
        gbStatus.Refresh()
        Me.Refresh()

        Dim structPtr As Int32

        ' page is 0 here, so structPtr is 0.
        structPtr = (pageAddress + (bytesPerPage * page))

        ' The four-byte header is the write opcode followed by the address as three bytes, most
        ' significant first, taken from the six-character hex text two characters at a time; for
        ' structPtr &H1000 written as "001000" the bytes are 00, 10, 00.
        Buf = {Command_Write_PM}
        ReDim Preserve Buf(UBound(Buf) + 3)
        Dim structPtrHex As String = formattedHexInt(structPtr, 6)
        Buf(1) = hex2num(Mid(structPtrHex, 1, 2))
        Buf(2) = hex2num(Mid(structPtrHex, 3, 2))
        Buf(3) = hex2num(Mid(structPtrHex, 5, 2))
        SerialPort1.Write(Buf, 0, 4)


        Thread.Sleep(100)
        ReDim Buf(1535)

        Echo3 = ""

        Dim y As Int32

        y = 0
        Dim z As Int32

        ' Each address z contributes Srec_image(z, 0), (z, 1) and (z, 2); z = 0, 2, ..., 1022
        ' fills Buf(0) to Buf(1535). Echo3 keeps the same bytes as ';'-separated decimal text,
        ' which this file uses only in the FWEcho.txt log.
        For z = structPtr To (structPtr + bytesPerPage - 1) Step 2
            Buf(y) = Srec_image(z, 0)
            Echo3 = Echo3 & ";" & Srec_image(z, 0)
            Buf(y + 1) = Srec_image(z, 1)
            Echo3 = Echo3 & ";" & Srec_image(z, 1)
            Buf(y + 2) = Srec_image(z, 2)
            Echo3 = Echo3 & ";" & Srec_image(z, 2)
            y = y + 3
        Next

        SerialPort1.Write(Buf, 0, 1536)

        'echo check
        Dim bytesWaiting As Int32, RetryTime, TestTime As Double


        Thread.Sleep(10)

        bytesWaiting = 0
        ' RetryTime is not reset before the loop; it starts at 0 on the first pass and in later
        ' loops holds an earlier Timer reading below TestTime + 5, so the loop polls at least
        ' once.
        TestTime = DateAndTime.Timer
        ' Waits up to about 5 seconds for the full 1541-byte reply: 4 command bytes, 1536 data
        ' bytes and the status byte. A shorter reply counts as a timeout.
        Do Until (bytesWaiting >= 1541) Or (RetryTime > TestTime + 5)
            bytesWaiting = SerialPort1.BytesToRead
            RetryTime = DateAndTime.Timer
        Loop

        If bytesWaiting >= 1541 Then
            ' The whole pending count is read, not just 1541, so any extra bytes are cleared from
            ' the port too; echoBuf gets y + 1 elements because ReDim takes an upper bound.
            y = SerialPort1.BytesToRead
            ReDim echoBuf(y)

            SerialPort1.Read(echoBuf, 0, y)

            Echo = ""

            Dim k As Int32
            ' k runs 4, 7, ..., 1537 because the body adds 2 and Next adds 1; each pass appends
            ' three bytes, so Echo holds reply bytes 4 to 1539, the 1536 data bytes without the
            ' 4-byte header or the status byte. With at least 1541 bytes read, the Exit For checks
            ' never fire.
            For k = 4 To 1539

                Echo = Echo & ";" & echoBuf(k)

                If (k + 1) > y Then
                    Exit For
                Else
                    Echo = Echo & ";" & echoBuf(k + 1)
                End If

                If (k + 2) > y Then
                    Exit For
                Else
                    Echo = Echo & ";" & echoBuf(k + 2)
                End If

                k = k + 2

            Next k

            ' Byte 1540 is the status byte after header and data. A missing acknowledgement aborts
            ' at once with no retry, so ReadPage runs only for acknowledged pages.
            If echoBuf(1540) = Command_Ack Then
                'Success!
                ReadPage(structPtr)

            Else
                MsgBox("The flash failed to Write")
                Success = False
                GoTo ProgError
            End If

            ' ReadPage fills Echo2 in the same format as Echo, so equal strings mean the echoed
            ' data matched what the device returned on read-back.
            If Echo = Echo2 Then
                GoTo next_page 'success
            Else
                ' verifyFailures counts failures for this page only. The second verify mismatch or timeout
                ' aborts, so each page gets at most one retry.
                verifyFailures = verifyFailures + 1
                If verifyFailures = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & structPtr)
                    Success = False
                    GoTo ProgError
                End If
            End If
        Else 'Timeout occured
            verifyFailures = verifyFailures + 1
            If verifyFailures = 2 Then
                MsgBox("The flash failed to verify 2 times for location " & structPtr)
                Success = False
                GoTo ProgError
            End If
        End If


        ' RetryFirstPage sits below the reset of verifyFailures, so the count survives the retry
        ' and the same address is written again.
        GoTo RetryFirstPage 'Try again

        'Walk through the remaining pages with verification
next_page:

        ' The main loop starts its page numbering again at 0, measured from &HC00; the addresses
        ' from 1024 up to &HBFF lie outside every write in this function.
        pageAddress = &HC00&
        Dim lastpage As Int32

        ' (&H9000 - &HC00) / 1024 = 33, so pages 0 through 33 are written, 34 in all.
        lastpage = (endAddress - pageAddress) / bytesPerPage

        For page = 0 To lastpage
            ' The count is cleared once per page, and ForceRetryIncrement is below that line, so a
            ' retried page keeps its count and its second failure aborts.
            verifyFailures = 0
ForceRetryIncrement:
            Me.ProgressBar1.Value = page
            gbStatus.Refresh()
            Me.Refresh()

            ' For page 5, structPtr = &HC00 + 5 × 1024 = &H2000.
            structPtr = (pageAddress + (bytesPerPage * page))

            Buf = {Command_Write_PM}

            ReDim Preserve Buf(UBound(Buf) + 3)
            Dim structPtrHex2 As String = formattedHexInt(structPtr, 6)
            Buf(1) = hex2num(Mid(structPtrHex2, 1, 2))
            Buf(2) = hex2num(Mid(structPtrHex2, 3, 2))
            Buf(3) = hex2num(Mid(structPtrHex2, 5, 2))


            SerialPort1.Write(Buf, 0, 4)


            Thread.Sleep(100)
            ReDim Buf(1535)

            Echo3 = ""

            y = 0
            Dim w As Int32

            ' Same 512-address, 1536-byte packing as page 0.
            For w = structPtr To (structPtr + bytesPerPage - 1) Step 2

                Buf(y) = Srec_image(w, 0)
                Echo3 = Echo3 & ";" & Srec_image(w, 0)
                Buf(y + 1) = Srec_image(w, 1)
                Echo3 = Echo3 & ";" & Srec_image(w, 1)
                Buf(y + 2) = Srec_image(w, 2)
                Echo3 = Echo3 & ";" & Srec_image(w, 2)
                y = y + 3
            Next w

            SerialPort1.Write(Buf, 0, 1536)

            'echo check


            bytesWaiting = 0
            TestTime = DateAndTime.Timer
            Do Until (bytesWaiting >= 1541) Or (RetryTime > TestTime + 5)
                bytesWaiting = SerialPort1.BytesToRead
                RetryTime = DateAndTime.Timer
            Loop

            If bytesWaiting >= 1541 Then
                ' BytesToRead is read again because more bytes may have arrived after the polling
                ' loop stopped.
                bytesWaiting = SerialPort1.BytesToRead()
                ReDim echoBuf(bytesWaiting)

                SerialPort1.Read(echoBuf, 0, bytesWaiting)

                Echo = ""

                Dim k As Int32
                For k = 4 To 1539


                    Echo = Echo & ";" & echoBuf(k)

                    If (k + 1) > bytesWaiting Then
                        Exit For
                    Else
                        Echo = Echo & ";" & echoBuf(k + 1)
                    End If

                    If (k + 2) > bytesWaiting Then
                        Exit For
                    Else
                        Echo = Echo & ";" & echoBuf(k + 2)
                    End If

                    k = k + 2

                Next k

                If echoBuf(1540) = Command_Ack Then
                    'Success!
                    ReadPage(structPtr)

                Else
                    MsgBox("The flash failed to Write")
                    Success = False
                    GoTo ProgError
                End If

                If Echo = Echo2 Then
                    GoTo next_page2  'success
                Else
                    verifyFailures = verifyFailures + 1
                    If verifyFailures = 2 Then

                        MsgBox("The flash failed to verify 2 times for location " & structPtr)
                        verifyFailures = 0
                        Success = False
                        GoTo ProgError

                    End If
                    ' page is unchanged on this path, so after the 20 ms pause the jump recomputes
                    ' the same structPtr and resends that page.
                    System.Threading.Thread.Sleep(20)

                    GoTo ForceRetryIncrement 'Try again
                End If
            Else 'Timeout occured
                verifyFailures = verifyFailures + 1
                If verifyFailures = 2 Then
                    MsgBox("The flash failed to verify 2 times for location " & structPtr)
                    verifyFailures = 0
                    Success = False
                    GoTo ProgError
                End If
                System.Threading.Thread.Sleep(20)

                GoTo ForceRetryIncrement 'Try again
            End If

            'end success!
next_page2:
        Next

        ' Preload pages come from SrecPreLoad and go to two regions of two pages each, &H9C00 to
        ' &HA3FF and &HA400 to &HABFF. With Maximum 41 and 10 added per page, the bar ends at 40
        ' after four pages.
        If Preload Then
            ProgressBar1.Maximum = 41
            lblProg.Text = "Programming Preload"
            ProgressBar1.Value = 0
            gbStatus.Refresh()
            Me.Refresh()
            pageAddress = &H9C00&

            For page = 0 To 2 - 1
                verifyFailures = 0
                ' The increment sits above ForceRetryIncrement1, so a retried page does not
                ' advance the bar, and the label is also below the verifyFailures reset.
                ProgressBar1.Value = ProgressBar1.Value + 10
ForceRetryIncrement1:
                gbStatus.Refresh()

                structPtr = (pageAddress + (bytesPerPage * page))

                Buf = {Command_Write_PM}

                ReDim Preserve Buf(UBound(Buf) + 3)
                Dim structPtrHex3 As String = formattedHexInt(structPtr, 6)
                Buf(1) = hex2num(Mid(structPtrHex3, 1, 2))
                Buf(2) = hex2num(Mid(structPtrHex3, 3, 2))
                Buf(3) = hex2num(Mid(structPtrHex3, 5, 2))


                SerialPort1.Write(Buf, 0, 4)


                Thread.Sleep(100)
                ReDim Buf(1535)

                Echo3 = ""

                y = 0
                Dim w As Int32
                For w = structPtr To (structPtr + bytesPerPage - 1) Step 2

                    Buf(y) = SrecPreLoad(w, 0)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 0)
                    Buf(y + 1) = SrecPreLoad(w, 1)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 1)
                    Buf(y + 2) = SrecPreLoad(w, 2)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 2)
                    y = y + 3
                Next w

                SerialPort1.Write(Buf, 0, 1536)

                'echo check


                bytesWaiting = 0
                TestTime = DateAndTime.Timer
                Do Until (bytesWaiting >= 1541) Or (RetryTime > TestTime + 5)
                    bytesWaiting = SerialPort1.BytesToRead
                    RetryTime = DateAndTime.Timer
                Loop

                If bytesWaiting >= 1541 Then
                    bytesWaiting = SerialPort1.BytesToRead()
                    ReDim echoBuf(bytesWaiting)

                    SerialPort1.Read(echoBuf, 0, bytesWaiting)

                    Echo = ""

                    Dim k As Int32

                    For k = 4 To 1539

                        Echo = Echo & ";" & echoBuf(k)

                        If (k + 1) > bytesWaiting Then
                            Exit For
                        Else
                            Echo = Echo & ";" & echoBuf(k + 1)
                        End If

                        If (k + 2) > bytesWaiting Then
                            Exit For
                        Else
                            Echo = Echo & ";" & echoBuf(k + 2)
                        End If

                        k = k + 2

                    Next


                    If echoBuf(1540) = Command_Ack Then
                        'Success!
                        ReadPage(structPtr)

                    Else
                        MsgBox("The flash failed to Write")
                        Success = False
                        GoTo ProgError
                    End If

                    If Echo = Echo2 Then
                        GoTo next_preload  'success
                    Else
                        verifyFailures = verifyFailures + 1
                        If verifyFailures = 2 Then
                            MsgBox("The Pre-Load failed to verify 2 times for location " & structPtr)
                            verifyFailures = 0
                            Success = False
                            GoTo ProgError
                        End If
                        System.Threading.Thread.Sleep(20)

                        GoTo ForceRetryIncrement1 'Try again
                    End If
                Else 'Timeout occured
                    verifyFailures = verifyFailures + 1
                    If verifyFailures = 2 Then
                        MsgBox("The Pre-Load failed to verify 2 times for location " & structPtr)
                        verifyFailures = 0
                        Success = False
                        GoTo ProgError
                    End If
                    System.Threading.Thread.Sleep(20)

                    GoTo ForceRetryIncrement1 'Try again
                End If

next_preload:
            Next

            ' The second preload region begins right where the first ends: &H9C00 + 2 × 1024 =
            ' &HA400.
            pageAddress = &HA400&

            For page = 0 To 2 - 1
                verifyFailures = 0
                ' As in the first preload loop, the bar advances once per page, not per retry.
                ProgressBar1.Value = ProgressBar1.Value + 10
ForceRetryIncrement2:
                gbStatus.Refresh()
                Me.Refresh()

                structPtr = (pageAddress + (bytesPerPage * page))

                Buf = {Command_Write_PM}

                ReDim Preserve Buf(UBound(Buf) + 3)
                Dim structPtrHex4 As String = formattedHexInt(structPtr, 6)
                Buf(1) = hex2num(Mid(structPtrHex4, 1, 2))
                Buf(2) = hex2num(Mid(structPtrHex4, 3, 2))
                Buf(3) = hex2num(Mid(structPtrHex4, 5, 2))

                SerialPort1.Write(Buf, 0, 4)


                Thread.Sleep(100)
                ReDim Buf(1535)

                Echo3 = ""

                y = 0
                Dim w As Int32

                For w = structPtr To (structPtr + bytesPerPage - 1) Step 2

                    Buf(y) = SrecPreLoad(w, 0)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 0)
                    Buf(y + 1) = SrecPreLoad(w, 1)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 1)
                    Buf(y + 2) = SrecPreLoad(w, 2)
                    Echo3 = Echo3 & ";" & SrecPreLoad(w, 2)
                    y = y + 3
                Next w

                SerialPort1.Write(Buf, 0, 1536)

                'echo check


                bytesWaiting = 0
                TestTime = DateAndTime.Timer
                Do Until (bytesWaiting >= 1541) Or (RetryTime > TestTime + 5)
                    bytesWaiting = SerialPort1.BytesToRead
                    RetryTime = DateAndTime.Timer
                Loop

                If bytesWaiting >= 1541 Then
                    bytesWaiting = SerialPort1.BytesToRead()
                    ReDim echoBuf(bytesWaiting)

                    SerialPort1.Read(echoBuf, 0, bytesWaiting)

                    Echo = ""

                    Dim k As Int32

                    For k = 4 To 1539


                        Echo = Echo & ";" & echoBuf(k)

                        If (k + 1) > bytesWaiting Then
                            Exit For
                        Else
                            Echo = Echo & ";" & echoBuf(k + 1)
                        End If

                        If (k + 2) > bytesWaiting Then
                            Exit For
                        Else
                            Echo = Echo & ";" & echoBuf(k + 2)
                        End If

                        k = k + 2

                    Next

                    If echoBuf(1540) = Command_Ack Then
                        'Success!
                        ReadPage(structPtr)

                    Else
                        MsgBox("The flash failed to Write")
                        Success = False
                        GoTo ProgError
                    End If

                    If Echo = Echo2 Then
                        GoTo next_preload2  'success
                    Else
                        verifyFailures = verifyFailures + 1
                        If verifyFailures = 2 Then
                            MsgBox("The Pre-Load failed to verify 2 times for location " & structPtr)
                            verifyFailures = 0
                            Success = False
                            GoTo ProgError
                        End If
                        System.Threading.Thread.Sleep(20)

                        GoTo ForceRetryIncrement2 'Try again
                    End If
                Else 'Timeout occured
                    verifyFailures = verifyFailures + 1
                    If verifyFailures = 2 Then
                        MsgBox("The Pre-Load failed to verify 2 times for location " & structPtr)
                        verifyFailures = 0
                        Success = False
                        GoTo ProgError
                    End If
                    System.Threading.Thread.Sleep(20)

                    GoTo ForceRetryIncrement2 'Try again
                End If
next_preload2:
            Next
        End If


' Every path, success or failure, ends here, clearing BootInProcess, hiding the status group and
' restoring the cursor.
ProgError:
        BootInProcess = False
        ProgressBar2.Visible = False
        gbStatus.SendToBack()
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default

        Return Success
    End Function

    ''' <summary>
    ''' Reads one page back with the read opcode and the same three-byte address header, then
    ''' rebuilds Echo2 from reply bytes 4 to 1539 with the same stepping as WriteFlash, so it
    ''' compares directly with Echo. It waits a fixed 3.6 s instead of polling BytesToRead, then
    ''' asks for 1541 bytes into a 1542-element buffer. It appends the address, Echo3, Echo and
    ''' Echo2 to FWEcho.txt, so callers must have set Echo3 and Echo for this page first.
    ''' </summary>
    Private Sub ReadPage(ByVal StructPtr As Int32)
        Dim Buf() As Byte
        Dim echoBuf() As Byte
        Dim x As Int32
        Dim y As Int32
        Dim EchoLog As System.IO.StreamWriter

        EchoLog = My.Computer.FileSystem.OpenTextFileWriter(MyPath & "\FWEcho.txt", True)


        Buf = {Command_Read_PM}
        ReDim Preserve Buf(UBound(Buf) + 3)
        Dim structPtrHex As String = formattedHexInt(StructPtr, 6)
        Buf(1) = hex2num(Mid(structPtrHex, 1, 2))
        Buf(2) = hex2num(Mid(structPtrHex, 3, 2))
        Buf(3) = hex2num(Mid(structPtrHex, 5, 2))

        SerialPort1.Write(Buf, 0, 4)


        Thread.Sleep(3600)

        y = 1541

        ReDim echoBuf(y)
        SerialPort1.Read(echoBuf, 0, y)

        Echo2 = ""

        For x = 4 To 1539


            Echo2 = Echo2 & ";" & echoBuf(x)

            ' y is fixed at 1541, so these checks never exit early.
            If (x + 1) > y Then
                Exit For
            Else
                Echo2 = Echo2 & ";" & echoBuf(x + 1)
            End If

            If (x + 2) > y Then
                Exit For
            Else
                Echo2 = Echo2 & ";" & echoBuf(x + 2)
            End If

            x = x + 2

        Next

        EchoLog.WriteLine(StructPtr)
        EchoLog.WriteLine("Data Sent" & vbCrLf)
        EchoLog.WriteLine(Echo3 & vbCrLf)
        EchoLog.WriteLine("Data Rec" & vbCrLf)
        EchoLog.WriteLine(Echo & vbCrLf)
        EchoLog.WriteLine("Verify" & vbCrLf)
        EchoLog.WriteLine(Echo2)
        EchoLog.WriteLine(vbCrLf & vbCrLf)
        EchoLog.Close()

    End Sub

    ''' <summary>
    ''' Returns False as soon as Read_Model or any SendCmd reports failure, leaving later commands
    ''' unsent. VHF models get a different first *47 parameter string and three extra commands, and
    ''' every model then gets the same second *47 command. The final SendChar result is not checked,
    ''' so True means every SendCmd succeeded.
    ''' </summary>
    Private Function FwUpgradeExtras() As Boolean

        FwUpgradeExtras = False

        If Not (Read_Model()) Then Exit Function

        If VHFmodel = True Then 'VHF
            If Not (SendCmd("*47002005000800" & "0C0005000A" & vbCrLf, 1, 2, 3)) Then Exit Function
            If Not (SendCmd("*370" & vbCrLf, 1, 2, 3)) Then Exit Function
            If Not (SendCmd("*390" & vbCrLf, 1, 2, 3)) Then Exit Function
            If Not (SendCmd("*35002" & "0" & vbCrLf, 1, 2, 3)) Then Exit Function
        Else '450/UHF/900/US800
            If Not (SendCmd("*47002005000800" & "0A0005000A" & vbCrLf, 1, 2, 3)) Then Exit Function
        End If

        If Not (SendCmd("*47" & "049A03000900" & vbCrLf, 1, 2, 3)) Then Exit Function

        SendChar("*04" & Chr(13), 500)  'needed to boot the DSP side of the radio

        FwUpgradeExtras = True


    End Function

    ''' <summary>
    ''' EnableMenus runs after SaveCFG whether or not the save completed.
    ''' </summary>
    Private Sub SaveFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click
        SaveCFG()
        EnableMenus()
    End Sub

    ''' <summary>
    ''' outBuf is filled from the form through Save_Alingment_Data and RadioDataToOutbuf before the
    ''' dialog opens, so a conversion failure stops before any file is chosen. Cancelling the dialog
    ''' writes nothing.
    ''' </summary>
    Public Sub SaveCFG()
        Me.Refresh()
        Save_Alingment_Data()
        If RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) = False Then
            Beep()
            MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            EnableMenus()
            Exit Sub
        End If

        If Save_RDF_FileDialog.ShowDialog() = DialogResult.OK Then
            FileName = Save_RDF_FileDialog.FileName
            ' InitialDirectory is given the full file path, not just its folder.
            Save_RDF_FileDialog.InitialDirectory = FileName
            Dim x As Int32
            Dim cfgWriter As System.IO.StreamWriter
            ' False overwrites any existing file rather than appending.
            cfgWriter = My.Computer.FileSystem.OpenTextFileWriter(FileName, False)
            ' File layout: a fixed rrcp1 first line, then characters 8 to 16 of the model label,
            ' then outBuf(START_OF_DATA) to outBuf(END_OF_DATA) as one unbroken run of two-digit
            ' hex pairs, so bytes 1 and 2 become "0102".
            cfgWriter.WriteLine("rrcp1")
            cfgWriter.WriteLine(Mid(lblModel.Text, 8, 9))
            For x = START_OF_DATA To END_OF_DATA
                cfgWriter.Write(formattedHexInt(outBuf(x), 2))
            Next
            cfgWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' tcMainIndex holds the tab being left and SelectedIndex the tab being entered, and
    ''' tcMainIndex is updated at the end. Nothing happens in read-file-only mode, and an active
    ''' transmission is first switched off through cmdTX_RX_Click.
    ''' </summary>
    Private Sub tcMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcMain.Selecting
        Dim reply As String = ""
        If ReadFileOnly Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If
        ' Entering tab 6 only records the index and skips every channel reset.
        If tcMain.SelectedIndex = 6 Then
            tcMainIndex = tcMain.SelectedIndex
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Leaving tab 2 returns cmbSelectChan to item 8, and leaving tab 3 does the same for
        ' cmbSelectChan2. LastChannel tracks that item, so the combo is set only when it changed.
        If tcMainIndex = 2 And tcMain.SelectedIndex <> 2 Then
            If LastChannel <> 8 Then
                cmbSelectChan.SelectedIndex = 8
                LastChannel = 8
            End If
        ElseIf tcMainIndex = 3 And LastChannel <> 8 Then
            If LastChannel <> 8 Then
                cmbSelectChan2.SelectedIndex = 8
                LastChannel = 8
            End If
        End If
        If tcMain.SelectedTab.Text = "Alignment" Then
            ' The warning appears only while alignwarn is True: OK clears it for later visits, and
            ' Cancel puts the previous tab back and leaves.
            If alignwarn = True Then
                Warnformtxt = "Warning! Changing the radio parameters from the factory preset" & _
                  vbCr & "defaults may reduce the radio's performance or render it inoperative"
                reply = MsgBox(Warnformtxt, MsgBoxStyle.Exclamation _
                        + MsgBoxStyle.OkCancel, "Warning!")
                If reply = vbCancel Then
                    tcMain.SelectedIndex = tcMainIndex
                    Exit Sub
                Else
                    alignwarn = False
                End If
            End If

            If LastChannel <> 8 Then
                cmbSelectChan.SelectedIndex = 8
                LastChannel = 8
            End If
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True

            ' Power-table items sit one above the stored values, so LastFreq 0 selects item 1.
            cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1

            If tcAlignIndex = 0 And LastChannel <> 8 Then
                cmbSelectChan2.SelectedIndex = 8
                LastChannel = 8
            End If

            ' tcAlignIndex copies tcAlign's selection only for indexes 0 to 2; any other index
            ' keeps the old value.
            If tcAlign.SelectedIndex = 0 Then
                tcAlignIndex = 0
            ElseIf tcAlign.SelectedIndex = 1 Then
                tcAlignIndex = 1
            ElseIf tcAlign.SelectedIndex = 2 Then
                tcAlignIndex = 2
            End If

        ElseIf tcMainIndex = 3 Then
            ' When leaving tab 3 for a tab other than alignment, sub-tab 1 runs Reset only when
            ' both power-table combos differ from the stored values, and sub-tabs 0 and 2 return
            ' cmbSelectChan2 to item 8.
            If tcAlignIndex = 1 Then
                If cmbPwrTblFreq.SelectedIndex <> LastFreq + 1 And cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1 Then
                    Reset()
                    Me.Cursor = Cursors.Default
                End If
            ElseIf tcAlignIndex = 0 Or tcAlignIndex = 2 Then
                If cmbSelectChan2.SelectedIndex <> 8 Then
                    cmbSelectChan2.SelectedIndex = 8
                    Me.Cursor = Cursors.Default
                End If
            End If
        Else
            ' Any other tab change returns cmbSelectChan to item 8 when it is elsewhere.
            If cmbSelectChan.SelectedIndex <> 8 Then
                cmbSelectChan.SelectedIndex = 8
                Me.Cursor = Cursors.Default
            End If
        End If

        tcMainIndex = tcMain.SelectedIndex
        Me.Cursor = Cursors.Default
    End Sub

End Class
