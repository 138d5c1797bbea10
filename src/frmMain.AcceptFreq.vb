' Checks a frequency typed into a transmit or receive field, rounds it to the nearest channel
' grid, and writes it to the radio through FreqSetting. Dashes and an empty entry count as zero,
' which clears the channel and shows it as "---.------". After a transmit frequency is written,
' the channel's balance and deviation values are either written back to the radio or read again
' from its EEPROM, and the dependent tables, RNET and channel combo are then refreshed. OldValue
' holds the last accepted text and is put back whenever an entry is rejected. Write and read
' failures jump to a shared error exit that returns False.
Option Explicit On

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Returns False only when a radio write or read fails; a cancelled or zero entry still returns
    ''' True. sender is late-bound and must expose a Text property.
    ''' </summary>
    Public Function AcceptFreq(ByVal TxOrRx As Integer, ByRef sender As Object) As Boolean
        Dim ReturnValue As Boolean
        Dim FreqString As String
        Dim BinValue As Double
        Dim Div62 As Long
        Dim Div50 As Long
        Dim STEP62 As Long
        Dim STEP50 As Long

        ReturnValue = True
        FreqString = ""
        Dim z As Integer
        Dim sChar As String
        ' Each "-" becomes "0", so the blank display "---.------" parses as 000.000000, which is
        ' zero.
        For z = 1 To Len(sender.Text)
            sChar = Mid$(sender.Text, z, 1)
            If sChar = "-" Then
                FreqString = FreqString & "0"
            Else
                FreqString = FreqString & sChar
            End If
        Next
        If FreqString = "" Then FreqString = "0"
        Dim MsgResult As String = vbOK     'Assume OK
        ' The limits are held in hertz and the text is in megahertz, hence the division. Zero is
        ' exempt because it means clearing the channel.
        If (Val(FreqString) < RadioData.ReadOnlys.FREQLOWLIM / 1000000 Or Val(FreqString) > RadioData.ReadOnlys.FREQHILIM / 1000000) And Val(FreqString) <> 0 Then
            Warnformtxt = "Warning! The frequency is out of band. Using out of band frequencies may reduce" & vbCr & _
            "the radio's performance or render it inoperative on that channel. Select ""OK"" to " & vbCr & _
            "use the entered frequency, or ""Cancel""."
            MsgResult = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel, "Warning!")

        End If
        ' MsgResult is still vbOK when no warning was shown, so this branch runs for any positive
        ' in-band entry or an accepted out-of-band one.
        If MsgResult = vbOK And Val(FreqString) > 0 Then    'User pressed OK or input value is within passband
            If VHFmodel = True Then      'VHF band frequency setting
                ' Works in hertz with a 75 Hz offset, then compares the remainders on the 3.125
                ' kHz and 2.5 kHz grids; the grid with the smaller remainder wins. For example,
                ' 150.003125 gives 150003200, with remainder 75 for 3125 but 700 for 2500, so the
                ' 3.125 kHz grid is used and the text becomes "150.003125". A tie picks the 2.5
                ' kHz grid.
                BinValue = (Val(FreqString) * 1000000) + 75
                Div62 = BinValue \ 3125
                Div50 = BinValue \ 2500
                STEP62 = BinValue - Div62 * 3125
                STEP50 = BinValue - Div50 * 2500
                If STEP62 < STEP50 Then
                    sender.Text = Format(Math.Round(0.003125 * Math.Round(CDbl(FreqString) / 0.003125, 0), 6), "###.000000")
                Else
                    sender.Text = Format(Math.Round(0.0025 * Math.Round(CDbl(FreqString) / 0.0025, 0), 5), "###.000000")
                End If


            Else     'UHF Band
                ' Same test in 10 Hz units against the 6.25 kHz (625) and 5 kHz (500) grids. For
                ' example, 450.00625 gives 45000700, with remainders 75 and 200, so 6.25 kHz is
                ' chosen.
                BinValue = (Val(FreqString) * 100000) + 75
                Div62 = BinValue \ 625
                Div50 = BinValue \ 500
                STEP62 = BinValue - Div62 * 625
                STEP50 = BinValue - Div50 * 500

                If STEP62 < STEP50 Then
                    sender.Text = Format(Math.Round(0.00625 * Math.Round(CDbl(FreqString) / 0.00625, 0), 5), "###.000000")
                Else
                    sender.Text = Format(Math.Round(0.005 * Math.Round(CDbl(FreqString) / 0.005, 0), 5), "###.000000")
                End If

            End If
            ' On failure the previous text is put back before the error exit, so the field does
            ' not keep a value the radio rejected.
            If Not FreqSetting(TxOrRx, sender.Text) Then
                sender.Text = OldValue
                GoTo L1
            Else
                OldValue = sender.Text

                ' Only a transmit change touches balance and deviation; receive changes go
                ' straight to the RNET and combo updates.
                If TxOrRx = TX Then

                    ' Need to update the deviation customization indicators.
                    ' Check if this is a deviation customized channel and if so notify
                    ' the user that this may void the deviation values for that channel.

                    If (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 Or (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                        ' Bit &H80 of CustMODBAL or CustDEV marks a customized channel. The
                        ' message is then narrowed to whichever flag is set.
                        Warnformtxt = "Warning! This channel has customized Balance and Deviation data! " & vbCr & _
                                      "Do you wish to keep this data?"
                        If (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 And (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) <> &H80 Then
                            Warnformtxt = "Warning! This channel has customized Balance data! " & vbCr & _
                                          "Do you wish to keep this data?"
                        ElseIf (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) <> &H80 And (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                            Warnformtxt = "Warning! This channel has customized Deviation data! " & vbCr & _
                                          "Do you wish to keep this data?"
                        End If

                        MsgResult = MsgBox(Warnformtxt, MsgBoxStyle.YesNo, "Warning!")
                        Refresh()

                        If MsgResult = vbYes Then
                            If (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                                ' Keeping custom deviation writes it again, stored as three times
                                ' the cached value. Channel records are 80 bytes apart, starting
                                ' at EEChanStart.
                                If Not SendCmd20(formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_DeviationOffset + _
                                       1, 4), formattedString(CDbl(currAlignmentData.DEVIATION(ChanIndex - 1, 0)) * 3, 4), ChanIndex - 1) Then
                                    GoTo L1
                                End If
                            Else
                                ' "*05" reads the channel's deviation word into Echo. Characters
                                ' 11 to 14 carry the 10-bit value (times 3), and characters 11 to
                                ' 12 carry the flag byte, whose two low bits belong to the value
                                ' and are masked off by &HFC.
                                If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_DeviationOffset, 4) & _
                                                vbCr, 16, 1, 3) Then GoTo L1
                                currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And &H3FF) / 3)
                                currAlignmentData.CustDEV(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)) And &HFC)
                            End If
                            If currAlignmentData.CustMODBAL(ChanIndex - 1) <> 0 Then
                                ' Custom balance is written again and its flag is reset to just
                                ' &H80.
                                If Not SendCmd19(formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_ModBalOffset + _
                                       1, 4), formattedString(CStr(currAlignmentData.MODBAL(ChanIndex - 1, 0)), 4), ChanIndex - 1) Then GoTo L1
                                currAlignmentData.CustMODBAL(ChanIndex - 1) = &H80
                            Else
                                If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_ModBalOffset, 4) & _
                                               vbCr, 16, 1, 3) Then GoTo L1
                                ' Characters 13 to 14 of the reply hold the balance value, and
                                ' characters 11 to 12 hold its flag byte.
                                currAlignmentData.MODBAL(ChanIndex - 1, 0) = CByte(hex2num(Mid(Echo, 13, 2)))
                                currAlignmentData.CustMODBAL(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)))
                            End If
                        Else
                            ' Need to reload all of the data
                            If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_ModBalOffset, 4) & _
                                           vbCr, 16, 1, 3) Then GoTo L1
                            ' Declining drops the custom values by reloading both balance and
                            ' deviation from the radio.
                            currAlignmentData.MODBAL(ChanIndex - 1, 0) = CByte(hex2num(Mid(Echo, 13, 2)))
                            currAlignmentData.CustMODBAL(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)))
                            If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_DeviationOffset, 4) & _
                                         vbCr, 16, 1, 3) Then GoTo L1
                            currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And &H3FF) / 3)
                            currAlignmentData.CustDEV(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)) And &HFC)
                        End If
                    Else
                        ' For a channel without customization, the cached balance and deviation
                        ' are refreshed from the radio after the frequency change.
                        If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_ModBalOffset, 4) & _
                                       vbCr, 16, 1, 3) Then GoTo L1
                        currAlignmentData.MODBAL(ChanIndex - 1, 0) = CByte(hex2num(Mid(Echo, 13, 2)))
                        currAlignmentData.CustMODBAL(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)))
                        If Not SendCmd("*05" & formattedHexInt((ChanIndex - 1) * 80 + EEChanStart + EE_DeviationOffset, 4) & _
                                       vbCr, 16, 1, 3) Then GoTo L1
                        currAlignmentData.DEVIATION(ChanIndex - 1, 0) = CInt((hex2num(Mid(Echo, 11, 4)) And &H3FF) / 3)
                        currAlignmentData.CustDEV(ChanIndex - 1) = CByte(hex2num(Mid(Echo, 11, 2)) And &HFC)

                    End If

                    ' The tables are rebuilt from currAlignmentData, so the balance, deviation and
                    ' power grids shown match what was just written or read.
                    LoadDevTable()
                    LoadBalTable()
                    LoadHiPowerTable()
                    LoadLowPowerTable()

                End If
            End If
            UpdateRNET()
            UpdateChanCmbo()


            ReturnValue = True

        Else
            ' Reached for a zero entry or a cancelled out-of-band warning. Only zero is written; a
            ' cancelled value just puts OldValue back.
            If Val(FreqString) = 0 Then
                sender.Text = "000.000000"
                If Not FreqSetting(TxOrRx, sender.Text) Then
                    sender.Text = OldValue
                    GoTo L1
                Else


                    ' After all zeros are written, the field shows the dashed blank form, and that
                    ' text also becomes OldValue.
                    sender.Text = "---.------"
                    OldValue = sender.Text
                    LoadBalTable()
                    LoadDevTable()
                    LoadHiPowerTable()
                    LoadLowPowerTable()
                    UpdateRNET()
                    UpdateChanCmbo()

                End If

            Else
                sender.Text = OldValue
            End If

            ' Skips the error block, so ReturnValue stays True on this path.
            GoTo L2

        End If

        Return ReturnValue
' Shared exit for any failed write or read: shows the error box and resets the cursor to default.
L1:
        ReturnValue = False
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Cursor = Cursors.Default
L2:
        Return ReturnValue
    End Function


End Class
