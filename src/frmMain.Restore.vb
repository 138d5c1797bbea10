' Restores a radio's configuration from a saved text file in one of two formats. Files whose first
' line is "rrcp1" go through ReadEEFile and then InitChnlInfo, InitSettingInfo and InitTuneInfo.
' Files without that header go through ReadEEFileOld and the InitOld routines. Each loader fills
' the shared outBuf byte buffer before any Init routine reads it. The Init routines then turn
' buffer fields into commands sent through Comm, CommitROM sends "*04", and a reset followed by
' ReadRadio reloads the form, with the Restore flag blocking a second restore while one is in
' progress.
Imports DTXP2_PCPS.TuningComm
Imports System.IO
Imports System.Text.RegularExpressions
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "File Menu Ops"
    ''' <summary>
    ''' Handles the headerless format. The radio's model is checked before any file dialog opens, so
    ''' if no model is recognized nothing is read or written.
    ''' </summary>
    Private Sub rbOldRestore_Click(sender As Object, e As EventArgs) Handles rbOldRestore.Click

        Dim VersionNum As String = ""
        ProgressBar1.Value = 0


        ' On failure the status panel is hidden, the cursor is reset and Reading is cleared before
        ' leaving.
        If Not Comm.ListenForModel(0, VersionNum, 0, MemMapId) Then
            Beep()
            MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Sub
        End If
        If Not Restore Then

            If ReadEEFileOld() Then
                ProgressBar1.Maximum = 100
                ProgressBar1.Step = 1
                lblProg.Text = "Restoring radio from config file"
                ' Three per step suits the old path, which advances the bar 20 times (16 in
                ' InitOldChnlInfo, 2 in each of the other two), giving 60 before the value is
                ' forced to 100.
                ProgBar1Num = 3
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                gbStatus.BringToFront()
                gbStatus.Visible = True
                Refresh()
                ' Restore is set before any write and cleared after the read-back or a failed
                ' reset. While it is True, another restore is ignored.
                Restore = True
                InitOldChnlInfo()
                InitOldSettingInfo()
                InitOldTuneInfo()
                ProgressBar1.Value = 100
                Me.Refresh()

                ' CommitROM runs only after all three Init routines have sent their values.
                CommitROM()

                ' If the reset fails, Restore is cleared here as well, so a later restore is not
                ' blocked.
                If Not Comm.Reset Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                    gbStatus.SendToBack()
                    gbStatus.Visible = False
                    Me.Cursor = Cursors.Default
                    Reading = False
                    Restore = False
                    Exit Sub
                End If
                ' ReadRadio runs while Restore is still True, and the flag is cleared only after
                ' it returns.
                ReadRadio()
                Restore = False
            End If

        End If
        ' The checked state is cleared so the menu button does not stay selected, and the first
        ' tab is shown again.
        rbOldRestore.Checked = False
        tcMain.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Full restore INCLUDES the power and squelch settings and Partial EXCLUDES them: InitTuneInfo
    ''' writes those only when full_restore is set.
    ''' </summary>
    Private Sub rbFRestore_Click(sender As Object, e As EventArgs) Handles rbFRestore.Click, rbPRestore.Click
        ' One handler serves both buttons, and only rbFRestore yields a full restore.
        full_restore = (sender Is rbFRestore)
        ' A step of 1 fits the new path: a full restore advances the bar 50 times (16 channel, 4
        ' setting, 30 tune) and a partial restore advances it 30 times, both under the maximum of
        ' 100.
        ProgBar1Num = 1
        EEPROM_Restore()
        ' sender is typed Object, so this assignment relies on late binding.
        sender.Checked = False
        tcMain.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Loads an "rrcp1" file into outBuf with no model comparison. It returns True only if a file
    ''' was chosen and its header matched.
    ''' </summary>
    Public Function ReadEEFile_Debug() As Boolean
        Dim DatIn As StreamReader
        Dim strIn As String
        Dim intCnt, intPnt As Integer
        ReadEEFile_Debug = False
        Me.Refresh()
        If open_RDF_FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = open_RDF_FileDialog.FileName
            ' Cutting the bare file name's length off the full path leaves the folder, so the next
            ' dialog opens where this file was found.
            open_RDF_FileDialog.InitialDirectory = Microsoft.VisualBasic.Strings.Left(FileName, Len(FileName) - Len(open_RDF_FileDialog.SafeFileName))
            DatIn = My.Computer.FileSystem.OpenTextFileReader(FileName)
            strIn = DatIn.ReadLine
            If strIn = "rrcp1" Then
                strIn = DatIn.ReadLine
                If ReadFileOnly Then
                    strIn = DatIn.ReadLine
                    intCnt = 0
                    ' The loop reads 12288 hex characters at two per byte, filling outBuf(0)
                    ' through outBuf(6143) from the third line of the file.
                    For intPnt = 1 To 12288 Step 2
                        outBuf(intCnt) = hex2num(Mid(strIn, intPnt, 2))
                        intCnt += 1
                    Next
                Else
                    strIn = DatIn.ReadLine
                    intCnt = 0
                    For intPnt = 1 To 12288 Step 2
                        outBuf(intCnt) = hex2num(Mid(strIn, intPnt, 2))
                        intCnt += 1
                    Next
                End If
            Else
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                DatIn.Close()
                Exit Function
            End If

            ' The function returns True only after the buffer has been filled, and every failure
            ' path leaves it False.
            ReadEEFile_Debug = True
            DatIn.Close()
        End If
    End Function

    ''' <summary>
    ''' Reads the "rrcp1" format. Line two identifies the model and line three holds the hex data,
    ''' which is loaded only if ReadFileOnly is set or the model matches the connected radio.
    ''' </summary>
    Public Function ReadEEFile() As Boolean
        Dim DatIn As StreamReader
        Dim strIn As String
        Dim intCnt, intPnt As Integer
        ReadEEFile = False
        Me.Refresh()

        If open_RDF_FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = open_RDF_FileDialog.FileName
            open_RDF_FileDialog.InitialDirectory = Microsoft.VisualBasic.Strings.Left(FileName, Len(FileName) - Len(open_RDF_FileDialog.SafeFileName))
            DatIn = My.Computer.FileSystem.OpenTextFileReader(FileName)
            strIn = DatIn.ReadLine
            If strIn = "rrcp1" Then
                ' Line two is kept in strIn because the model comparison below needs it.
                strIn = DatIn.ReadLine
                If ReadFileOnly Then
                    strIn = DatIn.ReadLine
                    intCnt = 0
                    For intPnt = 1 To 12288 Step 2
                        outBuf(intCnt) = hex2num(Mid(strIn, intPnt, 2))
                        intCnt += 1
                    Next
                ElseIf Mid(strIn, 5, 3) = Mid(lblModel.Text, 12, 3) Then
                    strIn = DatIn.ReadLine
                    intCnt = 0
                    For intPnt = 1 To 12288 Step 2
                        outBuf(intCnt) = hex2num(Mid(strIn, intPnt, 2))
                        intCnt += 1
                    Next
                Else
                    ' On a mismatch outBuf is left untouched and the function returns False.
                    MsgBox("The file model does not match the radio's model.", MsgBoxStyle.Critical, "Incorrect Model")
                    DatIn.Close()
                    Exit Function

                End If
            Else
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                DatIn.Close()
                Exit Function
            End If

            ReadEEFile = True
            DatIn.Close()
        End If

    End Function

    ''' <summary>
    ''' Reads the headerless format, where the first line is itself the data. The model is then
    ''' derived from flag bits in the loaded bytes and must match the label before the function
    ''' returns True.
    ''' </summary>
    Public Function ReadEEFileOld() As Boolean
        Dim DatIn As StreamReader
        Dim strIn As String
        Dim intCnt, intPnt As Integer
        ReadEEFileOld = False
        Me.Refresh()

        If open_RDF_FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = open_RDF_FileDialog.FileName
            open_RDF_FileDialog.InitialDirectory = Microsoft.VisualBasic.Strings.Left(FileName, Len(FileName) - Len(open_RDF_FileDialog.SafeFileName))
            DatIn = My.Computer.FileSystem.OpenTextFileReader(FileName)
            strIn = DatIn.ReadLine
            ' An "rrcp1" file is refused here because it belongs to the other restore option.
            If strIn = "rrcp1" Then
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                DatIn.Close()
                Exit Function
            End If
            intCnt = 0
            ' The loop reads 2048 hex characters, filling outBuf(0) through outBuf(1023).
            For intPnt = 1 To 2048 Step 2
                outBuf(intCnt) = hex2num(Mid(strIn, intPnt, 2))
                intCnt += 1
            Next
            ' The loop counters are reused to hold bytes 37 and 38. For example, byte 37 = &H05
            ' (bit 7 clear) and byte 38 = &H04 (bit 2 set) give VHFmodel True and "260".
            intCnt = outBuf(37)
            intPnt = outBuf(38)
            If (intCnt And &H80) = 0 Then
                ' VHFmodel is updated even when the model comparison below fails.
                VHFmodel = True
                If (intPnt And &H4) = 0 Then
                    strIn = "160"
                Else
                    strIn = "260"
                End If

            Else
                VHFmodel = False
                If (intPnt And &H4) = 0 Then
                    strIn = "460"
                Else
                    strIn = "360"
                End If
            End If

            ' On a mismatch outBuf still holds the file's bytes, but False tells the caller not to
            ' use them.
            If Mid(lblModel.Text, 12, 3) = strIn Then
                ReadEEFileOld = True
            Else
                MsgBox("The file model does not match the radio's model.", MsgBoxStyle.Critical, "Incorrect Model")
            End If
            DatIn.Close()


        End If

    End Function
    ''' <summary>
    ''' Runs the same sequence as rbOldRestore_Click but with ReadEEFile and the new Init routines.
    ''' Nothing happens if a restore is already running or the file is rejected.
    ''' </summary>
    Public Sub EEPROM_Restore()

        If Not Restore Then

            If ReadEEFile() Then
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Maximum = 100
                ProgressBar1.Step = 1
                lblProg.Text = "Restoring radio from config file"
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                gbStatus.BringToFront()
                gbStatus.Visible = True
                Refresh()
                ' Restore is raised before the first write and stays raised through ReadRadio.
                Restore = True
                InitChnlInfo()
                InitSettingInfo()
                InitTuneInfo()
                ProgressBar1.Value = 100
                Me.Refresh()

                CommitROM()

                If Not Comm.Reset Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                    gbStatus.SendToBack()
                    gbStatus.Visible = False
                    Me.Cursor = Cursors.Default
                    Reading = False
                    Restore = False
                    Exit Sub
                End If
                ReadRadio()
                Restore = False
            End If

        End If

        ' The cursor and status panel are reset on every path that reaches the end, including a
        ' cancelled dialog.
        Me.Cursor = Cursors.Default
        gbStatus.Visible = False

    End Sub
    ''' <summary>
    ''' Each of the 8 channel records is 80 bytes long, starting at EEChanStart. Bytes 0 to 8 hold
    ''' nine ASCII digits for TX and bytes 9 to 17 for RX; for example, "146520000" is passed as
    ''' 146.52.
    ''' </summary>
    Public Sub InitChnlInfo()
        Dim Index As Integer
        Dim sBoth As String
        For Index = 0 To 7
            ' ChanIndex counts from 1 while the record index counts from 0.
            ChanIndex = Index + 1

            sBoth = Chr(outBuf((Index * 80) + EEChanStart + 0)) & Chr(outBuf((Index * 80) + EEChanStart + 1)) & Chr(outBuf((Index * 80) + EEChanStart + 2)) _
                        & Chr(outBuf((Index * 80) + EEChanStart + 3)) & Chr(outBuf((Index * 80) + EEChanStart + 4)) & Chr(outBuf((Index * 80) + EEChanStart + 5)) _
                        & Chr(outBuf((Index * 80) + EEChanStart + 6)) & Chr(outBuf((Index * 80) + EEChanStart + 7)) & Chr(outBuf((Index * 80) + EEChanStart + 8))
            ' CDbl throws if any of the nine characters is not numeric.
            Comm.FreqSetting(TX, CDbl(sBoth) / 1000000)
            ' A 10 ms pause separates consecutive frequency writes.
            System.Threading.Thread.Sleep(10)
            ProgressBar1.Value += ProgBar1Num

            Refresh()

        Next
        For Index = 0 To 7
            ChanIndex = Index + 1

            sBoth = Chr(outBuf((Index * 80) + EEChanStart + 9)) & Chr(outBuf((Index * 80) + EEChanStart + 10)) & Chr(outBuf((Index * 80) + EEChanStart + 11)) _
                        & Chr(outBuf((Index * 80) + EEChanStart + 12)) & Chr(outBuf((Index * 80) + EEChanStart + 13)) & Chr(outBuf((Index * 80) + EEChanStart + 14)) _
                        & Chr(outBuf((Index * 80) + EEChanStart + 15)) & Chr(outBuf((Index * 80) + EEChanStart + 16)) & Chr(outBuf((Index * 80) + EEChanStart + 17))
            Comm.FreqSetting(RX, CDbl(sBoth) / 1000000)
            System.Threading.Thread.Sleep(10)
            ProgressBar1.Value += ProgBar1Num

            Refresh()

        Next

    End Sub
    ''' <summary>
    ''' Each channel uses three bytes from TxFreqArray or RxFreqArray. Their hex text is joined and
    ''' "000" is appended, so a byte's hex digits act as decimal digits: bytes &amp;H14, &amp;H65,
    ''' &amp;H20 give 146520000, passed as 146.52.
    ''' </summary>
    Public Sub InitOldChnlInfo()
        Dim Index As Integer
        Dim sBoth As String
        For Index = 0 To 7
            ChanIndex = Index + 1
            sBoth = formattedHex(outBuf(((Index * 3) + TxFreqArray) + 0), 2) & formattedHex(outBuf(((Index * 3) + TxFreqArray) + 1), 2) & formattedHex(outBuf(((Index * 3) + TxFreqArray) + 2), 2) & "000"
            Comm.FreqSetting(TX, CDbl(sBoth) / 1000000)
            System.Threading.Thread.Sleep(10)
            ProgressBar1.Value += ProgBar1Num

            Refresh()

        Next
        For Index = 0 To 7
            ChanIndex = Index + 1
            sBoth = formattedHex(outBuf(((Index * 3) + RxFreqArray) + 0), 2) & formattedHex(outBuf(((Index * 3) + RxFreqArray) + 1), 2) & formattedHex(outBuf(((Index * 3) + RxFreqArray) + 2), 2) & "000"
            Comm.FreqSetting(RX, CDbl(sBoth) / 1000000)
            System.Threading.Thread.Sleep(10)
            ProgressBar1.Value += ProgBar1Num

            Refresh()

        Next

    End Sub
    ''' <summary>
    ''' Sends four "*47" writes in turn. Each one carries a 4-digit address and then data: bytes 0
    ''' and 1 at address 0, the EE_SQwPwrSvr_En byte padded with "00" and sent twice, the red and
    ''' green LED bytes each padded, and the EETXTOUT byte.
    ''' </summary>
    Public Sub InitSettingInfo()
        Dim sTX As String
        sTX = formattedHex(outBuf(0), 2)
        sTX = sTX & formattedHex(outBuf(1), 2)
        Comm.SendChar("*47" & formattedHex(0, 4) & sTX & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        Refresh()
        sTX = formattedHex(outBuf(EE_SQwPwrSvr_En), 2) & "00"
        Comm.SendChar("*47" & formattedHexInt(EE_SQwPwrSvr_En, 4) & sTX & sTX & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        Refresh()
        sTX = formattedHex(outBuf(ROMRedLedCntl), 2) & "00"
        sTX = sTX & formattedHex(outBuf(ROMGreenLedCntl), 2) & "00"
        Comm.SendChar("*47" & formattedHex(ROMRedLedCntl, 4) & sTX & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        Refresh()
        Comm.SendChar("*47" & formattedHex(EETXTOUT, 4) & formattedHex(outBuf(EETXTOUT), 2) & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        Refresh()
    End Sub
    ''' <summary>
    ''' Unpacks flag bits from bytes 0, 1, 2 and 17 into eleven form-level Booleans, then calls
    ''' ProgEEFLAG once all of them are set.
    ''' </summary>
    Public Sub InitOldSettingInfo()
        Dim b1, b2, b3, b17 As Byte

        b1 = outBuf(0)
        b2 = outBuf(1)
        b3 = outBuf(2)
        b17 = outBuf(17)
        RNET_Enabled = IIf(b1 And &H1, True, False)
        ' Mic_Muted and PTT_Pol are inverted: a set bit gives False. For example, b1 = &H11 gives
        ' RNET_Enabled True and Mic_Muted False.
        Mic_Muted = IIf(b1 And &H10, False, True)
        CTSPol = IIf(b17 And &H1, True, False)
        RXDef_En = IIf(b1 And &H40, True, False)
        RX_Desc_Coup = IIf(b2 And &H2, True, False)
        TX_PreEmph_En = IIf(b2 And &H4, True, False)
        RX_SQ_En = IIf(b2 And &H20, True, False)
        BCLO_En = IIf(b2 And &H40, True, False)
        CarDetPolOut = IIf(b3 And &H1, True, False)
        PTT_Pol = IIf(b3 And &H2, False, True)
        MonInputPol = IIf(b3 And &H4, True, False)
        ProgEEFLAG()
        ProgressBar1.Value += ProgBar1Num
        Refresh()
        ' The data byte comes from the EETXTOUTArray index of the old buffer, while the address
        ' sent is EETXTOUT.
        Comm.SendChar("*47" & formattedHex(EETXTOUT, 4) & formattedHex(outBuf(EETXTOUTArray), 2) & vbCr, 300)


        ProgressBar1.Value += ProgBar1Num
        Refresh()

    End Sub

    ''' <summary>
    ''' The per-channel power values, the two signed words at &amp;HD2 and &amp;HD4, and the two RAM
    ''' words are sent only on a full restore. The two gain values and the per-channel "*43" values
    ''' are always sent.
    ''' </summary>
    Public Sub InitTuneInfo()
        Dim Index As Integer
        Dim sBoth As String
        Dim audgain As Single
        Dim FracDigits As String
        Dim WholeVal As Byte

        If full_restore Then
            For Index = 0 To 7
                ' The 16-bit values are stored low byte first, and joining the high byte's hex
                ' text ahead of the low byte's rebuilds high*256+low. For example, &H34 then &H12
                ' gives "1234", which is 4660.
                sBoth = hex2num(formattedHex(outBuf(Index * 80 + EEChanStart + EE_PowHiOffset + 1), 2) & formattedHex(outBuf(Index * 80 + EEChanStart + EE_PowHiOffset), 2))
                ' The channel index 0 to 7 is appended as a single digit after the value.
                Comm.SendCmd("*17" & formattedString(sBoth, 4) & Index & vbCr, 11, 2, 3)
                ProgressBar1.Value += ProgBar1Num
                Refresh()
            Next
            For Index = 0 To 7
                sBoth = hex2num(formattedHex(outBuf(Index * 80 + EEChanStart + EE_PowLowOffset + 1), 2) & formattedHex(outBuf(Index * 80 + EEChanStart + EE_PowLowOffset), 2))
                Comm.SendCmd("*18" & formattedString(sBoth, 4) & Index & vbCr, 11, 2, 3)
                ProgressBar1.Value += ProgBar1Num
                Refresh()
            Next
            ' Subtracting 65536 turns the word into a negative number. For example, &HFF38 (65336)
            ' becomes -200.
            audgain = outBuf(&HD3) * 256 + outBuf(&HD2)
            audgain = (&H10000 - audgain) * -1
            ' When fwrev is below 1 the signed value is sent as it is. Otherwise it is divided by
            ' 10, rounded to one decimal, multiplied back and made positive, so -205 becomes 205.
            If fwrev < 1 Then
                Comm.SendCmd("*11" & formattedString(audgain, 4) & vbCr, 10, 2, 3)
            Else
                sBoth = Format(audgain / 10, "###.0")
                Comm.SendCmd("*11" & formattedString(Math.Abs(Val(sBoth) * 10), 4) & vbCr, 10, 2, 3)
            End If

            ProgressBar1.Value += ProgBar1Num
            Refresh()
            audgain = (outBuf(&HD5) * 256 + outBuf(&HD4))
            audgain = (&H10000 - audgain) * -1
            If fwrev < 1 Then
                Comm.SendCmd("*12" & formattedString(audgain, 4) & vbCr, 10, 2, 3)
            Else
                sBoth = Format(audgain / 10, "###.0")
                Comm.SendCmd("*12" & formattedString(Math.Abs(Val(sBoth) * 10), 4) & vbCr, 10, 2, 3)
            End If
            ProgressBar1.Value += ProgBar1Num
            Refresh()
            ' Ram_COMNLOPWR serves both as the buffer index of the low byte and as the RAM address
            ' written, while the high byte comes from index 1131.
            sBoth = hex2num(formattedHex(outBuf(1131), 2) & formattedHex(outBuf(Ram_COMNLOPWR), 2))
            Comm.RamWrite(Ram_COMNLOPWR, HexFormat(CInt(sBoth), "0000"))
            ProgressBar1.Value += ProgBar1Num
            Refresh()
            sBoth = hex2num(formattedHex(outBuf(1133), 2) & formattedHex(outBuf(Ram_COMNHIPWR), 2))
            Comm.RamWrite(Ram_COMNHIPWR, HexFormat(CInt(sBoth), "0000"))
            ProgressBar1.Value += ProgBar1Num
            Refresh()
        End If

        ' The 16-bit value at &HC0 and &HC1, divided by 32768, forms the fraction and &HC2 the
        ' whole part. For example, &H4000 gives 0.5, so with a whole part of 3 the text "3.5" is
        ' sent as whole "3" and fraction "50".
        audgain = Math.Round((((outBuf(&HC1) * 256 + outBuf(&HC0)) / 32768) * 100), 1) / 100
        Dim GainText As String = CStr(outBuf(&HC2) + audgain)
        ' Text without a decimal point gets "00" as its fraction, so the command always carries
        ' exactly two fractional digits.
        If InStr(GainText, ".") < 1 Then
            sBoth = formattedString(GainText, 2)
            FracDigits = "00"
        Else
            sBoth = formattedString(Mid(GainText, 1, InStr(GainText, ".") - 1), 2)
            FracDigits = Mid(GainText, InStr(GainText, ".") + 1, 2)
            ' A single fractional digit is padded with "0", and Mid already cuts any longer
            ' fraction to two digits.
            If Len(FracDigits) = 1 Then
                FracDigits = FracDigits & "0"
            End If
        End If

        Comm.SendCmd("*15" & sBoth & FracDigits & vbCr, 10, 2, 3)
        ProgressBar1.Value += ProgBar1Num
        Refresh()

        ' Converts the gain held at &HC4 to &HC6 the same way and sends it with "*10" instead of
        ' "*15".
        WholeVal = outBuf(&HC6)
        audgain = Math.Round((((outBuf(&HC5) * 256 + outBuf(&HC4)) / 32768) * 100), 1) / 100
        GainText = CStr(WholeVal + audgain)
        If InStr(GainText, ".") < 1 Then
            sBoth = formattedString(GainText, 2)
            FracDigits = "00"
        Else
            sBoth = formattedString(Mid(GainText, 1, InStr(GainText, ".") - 1), 2)
            FracDigits = Mid(GainText, InStr(GainText, ".") + 1, 2)
            If Len(FracDigits) = 1 Then
                FracDigits = FracDigits & "0"
            End If
        End If
        Comm.SendCmd("*10" & sBoth & FracDigits & vbCr, 10, 2, 3)
        ProgressBar1.Value += ProgBar1Num
        Refresh()
        For Index = 0 To 7
            ' Each channel sends one buffer byte, formatted to width 4 and followed by the channel
            ' index.
            Comm.SendCmd("*43" & formattedString(outBuf((Index * 80) + EEChanStart + EE_AfPaGainOffset), 4) & Index & vbCr, 11, 2, 3)

            ProgressBar1.Value += ProgBar1Num
            Refresh()
        Next
    End Sub
    Public Sub InitOldTuneInfo()

        Dim audgain As Integer
        Dim GainText, sBoth, FracDigits As String


        ' Storing the product in an Integer rounds it. For example, 64 gives 1508, text "15.08",
        ' whole "15" and fraction "08".
        audgain = outBuf(EE_TXGain) * 23.5625
        GainText = CStr(audgain / 100)
        If InStr(GainText, ".") < 1 Then
            sBoth = formattedString(GainText, 2)
            FracDigits = "00"
        Else
            sBoth = formattedString(Mid(GainText, 1, InStr(GainText, ".") - 1), 2)
            FracDigits = Mid(GainText, InStr(GainText, ".") + 1, 2)
            If Len(FracDigits) = 1 Then
                FracDigits = FracDigits & "0"
            End If
        End If

        Comm.SendCmd("*15" & sBoth & FracDigits & vbCr, 10, 2, 3)

        ProgressBar1.Value += ProgBar1Num
        Refresh()


        ' The RX gain is scaled by a different factor. For example, 32 gives 405, which is sent as
        ' "4" and "05".
        audgain = outBuf(EE_RXGain) * 12.65625
        GainText = CStr(audgain / 100)
        If InStr(GainText, ".") < 1 Then
            sBoth = formattedString(GainText, 2)
            FracDigits = "00"
        Else
            sBoth = formattedString(Mid(GainText, 1, InStr(GainText, ".") - 1), 2)
            FracDigits = Mid(GainText, InStr(GainText, ".") + 1, 2)
            If Len(FracDigits) = 1 Then FracDigits = FracDigits & "0"
        End If
        Comm.SendCmd("*10" & sBoth & FracDigits & vbCr, 10, 2, 3)

        ProgressBar1.Value += ProgBar1Num
        Refresh()

    End Sub
    ''' <summary>
    ''' If the TX/RX button reads "Transmitting", "*14" is sent and the button is set back to
    ''' receiving first. Both channel selectors are then moved to index 8 before "*04" is sent,
    ''' after which ChangesMade is zeroed and UpdateRNET runs.
    ''' </summary>
    Public Sub CommitROM()
        If cmdTX_RX.Text = "Transmitting" Then
            Comm.SendChar("*14" & vbCr, 1000)
            cmdTX_RX.Text = "Receiving"
            SetBackgroundColor(cmdTX_RX)
            Me.Cursor = Cursors.Default
            Refresh()
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Setting SelectedIndex raises the control's change handling, so both selectors are moved
        ' to index 8 before the commit command rather than after it.
        If cmbSelectChan.SelectedIndex <> 8 Then
            cmbSelectChan.SelectedIndex = 8
        End If
        If cmbSelectChan2.SelectedIndex <> 8 Then
            cmbSelectChan2.SelectedIndex = 8
        End If
        Comm.SendChar("*04" & vbCr, 500)
        ChangesMade = 0
        UpdateRNET()
        Me.Cursor = Cursors.Default
    End Sub
#End Region
End Class
