Option Strict Off
Option Explicit On

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	Dim caretPos As Integer
	
	
    'Get Frequency from the edit box and convert
    Function EnterFreq(ByVal e As KeyPressEventArgs, ByVal TxOrRx As Integer, ByRef sender As Object) As Object
        Dim FreqA As String
        Dim Result As Double
        Dim ii As Integer
        Dim N1 As Long
        Dim N2 As Long
        Dim R2 As Long
        Dim R1 As Long

        Dim sChar As String


        ' Stays False only when a radio write fails. Every other path returns True.
        EnterFreq = False

        Select Case e.KeyChar
            Case Chr(Keys.Back) 'In case user <BackSpaces>
            Case Chr(Keys.Enter) 'If user presses Enter, compute frequency

                ' Swallowing Enter keeps it out of the text box.
                e.KeyChar = ChrW(0) 'Clear the last character from the buffer

                sender.MaxLength = MyLength

                'Build FreqA string based on which characters the operator enters
                FreqA = ""
                ' Dashes come from the empty-channel placeholder. As zeros they make the value 0,
                ' which clears the channel below.
                For ii = 1 To Len(sender.Text)
                    sChar = Mid(sender.Text, ii, 1)
                    If sChar = "-" Then
                        'Change all dashes in the string to zeros
                        FreqA = FreqA & "0"
                    Else
                        FreqA = FreqA & sChar
                    End If


                Next ii

                'Add first zero in string (when needed)
                If FreqA = "" Then FreqA = "0"

                Dim response As String
                response = vbOK

                ' Band limits are in Hz and the typed text is in MHz. Zero is exempt because it
                ' clears the channel.
                If (Val(FreqA) < CDbl(RadioData.ReadOnlys.FREQLOWLIM) / 1000000 Or Val(FreqA) > RadioData.ReadOnlys.FREQHILIM / 1000000) And Val(FreqA) <> 0 Then
                    Warnformtxt = "Warning! The frequency is out of band. Using out of band frequencies may reduce" & vbCr & "the radio's performance or render it inoperative on that channel. Select ""OK"" to " & vbCr & "use the entered frequency, or ""Cancel""."
                    response = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel, "Warning!")
                End If

                'If we are to write this frequency to the radio...
                If response = vbOK And Val(FreqA) > 0 Then

                    If VHFmodel Then
                        'Digital Logic for Assigning of a New Latched Polynomial Factors based on Frequency Provided
                        'This assures a stable PLL lock for all frequencies. NOTE:  The designers did not design correct
                        '   polynomial factors for frequencies within 5 KHz of the edges of each band

                        'The new algorithm doesnt sweep for PF's. It just finds the nearest one and makes sure that it doesnt cause errors.
                        '   it either sets 12.5 us PF's or 10 us pf's.
                        'Frequency of desired resonant frequency in Hz


                        Result = (Val(FreqA) * 1000000.0# + 75.0#)

                        ' Result is the frequency in Hz plus 75, so a value up to 75 Hz below a
                        ' grid point counts as on it. R1 and R2 are the distances above the next
                        ' lower point on the 3.125 kHz and 2.5 kHz grids. Example: 150.0025 MHz
                        ' gives Result 150002575, R1 = 2575 and R2 = 75, so the 2.5 kHz grid is
                        ' chosen and the text becomes 150.002500.
                        N1 = Result \ 3125
                        N2 = Result \ 2500

                        R1 = Result - N1 * 3125
                        R2 = Result - N2 * 2500

                        ' Ties go to the 3.125 kHz grid, so 150.000000 (R1 = R2 = 75) keeps that
                        ' step. Math.Round rounds halves to even, so a value exactly between two
                        ' steps goes to the even multiple.
                        If R1 <= R2 Then
                            sender.Text = Format(System.Math.Round(0.003125 * System.Math.Round(FreqA / 0.003125, 0), 6), "###.000000")
                        Else
                            sender.Text = Format(System.Math.Round(0.0025 * System.Math.Round(FreqA / 0.0025, 0), 5), "###.000000")
                        End If

                    Else
                        'Digital Logic for Assigning of a New Latched Polynomial Factors based on Frequency Provided
                        'This assures a stable PLL lock for all frequencies. NOTE:  The designers did not design correct
                        '   polynomial factors for frequencies within 5 KHz of the edges of each band

                        'The new algorithm doesnt sweep for PF's. It just finds the nearest one and makes sure that it doesnt cause errors.
                        '   it either sets 12.5 us PF's or 10 us pf's.
                        'Frequency of desired resonant frequency in units of 10 Hz

                        Result = (Val(FreqA) * 100000.0# + 75.0#)

                        ' Here Result is in units of 10 Hz, so the added 75 is a 750 Hz allowance,
                        ' and 625 and 500 are the 6.25 kHz and 5 kHz grids. Example: 450.005 MHz
                        ' gives Result 45000575, R1 = 575 and R2 = 75, so the 5 kHz grid is
                        ' picked.
                        N1 = Result \ 625
                        N2 = Result \ 500

                        R1 = Result - N1 * 625
                        R2 = Result - N2 * 500

                        If R1 <= R2 Then
                            sender.Text = Format(System.Math.Round(0.00625 * System.Math.Round(FreqA / 0.00625, 0), 5), "###.000000") 'Set 12.5 us polynomial
                        Else
                            sender.Text = Format(System.Math.Round(0.005 * System.Math.Round(FreqA / 0.005, 0), 5), "###.000000") 'Set 10 us polynomial
                        End If

                    End If

                    'Once correct polynomials assigned..
                    sender.SelectionAlignment = HorizontalAlignment.Center 'sets frequencies to the center of the freq box within the grid

                    'write frequency data to the radio
                    If Not FreqSetting(TxOrRx, sender.Text) Then 'returns FALSE if error writing data
                        ' On a failed write the box reverts, and the function returns False
                        ' through ErrHandler.
                        sender.Text = OldValue
                        GoTo ErrHandler
                    Else
                        OldValue = sender.Text
                        If TxOrRx = TX Then
                            ' Bit 7 of the per-channel flags marks custom balance or deviation.
                            ' This check runs only when TxOrRx is -1.
                            If ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80) Or ((currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80) Then
                                'Load the Warning message based on whether or not ABAL or ADEV is aligned
                                Warnformtxt = "Warning! This channel has customized Balance and Deviation data! " & vbCr & "Do you wish to keep this data?"
                                ' The combined message is the default, and these two lines narrow
                                ' it when only one flag is set.
                                If ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80) And ((currAlignmentData.CustDEV(ChanIndex - 1) And &H80) <> &H80) Then Warnformtxt = "Warning! This channel has customized Balance data! " & vbCr & "Do you wish to keep this data?"
                                If ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) <> &H80) And ((currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80) Then Warnformtxt = "Warning! This channel has customized Deviation data! " & vbCr & "Do you wish to keep this data?"
                                response = MsgBox(Warnformtxt, MsgBoxStyle.YesNo, "Warning!")
                                'If Keep Data = Yes (6) or No (7)
                                Me.Refresh()
                                If response = vbYes Then
                                    If ((currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80) Then
                                        ' Each channel owns an 80-byte block starting at address
                                        ' 136, with balance at offset 52 and deviation at offset
                                        ' 54. Channel 1 deviation sits at 190 (hex 00BE). Stored
                                        ' deviation is a third of the raw value, so it is
                                        ' multiplied by 3 before writing.
                                        If Not SendCmd20(formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_DeviationOffset + 1, 4), formattedString(currAlignmentData.DEVIATION(ChanIndex - 1, 0) * 3, 4), ChanIndex - 1) Then
                                            GoTo ErrHandler
                                        End If
                                    Else
                                        If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_DeviationOffset, 4) & vbCr, 16, 1, 3) = False Then
                                            GoTo ErrHandler
                                        Else
                                            ' In the reply word at characters 11-14, the low 10
                                            ' bits hold raw deviation, divided by 3 to match the
                                            ' stored scale. The flag keeps the high byte with its
                                            ' two low bits cleared, because those bits belong to
                                            ' the 10-bit value.
                                            currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And 1023) / 3)
                                            currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2)) And 252
                                        End If
                                    End If
                                    ' Any nonzero flag byte keeps the local balance here. After a
                                    ' good write the flag is set to exactly &H80.
                                    If currAlignmentData.CustMODBAL(ChanIndex - 1) <> 0 Then
                                        If Not SendCmd19(formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_ModBalOffset + 1, 4), formattedString(currAlignmentData.MODBAL(ChanIndex - 1, 0), 4), ChanIndex - 1) Then
                                            GoTo ErrHandler
                                        Else
                                            currAlignmentData.CustMODBAL(ChanIndex - 1) = &H80
                                        End If
                                    Else
                                        If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_ModBalOffset, 4) & vbCr, 16, 1, 3) = False Then
                                            GoTo ErrHandler
                                        Else
                                            ' For balance, the reply's high byte (characters
                                            ' 11-12) is the custom flag and the low byte
                                            ' (characters 13-14) is the balance value.
                                            currAlignmentData.MODBAL(ChanIndex - 1, 0) = hex2num(Mid(Echo, 13, 2))
                                            currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))
                                        End If
                                    End If
                                Else
                                    'If "No" is selected
                                    If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_ModBalOffset, 4) & vbCr, 16, 1, 3) = False Then
                                        GoTo ErrHandler
                                    Else
                                        currAlignmentData.MODBAL(ChanIndex - 1, 0) = hex2num(Mid(Echo, 13, 2))
                                        currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))
                                    End If
                                    If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_DeviationOffset, 4) & vbCr, 16, 1, 3) = False Then
                                        GoTo ErrHandler
                                    Else
                                        currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And 1023) / 3)
                                        currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2)) And 252
                                    End If
                                End If
                            Else
                                ' Without custom data, both values are re-read from the radio and
                                ' replace the local copies.
                                If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_ModBalOffset, 4) & vbCr, 16, 1, 3) = False Then
                                    GoTo ErrHandler
                                Else
                                    currAlignmentData.MODBAL(ChanIndex - 1, 0) = hex2num(Mid(Echo, 13, 2))
                                    currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))
                                End If
                                If SendCmd("*05" & formattedHexInt(((ChanIndex - 1) * 80) + EEChanStart + EE_DeviationOffset, 4) & vbCr, 16, 1, 3) = False Then
                                    GoTo ErrHandler
                                Else
                                    currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And 1023) / 3)
                                    currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2)) And 252
                                End If
                            End If
                            ' The tables are reloaded after any change with TxOrRx -1, so they
                            ' show the values just read or written.
                            LoadDevTable()
                            LoadBalTable()
                            LoadHiPowerTable()
                            LoadLowPowerTable()
                        End If
                        UpdateRNET()
                        UpdateChanCmbo()
                    End If

                Else 'If the input value is zero
                    If Val(FreqA) = 0 Then

                        sender.Text = "000.000000" 'Show "000.000000" in edit box

                        'write data to the radio
                        If Not FreqSetting(TxOrRx, sender.Text) Then 'returns FALSE if error writing data
                            sender.Text = OldValue
                            GoTo ErrHandler
                        Else
                            ' After clearing, the placeholder is shown and saved as OldValue, so a
                            ' later failed write restores the placeholder.
                            sender.Text = "---.------" 'Show "---.------" in edit box
                            OldValue = sender.Text

                            LoadBalTable()
                            LoadDevTable()
                            LoadHiPowerTable()
                            LoadLowPowerTable()

                        End If
                        UpdateRNET()
                        UpdateChanCmbo()
                    Else
                        ' Reached when the out-of-band warning was cancelled, so the text reverts
                        ' to the last written value.
                        sender.Text = OldValue
                    End If
                End If

            Case "." 'Period
                ' A second period is dropped. InStr's nonzero position acts as True.
                If InStr(1, sender.Text, ".", CompareMethod.Text) Then
                    'Period already entered, clear it
                    e.KeyChar = ChrW(0)
                End If

            Case Else 'All other character keys
                If InStr("0123456789.", e.KeyChar) > 0 Then
                    'Valid characters (0-9 and .) will just be entered into the edit box
                    caretPos = sender.TextLength
                    ' KeyPress fires before the character is inserted, so TextLength 3 means the
                    ' typed digit would be the fourth character. The period is added first and the
                    ' caret is moved after it.
                    If caretPos = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
                        'automatically add period when three digits are entered
                        sender.Text = Mid(sender.Text, 1, 3) & "."
                        caretPos = 4
                        sender.SelectionStart = caretPos
                    End If
                Else
                    e.KeyChar = ChrW(0)
                End If
        End Select

        EnterFreq = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Function

ErrHandler:

        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Function


    End Function
	
	Private Sub UpdateChanCmbo()
		
        Dim strTX, strRX As String
        ' FreqCh holds Hz, with column 0 for TX and column 1 for RX, and zero means unprogrammed.
        ' Example: 146520000 shows as 146.520000.
        If FreqCh(ChanIndex - 1, DataArrayHandler.TX_Rx.TX) = 0 Then
            strTX = "---.------"
        Else
            strTX = Format(FreqCh(ChanIndex - 1, DataArrayHandler.TX_Rx.TX) / 1000000, "000.000000")
        End If

        If FreqCh(ChanIndex - 1, DataArrayHandler.TX_Rx.RX) = 0 Then
            strRX = "---.------"
        Else
            strRX = Format(FreqCh(ChanIndex - 1, DataArrayHandler.TX_Rx.RX) / 1000000, "000.000000")
        End If
		
		'update selectable channel list
        cmbSelectChan.Items.RemoveAt(ChanIndex - 1)

		' Replaces the entry in place. ChanIndex is 1-based while the list index is 0-based.
		cmbSelectChan.Items.Insert(ChanIndex - 1, "Channel " & ChanIndex & "    TX:   " & strTX & " MHz,    RX:  " & strRX & " MHz")
		
	End Sub
	
	Private Sub cmbSelectChan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSelectChan.SelectedIndexChanged
		
		Dim tempfreq As String
		
		If Not Reading Then
			
            ' The custom-data check runs only when moving onto an edge channel (9 or 10) from
            ' elsewhere, not when switching between the two edges.
            If (LastChannel <> 9 And LastChannel <> 10) And (sender.SelectedIndex = 9 Or sender.SelectedIndex = 10) Then
                If Check4CustBalDev() = False Then
                    ' Setting SelectedIndex re-enters this handler with LastChannel, which sends
                    ' that channel's commands again. The guard above does not fire again, because
                    ' LastChannel is never 9 or 10 here.
                    sender.SelectedIndex = LastChannel
                    Exit Sub
                End If
            End If

            Select Case sender.SelectedIndex
				
				Case 8 'Reset Channel Frequencies to Stored Values
					If TempRamChan <> 0 Then
						Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
						SendChar("*01" & vbCr, 1000)
						EdgeAlignDisable()
						TempRamChan = 0
						LastChannel = 8
						
						cmdCommitROM.Enabled = True

					End If
					
				Case 9 'RA Lower Edge Channel Selected
					
					Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

					' TempRamChan records what was last sent: 0 none, 1 lower edge, 2 upper edge,
					' 3 a stored channel. *21 is sent only when leaving state 0, and *01 only when
					' not already in it.
					If TempRamChan = 0 Then
						SendChar("*21" & vbCr, 1000)
					End If
					
					' The edge limits are in MHz and the command takes Hz, while the FreqCh values
					' below are already in Hz.
					tempfreq = RadioData.ReadOnlys.RADFRQL * 1000000
					SendChar("*09" & tempfreq & "t" & vbCr, 100)
					SendChar("*09" & tempfreq & "r" & vbCr, 100)
					
					TempRamChan = 1
					LastChannel = 9
					EdgeAlignEnable()
					
				Case 10 'RA Upper Edge Channel Selected
					Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

					If TempRamChan = 0 Then
						SendChar("*21" & vbCr, 1000)
					End If
					
					tempfreq = RadioData.ReadOnlys.RADFRQH * 1000000
					SendChar("*09" & tempfreq & "t" & vbCr, 100)
					SendChar("*09" & tempfreq & "r" & vbCr, 100)
					
					TempRamChan = 2
					LastChannel = 10
					EdgeAlignEnable()
				' Indices 0-7 map directly to FreqCh rows. A channel with both frequencies zero is
				' refused.
				Case Else 'All Other Channels Selected
					' Check for Channel with Data
                    If FreqCh(CInt(sender.SelectedIndex), DataArrayHandler.TX_Rx.TX) = 0 And FreqCh(CInt(sender.SelectedIndex), DataArrayHandler.TX_Rx.RX) = 0 Then
                        MsgBox("The selected channel does not have frequency data.", MsgBoxStyle.OkOnly, "No Channel Data")
                        ' This re-enters the handler as a Case 8 selection before LastChannel is
                        ' set below.
                        sender.SelectedIndex = 8
                        LastChannel = 8
                        cmdCommitROM.Enabled = True
                    Else
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        If TempRamChan = 0 Then
                            SendChar("*21" & vbCr, 1000)
                        End If
                        'Send stored TX freq
                        tempfreq = FreqCh(CInt(sender.SelectedIndex), DataArrayHandler.TX_Rx.TX)
                        SendChar("*09" & tempfreq & "t" & vbCr, 100)


                        'Send stored RX freq
                        tempfreq = FreqCh(CInt(sender.SelectedIndex), DataArrayHandler.TX_Rx.RX)
                        SendChar("*09" & tempfreq & "r" & vbCr, 100)

                        TempRamChan = 3
                        LastChannel = CInt(sender.SelectedIndex)
                        TableLayoutPanel4.Enabled = True
                    End If
					
			End Select
			
			Me.Cursor = System.Windows.Forms.Cursors.Default
			
			UpdateRNET()
			
		End If
		
		'Copy Channel Selection from one tab to the other tab
		cmbSelectChan.Text = sender.Text
		' This copy runs even while Reading is set.
		cmbSelectChan2.Text = sender.Text
		
	End Sub
	
	Function Check4CustBalDev() As Boolean
		
		Dim AbalhTemp As Byte
		Dim ADevhTemp As Byte
		
		' Bit n of each mask is set when channel n (0-7) has any nonzero custom flag, so both
		' masks fit in a Byte.
		CustModBAL = 0
		CustDev = 0
		
		If currAlignmentData.CustMODBAL(0) <> 0 Then CustModBAL = CustModBAL Or &H1
		If currAlignmentData.CustDEV(0) <> 0 Then CustDev = CustDev Or &H1
		If currAlignmentData.CustMODBAL(1) <> 0 Then CustModBAL = CustModBAL Or &H2
		If currAlignmentData.CustDEV(1) <> 0 Then CustDev = CustDev Or &H2
		If currAlignmentData.CustMODBAL(2) <> 0 Then CustModBAL = CustModBAL Or &H4
		If currAlignmentData.CustDEV(2) <> 0 Then CustDev = CustDev Or &H4
		If currAlignmentData.CustMODBAL(3) <> 0 Then CustModBAL = CustModBAL Or &H8
		If currAlignmentData.CustDEV(3) <> 0 Then CustDev = CustDev Or &H8
		If currAlignmentData.CustMODBAL(4) <> 0 Then CustModBAL = CustModBAL Or &H10
		If currAlignmentData.CustDEV(4) <> 0 Then CustDev = CustDev Or &H10
		If currAlignmentData.CustMODBAL(5) <> 0 Then CustModBAL = CustModBAL Or &H20
		If currAlignmentData.CustDEV(5) <> 0 Then CustDev = CustDev Or &H20
		If currAlignmentData.CustMODBAL(6) <> 0 Then CustModBAL = CustModBAL Or &H40
		If currAlignmentData.CustDEV(6) <> 0 Then CustDev = CustDev Or &H40
		If currAlignmentData.CustMODBAL(7) <> 0 Then CustModBAL = CustModBAL Or &H80
		If currAlignmentData.CustDEV(7) <> 0 Then CustDev = CustDev Or &H80

        Check4CustBalDev = True
		' Snapshots are taken before the dialog, and only a mask that differs afterwards triggers
		' the update and re-sort. Cancel returns False before either runs.
		AbalhTemp = CustModBAL
		ADevhTemp = CustDev
		If CustDev > 0 Or CustModBAL > 0 Then
            If My.Forms.diaIsCustAutoAlign.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Check4CustBalDev = False
                Exit Function
            End If
		End If
		
		If AbalhTemp <> CustModBAL Then
			UpdateAbalH()
			SortABal()
		End If
		If ADevhTemp <> CustDev Then
			UpdateADEVH()
			SortADev()
		End If
		
	End Function
End Class
