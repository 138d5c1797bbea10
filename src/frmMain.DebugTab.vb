' Handlers for a debug tab that write settings into a connected device's memory, one value per
' user action. Each write is built as START_CMD, the command "47", a four-digit hex address from
' formattedHexInt, the hex data and CR, then sent through SendCmd. A successful group of writes
' ends with STOP_CMD, while a failed write shows an error box and returns before STOP_CMD is sent.
' Text boxes commit on Enter and radio buttons commit on click, and the "Other" buttons unlock a
' companion box where a code is typed by hand. rbProgAll uploads a whole image from outBuf in
' chunks, and the RX offset box shares MyLength with rtb_KeyDown and OldValue with its Enter and
' Leave handlers so that an unconfirmed edit is rolled back.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the lower frequency limit as a four-byte big-endian value spread over addresses 27,
    ''' 26, 25 and EEFREQLOW, with the most significant byte at the highest address. Example:
    ''' 1000000 is F4240 in hex, padded to "00F4240", so the bytes sent are "0", "0F", "42" and
    ''' "40".
    ''' </summary>
    Private Sub txtFREQLOWLIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQLOWLIM.KeyPress

        Dim C1 As String
        Dim PairPos As Byte
        Dim FirstPairLen As Byte
        Dim outstr As String

        Select Case e.KeyChar
            Case Chr(32)
                'Ignore spaces
                e.KeyChar = ""
            ' Escape is swallowed so that it never reaches the box as text.
            Case Chr(27)
                e.KeyChar = ""
            ' Backspace is left untouched so the user can still delete digits.
            Case Chr(8)

            Case Chr(13)
                'A carriage return was entered in the box
                e.KeyChar = ""
                ' Val reads only the leading digits of the text, so an empty box becomes 0.
                ' Writing the normalized text back makes the box show exactly the number that is
                ' being sent.
                outstr = formattedWholeNumber(Val(sender.text), 9)
                txtFREQLOWLIM.Text = outstr
                C1 = formattedHex(CDbl(outstr), 7)

                ' Hex, padded with zeros to 7 digits, gives 7 digits up to 268435455 and 8 digits
                ' above that. With 7 digits the top byte is the single first digit, so the later
                ' pairs start at offset 2 rather than 3.
                If Len(C1) = 7 Then
                    PairPos = 0
                    FirstPairLen = 1
                Else
                    PairPos = 1
                    FirstPairLen = 2
                End If

                ' The top byte can be a single hex digit, so it goes through formattedString with
                ' width 2 instead of being sent as one raw character.
                If Not SendCmd((START_CMD & "47" & formattedHexInt(27, 4) & formattedString(Mid(C1, 1, FirstPairLen), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                ' PairPos now points at the first character of the next byte: 2 when C1 has seven
                ' digits and 3 when it has eight.
                PairPos = PairPos + 2


                If Not SendCmd((START_CMD & "47" & formattedHexInt(26, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                PairPos = PairPos + 2

                If Not SendCmd((START_CMD & "47" & formattedHexInt(25, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                PairPos = PairPos + 2


                ' A failure at any step leaves the bytes already sent in place on the device, and
                ' the cursor is not reset on that path.
                If Not SendCmd((START_CMD & "47" & formattedHexInt(EEFREQLOW, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                ' STOP_CMD goes out only after all four bytes are accepted. Its result is not
                ' checked.
                SendCmd((STOP_CMD), 1, 2, 3)

                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Refresh()

            Case Else
                ' Only digits reach the box, so Val never meets a sign, a decimal point or a
                ' letter.
                If InStr("0123456789", e.KeyChar) <= 0 Then e.KeyChar = ""
        End Select

    End Sub

    ''' <summary>
    ''' Works the same way as the lower limit but writes addresses 31, 30, 29 and EEFREQHI. Example:
    ''' 999999999 is 3B9ACA00 hex, which has eight digits, so PairPos starts at 1 and the bytes are
    ''' "3B", "9A", "CA" and "00".
    ''' </summary>
    Private Sub txtFREQHILIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQHILIM.KeyPress
        Dim C1 As String
        Dim PairPos As Byte
        Dim FirstPairLen As Byte
        Dim outstr As String

        Select Case e.KeyChar
            Case Chr(32)
                'Ignore spaces
                e.KeyChar = ""
            Case Chr(27)
                e.KeyChar = ""
            Case Chr(8)

            Case Chr(13)
                'A carriage return was entered in the box. 
                e.KeyChar = ""
                outstr = formattedWholeNumber(Val(sender.text), 9)
                txtFREQHILIM.Text = outstr
                C1 = formattedHex(CDbl(outstr), 7)

                ' Seven digits means the value is at most 268435455, so only one character belongs
                ' to the top byte.
                If Len(C1) = 7 Then
                    PairPos = 0
                    FirstPairLen = 1
                Else
                    PairPos = 1
                    FirstPairLen = 2
                End If

                If Not SendCmd((START_CMD & "47" & formattedHexInt(31, 4) & formattedString(Mid(C1, 1, FirstPairLen), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                PairPos = PairPos + 2

                If Not SendCmd((START_CMD & "47" & formattedHexInt(30, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                PairPos = PairPos + 2


                If Not SendCmd((START_CMD & "47" & formattedHexInt(29, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                PairPos = PairPos + 2

                ' The least significant pair always lands at EEFREQHI, so the four addresses form
                ' one multi-byte value.
                If Not SendCmd((START_CMD & "47" & formattedHexInt(EEFREQHI, 4) & Mid(C1, PairPos, 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If

                SendCmd((STOP_CMD), 1, 2, 3)


                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Refresh()


            Case Else
                If InStr("0123456789", e.KeyChar) <= 0 Then e.KeyChar = ""
        End Select
    End Sub

    ''' <summary>
    ''' The first three characters, with zeros put in front of a shorter entry, are sent as their
    ''' character codes, one byte each, to addresses 44, 45 and 46. Anything after the third
    ''' character is not written.
    ''' </summary>
    Private Sub txtAFreqLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqLow.KeyPress
        Dim kstr As String

        Select Case e.KeyChar
            Case Chr(32)
                'Ignore spaces
                e.KeyChar = ""
            Case Chr(27)
                e.KeyChar = ""
            Case Chr(8)

            Case Chr(13)
                'A carriage return was entered in the box. 

                e.KeyChar = ""

                ' The digit filter below means kstr holds only digits, so each Asc value falls in
                ' the range 48 to 57.
                kstr = formattedString(txtAFreqLow.Text, 3)

                ' Asc returns the character code, and formattedHex turns it into two hex digits.
                ' Example: "7" becomes "007" and is sent as "30", "30" and "37".
                If Not SendCmd((START_CMD & "47" & formattedHexInt(44, 4) & formattedHex(Asc(Mid(kstr, 1, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                If Not SendCmd((START_CMD & "47" & formattedHexInt(45, 4) & formattedHex(Asc(Mid(kstr, 2, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If

                If Not SendCmd((START_CMD & "47" & formattedHexInt(46, 4) & formattedHex(Asc(Mid(kstr, 3, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If

                SendCmd((STOP_CMD), 1, 2, 3)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Refresh()

            Case Else
                If InStr("0123456789", e.KeyChar) <= 0 Then e.KeyChar = ""
        End Select

    End Sub

    ''' <summary>
    ''' Sends the three-character entry the same way as txtAFreqLow, but to addresses 50, 51 and 52.
    ''' </summary>
    Private Sub txtAFreqHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqHigh.KeyPress

        Dim kstr As String

        Select Case e.KeyChar
            Case Chr(32)
                'Ignore spaces
                e.KeyChar = ""
            Case Chr(27)
                e.KeyChar = ""
            Case Chr(8)

            Case Chr(13)
                'A carriage return was entered in the box. 

                e.KeyChar = ""

                kstr = formattedString(txtAFreqHigh.Text, 3)

                ' Each byte is a separate frame, and a failure stops the later ones while leaving
                ' the earlier bytes already written.
                If Not SendCmd((START_CMD & "47" & formattedHexInt(50, 4) & formattedHex(Asc(Mid(kstr, 1, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If
                If Not SendCmd((START_CMD & "47" & formattedHexInt(51, 4) & formattedHex(Asc(Mid(kstr, 2, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If

                If Not SendCmd((START_CMD & "47" & formattedHexInt(52, 4) & formattedHex(Asc(Mid(kstr, 3, 1)), 2) & CR), 10, 2, 3) Then
                    MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
                    Exit Sub
                End If

                SendCmd((STOP_CMD), 1, 2, 3)

                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Refresh()

            Case Else
                If InStr("0123456789", e.KeyChar) <= 0 Then e.KeyChar = ""
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves all five band buttons and sends the code of whichever is checked to
    ''' address 004E. The codes are the hex character codes of the digits 1 through 5. If no button
    ''' is checked, k stays empty and the frame carries no data.
    ''' </summary>
    Private Sub rbBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUHF4.Click, rbUHF3.Click, rbVHF2.Click, rbVHF1.Click, rbUHF9.Click
        Dim k As String
        k = ""
        If rbVHF1.Checked = True Then
            k = "31"
        ElseIf rbVHF2.Checked = True Then
            k = "32"
        ElseIf rbUHF3.Checked = True Then
            k = "33"
        ElseIf rbUHF4.Checked = True Then
            k = "34"
        ElseIf rbUHF9.Checked = True Then
            k = "35"
        End If
        ' STOP_CMD is sent only when the write succeeds.
        If SendCmd((START_CMD & "47" & "004E" & k & CR), 10, 2, 3) Then
            SendCmd((STOP_CMD), 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Sends the character code for the checked sub-band letter to address 004F, for example "47"
    ''' for G and "4D" for M. The same code is echoed into txtSubBand, which is locked so it cannot
    ''' drift from the selection.
    ''' </summary>
    Private Sub rbSubBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSB_0.Click, rbSB_M.Click, rbSB_G.Click, rbSB_B.Click, rbSB_A.Click
        Dim k As String
        k = ""
        If rbSB_0.Checked = True Then
            k = "30"
        ElseIf rbSB_G.Checked = True Then
            k = "47"
        ElseIf rbSB_A.Checked = True Then
            k = "41"
        ElseIf rbSB_B.Checked = True Then
            k = "42"
        ElseIf rbSB_M.Checked = True Then
            k = "4D"
        End If
        ' Locking the box keeps its KeyPress path from sending a second, hand-typed value.
        txtSubBand.ReadOnly = True
        txtSubBand.Text = k
        If SendCmd((START_CMD & "47" & "004F" & k & CR), 10, 2, 3) Then
            SendCmd((STOP_CMD), 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Unlocks txtSubBand for a hand-entered code. Nothing is sent until Enter is pressed in that
    ''' box.
    ''' </summary>
    Private Sub rbSBOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSBOther.Click
        txtSubBand.Text = ""
        txtSubBand.ReadOnly = False
        txtSubBand.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' On Enter, the box text is sent as the data field of address 004F with no filtering, so it
    ''' must already be hex digits. Every other key passes through unchanged.
    ''' </summary>
    Private Sub txtSubBand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubBand.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            ' sender is late-bound here, so .text resolves at run time to the text box's Text.
            If SendCmd((START_CMD & "47" & "004F" & sender.text & CR), 10, 2, 3) Then
                SendCmd((STOP_CMD), 1, 2, 3)
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the character code for S, N or W to address 0051, echoes it into txtBandwidth and
    ''' locks that box the same way the sub-band buttons do.
    ''' </summary>
    Private Sub rbBandwidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_W.Click, rbBW_N.Click, rbBW_S.Click
        Dim k As String
        k = ""
        If rbBW_S.Checked = True Then
            k = "53"
        ElseIf rbBW_N.Checked = True Then
            k = "4E"
        ElseIf rbBW_W.Checked = True Then
            k = "57"
        End If
        txtBandwidth.ReadOnly = True
        txtBandwidth.Text = k
        If SendCmd((START_CMD & "47" & "0051" & k & CR), 10, 2, 3) Then
            SendCmd((STOP_CMD), 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub rbBW_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_Other.Click
        txtBandwidth.Text = ""
        txtBandwidth.ReadOnly = False
        txtBandwidth.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Enter sends the typed text unvalidated to address 0051, the address the bandwidth buttons
    ''' write.
    ''' </summary>
    Private Sub txtBandwidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBandwidth.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            If SendCmd((START_CMD & "47" & "0051" & sender.text & CR), 10, 2, 3) Then
                SendCmd((STOP_CMD), 1, 2, 3)
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the character code for B, M or S to address 0050 and shows it, locked, in
    ''' txtConnector.
    ''' </summary>
    Private Sub rbCon_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_S.Click, rbCon_M.Click, rbCon_B.Click
        Dim k As String
        k = ""
        If rbCon_B.Checked = True Then
            k = "42"
        ElseIf rbCon_M.Checked = True Then
            k = "4D"
        ElseIf rbCon_S.Checked = True Then
            k = "53"
        End If
        txtConnector.ReadOnly = True
        txtConnector.Text = k
        If SendCmd((START_CMD & "47" & "0050" & k & CR), 10, 2, 3) Then
            SendCmd((STOP_CMD), 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub rbCon_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_Other.Click
        txtConnector.Text = ""
        txtConnector.ReadOnly = False
        txtConnector.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Enter sends the typed text unvalidated to address 0050, the address the connector buttons
    ''' write.
    ''' </summary>
    Private Sub txtConnector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConnector.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            If SendCmd((START_CMD & "47" & "0050" & sender.text & CR), 10, 2, 3) Then
                SendCmd((STOP_CMD), 1, 2, 3)
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the character code of the digit 3, 6 or 9 to address 0052 and shows it, locked, in
    ''' txtPower.
    ''' </summary>
    Private Sub rbPwr(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_9.Click, rbPwr_6.Click, rbPwr_3.Click
        Dim k As String
        k = ""
        If rbPwr_3.Checked = True Then
            k = "33"
        ElseIf rbPwr_6.Checked = True Then
            k = "36"
        ElseIf rbPwr_9.Checked = True Then
            k = "39"
        End If
        txtPower.ReadOnly = True
        txtPower.Text = k
        If SendCmd((START_CMD & "47" & "0052" & k & CR), 10, 2, 3) Then
            SendCmd((STOP_CMD), 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Refresh()
    End Sub

    Private Sub rbPwr_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_Other.Click
        txtPower.Text = ""
        txtPower.ReadOnly = False
        txtPower.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Enter sends the typed text unvalidated to address 0052.
    ''' </summary>
    Private Sub txtPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPower.KeyPress
        If e.KeyChar = vbCr Then
            e.KeyChar = ""
            If SendCmd((START_CMD & "47" & "0052" & sender.text & CR), 10, 2, 3) Then
                SendCmd((STOP_CMD), 1, 2, 3)
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' KeyDown runs before KeyPress. The current limit is saved in the shared MyLength, and
    ''' MaxLength is then set to the present length, so the Enter key cannot add a character to the
    ''' box.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbRXFreq_8.KeyDown, rtbRXFreq_7.KeyDown, rtbRXFreq_6.KeyDown, rtbRXFreq_5.KeyDown, rtbRXFreq_4.KeyDown, rtbRXFreq_2.KeyDown, rtbRXFreq_1.KeyDown, rtbTXFreq_8.KeyDown, rtbTXFreq_7.KeyDown, rtbTXFreq_6.KeyDown, rtbTXFreq_5.KeyDown, rtbTXFreq_4.KeyDown, rtbTXFreq_3.KeyDown, rtbTXFreq_2.KeyDown, rtbTXFreq_1.KeyDown, rtbRXFreq_3.KeyDown, rtbTXTimeOut.KeyDown, rtbRXFreq.KeyDown, rtbLoSqSet.KeyDown, rtbRXGN.KeyDown, rtbHiSq.KeyDown, rtbTXGN.KeyDown, rtbTXFreq.KeyDown, rtbAudPAGN.KeyDown, rtbPWRLCh8.KeyDown, rtbPWRLCh7.KeyDown, rtbPWRLCh6.KeyDown, rtbPWRLCh5.KeyDown, rtbPWRLCh4.KeyDown, rtbPWRLCh3.KeyDown, rtbPWRLCh2.KeyDown, rtbPWRLCh1.KeyDown, rtbPWRHCh1.KeyDown, rtbPWRHCh2.KeyDown, rtbPWRHCh3.KeyDown, rtbPWRHCh4.KeyDown, rtbPWRHCh5.KeyDown, rtbPWRHCh6.KeyDown, rtbPWRHCh7.KeyDown, rtbPWRHCh8.KeyDown, rtbCOMNLOPWR.KeyDown, rtbCOMNHIPWR.KeyDown, rtbADEVH.KeyDown, rtbABALH.KeyDown, rtbADEVL.KeyDown, rtbABALL.KeyDown, rtbMODBALCh8.KeyDown, rtbMODBALCh7.KeyDown, rtbMODBALCh6.KeyDown, rtbMODBALCh5.KeyDown, rtbMODBALCh4.KeyDown, rtbMODBALCh3.KeyDown, rtbMODBALCh2.KeyDown, rtbMODBALCh1.KeyDown, rtbDevCh8.KeyDown, rtbDevCh2.KeyDown, rtbDevCh3.KeyDown, rtbDevCh4.KeyDown, rtbDevCh5.KeyDown, rtbDevCh6.KeyDown, rtbDevCh7.KeyDown, rtbDevCh1.KeyDown, rtbCD_CAL_HI.KeyDown, rtbCD_CAL_LOW.KeyDown, rtbTX_Offset.KeyDown, rtbRX_Offset.KeyDown
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            ' The KeyPress handler has to put MyLength back, otherwise the box stays unable to
            ' take longer input. rtbRX_Offset_KeyPress does this on Enter.
            sender.MaxLength = sender.TextLength
        End If
    End Sub

    ''' <summary>
    ''' Uploads 1363 bytes, outBuf(0) through outBuf(1362), as hex in frames that each carry their
    ''' start address.
    ''' </summary>
    Private Sub rbProgAll_Click(sender As System.Object, e As System.EventArgs) Handles rbProgAll.Click, rbProgAll2.Click
        Dim Found As Boolean
        Dim j As Integer
        Dim TempS As String
        Dim TempF As Single
        Dim TempInt As Byte
        Dim Tempstring As String
        Dim EEAddrs As String

        TempS = ""
        EEAddrs = "0000"

        SetSerialPort()
        ProgressBar1.Value = 0

        ' If no model is recognized, the status panel is hidden, Reading is cleared and nothing is
        ' sent.
        Found = ListenForModel(TempInt, TempS, TempF, MemMapId)
        If Found = False Then
            Beep() : MsgBox("Model not recognized!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Reading = False
            Exit Sub
        End If

        ' If the file read fails, the sub ends without sending anything and without resetting the
        ' cursor.
        If ReadEEFile_Debug() = True Then 'read all the EEPROM data
            Dim count As Integer
            count = 1362
            Tempstring = ""

            ' Bytes build up in Tempstring, and a frame is flushed at every multiple of 50 and at
            ' the last index.
            For j = 0 To count
                Tempstring = Tempstring + formattedHex(outBuf(j), 2)
                If j >= count Then
                    ' A chunk is tried twice before the write error ends the upload. The second
                    ' SendCmd argument grows with the two hex characters per byte. These frames end
                    ' in vbCrLf rather than the CR used by single writes.
                    If Not SendCmd((START_CMD & "47" & EEAddrs & Tempstring & vbCrLf), Len(Tempstring) + 10, 2, 3) Then
                        If Not SendCmd((START_CMD & "47" & EEAddrs & Tempstring & vbCrLf), Len(Tempstring) + 10, 2, 3) Then BadWrite() : Exit Sub
                    End If
                    Label20.Text = j : Label20.Refresh()
                    Label21.Text = j : Label21.Refresh()
                    Exit For
                Else
                    ' j = 0 also matches, so the first frame holds only byte 0 at address 0000.
                    ' After that each frame holds 50 bytes: 1 to 50 at 0001, then 51 to 100 at
                    ' 0033, and so on.
                    If j Mod 50 = 0 Then
                        If Not SendCmd((START_CMD & "47" & EEAddrs & Tempstring & vbCrLf), Len(Tempstring) + 10, 2, 3) Then
                            If Not SendCmd((START_CMD & "47" & EEAddrs & Tempstring & vbCrLf), Len(Tempstring) + 10, 2, 3) Then BadWrite() : Exit Sub
                        End If
                        Tempstring = ""
                        Label20.Text = j : Label20.Refresh()
                        Label21.Text = j : Label21.Refresh()
                        ' The next frame starts at the byte after the one just sent. Example:
                        ' after j = 1350, EEAddrs is 0547, and the last frame carries bytes 1351
                        ' to 1362.
                        EEAddrs = formattedHexInt(j + 1, 4)
                    End If
                End If

            Next
            ' STOP_CMD is sent once, after the final frame. A BadWrite exit above skips it.
            SendChar(STOP_CMD, 500)
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Saves the confirmed text, so that Leave or a rejected entry can restore it.
    ''' </summary>
    Private Sub rtbRX_Offset_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRX_Offset.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Accepts digits and a minus sign, and on Enter range-checks the value before writing it.
    ''' </summary>
    Private Sub rtbRX_Offset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRX_Offset.KeyPress
        Select Case e.KeyChar
            Case Chr(32)
                'Ignore spaces
                e.KeyChar = ""
            Case Chr(8)
            Case Chr(13)
                e.KeyChar = ""
                ' Puts back the limit that rtb_KeyDown saved before it shrank MaxLength for the
                ' Enter key.
                sender.MaxLength = MyLength
                ' A value outside the allowed range is replaced by OldValue and selected, so that
                ' the user can type over it.
                If CompareMinMaxRTB(rtbRX_Offset) = False Then
                    rtbRX_Offset.Text = OldValue
                    rtbRX_Offset.Focus()
                    rtbRX_Offset.Select(0, rtbRX_Offset.Text.Length)       'Select All
                Else
                    e.KeyChar = ""
                    sender.MaxLength = MyLength
                    ' The scroll bar is moved to match the entry, and OldValue is refreshed so
                    ' that Leave keeps the new value.
                    hsRX_Offset.Value = rtbRX_Offset.Text
                    OldValue = hsRX_Offset.Value
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    ' The offset write uses the "49" command with FREQ_POT, not the byte
                    ' write used elsewhere, and no STOP_CMD follows.
                    SendCmd((START_CMD & "49" & FREQ_POT(Val(rtbRX_Offset.Text)) & CR), 10, 2, 3)  'SET RX_OFFSET
                    ' Sets the RcvOff bit in ChangesMade without clearing the other bits already
                    ' set.
                    ChangesMade = ChangesMade Or RcvOff
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case Else
                ' A minus sign is allowed anywhere, so a misplaced sign is left for
                ' CompareMinMaxRTB to reject.
                If InStr("0123456789-", e.KeyChar) <= 0 Then e.KeyChar = ""
        End Select
    End Sub

    ''' <summary>
    ''' Text that was typed but never confirmed with Enter is thrown away when focus leaves, and the
    ''' alignment is reset to centered.
    ''' </summary>
    Private Sub rtbRX_Offset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRX_Offset.Leave
        If sender.Text <> OldValue Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Captures the box's value when the scroll bar takes focus, so OldValue matches what is
    ''' displayed.
    ''' </summary>
    Private Sub hsRX_Offset_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRX_Offset.Enter
        OldValue = rtbRX_Offset.Text
    End Sub


End Class
