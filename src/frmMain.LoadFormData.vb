' Fills the main form's controls from radio data already held in shared variables and module
' fields. LoadMainFormData writes the serial number, then runs the frequency, settings and
' alignment loaders in that order, and the debug loader only when debugEn is set.
' Load_Alingment_Data turns raw byte pairs from currAlignmentData into scroll bar positions and
' text, using ranges chosen by fwrev, then builds the power table through Load_PwrTbl and
' Load_dgvPwrPot. Load_PwrTbl and tcAlign_Selecting share LastFreq, LastPower and tcAlignIndex:
' the loader points both power combos at their trailing "Not Selected or Add" entry, and leaving
' the Power Setting tab points them there again. The terminal key handler buffers typed characters
' in EEString and hands the line to Comm when Enter is pressed.
Option Strict Off
Option Explicit On
Imports DTXP2_PCPS.Globals
Imports DTXP2_PCPS.TuningComm
Imports DTXP2_PCPS.Structures
Imports DTXP2_PCPS.Comm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Events"

    Private Sub tcAlign_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcAlign.Selecting
        ' When ReadFileOnly is True the handler returns at once, so no transmit stop, no
        ' Comm.Reset and no combo or channel reset happens on a tab change.
        If ReadFileOnly = True Then Exit Sub

        ' The transmit state is read from the button caption, so this string must match the
        ' caption exactly for transmission to be stopped.
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)   ' Stop Transmitting on Tab change

        '..........................................................................................................
        'Must leave Power Setting tab to miximize time between sending last packet and sending movement commands
        If tcAlignIndex = 1 And tcAlign.SelectedIndex <> 1 Then 'Leaving Power Setting Tab
            ' LastFreq + 1 and LastPower + 1 are the indexes of the trailing "Not Selected or Add"
            ' entries built by Load_PwrTbl. Because of And, Comm.Reset runs only when both combos
            ' are off that entry. Example: with LastFreq = 2, the frequency combo holds indexes 0
            ' to 2 plus the trailing entry at 3.
            If (cmbPwrTblFreq.SelectedIndex <> LastFreq + 1 And cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1) Then
                Comm.Reset()
                Me.Cursor = Cursors.Default
            End If

            ' The combos are enabled again and put back on their trailing entries, the same state
            ' Load_PwrTbl leaves them in.
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True

            cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        End If

        '...........................................................................................................
        If tcAlignIndex = 0 And tcAlign.SelectedIndex <> 0 And LastChannel <> 8 Then
            cmbSelectChan2.SelectedIndex = 8 'Setup default Tx Align channel 1
            LastChannel = 8
        End If

        ' Only indexes 0, 1 and 2 update tcAlignIndex; any other index leaves the tab being left
        ' unchanged.
        If tcAlign.SelectedIndex = 0 Then
            tcAlignIndex = 0
        ElseIf tcAlign.SelectedIndex = 1 Then
            tcAlignIndex = 1
        ElseIf tcAlign.SelectedIndex = 2 Then
            If cmbSelectChan2.Text = "Channel Controlled by Hardware" Then
                rtbRX_AlignFreq.Text = "Channel Controlled by Hardware"
            Else
                ' Mid is 1-based and InStr returns the position of the "R". Adding 5 therefore
                ' starts one character past the end of "RX: ". If "RX: " is absent, InStr returns
                ' 0 and the text is taken from the fifth character on.
                rtbRX_AlignFreq.Text = Mid(cmbSelectChan2.Text, InStr(cmbSelectChan2.Text, "RX: ") + 5)
            End If
            tcAlignIndex = 2
        End If


    End Sub

    ''' <summary>
    ''' Sets Enabled on eleven menu items. Nothing in this method disables any of them.
    ''' </summary>
    Public Sub EnableMenus()
        OpenFileToolStripMenuItem.Enabled = True
        SaveFileToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True
        ReadRadioToolStripMenuItem.Enabled = True
        CloneRadioToolStripMenuItem.Enabled = True
        TerminalModeToolStripMenuItem.Enabled = True
        UpgradeFirmwareToolStripMenuItem.Enabled = True
        RadioPersonalityToolStripMenuItem.Enabled = True
        ProgramIDToolStripMenuItem.Enabled = True
        SelcallMenuItem.Enabled = True
        PTuneRadioToolStripMenuItem.Enabled = True
    End Sub


#Region "Terminal_Window"
    ''' <summary>
    ''' Spaces are dropped, Esc clears the buffer and Enter sends it. Any other character is added
    ''' to EEString and still reaches the box as typed.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress

        If e.KeyChar = " " Then
            ' The space is replaced by a null character and is never added to EEString.
            e.KeyChar = vbNullChar
        ElseIf e.KeyChar = Chr(27) Then
            EEString = "" 'esc
        ElseIf e.KeyChar = Chr(13) Then
            ' Timer1 is paused while the command is sent and echoed, and it is started again at
            ' the end of the Enter branch.
            Timer1.Stop()

            ' Only "*00" and "*08" go through SendCmd, each with its own argument set. Every other
            ' line goes through SendChar with the Enter character appended. BootInProcess is True
            ' only for the duration of the "*08" call.
            If EEString = "*00" Then
                Comm.SendCmd(EEString & Chr(13), 42, 3, 3)
            ElseIf EEString = "*08" Then
                BootInProcess = True
                Comm.SendCmd("*08" & Chr(13), 1180, 9, 3)
                BootInProcess = False
            Else
                Comm.SendChar(EEString & e.KeyChar, 1000)
            End If

            ' Appends whatever Echo holds at this point, scrolls to it, then adds a blank line.
            rtbTerminal.AppendText(Echo & vbCrLf)
            rtbTerminal.ScrollToCaret()

            rtbTerminal.AppendText(vbCrLf)

            ' address and the buffer are reset after every Enter, so the next command starts
            ' empty.
            address = -1
            EEString = ""

            e.KeyChar = vbNullChar
            Timer1.Start()
        Else
            EEString = EEString & e.KeyChar
        End If

        ' Runs for every key, whichever branch was taken.
        Me.Cursor = Cursors.Default

    End Sub


#End Region

#End Region

#Region "Data Loading"

    ''' <summary>
    ''' The result is set to True first and nothing here changes it, so callers always get True.
    ''' Load_Alingment_Data runs under On Error Resume Next, so its errors do not reach this
    ''' function.
    ''' </summary>
    Public Function LoadMainFormData() As Boolean

        LoadMainFormData = True

        lblSN.Text = "SN: " & RadioData.ReadOnlys.SERIALN ' Write Serial number to form
        ' lblSN gets the "SN: " prefix and lblSN2 gets the bare value.
        lblSN2.Text = RadioData.ReadOnlys.SERIALN

        Load_Frequency_Data()
        LoadSettings()
        Load_Alingment_Data()

        If debugEn = True Then Load_Debug()

    End Function

    ''' <summary>
    ''' Each EEModelNum byte is compared with a character code and checks one radio button in its
    ''' group. An unknown code checks that group's Other button and makes its text box editable. The
    ''' text box always shows the byte through formattedHex, whichever button was checked.
    ''' </summary>
    Private Sub Load_Debug()
        txtSerNumb.Text = RadioData.ReadOnlys.SERIALN

        ' Byte 0 has no Other button: "5" checks rbUHF4 just as "4" does, and an unknown code
        ' leaves the band buttons as they were.
        Select Case EEModelNum(0)
            Case AscW("1"c)
                rbVHF1.Checked = True
            Case AscW("2"c)
                rbVHF2.Checked = True
            Case AscW("3"c)
                rbUHF3.Checked = True
            Case AscW("4"c)
                rbUHF4.Checked = True
            Case AscW("5"c)
                rbUHF4.Checked = True
            Case Else
        End Select

        ' ReadOnly is set before the Select, so only the Case Else branch unlocks the box. Each
        ' later field follows the same pattern.
        txtSubBand.ReadOnly = True
        Select Case EEModelNum(1)
            Case AscW("0"c)
                rbSB_0.Checked = True
            Case AscW("G"c)
                rbSB_G.Checked = True
            Case AscW("A"c)
                rbSB_A.Checked = True
            Case AscW("B"c)
                rbSB_B.Checked = True
            Case AscW("M"c)
                rbSB_M.Checked = True
            Case Else
                rbSBOther.Checked = True
                txtSubBand.ReadOnly = False
        End Select

        txtSubBand.Text = TuningComm.formattedHex(EEModelNum(1), 2)

        txtBandwidth.ReadOnly = True

        Select Case EEModelNum(3)
            Case AscW("S"c)
                rbBW_S.Checked = True
            Case AscW("N"c)
                rbBW_N.Checked = True
            Case AscW("W"c)
                rbBW_W.Checked = True
            Case Else
                rbBW_Other.Checked = True
                txtBandwidth.ReadOnly = False
        End Select

        txtBandwidth.Text = TuningComm.formattedHex(EEModelNum(3), 2)

        ' Connector
        txtConnector.ReadOnly = True
        ' The connector is byte 2 and is handled after bandwidth, byte 3.
        Select Case EEModelNum(2)
            Case AscW("B"c)
                rbCon_B.Checked = True
            Case AscW("M"c)
                rbCon_M.Checked = True
            Case AscW("S"c)
                rbCon_S.Checked = True
            Case Else
                rbCon_Other.Checked = True
                txtConnector.ReadOnly = False
        End Select

        txtConnector.Text = TuningComm.formattedHex(EEModelNum(2), 2)

        txtPower.ReadOnly = True
        Select Case EEModelNum(4)
            Case AscW("3"c)
                rbPwr_3.Checked = True
            Case AscW("6"c)
                rbPwr_6.Checked = True
            Case AscW("9"c)
                rbPwr_9.Checked = True
            Case Else
                rbPwr_Other.Checked = True
                txtPower.ReadOnly = False
        End Select

        txtPower.Text = TuningComm.formattedHex(EEModelNum(4), 2)

        txtRegulator.ReadOnly = True

        Select Case EEModelNum(5)
            Case AscW("D"c)
                rbReg_D.Checked = True
            Case AscW("I"c)
                rbReg_I.Checked = True
            Case AscW("L"c)
                rbReg_L.Checked = True
            Case AscW("H"c)
                rbReg_H.Checked = True
            Case Else
                rbReg_Other.Checked = True
                txtRegulator.ReadOnly = False
        End Select

        txtRegulator.Text = TuningComm.formattedHex(EEModelNum(5), 2)

        txtClipFilt.ReadOnly = True
        ' The clip filter comes from the first channel's bandwidth byte in currAlignmentData, not
        ' from EEModelNum.
        Select Case currAlignmentData.ChanBandWidth(0, 0)
            Case AscW("S"c)
                rbClipFilt_S.Checked = True
            Case AscW("N"c)
                rbClipFilt_N.Checked = True
            Case AscW("W"c)
                rbClipFilt_W.Checked = True
            Case AscW("B"c)
                rbClipFilt_B.Checked = True
            Case Else
                rbClipFilt_Other.Checked = True
                txtClipFilt.ReadOnly = False
        End Select

        txtClipFilt.Text = TuningComm.formattedHex(currAlignmentData.ChanBandWidth(0, 0), 2)

        ' Determine Pre-Clip setting from the flag
        If (DTXP2_PCPS.EEFlag2_1 And &H2) = &H2 Then  'added =2 to prevent compare of number larger than length of variable 
            ' Bit 1 set selects No; bit 1 clear selects Yes.
            rb_PreClip_No.Checked = True
        Else
            rb_PreClip_Yes.Checked = True
        End If

        ' These limits are copied to the text boxes unchanged.
        txtFREQLOWLIM.Text = RadioData.ReadOnlys.FREQLOWLIM
        txtFREQHILIM.Text = RadioData.ReadOnlys.FREQHILIM
        txtAFreqLow.Text = DTXP2_PCPS.AFreqLow
        txtAFreqHigh.Text = DTXP2_PCPS.AFreqHigh

    End Sub

    Public Sub Load_RadioUsage_Data()

    End Sub

#End Region

#Region "Alignment"

    Public Sub Load_Alingment_Data()

        ' Under On Error Resume Next, a failing statement, such as a Value outside a scroll bar's
        ' range, is skipped and loading goes on with the next line. That control then keeps
        ' whatever it showed before.
        On Error Resume Next

        Dim tempSingle As Single
        Dim tempInt As Integer
        Dim dispDevNum As String
        Dim tempByte As Byte

        ' TX Gain Trimpot
        tempByte = currAlignmentData.AuxInGNArray(0, 2) 'LoByte
        ' Byte 2 is the whole part. Bytes 1 and 0 form a 16-bit fraction over 32768, rounded to
        ' three decimals. Example: bytes 0x40, 0x00 give 16384 / 32768 = 0.5; with byte 2 = 3 the
        ' total is 3.5, the scroll bar gets 3500 and the text shows "3.500".
        tempSingle = System.Math.Round((currAlignmentData.AuxInGNArray(0, 1) * 256 + currAlignmentData.AuxInGNArray(0, 0)) / 32768 * 100, 1) / 100
        hsTXGN.Value = (tempByte + tempSingle) * 1000
        lblTXGN2.Text = Format(tempByte + tempSingle, "#0.000")
        rtbTXGN.Text = Format(tempByte + tempSingle, "#0.000")
        Me.rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
        Me.rbAuxInCourse.Checked = True
        ' With the scale of 1000, LargeChange moves one whole unit and SmallChange moves 0.1.
        hsTXGN.LargeChange = 1000
        hsTXGN.SmallChange = 100

        ' RX Gain
        tempByte = currAlignmentData.AuxOutGNArray(0, 2) 'LoByte
        ' Decoded the same way as TX gain but scaled by 100, so 3.5 gives 350. LargeChange is then
        ' one whole unit and SmallChange 0.1.
        tempSingle = System.Math.Round((currAlignmentData.AuxOutGNArray(0, 1) * 256 + currAlignmentData.AuxOutGNArray(0, 0)) / 32768 * 100, 1) / 100
        hsRXGN.Value = (tempByte + tempSingle) * 100
        lblRXGN2.Text = Format(tempByte + tempSingle, "f")
        rtbRXGN.Text = Format(tempByte + tempSingle, "f")
        Me.rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
        Me.rbAuxOutCourse.Checked = True
        hsRXGN.LargeChange = 100
        hsRXGN.SmallChange = 10

        ' Carrier Detect On and Off Setting
        If fwrev < 1 Then
            ' Firmware below revision 1 works in whole units from -137 to -58. Newer firmware
            ' works in tenths from -1370 to -580 and allows longer text. The ranges are set before
            ' any Value is assigned, so the range checks below use them.
            hsLoSqSet.Maximum = -58        ' Carrier Detect OFF tuning range
            hsLoSqSet.Minimum = -137
            hsHiSq.Maximum = -58           ' Carrier Detect ON tuning range, increase opens sq
            hsHiSq.Minimum = -137
            rtbHiSq.MaxLength = 4
            rtbLoSqSet.MaxLength = 4
            rtbCD_CAL_LOW.MaxLength = 4
            rtbCD_CAL_HI.MaxLength = 4

            ' The little-endian word is read as negative: (65536 - raw) * -1 equals raw - 65536.
            ' Example: raw 0xFFB0 = 65456 gives -80, inside -137 to -58. A raw of 0 gives -65536,
            ' which is out of range, so the message is shown and 0 is used.
            tempSingle = (currAlignmentData.CarDetOnSet(0, 1) * 256 + currAlignmentData.CarDetOnSet(0, 0))
            tempSingle = ((65536 - tempSingle) * -1)
            If tempSingle > hsHiSq.Maximum Or tempSingle < hsHiSq.Minimum Then
                MsgBox("Carrier Detect On is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
                tempSingle = 0
            End If
            hsHiSq.Value = tempSingle
            lblHiSq2.Text = tempSingle
            rtbHiSq.Text = tempSingle
            Me.rtbHiSq.SelectionAlignment = HorizontalAlignment.Center

            tempSingle = (currAlignmentData.CarDetOffSet(0, 1) * 256 + currAlignmentData.CarDetOffSet(0, 0))
            tempSingle = ((65536 - tempSingle) * -1)
            tempInt = (((Not tempInt And &HFF) + 1) * -1)
            If tempSingle > hsLoSqSet.Maximum Or tempSingle < hsLoSqSet.Minimum Then
                MsgBox("Carrier Detect Off is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
                tempSingle = 0
            End If
            hsLoSqSet.Value = tempSingle
            lblLoSqSet2.Text = tempSingle
            rtbLoSqSet.Text = tempSingle
            Me.rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
        Else
            hsLoSqSet.Maximum = -580       ' Carrier Detect OFF tuning range
            hsLoSqSet.Minimum = -1370
            hsHiSq.Maximum = -580          ' Carrier Detect ON tuning range, increase opens sq
            hsHiSq.Minimum = -1370
            rtbHiSq.MaxLength = 6
            rtbLoSqSet.MaxLength = 6
            rtbCD_CAL_LOW.MaxLength = 6
            rtbCD_CAL_HI.MaxLength = 6

            tempSingle = (currAlignmentData.CarDetOnSet(0, 1) * 256 + currAlignmentData.CarDetOnSet(0, 0))
            tempSingle = ((65536 - tempSingle) * -1)
            If tempSingle > hsHiSq.Maximum Or tempSingle < hsHiSq.Minimum Then
                MsgBox("Carrier Detect On is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
                tempSingle = 0
            End If
            hsHiSq.Value = tempSingle
            ' In tenths: raw 0xFC18 = 64536 gives -1000, and the label shows "-100.0".
            lblHiSq2.Text = Format((tempSingle / 10), "###.0")
            rtbHiSq.Text = lblHiSq2.Text
            Me.rtbHiSq.SelectionAlignment = HorizontalAlignment.Center

            tempSingle = (currAlignmentData.CarDetOffSet(0, 1) * 256 + currAlignmentData.CarDetOffSet(0, 0))
            tempSingle = ((65536 - tempSingle) * -1)
            If tempSingle > hsLoSqSet.Maximum Or tempSingle < hsLoSqSet.Minimum Then
                MsgBox("Carrier Detect Off is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
                tempSingle = 0
            End If
            hsLoSqSet.Value = tempSingle
            lblLoSqSet2.Text = Format((tempSingle / 10), "###.0")
            rtbLoSqSet.Text = lblLoSqSet2.Text
            Me.rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
        End If


        ' TX Audio Ref and RX Audio Ref

        If (currAlignmentData.TX_FR_REF(0, 1) And &H80) <> 0 Then
            ' When the high byte's top bit is set, the word is negated as two's complement, then
            ' divided by 15 and rounded into an Integer. Example: 0xFF10 gives -240, then -16; the
            ' display subtracts 150, giving -166. A positive example: 0x0960 = 2400 gives 160,
            ' displayed as 10.
            tempInt = (currAlignmentData.TX_FR_REF(0, 1) * 256 + currAlignmentData.TX_FR_REF(0, 0))
            tempInt = (((Not tempInt And &HFFFF) + 1) * -1) / 15
        Else
            tempInt = (currAlignmentData.TX_FR_REF(0, 1) * 256 + currAlignmentData.TX_FR_REF(0, 0)) / 15
        End If
        hsTXFreq.Value = tempInt - 150
        lblTXFreq2.Text = tempInt - 150
        rtbTXFreq.Text = tempInt - 150
        Me.rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center

        ' Same decoding as the TX reference, with the same offset of 150.
        If (currAlignmentData.RX_FR_REF(0, 1) And &H80) <> 0 Then
            tempInt = (currAlignmentData.RX_FR_REF(0, 1) * 256 + currAlignmentData.RX_FR_REF(0, 0))
            tempInt = (((Not tempInt And &HFFFF) + 1) * -1) / 15
        Else
            tempInt = (currAlignmentData.RX_FR_REF(0, 1) * 256 + currAlignmentData.RX_FR_REF(0, 0)) / 15
        End If

        hsRXFreq.Value = tempInt - 150
        lblRXFreq2.Text = tempInt - 150
        rtbRXFreq.Text = tempInt - 150
        Me.rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center

        ' PA Audio Gain
        hsAudPAGN.Value = currAlignmentData.AudPAGNArray(0, 0)
        lblAudPAGN2.Text = currAlignmentData.AudPAGNArray(0, 0)
        rtbAudPAGN.Text = currAlignmentData.AudPAGNArray(0, 0)
        Me.rtbAudPAGN.SelectionAlignment = HorizontalAlignment.Center

        'Audio Reference Table Low
        LoadDevTable()

        ' Only the first ADEVL entry is shown. Val parses it for the scroll bar, and the text box
        ' gets the string unchanged.
        dispDevNum = currAlignmentData.ADEVL(0)

        hsADEVL.Value = Val(dispDevNum)
        rtbADEVL.Text = dispDevNum
        Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

        dispDevNum = currAlignmentData.ADEVH(0)

        hsADEVH.Value = Val(dispDevNum)
        rtbADEVH.Text = dispDevNum
        Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

        'Audio Balance Table
        LoadBalTable()

        ' The balance values go to the scroll bars and text boxes as stored, with no scaling.
        hsABALL.Value = currAlignmentData.ABALL
        rtbABALL.Text = currAlignmentData.ABALL
        Me.rtbABALL.SelectionAlignment = HorizontalAlignment.Center

        hsABALH.Value = currAlignmentData.ABALH
        rtbABALH.Text = currAlignmentData.ABALH
        Me.rtbABALH.SelectionAlignment = HorizontalAlignment.Center

        SetPowerLimits()
        LoadLowPowerTable()

        ' The high byte, index 1, is formatted before the low byte, index 0, and the joined string
        ' goes to hex2num. The scroll bar keeps the whole number and the text shows it divided by
        ' 100, so 500 shows as 5.
        dispDevNum = hex2num(formattedHex(currAlignmentData.COMNLOPWR(1), 2) & _
        formattedHex(currAlignmentData.COMNLOPWR(0), 2))
        hsCOMNLOPWR.Value = Val(dispDevNum)
        rtbCOMNLOPWR.Text = dispDevNum / 100
        Me.rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center

        LoadHiPowerTable()

        ' Decoded the same way as the low power value.
        dispDevNum = hex2num(formattedHex(currAlignmentData.COMNHIPWR(1), 2) & _
        formattedHex(currAlignmentData.COMNHIPWR(0), 2))
        hsCOMNHIPWR.Value = Val(dispDevNum)
        rtbCOMNHIPWR.Text = dispDevNum / 100
        Me.rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center

        ' Rnet
        UpdateRNET()

        ' Power Table
        Load_PwrTbl()

        ' Carrier Detect calibration
        If fwrev < 1 Then

            ' Only the low byte is used, always giving a negative number from -256 to -1. Example:
            ' 0xB0 = 176 gives Not 176 And &HFF = 79, plus 1 makes 80, so -80.
            tempInt = CD_CAL_LOW
            tempInt = (((Not tempInt And &HFF) + 1) * -1)
            rtbCD_CAL_LOW.Text = tempInt
            Me.rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center

            tempInt = CD_CAL_HI
            tempInt = (((Not tempInt And &HFF) + 1) * -1)
            rtbCD_CAL_HI.Text = tempInt
            Me.rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' The value is read as a 16-bit negative number in tenths, so 64536 shows "-100.0".
            tempSingle = ((65536 - CD_CAL_LOW) * -1) / 10
            rtbCD_CAL_LOW.Text = Format(tempSingle, "###.0")
            Me.rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center

            tempSingle = ((65536 - CD_CAL_HI) * -1) / 10
            rtbCD_CAL_HI.Text = Format(tempSingle, "###.0")
            Me.rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center
        End If

        If debugEn = True Then
            'RX_Offset, TX_Offset
            rtbRX_Offset.Text = RX_Offset / 4
            Me.rtbRX_Offset.SelectionAlignment = HorizontalAlignment.Center
            hsRX_Offset.Value = Val(rtbRX_Offset.Text)

            rtbTX_Offset.Text = TX_Offset
            Me.rtbTX_Offset.SelectionAlignment = HorizontalAlignment.Center
            hsTX_Offset.Value = Val(rtbTX_Offset.Text)
        End If
        Exit Sub
ErrorResponse:
        MsgBox("Error Loading Alignment Data.", MsgBoxStyle.OkOnly, "Alignment Data Error")
    End Sub

    ''' <summary>
    ''' Counts the leading nonzero entries: up to five frequencies, and power levels 1 to 12 after
    ''' level 0. Each combo ends with a "Not Selected or Add" entry.
    ''' </summary>
    Private Sub Load_PwrTbl()
        Dim i As Integer

        cmbPwrTblFreq.Items.Clear()
        cmbPwrTblPwrLvl.Items.Clear()
        ' Counted afresh, so a table shorter than the last one loaded leaves no stale index.
        LastFreq = 0
        LastPower = 0

        'Fill Combos Add dgv
        For i = 0 To 4
            ' Counting stops at the first zero, so later entries are not listed. Example:
            ' frequencies 450, 460, 0, 470 give items 450, 460 and the trailing entry, with
            ' LastFreq = 1.
            If PwrTblFreq(i) = 0 Then Exit For
            LastFreq = i

            cmbPwrTblFreq.Items.Add(PwrTblFreq(i))
        Next
        cmbPwrTblFreq.Items.Add("Not Selected or Add")

        ' Level 0 is always added, even when zero; the loop below starts at level 1. Levels are
        ' shown divided by 100, so 500 shows as 5.
        cmbPwrTblPwrLvl.Items.Add(PwrTblPwrLvl(0) / 100)
        For i = 1 To 12
            If PwrTblPwrLvl(i) = 0 Then Exit For
            LastPower = i

            cmbPwrTblPwrLvl.Items.Add((PwrTblPwrLvl(i) / 100))
        Next
        cmbPwrTblPwrLvl.Items.Add("Not Selected or Add")

        Load_dgvPwrPot()

        ' Index LastFreq + 1 is the trailing entry. The same index is copied to PwrTblFreqIndex,
        ' and LastPower + 1 is copied to PwrTblPwrLvlIndex in the same way.
        cmbPwrTblFreq.SelectedIndex = LastFreq + 1
        PwrTblFreqIndex = LastFreq + 1

        cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        PwrTblPwrLvlIndex = LastPower + 1

        'Unselect Rows Add
        For i = 0 To LastFreq
            ' Clears the selection on each frequency row so no row shows as chosen after loading.
            dgvPwrPot.Rows(i).Selected = False
        Next

    End Sub

    ''' <summary>
    ''' Rows stand for the five frequencies, shown as header cells. Columns stand for the thirteen
    ''' power levels, used as column names. Cells hold PwrTblPot. Setting both counts to zero first
    ''' drops every old row, column and value before the fixed 5 by 13 shape is rebuilt.
    ''' </summary>
    Private Sub Load_dgvPwrPot()
        Dim dgvP1 As DataGridViewRow, i, j As Integer
        Dim firstEmptyCol, firstEmptyRow As Integer

        dgvPwrPot.RowCount = 0
        dgvPwrPot.ColumnCount = 0
        dgvPwrPot.RowCount = 5
        dgvPwrPot.ColumnCount = 13

        firstEmptyCol = 0
        firstEmptyRow = 0
        dgvPwrPot.Focus()

        'Load Frequencies 
        i = 0
        ' New rows are skipped and i counts only real rows, so row i stays matched to
        ' PwrTblFreq(i). Rows whose frequency is zero get no header value.
        For Each dgvP1 In dgvPwrPot.Rows
            If dgvP1.IsNewRow Then
            Else
                If PwrTblFreq(i) <> 0 Then
                    dgvP1.HeaderCell.Value = PwrTblFreq(i)
                ElseIf firstEmptyRow = 0 Then
                    ' firstEmptyRow is the first row whose frequency is zero. It stays 0 when all five
                    ' frequencies are filled.
                    firstEmptyRow = i
                End If
                i += 1
            End If
        Next dgvP1

        'Load Power Levels

        For i = 0 To 12
            ' Sorting is turned off so clicking a header cannot reorder the rows away from their
            ' array indexes.
            dgvPwrPot.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Column 0 is always named. firstEmptyCol is the first later column whose level is zero, and it
            ' stays 0 when none is.
            If PwrTblPwrLvl(i) / 100 = 0 And i <> 0 Then
                dgvPwrPot.Columns(i).Name = ""
                If firstEmptyCol = 0 Then
                    firstEmptyCol = i
                End If
            Else
                ' Column 0 is named even when its level is zero, so it shows "0".
                dgvPwrPot.Columns(i).Name = PwrTblPwrLvl(i) / 100
            End If

        Next i
        dgvPwrPot.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvPwrPot.MultiSelect = False

        'Load Pot Vals
        For i = 0 To 4
            For j = 0 To 12
                ' A zero pot shows "0" only inside the filled region (row < firstEmptyRow and column <
                ' firstEmptyCol) and is blank otherwise. When firstEmptyRow or firstEmptyCol is 0, every zero pot is blank.
                If PwrTblPot(i, j) = 0 Then
                    ' Example: with firstEmptyRow = 3 and firstEmptyCol = 5, a zero pot at row 1,
                    ' column 2 shows "0", while a zero pot at row 3, column 2 is blank.
                    If j < firstEmptyCol And i < firstEmptyRow Then
                        dgvPwrPot.Rows(i).Cells(j).Value = "0"
                    Else
                        dgvPwrPot.Rows(i).Cells(j).Value = ""
                    End If
                Else
                    ' Nonzero pots are always shown, even outside the filled region.
                    dgvPwrPot.Rows(i).Cells(j).Value = PwrTblPot(i, j)
                End If
            Next j
        Next i

    End Sub

#End Region

End Class
