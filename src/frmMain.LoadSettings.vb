' Shows the radio configuration held in Globals and Structures.RadioData on the form's controls.
' UpdateRNET sets the Enabled state of the eight channel rows. With Globals.RNET_Enabled set, only
' channels 1 and 2 stay usable and every low-power field is off. Otherwise all eight rows and the
' common low-power group are on. In both modes, a channel whose TX frequency in Globals.FreqCh is
' 0 loses its readout labels and power fields. LoadSettings checks one radio button per setting
' and usually copies that button's caption into a matching summary label, while LoadRadioOpt shows
' the customer ID, model and serial number.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Update Freq GBox based on RNET "

    ''' <summary>
    ''' Each row is first set to its mode default and only then put through the zero-frequency test,
    ''' so the test can switch off what the default just switched on. If the two steps were swapped,
    ''' a channel with a TX frequency of 0 would end up with its readouts and power fields enabled.
    ''' </summary>
    Private Sub UpdateRNET()
        ' The two branches differ only in the mode-wide low-power label and group, the per-row
        ' low-power fields, and rows 3 to 8.
        If Globals.RNET_Enabled = True Then
            ' RNET mode disables the common low-power label and group box, so no low-power setting
            ' can be edited while it is selected.
            Me.lblPWRLCh.Enabled = False
            Me.gbCOMNLOPWR.Enabled = False
            Me.rtbTXFreq_1.Enabled = True
            Me.rtbRXFreq_1.Enabled = True
            Me.lblTXFreq_1.Enabled = True
            Me.lblRXFreq_1.Enabled = True
            Me.lblFrCh1.Enabled = True
            Me.lblFrCh1a.Enabled = True
            Me.lblPerChVal1.Enabled = True
            Me.lblSumPerChVal1.Enabled = True
            Me.lblDevCh1.Enabled = True
            Me.lblMODBALCh1.Enabled = True
            ' In RNET mode the per-channel low-power box and label stay off even for a channel
            ' that has a frequency, while the high-power pair is enabled.
            Me.rtbPWRLCh1.Enabled = False
            Me.lblPWRLCh1.Enabled = False
            Me.rtbPWRHCh1.Enabled = True
            Me.lblPWRHCh1.Enabled = True

            ' Index 0 is channel 1. A zero TX frequency disables the readouts and both power pairs
            ' but leaves the TX/RX frequency boxes, their labels and the Fr labels enabled, so a
            ' frequency can still be typed in. The low-power pair is set False again here although
            ' this mode has already turned it off.
            If Globals.FreqCh(0, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal1.Enabled = False
                Me.lblSumPerChVal1.Enabled = False
                Me.lblDevCh1.Enabled = False
                Me.lblMODBALCh1.Enabled = False
                Me.rtbPWRHCh1.Enabled = False
                Me.lblPWRHCh1.Enabled = False
                Me.rtbPWRLCh1.Enabled = False
                Me.lblPWRLCh1.Enabled = False
            End If

            ' Channel 2 repeats the channel 1 pattern, testing index 1 of Globals.FreqCh.
            Me.rtbTXFreq_2.Enabled = True
            Me.rtbRXFreq_2.Enabled = True
            Me.lblTXFreq_2.Enabled = True
            Me.lblRXFreq_2.Enabled = True
            Me.lblFrCh2.Enabled = True
            Me.lblFrCh2a.Enabled = True
            Me.lblPerChVal2.Enabled = True
            Me.lblSumPerChVal2.Enabled = True
            Me.lblDevCh2.Enabled = True
            Me.lblMODBALCh2.Enabled = True
            Me.rtbPWRLCh2.Enabled = False
            Me.lblPWRLCh2.Enabled = False
            Me.rtbPWRHCh2.Enabled = True
            Me.lblPWRHCh2.Enabled = True

            If Globals.FreqCh(1, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal2.Enabled = False
                Me.lblSumPerChVal2.Enabled = False
                Me.lblDevCh2.Enabled = False
                Me.lblMODBALCh2.Enabled = False
                Me.rtbPWRHCh2.Enabled = False
                Me.lblPWRHCh2.Enabled = False
                Me.rtbPWRLCh2.Enabled = False
                Me.lblPWRLCh2.Enabled = False
            End If

            ' In RNET mode rows 3 to 8 are disabled outright, with no frequency test. This method
            ' only changes Enabled and does not clear what those boxes contain.
            Me.rtbTXFreq_3.Enabled = False
            Me.rtbRXFreq_3.Enabled = False
            Me.lblTXFreq_3.Enabled = False
            Me.lblRXFreq_3.Enabled = False
            Me.lblFrCh3.Enabled = False
            Me.lblFrCh3a.Enabled = False
            Me.lblPerChVal3.Enabled = False
            Me.lblSumPerChVal3.Enabled = False
            Me.lblDevCh3.Enabled = False
            Me.lblMODBALCh3.Enabled = False
            Me.rtbPWRHCh3.Enabled = False
            Me.rtbPWRLCh3.Enabled = False
            Me.lblPWRLCh3.Enabled = False
            Me.lblPWRHCh3.Enabled = False
            Me.rtbTXFreq_4.Enabled = False
            Me.rtbRXFreq_4.Enabled = False
            Me.lblTXFreq_4.Enabled = False
            Me.lblRXFreq_4.Enabled = False
            Me.lblFrCh4.Enabled = False
            Me.lblFrCh4a.Enabled = False
            Me.lblPerChVal4.Enabled = False
            Me.rtbPWRHCh4.Enabled = False
            Me.rtbPWRLCh4.Enabled = False
            Me.lblSumPerChVal4.Enabled = False
            Me.lblDevCh4.Enabled = False
            Me.lblMODBALCh4.Enabled = False
            Me.lblPWRLCh4.Enabled = False
            Me.lblPWRHCh4.Enabled = False
            Me.rtbTXFreq_5.Enabled = False
            Me.rtbRXFreq_5.Enabled = False
            Me.lblTXFreq_5.Enabled = False
            Me.lblRXFreq_5.Enabled = False
            Me.lblFrCh5.Enabled = False
            Me.lblFrCh5a.Enabled = False
            Me.lblPerChVal5.Enabled = False
            Me.rtbPWRHCh5.Enabled = False
            Me.rtbPWRLCh5.Enabled = False
            Me.lblSumPerChVal5.Enabled = False
            Me.lblDevCh5.Enabled = False
            Me.lblMODBALCh5.Enabled = False
            Me.lblPWRLCh5.Enabled = False
            Me.lblPWRHCh5.Enabled = False
            Me.rtbTXFreq_6.Enabled = False
            Me.rtbRXFreq_6.Enabled = False
            Me.lblTXFreq_6.Enabled = False
            Me.lblRXFreq_6.Enabled = False
            Me.lblFrCh6.Enabled = False
            Me.lblFrCh6a.Enabled = False
            Me.lblPerChVal6.Enabled = False
            Me.rtbPWRHCh6.Enabled = False
            Me.rtbPWRLCh6.Enabled = False
            Me.lblSumPerChVal6.Enabled = False
            Me.lblDevCh6.Enabled = False
            Me.lblMODBALCh6.Enabled = False
            Me.lblPWRLCh6.Enabled = False
            Me.lblPWRHCh6.Enabled = False
            Me.rtbTXFreq_7.Enabled = False
            Me.rtbRXFreq_7.Enabled = False
            Me.lblTXFreq_7.Enabled = False
            Me.lblRXFreq_7.Enabled = False
            Me.lblFrCh7.Enabled = False
            Me.lblFrCh7a.Enabled = False
            Me.lblPerChVal7.Enabled = False
            Me.rtbPWRHCh7.Enabled = False
            Me.rtbPWRLCh7.Enabled = False
            Me.lblSumPerChVal7.Enabled = False
            Me.lblDevCh7.Enabled = False
            Me.lblMODBALCh7.Enabled = False
            Me.lblPWRLCh7.Enabled = False
            Me.lblPWRHCh7.Enabled = False
            Me.rtbTXFreq_8.Enabled = False
            Me.rtbRXFreq_8.Enabled = False
            Me.lblTXFreq_8.Enabled = False
            Me.lblRXFreq_8.Enabled = False
            Me.lblFrCh8.Enabled = False
            Me.lblFrCh8a.Enabled = False
            Me.lblPerChVal8.Enabled = False
            Me.rtbPWRHCh8.Enabled = False
            Me.rtbPWRLCh8.Enabled = False
            Me.lblSumPerChVal8.Enabled = False
            Me.lblDevCh8.Enabled = False
            Me.lblMODBALCh8.Enabled = False
            Me.lblPWRLCh8.Enabled = False
            Me.lblPWRHCh8.Enabled = False
        Else
            ' Outside RNET mode the common low-power label and group come back, and every row from
            ' 1 to 8 follows the same enable-then-test pattern.
            Me.lblPWRLCh.Enabled = True
            Me.gbCOMNLOPWR.Enabled = True
            Me.rtbTXFreq_1.Enabled = True
            Me.rtbRXFreq_1.Enabled = True
            Me.lblTXFreq_1.Enabled = True
            Me.lblRXFreq_1.Enabled = True
            Me.lblFrCh1.Enabled = True
            Me.lblFrCh1a.Enabled = True
            Me.lblPerChVal1.Enabled = True
            Me.lblSumPerChVal1.Enabled = True
            Me.lblDevCh1.Enabled = True
            Me.lblMODBALCh1.Enabled = True
            ' Unlike RNET mode, this branch enables each row's low-power box and label along with
            ' the high-power pair.
            Me.rtbPWRLCh1.Enabled = True
            Me.lblPWRLCh1.Enabled = True
            Me.rtbPWRHCh1.Enabled = True
            Me.lblPWRHCh1.Enabled = True

            ' Example: if FreqCh(0, TX) is 0 and FreqCh(1, TX) is nonzero, row 1 ends with only
            ' six controls enabled (the two frequency boxes, their two labels and the two Fr
            ' labels), while row 2 keeps all fourteen of its controls enabled.
            If Globals.FreqCh(0, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal1.Enabled = False
                Me.lblSumPerChVal1.Enabled = False
                Me.lblDevCh1.Enabled = False
                Me.lblMODBALCh1.Enabled = False
                Me.rtbPWRLCh1.Enabled = False
                Me.lblPWRLCh1.Enabled = False
                Me.rtbPWRHCh1.Enabled = False
                Me.lblPWRHCh1.Enabled = False
            End If

            Me.rtbTXFreq_2.Enabled = True
            Me.rtbRXFreq_2.Enabled = True
            Me.lblTXFreq_2.Enabled = True
            Me.lblRXFreq_2.Enabled = True
            Me.lblFrCh2.Enabled = True
            Me.lblFrCh2a.Enabled = True
            Me.lblPerChVal2.Enabled = True
            Me.lblSumPerChVal2.Enabled = True
            Me.lblDevCh2.Enabled = True
            Me.lblMODBALCh2.Enabled = True
            Me.rtbPWRLCh2.Enabled = True
            Me.lblPWRLCh2.Enabled = True
            Me.rtbPWRHCh2.Enabled = True
            Me.lblPWRHCh2.Enabled = True

            If Globals.FreqCh(1, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal2.Enabled = False
                Me.lblSumPerChVal2.Enabled = False
                Me.lblDevCh2.Enabled = False
                Me.lblMODBALCh2.Enabled = False
                Me.rtbPWRLCh2.Enabled = False
                Me.lblPWRLCh2.Enabled = False
                Me.rtbPWRHCh2.Enabled = False
                Me.lblPWRHCh2.Enabled = False
            End If

            ' Rows 3 to 8 are enabled only in this branch. The index passed to FreqCh is the row
            ' number minus one, so row 3 tests index 2.
            Me.rtbTXFreq_3.Enabled = True
            Me.rtbRXFreq_3.Enabled = True
            Me.lblTXFreq_3.Enabled = True
            Me.lblRXFreq_3.Enabled = True
            Me.lblFrCh3.Enabled = True
            Me.lblFrCh3a.Enabled = True
            Me.lblPerChVal3.Enabled = True
            Me.lblSumPerChVal3.Enabled = True
            Me.lblDevCh3.Enabled = True
            Me.lblMODBALCh3.Enabled = True
            Me.rtbPWRLCh3.Enabled = True
            Me.lblPWRLCh3.Enabled = True
            Me.rtbPWRHCh3.Enabled = True
            Me.lblPWRHCh3.Enabled = True

            If Globals.FreqCh(2, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal3.Enabled = False
                Me.lblSumPerChVal3.Enabled = False
                Me.lblDevCh3.Enabled = False
                Me.lblMODBALCh3.Enabled = False
                Me.rtbPWRLCh3.Enabled = False
                Me.lblPWRLCh3.Enabled = False
                Me.rtbPWRHCh3.Enabled = False
                Me.lblPWRHCh3.Enabled = False
            End If

            Me.rtbTXFreq_4.Enabled = True
            Me.rtbRXFreq_4.Enabled = True
            Me.lblTXFreq_4.Enabled = True
            Me.lblRXFreq_4.Enabled = True
            Me.lblFrCh4.Enabled = True
            Me.lblFrCh4a.Enabled = True
            Me.lblPerChVal4.Enabled = True
            Me.lblSumPerChVal4.Enabled = True
            Me.lblDevCh4.Enabled = True
            Me.lblMODBALCh4.Enabled = True
            Me.rtbPWRLCh4.Enabled = True
            Me.lblPWRLCh4.Enabled = True
            Me.rtbPWRHCh4.Enabled = True
            Me.lblPWRHCh4.Enabled = True

            If Globals.FreqCh(3, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal4.Enabled = False
                Me.lblSumPerChVal4.Enabled = False
                Me.lblDevCh4.Enabled = False
                Me.lblMODBALCh4.Enabled = False
                Me.rtbPWRLCh4.Enabled = False
                Me.lblPWRLCh4.Enabled = False
                Me.rtbPWRHCh4.Enabled = False
                Me.lblPWRHCh4.Enabled = False
            End If

            Me.rtbTXFreq_5.Enabled = True
            Me.rtbRXFreq_5.Enabled = True
            Me.lblTXFreq_5.Enabled = True
            Me.lblRXFreq_5.Enabled = True
            Me.lblFrCh5.Enabled = True
            Me.lblFrCh5a.Enabled = True
            Me.lblPerChVal5.Enabled = True
            Me.lblSumPerChVal5.Enabled = True
            Me.lblDevCh5.Enabled = True
            Me.lblMODBALCh5.Enabled = True
            Me.rtbPWRLCh5.Enabled = True
            Me.lblPWRLCh5.Enabled = True
            Me.rtbPWRHCh5.Enabled = True
            Me.lblPWRHCh5.Enabled = True

            If Globals.FreqCh(4, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal5.Enabled = False
                Me.lblSumPerChVal5.Enabled = False
                Me.lblDevCh5.Enabled = False
                Me.lblMODBALCh5.Enabled = False
                Me.rtbPWRLCh5.Enabled = False
                Me.lblPWRLCh5.Enabled = False
                Me.rtbPWRHCh5.Enabled = False
                Me.lblPWRHCh5.Enabled = False
            End If

            Me.rtbTXFreq_6.Enabled = True
            Me.rtbRXFreq_6.Enabled = True
            Me.lblTXFreq_6.Enabled = True
            Me.lblRXFreq_6.Enabled = True
            Me.lblFrCh6.Enabled = True
            Me.lblFrCh6a.Enabled = True
            Me.lblPerChVal6.Enabled = True
            Me.lblSumPerChVal6.Enabled = True
            Me.lblDevCh6.Enabled = True
            Me.lblMODBALCh6.Enabled = True
            Me.rtbPWRLCh6.Enabled = True
            Me.lblPWRLCh6.Enabled = True
            Me.rtbPWRHCh6.Enabled = True
            Me.lblPWRHCh6.Enabled = True

            If Globals.FreqCh(5, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal6.Enabled = False
                Me.lblSumPerChVal6.Enabled = False
                Me.lblDevCh6.Enabled = False
                Me.lblMODBALCh6.Enabled = False
                Me.rtbPWRLCh6.Enabled = False
                Me.lblPWRLCh6.Enabled = False
                Me.rtbPWRHCh6.Enabled = False
                Me.lblPWRHCh6.Enabled = False
            End If

            Me.rtbTXFreq_7.Enabled = True
            Me.rtbRXFreq_7.Enabled = True
            Me.lblTXFreq_7.Enabled = True
            Me.lblRXFreq_7.Enabled = True
            Me.lblFrCh7.Enabled = True
            Me.lblFrCh7a.Enabled = True
            Me.lblPerChVal7.Enabled = True
            Me.lblSumPerChVal7.Enabled = True
            Me.lblDevCh7.Enabled = True
            Me.lblMODBALCh7.Enabled = True
            Me.rtbPWRLCh7.Enabled = True
            Me.lblPWRLCh7.Enabled = True
            Me.rtbPWRHCh7.Enabled = True
            Me.lblPWRHCh7.Enabled = True

            If Globals.FreqCh(6, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal7.Enabled = False
                Me.lblSumPerChVal7.Enabled = False
                Me.lblDevCh7.Enabled = False
                Me.lblMODBALCh7.Enabled = False
                Me.rtbPWRLCh7.Enabled = False
                Me.lblPWRLCh7.Enabled = False
                Me.rtbPWRHCh7.Enabled = False
                Me.lblPWRHCh7.Enabled = False
            End If

            Me.rtbTXFreq_8.Enabled = True
            Me.rtbRXFreq_8.Enabled = True
            Me.lblTXFreq_8.Enabled = True
            Me.lblRXFreq_8.Enabled = True
            Me.lblFrCh8.Enabled = True
            Me.lblFrCh8a.Enabled = True
            Me.lblPerChVal8.Enabled = True
            Me.lblSumPerChVal8.Enabled = True
            Me.lblDevCh8.Enabled = True
            Me.lblMODBALCh8.Enabled = True
            Me.rtbPWRLCh8.Enabled = True
            Me.lblPWRLCh8.Enabled = True
            Me.rtbPWRHCh8.Enabled = True
            Me.lblPWRHCh8.Enabled = True

            ' Row 8 tests index 7, the last of the eight channel entries this method reads.
            If Globals.FreqCh(7, DataArrayHandler.TX_Rx.TX) = 0 Then
                Me.lblPerChVal8.Enabled = False
                Me.lblSumPerChVal8.Enabled = False
                Me.lblDevCh8.Enabled = False
                Me.lblMODBALCh8.Enabled = False
                Me.rtbPWRLCh8.Enabled = False
                Me.lblPWRLCh8.Enabled = False
                Me.rtbPWRHCh8.Enabled = False
                Me.lblPWRHCh8.Enabled = False
            End If

        End If

    End Sub

#End Region


#Region "Final Configure each form element based on Settings load from CPS"

    ''' <summary>
    ''' Setting Checked on a WinForms RadioButton unchecks its siblings in the same container, so
    ''' each block only needs to check the chosen button. Most summary labels copy the chosen
    ''' button's Text, so changing a button caption also changes what the summary shows. The
    ''' exceptions are the high-pass filter label in DC mode and the TX timer label.
    ''' </summary>
    Public Sub LoadSettings()


        '-----------COMNLO PWR MODE----------------------------------------------
        If Globals.RNET_Enabled = True Then 'RNET
            ' This is the same flag UpdateRNET uses to set the channel rows, so the mode shown
            ' here and the enabled rows agree only if both methods have run on the current
            ' Globals.
            Me.rbRNET.Checked = True
            Me.lblRNET.Text = Me.rbRNET.Text
        Else 'LO HI PWR
            Me.rbHiLoPwr.Checked = True
            Me.lblRNET.Text = Me.rbHiLoPwr.Text
        End If

        '-----------Mic Mute Enable----------------------------------------------
        If Globals.Mic_Muted = True Then
            ' Muting disables the mic gain group, but the gain buttons below are still set from
            ' Globals.MicGain, so the stored gain stays visible while greyed out.
            Me.rbMute.Checked = True
            Me.lblMicMute.Text = Me.rbMute.Text
            Me.gbMicGain.Enabled = False
        Else
            Me.rbUnmute.Checked = True
            Me.lblMicMute.Text = Me.rbUnmute.Text
            Me.gbMicGain.Enabled = True
        End If

        '------------Mic Gain Enable-----------------------------------------------
        If Globals.MicGain = True Then
            ' A True Globals.MicGain selects the high-gain button and False the low-gain one.
            Me.rbMicGainHi.Checked = True
            Me.lblMicGain.Text = Me.rbMicGainHi.Text
        Else
            Me.rbMicGainLo.Checked = True
            Me.lblMicGain.Text = Me.rbMicGainLo.Text
        End If

        '--------------RX De Emph Enable------------------------------------------
        If Globals.RXDef_En = True Then
            ' A True Globals.RXDef_En selects the Flat button and False selects de-emphasis. TX
            ' pre-emphasis below maps True to Flat in the same way.
            Me.rbRXFlat.Checked = True
            Me.lblRXDeEmph.Text = Me.rbRXFlat.Text
        Else
            Me.rbRXDE.Checked = True
            Me.lblRXDeEmph.Text = Me.rbRXDE.Text
        End If

        '-------------RX Disc Coup Enable-----------------------------------------
        If Globals.RX_Desc_Coup = True Then
            ' AC discriminator coupling is the only case in which the high-pass filter group is
            ' enabled and one of its two buttons is chosen from Globals.HPF_250.
            Me.gbHPF.Enabled = True
            If Globals.HPF_250 = True Then
                Me.rbHPF250.Checked = True
                Me.lblHPF.Text = Me.rbHPF250.Text
            Else
                Me.rbHPF50.Checked = True
                Me.lblHPF.Text = Me.rbHPF50.Text
            End If

            Me.rbDiscCoupAC.Checked = True
            Me.lblRX_Desc_Coup.Text = Me.rbDiscCoupAC.Text
        Else
            ' In DC coupling both filter buttons are unchecked explicitly, leaving neither
            ' selected, and the summary label shows the literal None instead of a button caption.
            Me.gbHPF.Enabled = False
            Me.rbHPF250.Checked = False
            Me.rbHPF50.Checked = False
            Me.lblHPF.Text = "None"
            Me.rbDiscCoupDC.Checked = True
            Me.lblRX_Desc_Coup.Text = Me.rbDiscCoupDC.Text
        End If

        '----------------Audio PA ON-----------------------------------------------
        If Globals.Audio_PA_En = True Then
            ' The audio PA flag picks On or Off, and the summary label it fills is lblAPASidetone.
            Me.rbAudioPAOn.Checked = True
            Me.lblAPASidetone.Text = Me.rbAudioPAOn.Text
        Else
            Me.rbAudioPAOff.Checked = True
            Me.lblAPASidetone.Text = Me.rbAudioPAOff.Text
        End If

        '----------TX Pre-Emph Enable----------------------------------------------
        If Globals.TX_PreEmph_En = True Then
            Me.rbTXFlat.Checked = True
            Me.lblTXPreEmph.Text = Me.rbTXFlat.Text
        Else
            Me.rbTXPre.Checked = True
            Me.lblTXPreEmph.Text = Me.rbTXPre.Text
        End If

        '------------Squelch -------------------------------------------------------
        If Globals.RX_SQ_En = True Then
            If Globals.SQwPwrSvr_En = True Then
                ' Squelch has three states built from two flags. Globals.SQwPwrSvr_En is read only
                ' when Globals.RX_SQ_En is True, so with squelch off the power-saver flag has no
                ' effect on the display.
                Me.rbSQwPwrSvr_En.Checked = True
                Me.lblSqEn.Text = Me.rbSQwPwrSvr_En.Text
            Else
                Me.rbSQ_En_On.Checked = True
                Me.lblSqEn.Text = Me.rbSQ_En_On.Text
            End If
        Else
            Me.rbSQ_En_Off.Checked = True
            Me.lblSqEn.Text = Me.rbSQ_En_Off.Text
        End If

        '------BCLO Status----------------------------------------------------------
        If Globals.BCLO_En = True Then
            ' The BCLO summary is written to the control named BCLO_ rather than to an
            ' lbl-prefixed label.
            Me.rbBCLO_On.Checked = True
            Me.BCLO_.Text = Me.rbBCLO_On.Text
        Else
            Me.rbBCLO_Off.Checked = True
            Me.BCLO_.Text = Me.rbBCLO_Off.Text
        End If

        '-------CARDTECT POL OUT-----------------------------------------------------
        If Globals.CarDetPolOut = True Then
            ' For carrier-detect output, PTT, CTS and monitor input polarity alike, a True flag
            ' selects the Lo button and False selects the Hi button.
            Me.rbCarDetLo.Checked = True
            Me.lblCarDetPolOut.Text = Me.rbCarDetLo.Text
        Else
            Me.rbCarDetHi.Checked = True
            Me.lblCarDetPolOut.Text = Me.rbCarDetHi.Text
        End If

        '-------PTT POLARITY---------------------------------------------------------
        If Globals.PTT_Pol = True Then
            Me.rbPTT_Pol_Lo.Checked = True
            Me.lblPTT_Pol.Text = Me.rbPTT_Pol_Lo.Text
        Else
            Me.rbPTT_Pol_Hi.Checked = True
            Me.lblPTT_Pol.Text = Me.rbPTT_Pol_Hi.Text
        End If

        '-------CTS POL ---------------------------------------------------------------
        If Globals.CTSPol = True Then
            Me.rbCTS_Pol_Lo.Checked = True
            Me.lblCTSPol.Text = Me.rbCTS_Pol_Lo.Text
        Else
            Me.rbCTS_Pol_Hi.Checked = True
            Me.lblCTSPol.Text = Me.rbCTS_Pol_Hi.Text
        End If

        '------MON INPUT POL -----------------------------------------------------------
        If Globals.MonInputPol = True Then
            Me.rbMonInputPolLo.Checked = True
            Me.lblMonInputPol.Text = Me.rbMonInputPolLo.Text
        Else
            Me.rbMonInputPolHi.Checked = True
            Me.lblMonInputPol.Text = Me.rbMonInputPolHi.Text
        End If

        '-----TX_Aud_In_Mute_En------------------------------------------
        If Globals.TX_Aud_In_Mute_En = False Then
            ' These two mute blocks test for False first, so the unmute button is chosen whenever
            ' the flag is False and the mute button otherwise.
            Me.rbTX_Aud_In_UnMute.Checked = True
            Me.lblTX_Aud_In_Mute.Text = Me.rbTX_Aud_In_UnMute.Text

        Else
            Me.rbTX_Aud_In_Mute.Checked = True
            Me.lblTX_Aud_In_Mute.Text = Me.rbTX_Aud_In_Mute.Text

        End If

        '-------RX_Aud_Out_Mute_En-------------------------------------------
        If Globals.RX_Aud_Out_Mute_En = False Then
            Me.rbRX_Aud_Out_UnMute.Checked = True
            Me.lblRX_Aud_Out_Mute.Text = Me.rbRX_Aud_Out_UnMute.Text

        Else
            Me.rbRX_Aud_Out_Mute.Checked = True
            Me.lblRX_Aud_Out_Mute.Text = Me.rbRX_Aud_Out_Mute.Text
        End If

        '-------GreenLedCntl Default OFF-------------------------------------------

        Me.rbGrOFF.Checked = True
        ' Both LEDs are set to off first, so a GreenLedCntl or RedLedCntl value outside the cases
        ' handled below leaves its LED showing off.
        Me.lblGreenLed.Text = Me.rbGrOFF.Text

        '-------RedLedCntl Default OFF-------------------------------------------
        Me.rbRdOff.Checked = True
        Me.lblRedLed.Text = Me.rbRdOff.Text

        '--------------TX Timer------------------------------------------
        If Globals.TX_TimeOut = 0 Then
            ' A timeout of 0 means the timer is off. The seconds box is emptied and disabled so
            ' that no earlier value remains in it.
            Me.rtbTXTimeOut.Text = ""
            Me.rbTXTimerOff.Checked = True
            Me.lblTXTimer.Text = Me.rbTXTimerOff.Text
            Me.rtbTXTimeOut.Enabled = False
        Else
            ' Any nonzero timeout is shown as text, so TX_TimeOut = 30 puts 30 in the box and 30
            ' sec in the summary label. The label is built from the box text, so the box must be
            ' filled first.
            Me.rtbTXTimeOut.Text = CStr(Globals.TX_TimeOut)
            Me.rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            Me.rbTXTimerOn.Checked = True
            Me.lblTXTimer.Text = Me.rtbTXTimeOut.Text + " sec"
            Me.rtbTXTimeOut.Enabled = True
        End If

        '-------Green LED------
        Me.gbRedLed.Enabled = True
        ' The red LED group is re-enabled just before this Select Case, so only green case 1 below
        ' can leave it disabled. Values other than 0 to 3 match no case and keep the earlier off
        ' default.
        Select Case Globals.GreenLedCntl
            Case 0
                Me.rbGrOFF.Checked = True
                Me.lblGreenLed.Text = Me.rbGrOFF.Text
            Case 1
                ' Green value 1 disables the red LED group and forces red to off, overriding
                ' whatever Globals.RedLedCntl holds.
                Me.rbPowerOn.Checked = True
                Me.lblGreenLed.Text = Me.rbPowerOn.Text
                Me.gbRedLed.Enabled = False
                Me.rbRdOff.Checked = True
                Me.lblRedLed.Text = Me.rbRdOff.Text
            Case 2
                Me.rbCarDet.Checked = True
                Me.lblGreenLed.Text = Me.rbCarDet.Text
            Case 3
                Me.rbRXSynthLock.Checked = True
                Me.lblGreenLed.Text = Me.rbRXSynthLock.Text
        End Select

        ' The red LED setting is applied only while its group is still enabled, that is, whenever
        ' GreenLedCntl is not 1. Red values other than 0 and 1 keep the earlier off default.
        If Me.gbRedLed.Enabled = True Then 'Red LED
            Select Case Globals.RedLedCntl
                Case 0
                    Me.rbRdOff.Checked = True
                    Me.lblRedLed.Text = Me.rbRdOff.Text
                Case 1
                    Me.rbTX.Checked = True
                    Me.lblRedLed.Text = Me.rbTX.Text
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Fills the identity fields from Structures.RadioData and Globals. It reads none of the
    ''' settings flags that LoadSettings applies.
    ''' </summary>
    Public Sub LoadRadioOpt()

        '----------------------------------------
        '   Display Customer ID
        '----------------------------------------
        Me.rtbCustID.Text = Structures.RadioData.UserPrefs.EECust

        Me.lblModel.Text = Globals.ModelDescription
        ' The serial number is prefixed with SN and a colon and space, so a stored SERIALN of
        ' 12345 displays as SN: 12345.
        Me.lblSN.Text = "SN: " & Structures.RadioData.ReadOnlys.SERIALN

    End Sub

#End Region



End Class
