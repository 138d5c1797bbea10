' Event handlers that keep the per-channel TX and RX frequency boxes and the radio-option buttons
' in step with their summary labels and with the connected device. Each frequency box records its
' channel and prior text on Enter, sends keystrokes through EnterFreq, and runs the shared
' txtRFFreq_Leave on Leave, copying the box text to its label after each step. Each option button
' sets one or more Boolean fields and calls ProgEEFLAG, which packs all of those fields into flag
' bytes and writes them with SendCmd. The LED and TX-timer buttons send their own single command
' instead. Every option handler returns at once while Reading is True, so code that sets buttons
' programmatically must raise Reading first to avoid sending writes.
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Runs the shared leave logic first, so the label shows the text as txtRFFreq_Leave leaves it,
    ''' not as it was typed.
    ''' </summary>
    Private Sub rtbRXFreq_3_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_3.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_3.Text = rtbRXFreq_3.Text
    End Sub
    ''' <summary>
    ''' ChanIndex and OldValue are shared form fields that the later KeyPress and Leave handlers
    ''' rely on, so Enter must set them before any editing; OldValue is read through a late-bound
    ''' sender.Text.
    ''' </summary>
    Private Sub rtbTXFreq_4_Enter(sender As Object, e As EventArgs) Handles rtbTXFreq_4.Enter
        ChanIndex = 4
        OldValue = sender.Text
    End Sub
    Private Sub rtbTXFreq_4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbTXFreq_4.KeyPress
        ' TX boxes pass TX and RX boxes pass RX to EnterFreq. Keep that pairing when adding
        ' channels.
        Call EnterFreq(e, TX, sender)
        ' Alignment is set again after each keystroke, and the label copy follows EnterFreq so it
        ' shows the edited text.
        rtbTXFreq_4.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_4.Text = rtbTXFreq_4.Text
    End Sub
    ''' <summary>
    ''' Same pattern as the other Leave handlers: shared handler first, then mirror the box into its
    ''' matching lblTXFreq label.
    ''' </summary>
    Private Sub rtbTXFreq_4_Leave(sender As Object, e As EventArgs) Handles rtbTXFreq_4.Leave
        Call txtRFFreq_Leave(sender, e)
        lblTXFreq_4.Text = rtbTXFreq_4.Text
    End Sub
    Private Sub rtbRXFreq_4_Enter(sender As Object, e As EventArgs) Handles rtbRXFreq_4.Enter
        ChanIndex = 4
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbRXFreq_4.KeyPress
        Call EnterFreq(e, RX, sender)
        rtbRXFreq_4.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_4.Text = rtbRXFreq_4.Text
    End Sub
    Private Sub rtbRXFreq_4_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_4.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_4.Text = rtbRXFreq_4.Text
    End Sub
    ''' <summary>
    ''' Channels 5 to 8 repeat the channel 4 handlers; only the ChanIndex number and the control
    ''' names change, and TX boxes still pass TX and RX boxes pass RX.
    ''' </summary>
    Private Sub rtbTXFreq_5_Enter(sender As Object, e As EventArgs) Handles rtbTXFreq_5.Enter
        ChanIndex = 5
        OldValue = sender.Text
    End Sub
    Private Sub rtbTXFreq_5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbTXFreq_5.KeyPress
        Call EnterFreq(e, TX, sender)
        rtbTXFreq_5.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_5.Text = rtbTXFreq_5.Text
    End Sub
    Private Sub rtbTXFreq_5_Leave(sender As Object, e As EventArgs) Handles rtbTXFreq_5.Leave
        Call txtRFFreq_Leave(sender, e)
        lblTXFreq_5.Text = rtbTXFreq_5.Text
    End Sub
    Private Sub rtbRXFreq_5_Enter(sender As Object, e As EventArgs) Handles rtbRXFreq_5.Enter
        ChanIndex = 5
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbRXFreq_5.KeyPress
        Call EnterFreq(e, RX, sender)
        rtbRXFreq_5.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_5.Text = rtbRXFreq_5.Text
    End Sub
    Private Sub rtbRXFreq_5_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_5.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_5.Text = rtbRXFreq_5.Text
    End Sub
    Private Sub rtbTXFreq_6_Enter(sender As Object, e As EventArgs) Handles rtbTXFreq_6.Enter
        ChanIndex = 6
        OldValue = sender.Text
    End Sub
    Private Sub rtbTXFreq_6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbTXFreq_6.KeyPress
        Call EnterFreq(e, TX, sender)
        rtbTXFreq_6.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_6.Text = rtbTXFreq_6.Text
    End Sub
    Private Sub rtbTXFreq_6_Leave(sender As Object, e As EventArgs) Handles rtbTXFreq_6.Leave
        Call txtRFFreq_Leave(sender, e)
        lblTXFreq_6.Text = rtbTXFreq_6.Text
    End Sub
    Private Sub rtbRXFreq_6_Enter(sender As Object, e As EventArgs) Handles rtbRXFreq_6.Enter
        ChanIndex = 6
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbRXFreq_6.KeyPress
        Call EnterFreq(e, RX, sender)
        rtbRXFreq_6.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_6.Text = rtbRXFreq_6.Text
    End Sub
    Private Sub rtbRXFreq_6_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_6.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_6.Text = rtbRXFreq_6.Text
    End Sub
    Private Sub rtbTXFreq_7_Enter(sender As Object, e As EventArgs) Handles rtbTXFreq_7.Enter
        ChanIndex = 7
        OldValue = sender.Text
    End Sub
    Private Sub rtbTXFreq_7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbTXFreq_7.KeyPress
        Call EnterFreq(e, TX, sender)
        rtbTXFreq_7.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_7.Text = rtbTXFreq_7.Text
    End Sub
    Private Sub rtbTXFreq_7_Leave(sender As Object, e As EventArgs) Handles rtbTXFreq_7.Leave
        Call txtRFFreq_Leave(sender, e)
        lblTXFreq_7.Text = rtbTXFreq_7.Text
    End Sub
    Private Sub rtbRXFreq_7_Enter(sender As Object, e As EventArgs) Handles rtbRXFreq_7.Enter
        ChanIndex = 7
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbRXFreq_7.KeyPress
        Call EnterFreq(e, RX, sender)
        rtbRXFreq_7.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_7.Text = rtbRXFreq_7.Text
    End Sub
    Private Sub rtbRXFreq_7_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_7.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_7.Text = rtbRXFreq_7.Text
    End Sub
    Private Sub rtbTXFreq_8_Enter(sender As Object, e As EventArgs) Handles rtbTXFreq_8.Enter
        ChanIndex = 8
        OldValue = sender.Text
    End Sub
    Private Sub rtbTXFreq_8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbTXFreq_8.KeyPress
        Call EnterFreq(e, TX, sender)
        rtbTXFreq_8.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_8.Text = rtbTXFreq_8.Text
    End Sub
    Private Sub rtbTXFreq_8_Leave(sender As Object, e As EventArgs) Handles rtbTXFreq_8.Leave
        Call txtRFFreq_Leave(sender, e)
        lblTXFreq_8.Text = rtbTXFreq_8.Text
    End Sub
    Private Sub rtbRXFreq_8_Enter(sender As Object, e As EventArgs) Handles rtbRXFreq_8.Enter
        ChanIndex = 8
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbRXFreq_8.KeyPress
        Call EnterFreq(e, RX, sender)
        rtbRXFreq_8.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_8.Text = rtbRXFreq_8.Text
    End Sub
    Private Sub rtbRXFreq_8_Leave(sender As Object, e As EventArgs) Handles rtbRXFreq_8.Leave
        Call txtRFFreq_Leave(sender, e)
        lblRXFreq_8.Text = rtbRXFreq_8.Text
    End Sub
    ''' <summary>
    ''' Rebuilds every option flag byte from the form's Boolean fields and writes them to the device
    ''' in a fixed order: byte at address 0, byte at address 1, byte at address 2, then the squelch
    ''' power-saver entry. Returns True only if all four SendCmd calls succeed. Any failure jumps to
    ''' DataWriteError, shows a message, and returns False without updating inBuf or ChangesMade, so
    ''' the cached copy changes only after a full successful pass. Writes sent before the failing
    ''' one are not undone.
    ''' </summary>
    Private Function ProgEEFLAG() As Boolean
        Dim Command As String
        Dim CmdStatus As Boolean

        CmdStatus = False
        Cursor = Cursors.WaitCursor

        Dim SQwPwrSvrStr As String

        ' Built from zero each time, so only the listed bits can be set; bit &H40 is never set
        ' here. Example: RNET_Enabled, Mic_Muted and RX_Desc_Coup True with the rest False gives
        ' &H01 Or &H02 Or &H80 = &H83.
        EEFlag1_0 = 0
        If RNET_Enabled = True Then EEFlag1_0 = EEFlag1_0 Or &H1
        If Mic_Muted = True Then EEFlag1_0 = EEFlag1_0 Or &H2
        If MicGain = True Then EEFlag1_0 = EEFlag1_0 Or &H4
        If CTSPol = True Then EEFlag1_0 = EEFlag1_0 Or &H8
        If RXDef_En = True Then EEFlag1_0 = EEFlag1_0 Or &H10
        If RX_Desc_Coup = True Then EEFlag1_0 = EEFlag1_0 Or &H80
        If Audio_PA_En = True Then EEFlag1_0 = EEFlag1_0 Or &H20
        ' The command is "*02", the address 0 as four hex characters, the byte as two hex
        ' characters, then a carriage return.
        Command = "*02" & formattedHex(0, 4) & formattedHex(EEFlag1_0, 2) & vbCr
        If SendCmd(Command, 10, 2, 3) = False Then GoTo DataWriteError

        ' Several bits in this byte are set when their field is False, not True: BCLO_En (&H4),
        ' TX_Aud_In_Mute_En (&H40) and RX_Aud_Out_Mute_En (&H80). Example: all eight fields False
        ' gives &H04 Or &H40 Or &H80 = &HC4.
        EEFlag1_1 = 0
        If TX_PreEmph_En = True Then EEFlag1_1 = EEFlag1_1 Or &H1
        If RX_SQ_En = True Then EEFlag1_1 = EEFlag1_1 Or &H2
        If BCLO_En = False Then EEFlag1_1 = EEFlag1_1 Or &H4
        If CarDetPolOut = True Then EEFlag1_1 = EEFlag1_1 Or &H8
        If PTT_Pol = True Then EEFlag1_1 = EEFlag1_1 Or &H10
        If MonInputPol = True Then EEFlag1_1 = EEFlag1_1 Or &H20
        If TX_Aud_In_Mute_En = False Then EEFlag1_1 = EEFlag1_1 Or &H40
        If RX_Aud_Out_Mute_En = False Then EEFlag1_1 = EEFlag1_1 Or &H80

        Command = "*02" & formattedHex(1, 4) & formattedHex(EEFlag1_1, 2) & vbCr
        If SendCmd(Command, 10, 2, 3) = False Then GoTo DataWriteError

        ' Unlike the first two bytes, this one is not rebuilt from zero: only bit 0 is cleared and
        ' then set from HPF_250, so its other seven bits keep whatever EEFlag2_0 already held.
        ' Example: &H3B with HPF_250 False becomes &H3A.
        EEFlag2_0 = EEFlag2_0 And &HFE
        If HPF_250 = True Then EEFlag2_0 = EEFlag2_0 Or &H1
        Command = "*02" & formattedHex(2, 4) & formattedHex(EEFlag2_0, 2) & vbCr
        If SendCmd(Command, 10, 2, 3) = False Then GoTo DataWriteError

        ' The same four-character value is appended twice after the address. It is "0100" only
        ' when the power-saver squelch button has set SQwPwrSvr_En; the squelch on and off buttons
        ' both clear it.
        If SQwPwrSvr_En = True Then
            SQwPwrSvrStr = "0100"
        Else
            SQwPwrSvrStr = "0000"
        End If
        ' (last byte changes HPF to SQwPwrSvr, issue # 68)
        Command = "*02" & formattedHexInt(EE_SQwPwrSvr_En, 4) & SQwPwrSvrStr & SQwPwrSvrStr & vbCr  ' address is 1184 dec = 4A0 hex
        If SendCmd(Command, 17, 2, 3) = False Then GoTo DataWriteError


        ' The three flag bytes are mirrored into inBuf at indexes 0 to 2, the same values used as
        ' their write addresses above.
        CmdStatus = True
        inBuf(0) = EEFlag1_0
        inBuf(1) = EEFlag1_1
        inBuf(2) = EEFlag2_0

        Cursor = Cursors.Default
        ' Bit &H1 of ChangesMade records that option flags were written; the LED handlers use &H2
        ' and the TX timer uses &H4.
        ChangesMade = ChangesMade Or &H1
        Return CmdStatus
' Reached only through GoTo from a failed SendCmd; the success path returns before this label.
DataWriteError:
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Cursor = Cursors.Default
        Return CmdStatus
    End Function
    ''' <summary>
    ''' CheckedChanged fires on both the button being cleared and the one being checked, so the
    ''' Checked test makes only the newly selected button act, giving one device write per
    ''' selection.
    ''' </summary>
    Private Sub rbRNET_CheckedChanged(sender As Object, e As EventArgs) Handles rbRNET.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRNET.Checked Then
            RNET_Enabled = True
            CSN_HiLo_Power = False
            lblRNET.Text = rbRNET.Text
            ' RNET and high/low power are exclusive here: each button sets RNET_Enabled and
            ' CSN_HiLo_Power to opposite values. Load_Frequency_Data runs before ProgEEFLAG, so
            ' the frequency data is reloaded before bit &H1 of the first flag byte is written.
            Load_Frequency_Data()
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbHiLoPwr_CheckedChanged(sender As Object, e As EventArgs) Handles rbHiLoPwr.CheckedChanged
        If Reading = True Then Exit Sub
        If rbHiLoPwr.Checked Then
            RNET_Enabled = False
            CSN_HiLo_Power = True
            lblRNET.Text = rbHiLoPwr.Text
            Load_Frequency_Data()
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' RSSI_En is updated here, then ProgEEFLAG rebuilds and writes all flag bytes from the current
    ''' fields.
    ''' </summary>
    Private Sub rbRSSI_CheckedChanged(sender As Object, e As EventArgs) Handles rbRSSI.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRSSI.Checked Then
            RSSI_En = True
            lblSqType.Text = rbRSSI.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbNoise_CheckedChanged(sender As Object, e As EventArgs) Handles rbNoise.CheckedChanged
        If Reading = True Then Exit Sub
        If rbNoise.Checked Then
            RSSI_En = False
            lblSqType.Text = rbNoise.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' Muting the microphone also disables the mic gain group, and unmuting enables it again; both
    ''' send bit &amp;H2 of the first flag byte.
    ''' </summary>
    Private Sub rbMute_CheckedChanged(sender As Object, e As EventArgs) Handles rbMute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbMute.Checked Then
            Mic_Muted = True
            lblMicMute.Text = rbMute.Text
            gbMicGain.Enabled = False
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbUnmute_CheckedChanged(sender As Object, e As EventArgs) Handles rbUnmute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbUnmute.Checked Then
            Mic_Muted = False
            lblMicMute.Text = rbUnmute.Text
            gbMicGain.Enabled = True
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbMicGainHi_CheckedChanged(sender As Object, e As EventArgs) Handles rbMicGainHi.CheckedChanged
        If Reading = True Then Exit Sub
        If rbMicGainHi.Checked Then
            MicGain = True
            lblMicGain.Text = rbMicGainHi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbMicGainLo_CheckedChanged(sender As Object, e As EventArgs) Handles rbMicGainLo.CheckedChanged
        If Reading = True Then Exit Sub
        If rbMicGainLo.Checked Then
            MicGain = False
            lblMicGain.Text = rbMicGainLo.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' The button-to-field mapping is inverted: choosing rbRXDE sets RXDef_En False, so bit
    ''' &amp;H10 is set only when rbRXFlat is chosen.
    ''' </summary>
    Private Sub rbRXDE_CheckedChanged(sender As Object, e As EventArgs) Handles rbRXDE.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRXDE.Checked Then
            RXDef_En = False
            lblRXDeEmph.Text = rbRXDE.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbRXFlat_CheckedChanged(sender As Object, e As EventArgs) Handles rbRXFlat.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRXFlat.Checked Then
            RXDef_En = True
            lblRXDeEmph.Text = rbRXFlat.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbAudioPAOn_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioPAOn.CheckedChanged
        If Reading = True Then Exit Sub
        If rbAudioPAOn.Checked Then
            Audio_PA_En = True
            lblAPASidetone.Text = rbAudioPAOn.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbAudioPAOff_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioPAOff.CheckedChanged
        If Reading = True Then Exit Sub
        If rbAudioPAOff.Checked Then
            Audio_PA_En = False
            lblAPASidetone.Text = rbAudioPAOff.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' AC coupling sets RX_Desc_Coup, which becomes bit &amp;H80 of the first flag byte, and
    ''' re-enables the HPF group.
    ''' </summary>
    Private Sub rbDiscCoupAC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiscCoupAC.CheckedChanged
        If Reading = True Then Exit Sub
        If rbDiscCoupAC.Checked Then
            ' Reading is raised so that checking rbHPF250 or rbHPF50 below does not run their
            ' handlers and send a separate write; the selection just restores the button matching
            ' HPF_250.
            Reading = True
            ' The HPF option should only be available with AC coupling selected, enable gbHPF
            gbHPF.Enabled = True
            ' De-grey the HPF option:
            If HPF_250 = True Then
                rbHPF250.Checked = True
                lblHPF.Text = rbHPF250.Text
            Else
                rbHPF50.Checked = True
                lblHPF.Text = rbHPF50.Text
            End If
            ' Reading must be lowered before ProgEEFLAG, and only after the HPF buttons are set,
            ' or later option changes would be ignored.
            Reading = False
            RX_Desc_Coup = True
            lblRX_Desc_Coup.Text = rbDiscCoupAC.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' DC coupling clears both HPF buttons under Reading so their handlers do nothing. HPF_250 is
    ''' left as it was, so ProgEEFLAG still writes it into bit 0 of the third flag byte, and
    ''' switching back to AC restores that choice.
    ''' </summary>
    Private Sub rbDiscCoupDC_CheckedChanged(sender As Object, e As EventArgs) Handles rbDiscCoupDC.CheckedChanged
        If Reading = True Then Exit Sub
        If rbDiscCoupDC.Checked Then
            Reading = True
            ' The HPF option should only be available with AC coupling selected, disable gbHPF 
            ' Grey out the HPF option (there is no HPF with DC coupling)
            gbHPF.Enabled = False
            rbHPF250.Checked = False
            rbHPF50.Checked = False
            lblHPF.Text = "None"
            Reading = False
            RX_Desc_Coup = False
            lblRX_Desc_Coup.Text = rbDiscCoupDC.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' Also inverted: rbTXPre sets TX_PreEmph_En False, so bit &amp;H1 of the second flag byte is
    ''' set only for rbTXFlat.
    ''' </summary>
    Private Sub rbTXPre_CheckedChanged(sender As Object, e As EventArgs) Handles rbTXPre.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTXPre.Checked Then
            TX_PreEmph_En = False
            lblTXPreEmph.Text = rbTXPre.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbTXFlat_CheckedChanged(sender As Object, e As EventArgs) Handles rbTXFlat.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTXFlat.Checked Then
            TX_PreEmph_En = True
            lblTXPreEmph.Text = rbTXFlat.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' The three squelch buttons set two fields together: On gives RX_SQ_En True and SQwPwrSvr_En
    ''' False, Off gives both False, and the power-saver button gives both True.
    ''' </summary>
    Private Sub rbSQ_En_On_CheckedChanged(sender As Object, e As EventArgs) Handles rbSQ_En_On.CheckedChanged
        If Reading = True Then Exit Sub
        If rbSQ_En_On.Checked Then
            RX_SQ_En = True
            SQwPwrSvr_En = False
            lblSqEn.Text = rbSQ_En_On.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbSQ_En_Off_CheckedChanged(sender As Object, e As EventArgs) Handles rbSQ_En_Off.CheckedChanged
        If Reading = True Then Exit Sub
        If rbSQ_En_Off.Checked Then
            RX_SQ_En = False
            SQwPwrSvr_En = False
            lblSqEn.Text = rbSQ_En_Off.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbSQwPwrSvr_En_CheckedChanged(sender As Object, e As EventArgs) Handles rbSQwPwrSvr_En.CheckedChanged
        If Reading = True Then Exit Sub
        If rbSQwPwrSvr_En.Checked Then
            RX_SQ_En = True
            SQwPwrSvr_En = True
            lblSqEn.Text = rbSQwPwrSvr_En.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' BCLO_En is stored inverted in the flag byte: selecting On clears bit &amp;H4 of the second
    ''' byte and Off sets it.
    ''' </summary>
    Private Sub rbBCLO_On_CheckedChanged(sender As Object, e As EventArgs) Handles rbBCLO_On.CheckedChanged
        If Reading = True Then Exit Sub
        If rbBCLO_On.Checked Then
            BCLO_En = True
            BCLO_.Text = rbBCLO_On.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbBCLO_Off_CheckedChanged(sender As Object, e As EventArgs) Handles rbBCLO_Off.CheckedChanged
        If Reading = True Then Exit Sub
        If rbBCLO_Off.Checked Then
            BCLO_En = False
            BCLO_.Text = rbBCLO_Off.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' The High button clears CarDetPolOut and the Low button sets it, so bit &amp;H8 of the second
    ''' byte is set for Low. The PTT, CTS and monitor-input polarity pairs below follow the same
    ''' High-clears, Low-sets pattern.
    ''' </summary>
    Private Sub rbCarDetHi_CheckedChanged(sender As Object, e As EventArgs) Handles rbCarDetHi.CheckedChanged
        If Reading = True Then Exit Sub
        If rbCarDetHi.Checked Then
            CarDetPolOut = False
            lblCarDetPolOut.Text = rbCarDetHi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbCarDetLo_CheckedChanged(sender As Object, e As EventArgs) Handles rbCarDetLo.CheckedChanged
        If Reading = True Then Exit Sub
        If rbCarDetLo.Checked Then
            CarDetPolOut = True
            lblCarDetPolOut.Text = rbCarDetLo.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbPTT_Pol_Hi_CheckedChanged(sender As Object, e As EventArgs) Handles rbPTT_Pol_Hi.CheckedChanged
        If Reading = True Then Exit Sub
        If rbPTT_Pol_Hi.Checked Then
            PTT_Pol = False
            lblPTT_Pol.Text = rbPTT_Pol_Hi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbPTT_Pol_Lo_CheckedChanged(sender As Object, e As EventArgs) Handles rbPTT_Pol_Lo.CheckedChanged
        If Reading = True Then Exit Sub
        If rbPTT_Pol_Lo.Checked Then
            PTT_Pol = True
            lblPTT_Pol.Text = rbPTT_Pol_Lo.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbCTS_Pol_Hi_CheckedChanged(sender As Object, e As EventArgs) Handles rbCTS_Pol_Hi.CheckedChanged
        If Reading = True Then Exit Sub
        If rbCTS_Pol_Hi.Checked Then
            CTSPol = False
            lblCTSPol.Text = rbCTS_Pol_Hi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbCTS_Pol_Lo_CheckedChanged(sender As Object, e As EventArgs) Handles rbCTS_Pol_Lo.CheckedChanged
        If Reading = True Then Exit Sub
        If rbCTS_Pol_Lo.Checked Then
            CTSPol = True
            lblCTSPol.Text = rbCTS_Pol_Lo.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbMonInputPolHi_CheckedChanged(sender As Object, e As EventArgs) Handles rbMonInputPolHi.CheckedChanged
        If Reading = True Then Exit Sub
        If rbMonInputPolHi.Checked Then
            MonInputPol = False
            lblMonInputPol.Text = rbMonInputPolHi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbMonInputPolLo_CheckedChanged(sender As Object, e As EventArgs) Handles rbMonInputPolLo.CheckedChanged
        If Reading = True Then Exit Sub
        If rbMonInputPolLo.Checked Then
            MonInputPol = True
            lblMonInputPol.Text = rbMonInputPolLo.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' HPF_250 drives only bit 0 of the third flag byte; these buttons are disabled while DC
    ''' coupling is selected.
    ''' </summary>
    Private Sub rbHPF250_CheckedChanged(sender As Object, e As EventArgs) Handles rbHPF250.CheckedChanged
        If Reading = True Then Exit Sub
        If rbHPF250.Checked Then
            HPF_250 = True
            lblHPF.Text = rbHPF250.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbHPF50_CheckedChanged(sender As Object, e As EventArgs) Handles rbHPF50.CheckedChanged
        If Reading = True Then Exit Sub
        If rbHPF50.Checked Then
            HPF_250 = False
            lblHPF.Text = rbHPF50.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' The green LED buttons do not use ProgEEFLAG. Each sends "*42" followed by its GreenLedCntl
    ''' digit: 0 for off, 1 for power on, 2 for carrier detect, 3 for RX synth lock.
    ''' </summary>
    Private Sub rbGrOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rbGrOFF.CheckedChanged
        If Reading = True Then Exit Sub
        If rbGrOFF.Checked Then
            lblGreenLed.Text = rbGrOFF.Text
            GreenLedCntl = 0

            'De-gray [enable] Red Led buttons
            gbRedLed.Enabled = True

            ' A failed send shows a message, but the lines after it still store GreenLedCntl in
            ' inBuf and set ChangesMade bit &H2.
            If SendCmd("*420" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ' inBuf is indexed by ROMGreenLedCntl, so the cached LED value is kept apart from the
            ' flag bytes at indexes 0 to 2.
            inBuf(ROMGreenLedCntl) = GreenLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Power-on mode disables the red LED group and forces it to off.
    ''' </summary>
    Private Sub rbPowerOn_CheckedChanged(sender As Object, e As EventArgs) Handles rbPowerOn.CheckedChanged
        If Reading = True Then Exit Sub
        If rbPowerOn.Checked Then
            lblGreenLed.Text = rbPowerOn.Text
            GreenLedCntl = 1

            'Gray [disable] red Led buttons
            gbRedLed.Enabled = False
            ' Reading is False here, so if rbRdOff was not already checked its handler runs now
            ' and sends "*410" before this handler sends "*421". If it was already checked, no
            ' event fires and no red command is sent.
            rbRdOff.Checked = True

            If SendCmd("*421" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            inBuf(ROMGreenLedCntl) = GreenLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rbCarDet_CheckedChanged(sender As Object, e As EventArgs) Handles rbCarDet.CheckedChanged
        If Reading = True Then Exit Sub
        If rbCarDet.Checked Then
            lblGreenLed.Text = rbCarDet.Text
            GreenLedCntl = 2

            'De-gray [enable] Red Led buttons
            gbRedLed.Enabled = True

            If SendCmd("*422" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            inBuf(ROMGreenLedCntl) = GreenLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rbRXSynthLock_CheckedChanged(sender As Object, e As EventArgs) Handles rbRXSynthLock.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRXSynthLock.Checked Then
            lblGreenLed.Text = rbRXSynthLock.Text
            GreenLedCntl = 3

            'De-gray [enable] Red Led buttons
            gbRedLed.Enabled = True

            If SendCmd("*423" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            inBuf(ROMGreenLedCntl) = GreenLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The red LED buttons send "*41" followed by RedLedCntl, 0 for off and 1 for TX, and cache the
    ''' value at inBuf(ROMRedLedCntl).
    ''' </summary>
    Private Sub rbRdOff_CheckedChanged(sender As Object, e As EventArgs) Handles rbRdOff.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRdOff.Checked Then
            lblRedLed.Text = rbRdOff.Text
            RedLedCntl = 0
            If SendCmd("*410" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            inBuf(ROMRedLedCntl) = RedLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rbTX_CheckedChanged(sender As Object, e As EventArgs) Handles rbTX.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTX.Checked Then
            lblRedLed.Text = rbTX.Text
            RedLedCntl = 1
            If SendCmd("*411" & vbCr, 6, 2, 3) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            inBuf(ROMRedLedCntl) = RedLedCntl
            ChangesMade = ChangesMade Or &H2
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Selecting mute sets TX_Aud_In_Mute_En True, and that clears bit &amp;H40 of the second flag
    ''' byte; unmute sets the bit. The RX audio-out pair works the same way on bit &amp;H80.
    ''' </summary>
    Private Sub rbTX_Aud_In_Mute_CheckedChanged(sender As Object, e As EventArgs) Handles rbTX_Aud_In_Mute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTX_Aud_In_Mute.Checked Then
            TX_Aud_In_Mute_En = True
            lblTX_Aud_In_Mute.Text = rbTX_Aud_In_Mute.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbTX_Aud_In_UnMute_CheckedChanged(sender As Object, e As EventArgs) Handles rbTX_Aud_In_UnMute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTX_Aud_In_UnMute.Checked Then
            TX_Aud_In_Mute_En = False
            lblTX_Aud_In_Mute.Text = rbTX_Aud_In_UnMute.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbRX_Aud_Out_Mute_CheckedChanged(sender As Object, e As EventArgs) Handles rbRX_Aud_Out_Mute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRX_Aud_Out_Mute.Checked Then
            RX_Aud_Out_Mute_En = True
            lblRX_Aud_Out_Mute.Text = rbRX_Aud_Out_Mute.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbRX_Aud_Out_UnMute_CheckedChanged(sender As Object, e As EventArgs) Handles rbRX_Aud_Out_UnMute.CheckedChanged
        If Reading = True Then Exit Sub
        If rbRX_Aud_Out_UnMute.Checked Then
            RX_Aud_Out_Mute_En = False
            lblRX_Aud_Out_Mute.Text = rbRX_Aud_Out_UnMute.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' Turning the TX timer off clears and disables the timeout box and sets TX_TimeOut to 0.
    ''' </summary>
    Private Sub rbTXTimerOff_CheckedChanged(sender As Object, e As EventArgs) Handles rbTXTimerOff.CheckedChanged
        If Reading = True Then Exit Sub
        If rbTXTimerOff.Checked Then
            rtbTXTimeOut.Text = ""
            TX_TimeOut = 0
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            rtbTXTimeOut.Enabled = False
            lblTXTimer.Text = rbTXTimerOff.Text
            ' Refresh repaints the cleared box and label before the blocking send below.
            Refresh()

            Cursor = Cursors.WaitCursor

            ' Writes "00" at address EETXTOUT with SendChar instead of SendCmd, and no result is
            ' checked, so no error message is shown here.
            SendChar("*02" & formattedHex(EETXTOUT, 4) & "00" & vbCr, 300)

            Cursor = Cursors.Default
            ' inBuf is indexed by EETXTOUT, the same value used as the write address, as with the
            ' three flag bytes at indexes 0 to 2; ChangesMade bit &H4 records the timer change.
            inBuf(EETXTOUT) = TX_TimeOut
            ChangesMade = ChangesMade Or &H4
        End If
    End Sub
End Class
