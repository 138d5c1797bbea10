Imports System.Threading.Thread
Imports System.IO
Imports System.IO.Ports
Imports System.IO.Directory
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Function FindPorts() As Boolean
        Dim ports() As String
        Dim port As String
        Dim i As Int16


        ' Both flags are reset so that a rescan finding nothing reports False.
        FindPorts = False
        comavail = False

        'clear the available com port aray
        Array.Clear(AvComPorts, 0, 256)
        cbComPorts.Items.Clear()

        ports = System.IO.Ports.SerialPort.GetPortNames()
        For Each port In ports
            ' The text after "COM" is taken as the port number, e.g. "COM12" gives 12. Names with
            ' no number there give 0 and are skipped.
            If Val(Mid(port, 4)) > 0 Then
                ' The array is indexed by the port number, so ports come out in numeric order
                ' below.
                AvComPorts(Mid(port, 4)) = Mid(port, 4)
                comavail = True
                FindPorts = True
            End If
        Next
        'add the available com ports to the combo box
        If comavail Then
            ' Only ports 1 to 50 are listed, even if a higher one was found.
            For i = 1 To 50
                If AvComPorts(i) <> 0 Then
                    cbComPorts.Items.Add("COM " & AvComPorts(i))
                End If
            Next
        Else
            ' Used only when GetPortNames returned no numbered port. Each of COM1 to COM50 is
            ' probed by opening it.
            For i = 1 To 50
                If IsComPortAvailable(i) Then
                    AvComPorts(i) = CStr(i)
                    cbComPorts.Items.Add("COM " & AvComPorts(i))
                    comavail = True
                    FindPorts = True
                End If
            Next

        End If
    End Function
    Private Sub FindPath()
        ' The empty Finally catches nothing, so a failure to create the directory still reaches
        ' the caller.
        Try

            ' Determine whether the directory exists.
            If Not Exists(MyPath) Then
                ' Create the directory.
                CreateDirectory(MyPath)
            End If
        Finally
        End Try
    End Sub
    Private Sub Remove_Tab(ByVal Tab_Number As Integer)

    End Sub
    Private Sub Restore_Tab(ByVal Tab_Number As Integer)

    End Sub
    Private Sub cmdProgCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgCfg.Click
        ' THis is the button to set the lock/unlock config
        diaProgCfg.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        diaProgCfg.Dispose()
        If cmdProgRadio.Enabled Then cmdProgRadio.Focus()

    End Sub


    Function IsComPortAvailable(ByVal portNum As Int32) As Boolean
        ' THIS ROUTINE IS USED WHEN NO COM PORTS ARE DETECTED. THIS WILL PARSE
        ' POSSIBLE PHYSICAL COM PORTS
        On Error Resume Next

        IsComPortAvailable = False

        ' This changes the shared SerialPort1, which is left pointing at the last port probed.
        SerialPort1.PortName = ("COM" & portNum)
        SerialPort1.Open()

        'Determine whether Serial Port is open
        If SerialPort1.IsOpen Then IsComPortAvailable = True
        SerialPort1.Close()

    End Function

    Private Sub cbComPorts_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbComPorts.MouseUp

    End Sub

    Private Sub cmdProgRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgRadio.Click
        'changes the setup including lock/unlock tx/rx

        If comavail = True Then
            If SetSerialPort() Then
                If ProgramConfig() Then
                    MsgBox("Config Change Programmed!", MsgBoxStyle.OkOnly, "Programmed!")
                Else
                    MsgBox("Config Change Error!", MsgBoxStyle.Critical, "Config Change Error!")
                End If
            Else
                ' When the serial port cannot be set up, the button is disabled instead of
                ' retrying.
                cmdProgRadio.Enabled = False
            End If
        Else
            MsgBox("Comport is not detected!", MsgBoxStyle.Critical, "No Comport!")
        End If
    End Sub
    Public Function ProgramConfig() As Boolean
        'standard radio set up

        Dim model As String
        ProgramConfig = False

        ' Every exit path must reset Reading, the cursor and gbStatus. A new early exit that skips
        ' this leaves Reading True.
        Reading = True
        Me.Cursor = Cursors.WaitCursor

        Dim modelRev As Single
        Dim ModeDataIn As Byte
        ' The model must be recognized before any configuration command is sent.
        If ListenForModel(ModeDataIn, model, modelRev, MemMapId) = False Then
            Beep()
            MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If

        ProgressBar1.Value = 25

        ' Every command is sent; the function reports success only when all of them succeed.
        Dim Programmed As Boolean = SendCmd("*0200240F" & vbCr, 10, 2, 3)

        Programmed = SendCmd("*050024" & vbCr, 10, 2, 3) And Programmed

        Programmed = SendCmd("*04" & vbCr, 1, 2, 3) And Programmed
        Programmed = SendCmd("*00" & vbCr, 1, 2, 3) And Programmed


        ProgramConfig = Programmed

        gbStatus.SendToBack()
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default
        Reading = False
        ChangesMade = 0


    End Function
    Public Function ReadRadio() As Boolean
        'this reads the radio eeprom and sets up the main form

        Dim model As String
        Reading = True

        'if radio is already transmitting, then go to reading
        'and stop(*14)
        If cmdTX_RX.Text = "Transmitting" Then
            'start receiving
            SendChar("*14" & vbCr, 1000)
            ' The button caption is the transmit state the code tests, so it must be updated
            ' together with the command sent.
            cmdTX_RX.Text = "Receiving"
            SetBackgroundColor(cmdTX_RX)
            Me.Cursor = Cursors.Default
            Me.Refresh()
        End If
        ReadRadio = False
        Me.Cursor = Cursors.WaitCursor
        'to set up AA machine, the number generator gets set to a number
        ' after changing an unorthodox location. I always leave the channel
        ' at 9, when I read the radio so the generator is not off.
        If cmbSelectChan.SelectedIndex <> 8 Then
            ' Index 8 is the ninth entry, which is channel 9. LastChannel is kept equal to the
            ' selection.
            cmbSelectChan.SelectedIndex = 8
            LastChannel = 8
            TableLayoutPanel4.Enabled = True
            cmdCommitROM.Enabled = True
        End If

        ProgressBar1.Maximum = 100
        ProgressBar1.Step = 1
        lblProg.Text = "Reading Radio"
        ProgressBar1.Value = 0
        gbStatus.BringToFront()
        ProgressBar1.Visible = True
        gbStatus.Visible = True
        ' The read runs on the UI thread, so the status box is painted now, before the blocking
        ' calls start.
        gbStatus.Refresh()

        Dim modelRev As Single
        Dim ModeDataIn As Byte


        'Read device
        'This is the entry sequence code
        model = ""

        If Reset() = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If
        'gets version of EEPROM used
        '   this is different for different radios
        If ListenForModel(ModeDataIn, model, modelRev, MemMapId) = False Then
            Beep()
            MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If

        ProgressBar1.Value = 25
        ' get eeprom data
        If ListenForAllData() = True Then

            ProgressBar1.Value = 50
            Load_Tool_Tips()
            ' This runs only after ListenForAllData succeeded, so inBuf holds the data just read.
            Call InBuftoRadioData(RadioData, inBuf)

            ProgressBar1.Value = 80
            LoadMainFormData()

            ProgressBar1.Value = 100

        Else
            Beep()
            MsgBox("Error reading Data!", MsgBoxStyle.Critical, "Data Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If
        ReadRadio = True

        gbStatus.SendToBack()
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default
        Reading = False
        ' The change count is cleared only after a complete read; failed reads leave it as it was.
        ChangesMade = 0
    End Function
    Private Sub cmdReadRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadRadio.Click
        'this button does the same as the menu item

        ReadRadio()
    End Sub

    Private Sub TerminalModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalModeToolStripMenuItem.Click

        'this is the sub to put the PCPS in a dumb terminal mode

        Me.Refresh()

        ' The menu item's Checked state is the terminal-mode flag, so each click toggles the mode.
        If TerminalModeToolStripMenuItem.Checked = True Then
            cmdClone.Enabled = True
            cmdReadRadio.Enabled = True
            gbterminal.Visible = False

            tcMain.Visible = True

            TerminalModeToolStripMenuItem.Checked = False
            ReadRadioToolStripMenuItem.Enabled = True
            CloneRadioToolStripMenuItem.Enabled = True

            UpgradeFirmwareToolStripMenuItem.Enabled = True

            EditToolStripMenuItem.Enabled = True
            OpenFileToolStripMenuItem.Enabled = True
            SaveFileToolStripMenuItem.Enabled = True
            PrintToolStripMenuItem.Enabled = True
            ' The timer runs only while terminal mode is on.
            Timer1.Stop()
        Else

            cmdClone.Enabled = False
            cmdReadRadio.Enabled = False
            tcMain.Visible = False
            gbterminal.Visible = True
            gbterminal.Location = New Point(2, 54)
            TerminalModeToolStripMenuItem.Checked = True

            ReadRadioToolStripMenuItem.Enabled = False

            'disable firmware upgrade if not in terminal mode
            CloneRadioToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False

            EditToolStripMenuItem.Enabled = False
            OpenFileToolStripMenuItem.Enabled = False
            SaveFileToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False


            rtbTerminal.Focus()
            ' The timer is started after the terminal box is shown and focused.
            Timer1.Start()


        End If

    End Sub

    Private Sub ReadRadioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRadioToolStripMenuItem.Click
        'this menu item reads the radio eeprom and sets the highest form
        ' the same as the radio button.

        Me.Refresh()

        ReadRadio()
    End Sub
    Private Sub UpgradeFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeFirmwareToolStripMenuItem.Click

        Me.Refresh()
        UpgradeDsPIC33F()

    End Sub
    Private Sub UpgradeDsPIC33F()
        ' This will upgrade the firmware of an older PC900 Radio.
        'If the Firmware is too low, goes to FWUpgradeExtras

        Dim addrx As Integer
        Dim segmentMode As Byte
        Dim n As Integer
        Dim i As Integer
        Dim ioffset As Integer
        Dim recOffset As Integer

        Dim strInRecord As String
        Dim RadioType, RadioVersion As String
        'Check to see if radio is present.
        If Read_FWVer() = False Then
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")

            Me.Cursor = Cursors.Default
            Return
        End If

        ' PreLoading the buffer with 0xFF is important as this preserves the
        ' UDID bytes, security and other special addresses.

        For addrx = 0 To UBound(Srec_image)
            ' Index 3 is never written from a record, so it stays 0xFF in both images.
            For n = 0 To 3
                Srec_image(addrx, n) = &HFF
                SrecPreLoad(addrx, n) = &HFF
            Next
        Next
        ' preset EndOfSrecord to 0
        EndofSRecord = 0
        ' Both end markers start at 0, so if no data record is stored they stay 0.
        EndofPLRecord = 0
        segmentMode = 0
        ioffset = 0
        'This part gets the File to be Programmed.
        If open_HEXFileDialog.ShowDialog() = DialogResult.OK Then


            FileName = open_HEXFileDialog.FileName

            ' Save the directory the user selected in MyDirectory.
            open_HEXFileDialog.InitialDirectory = Microsoft.VisualBasic.Left(FileName, Microsoft.VisualBasic.Len(FileName) - Microsoft.VisualBasic.Len(open_HEXFileDialog.SafeFileName))

            'Check to see if file is the correct one.

            Dim objReader As StreamReader
            objReader = My.Computer.FileSystem.OpenTextFileReader(FileName)

            ' The loop body runs once and always leaves through Exit Do.
            Do  ' Pass parameters in first two lines


                ' The first two lines of the file are header lines, not HEX records. The version
                ' is the text from the ninth character of the second line onward.
                RadioType = objReader.ReadLine ' read radiotype
                RadioVersion = objReader.ReadLine ' radio firmware version

                ' This is an exact, case-sensitive match on the whole first line.
                If RadioType = "RADIOTYPE=DTX-460" Then

                    ' Check radio version for compatibility
                    'Need to check for lower firmware < 1.11

                    If fwrev < 1.11 And Val(Mid(RadioVersion, 9)) >= 1.11 Then
                        ' The extra upgrade runs only when the radio is below 1.11 and the file is
                        ' 1.11 or higher.
                        If FwUpgradeExtras() = False Then
                            MsgBox("The radio did not program.", MsgBoxStyle.Critical, "Error Upgrading!")
                            objReader.Close()
                            Exit Do
                        End If


                    End If

                    ' This reads at most 32769 lines. Past the end of the file ReadLine returns
                    ' Nothing, Mid of Nothing gives "", and no record type matches, so those
                    ' passes do nothing.
                    For n = 0 To 32768

                        strInRecord = objReader.ReadLine     '  until end of file


                        ' colect data only if 00 type (data)
                        ' 01 type is end of record
                        ' 04 type is ????

                        If Mid(strInRecord, 8, 2) = "01" Then


                        ElseIf Mid(strInRecord, 8, 2) = "04" And hex2num(Mid(strInRecord, 10, 4)) = 0 Then

                            ' The records follow the Intel HEX layout: the byte count at position
                            ' 2, the address at 4, the type at 8 and the data from 10. A type 04
                            ' record sets the upper 16 bits of the address.
                            ioffset = 0
                            segmentMode = 0


                        ElseIf Mid(strInRecord, 8, 2) = "04" And hex2num(Mid(strInRecord, 10, 4)) < &H1F0 Then
                            ' pc900 upgrade
                            ioffset = hex2num(Mid(strInRecord, 10, 4)) * &H10000

                            ' segmentMode selects how the data records that follow are handled. Records
                            ' read while segmentMode is 2 are parsed but not stored.
                            segmentMode = 1

                        ElseIf Mid(strInRecord, 8, 2) = "04" And hex2num(Mid(strInRecord, 10, 4)) >= &H1F0 Then
                            ' pc800 upgrade
                            ioffset = hex2num(Mid(strInRecord, 10, 4))

                            ' This value is used as the offset without shifting, unlike the branch
                            ' above. It is only recorded, because data under segmentMode 2 is skipped.
                            segmentMode = 2

                        ElseIf Mid(strInRecord, 8, 2) = "00" Then


                            If segmentMode = 0 Or segmentMode = 1 Then
                                'Group all data that is to be programmed.
                                addrx = ((ioffset + hex2num(UCase(Mid(strInRecord, 4, 4)))) / 2) 'Cf*16bit

                                ' The address is halved because the file uses byte addresses and
                                ' the image uses 16-bit word addresses. For example, offset
                                ' 0x10000 plus 0x0200 gives 0x10200 / 2 = 0x8100.
                                If addrx < &H9400 Then


                                    '  Load EEPROM upgrade

                                    ' This part buffers all Srec data
                                    ' and writes on a page basis

                                    ' With SrecData, striped of all overhead from Srecord
                                    recOffset = 0
                                    ' Each pass takes one 4-byte group of the record: the byte
                                    ' count over 4 gives the passes, e.g. a count of 0x10 gives 4
                                    ' words. Only the first three bytes of each group are stored;
                                    ' the fourth is skipped.
                                    For i = 0 To CInt(hex2num(UCase(Mid(strInRecord, 2, 2))) / 4 - 1)

                                        ' The SrecPreload is the image that has all the security and
                                        ' special bits protected

                                        Srec_image(addrx, 0) = CByte(hex2num(UCase(Mid(strInRecord, 10 + recOffset * 4, 2))))
                                        Srec_image(addrx, 1) = CByte(hex2num(UCase(Mid(strInRecord, 12 + recOffset * 4, 2))))
                                        Srec_image(addrx, 2) = CByte(hex2num(UCase(Mid(strInRecord, 14 + recOffset * 4, 2))))


                                        ' EndofSRecord ends as the highest word address written to
                                        ' Srec_image.
                                        If addrx > EndofSRecord Then EndofSRecord = addrx

                                        ' This is the address pointer increment
                                        addrx = addrx + 2
                                        ' recOffset goes up by 2, so the next group starts 8 hex
                                        ' characters later. For example, recOffset 2 reads the
                                        ' characters at positions 18, 20 and 22.
                                        recOffset = recOffset + 2
                                    Next

                                    ' Words from 0x9400 up to but not including 0xAC00 go into the
                                    ' preload image instead. Words at 0xAC00 or above are not stored
                                    ' anywhere.
                                ElseIf addrx >= &H9400 And addrx < &HAC00 Then

                                    ' Preload image

                                    ' This part buffers all Srec data
                                    ' and writes on a page basis

                                    ' With SrecData, striped of all overhead from Srecord
                                    recOffset = 0
                                    For i = 0 To CInt(hex2num(UCase(Mid(strInRecord, 2, 2))) / 4 - 1)

                                        ' The SrecPreload is the image that has all the security and
                                        ' special bits protected

                                        SrecPreLoad(addrx, 0) = CByte(hex2num(UCase(Mid(strInRecord, 10 + recOffset * 4, 2))))
                                        SrecPreLoad(addrx, 1) = CByte(hex2num(UCase(Mid(strInRecord, 12 + recOffset * 4, 2))))
                                        SrecPreLoad(addrx, 2) = CByte(hex2num(UCase(Mid(strInRecord, 14 + recOffset * 4, 2))))


                                        ' EndofPLRecord ends as the highest word address written
                                        ' to SrecPreLoad.
                                        If addrx > EndofPLRecord Then EndofPLRecord = addrx

                                        ' This is the address pointer increment
                                        addrx = addrx + 2
                                        recOffset = recOffset + 2
                                    Next
                                End If
                            ElseIf segmentMode = 2 Then

                                ' This is an upper bit upgrade for the config bits of eeprom...after 0xC00000
                                ' current manufacturing code below should handle this.
                            End If

                        End If


                    Next    'n

                    'close srec file
                    objReader.Close()

                    'program flash
                    If WriteFlash() Then
                        MsgBox("The firmware was programmed and verified." & vbCrLf & "            Cycle the power on the radio!", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                    Else
                        MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                    End If

                Else
                    ' The reader is closed on this branch too, because the data branch closes it
                    ' separately.
                    objReader.Close()
                    MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")

                End If
                Exit Do
            Loop

        End If

        ' This cleanup is skipped by the early Return above.
        Me.Cursor = Cursors.Default
        EnableMenus()
        Preload = False

    End Sub

End Class
