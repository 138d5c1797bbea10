' Event handlers on the main form for editing the transmit timeout, the common low and high power,
' the audio PA gain and the TX and RX gains, each sent to the connected unit as command strings
' through SendChar or SendCmd. Text boxes share one cycle: Enter stores the shown text in the
' shared OldValue, pressing Enter in KeyPress commits the value, and Leave puts OldValue back so
' uncommitted typing is thrown away. A commit updates OldValue, the paired scroll bar and label,
' and the unit. Scroll handlers commit the same way from the bar's integer value, scaled in
' hundredths for power and RX gain and in thousandths for TX gain. Every commit ORs a bit into
' ChangesMade: 4 for the timeout, 8 for the TX and RX gains, 64 for audio PA gain and 512 for
' power. Power commits also refresh currAlignmentData and reload the matching power table.
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing while Reading is True, so checking the button in that state sends nothing to
    ''' the unit.
    ''' </summary>
    Private Sub rbTXTimerOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTXTimerOn.CheckedChanged
        If Not Reading Then
            If rbTXTimerOn.Checked Then

                ' A stored 0 is the off state; the KeyPress handler shows the Off caption for it.
                ' Turning the timer on from 0 therefore starts at 255 and stores that in
                ' TX_TimeOut, and any other stored value is shown again.
                If TX_TimeOut = 0 Then
                    rtbTXTimeOut.Text = "255"
                    TX_TimeOut = rtbTXTimeOut.Text
                Else
                    rtbTXTimeOut.Text = TX_TimeOut
                End If
                rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
                rtbTXTimeOut.Enabled = True
                lblTXTimer.Text = rtbTXTimeOut.Text & " sec"
                Me.Cursor = Cursors.WaitCursor
                ' The *02 write carries EETXTOUT as a four-digit field and the timeout as a
                ' two-digit field, both built by formattedHex.
                SendChar(("*02" & formattedHex(EETXTOUT, 4) & formattedHex(rtbTXTimeOut.Text, 2)) & vbCr, 300)
                Me.Cursor = Cursors.Default
                ' Keeps the local copy in inBuf equal to what was just sent.
                inBuf(EETXTOUT) = TX_TimeOut
                ChangesMade = ChangesMade Or (2 ^ 2)
            End If
        End If
    End Sub

    Private Sub rtbTXTimeOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXTimeOut.Enter
        OldValue = rtbTXTimeOut.Text
    End Sub

    ''' <summary>
    ''' Keystroke filter. Only digits, '.', Backspace, Escape and Enter get through, and any other
    ''' key is replaced by Chr(0), which cancels it. Escape also restores OldValue.
    ''' </summary>
    Private Sub rtbTXTimeOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXTimeOut.KeyPress
        If e.KeyChar = Chr(32) Then     'No Spaces
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(27) Then  'Escape key pressed'
            e.KeyChar = Chr(0)
            rtbTXTimeOut.Text = OldValue
        ElseIf e.KeyChar = vbBack Then   'allow the back space 
        ElseIf e.KeyChar = vbCr Then     'Return Key Hit
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            ' The value is committed only if CompareMinMaxRTB accepts it. A rejected value is
            ' replaced by OldValue and selected again so the user can retype.
            If Not CompareMinMaxRTB(rtbTXTimeOut) Then
                rtbTXTimeOut.Text = OldValue
                rtbTXTimeOut.Focus()
                rtbTXTimeOut.Select(0, rtbTXTimeOut.Text.Length)
                rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            Else
                ' A committed 0 shows the Off radio button's caption in lblTXTimer instead of "0
                ' sec".
                TX_TimeOut = CByte(rtbTXTimeOut.Text)

                If TX_TimeOut = 0 Then
                    lblTXTimer.Text = rbTXTimerOff.Text
                Else
                    lblTXTimer.Text = (rtbTXTimeOut.Text & " sec")
                End If

                ' OldValue is updated before sending so the Leave handler keeps the new value
                ' instead of reverting it.
                OldValue = TX_TimeOut
                Me.Cursor = Cursors.WaitCursor
                SendChar(("*02" & formattedHex(EETXTOUT, 4) & formattedHex(rtbTXTimeOut.Text, 2)) & vbCr, 300)
                Me.Cursor = Cursors.Default
                inBuf(EETXTOUT) = TX_TimeOut
                ChangesMade = ChangesMade Or (2 ^ 2)
            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' OldValue changes only on a successful commit, so leaving with edited but uncommitted text
    ''' restores the last committed value.
    ''' </summary>
    Private Sub rtbTXTimeOut_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXTimeOut.Leave
        If rtbTXTimeOut.Text <> OldValue Then
            rtbTXTimeOut.Text = OldValue
        End If
        rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbCOMNLOPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNLOPWR.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCOMNLOPWR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCOMNLOPWR.KeyPress
        ' Commits only when EnterKeypress returns True for an Enter press. The scroll bar holds
        ' hundredths, so "1.5" sets it to 150.
        If EnterKeypress(rtbCOMNLOPWR, e) And e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            hsCOMNLOPWR.Value = CInt(rtbCOMNLOPWR.Text * 100)
            Me.Cursor = Cursors.WaitCursor
            OldValue = rtbCOMNLOPWR.Text
            ' The unit and currAlignmentData are updated before LoadLowPowerTable runs.
            UpdateCOMNLOPWR()
            ChangesMade = ChangesMade Or (2 ^ 9)
            LoadLowPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbCOMNLOPWR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNLOPWR.Leave
        If rtbCOMNLOPWR.Text <> OldValue Then
            rtbCOMNLOPWR.Text = OldValue
        End If
        rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsCOMNLOPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsCOMNLOPWR.Enter
        OldValue = rtbCOMNLOPWR.Text
    End Sub

    Private Sub hsCOMNLOPWR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsCOMNLOPWR.Scroll
        ' Focusing the text box runs its Enter handler first. Setting OldValue to the new text
        ' afterwards stops the text box's Leave handler from reverting the scrolled value.
        If Not rtbCOMNLOPWR.Focused Then rtbCOMNLOPWR.Focus()
        If e.NewValue <> e.OldValue Then
            ' Scroll units are hundredths: NewValue 150 shows as 1.5.
            rtbCOMNLOPWR.Text = e.NewValue / 100
            rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbCOMNLOPWR.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateCOMNLOPWR()
            ChangesMade = ChangesMade Or (2 ^ 9)
            LoadLowPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes the common low power to Ram_COMNLOPWR and to eight channel slots, caches it in
    ''' currAlignmentData, then sends it again with *18.
    ''' </summary>
    Private Sub UpdateCOMNLOPWR()
        Dim Cmd, CC, msb, lsb As String
        Dim j As Integer
        Dim i As Int16

        ' Example: "1.5" becomes 150. If HexFormat returns the four digits 0096, lsb is "96" and
        ' msb is "00", and CC becomes "9600", low byte first.
        CC = HexFormat(CInt(rtbCOMNLOPWR.Text * 100), "0000")
        lsb = Mid(CC, Len(CC) - 1, 2)
        msb = Mid(CC, Len(CC) - 3, 2)
        CC = lsb & msb

        Cmd = "*47" & formattedHexInt(Ram_COMNLOPWR, 4) & CC & vbCr
        SendCmd(Cmd, 12, 1, 3)                                  'read response from Rb
        i = 0
        Do
            ' Slots are 80 apart starting at 202, so i from 0 to 7 gives 202, 282 and so on up to
            ' 762.
            j = i * 80 + 202
            Cmd = "*47" & formattedHexInt(j, 4) & CC & vbCr
            SendCmd(Cmd, 12, 1, 3)                                  'read response from Rb

            ' CC does not change inside the loop, so every PWRL row gets the same low and high
            ' byte pair.
            currAlignmentData.PWRL(i, 0) = hex2num(Mid(CC, 1, 2))
            currAlignmentData.PWRL(i, 1) = hex2num(Mid(CC, 3, 2))
            i = i + 1
        Loop While i < 8

        currAlignmentData.COMNLOPWR(0) = hex2num(Mid(CC, 1, 2))
        currAlignmentData.COMNLOPWR(1) = hex2num(Mid(CC, 3, 2))

        ' *18 carries the value as a four-character string of hundredths from formattedString, for
        ' example 150 for 1.5, rather than the swapped hex pair.
        CC = formattedString(rtbCOMNLOPWR.Text * 100, 4)
        Cmd = "*18" & CC & vbCr
        SendCmd(Cmd, 9, 2, 3)                                 'read response from Rb
    End Sub

    Private Sub rtbCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNHIPWR.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCOMNHIPWR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCOMNHIPWR.KeyPress
        If EnterKeypress(rtbCOMNHIPWR, e) And e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            hsCOMNHIPWR.Value = CInt(rtbCOMNHIPWR.Text * 100)
            Me.Cursor = Cursors.WaitCursor
            OldValue = rtbCOMNHIPWR.Text
            UpdateCOMNHIPWR()
            ChangesMade = ChangesMade Or (2 ^ 9)
            LoadHiPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub


    Private Sub rtbCOMNHIPWR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNHIPWR.Leave
        If rtbCOMNHIPWR.Text <> OldValue Then
            rtbCOMNHIPWR.Text = OldValue
        End If
        rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsCOMNHIPWR.Enter
        OldValue = rtbCOMNHIPWR.Text
    End Sub

    Private Sub hsCOMNHIPWR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsCOMNHIPWR.Scroll
        If Not rtbCOMNHIPWR.Focused Then rtbCOMNHIPWR.Focus()
        If e.NewValue <> e.OldValue Then
            rtbCOMNHIPWR.Text = e.NewValue / 100
            rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbCOMNHIPWR.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateCOMNHIPWR()
            ChangesMade = ChangesMade Or (2 ^ 9)
            LoadHiPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as UpdateCOMNLOPWR for high power. Slot addresses step by 80 from EEChanStart
    ''' + EE_PowHiOffset, and the results are cached in PWRH and COMNHIPWR.
    ''' </summary>
    Private Sub UpdateCOMNHIPWR()
        Dim Cmd, CC, msb, lsb As String
        Dim i As Int16

        CC = HexFormat(CInt(rtbCOMNHIPWR.Text * 100), "0000")
        lsb = Mid(CC, Len(CC) - 1, 2)
        msb = Mid(CC, Len(CC) - 3, 2)
        CC = lsb & msb
        Cmd = "*47" & formattedHexInt(Ram_COMNHIPWR, 4) & CC & vbCr
        SendCmd(Cmd, 12, 1, 3)                                          'read response from Rb
        i = 0
        Do
            ' Address is a shared field, so its last value stays set after the loop.
            Address = i * 80 + EEChanStart + EE_PowHiOffset
            Cmd = "*47" & formattedHexInt(Address, 4) & CC & vbCr
            SendCmd(Cmd, 12, 1, 3)                                          'read response from Rb

            currAlignmentData.PWRH(i, 0) = hex2num(Mid(CC, 1, 2))
            currAlignmentData.PWRH(i, 1) = hex2num(Mid(CC, 3, 2))
            i += 1
        Loop While i < 8

        currAlignmentData.COMNHIPWR(0) = hex2num(Mid(CC, 1, 2))
        currAlignmentData.COMNHIPWR(1) = hex2num(Mid(CC, 3, 2))

        CC = formattedString(rtbCOMNHIPWR.Text * 100, 4)
        ' The loop leaves i at 8, so the digit appended after the four-character value in the *17
        ' command is 8.
        Cmd = "*17" & CC & i & vbCr
        SendCmd(Cmd, 11, 2, 3)                                          'read response from Rb
    End Sub

    Private Sub rtbAudPAGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbAudPAGN.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbAudPAGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbAudPAGN.KeyPress
        ' Audio PA gain is a whole number, so the scroll bar takes the text unscaled and
        ' lblAudPAGN2 mirrors it.
        If EnterKeypress(rtbAudPAGN, e) And e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            lblAudPAGN2.Text = sender.text
            hsAudPAGN.Value = rtbAudPAGN.Text
            OldValue = rtbAudPAGN.Text
            rtbAudPAGN.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateAudPAGN()
            ChangesMade = ChangesMade Or (2 ^ 6)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbAudPAGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbAudPAGN.Leave
        If rtbAudPAGN.Text <> OldValue Then
            rtbAudPAGN.Text = OldValue
        End If
        rtbAudPAGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsAudPAGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsAudPAGN.Enter
        OldValue = rtbAudPAGN.Text
    End Sub

    Private Sub hsAudPAGN_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsAudPAGN.Scroll
        If Not rtbAudPAGN.Focused Then rtbAudPAGN.Focus()
        If e.NewValue <> e.OldValue Then
            rtbAudPAGN.Text = e.NewValue
            OldValue = e.NewValue
            rtbAudPAGN.SelectionAlignment = HorizontalAlignment.Center
            lblAudPAGN2.Text = rtbAudPAGN.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateAudPAGN()
            ChangesMade = ChangesMade Or (2 ^ 6)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends eight *43 commands, one per carrier index from 0 to 7. Each is the value formatted to
    ''' four characters followed by the single index digit.
    ''' </summary>
    Private Sub UpdateAudPAGN()
        'completes all carriers
        Dim i As Int16
        i = 0
        Do
            SendCmd("*43" & formattedString(rtbAudPAGN.Text, 4) & i & vbCr, 11, 2, 3)
            i += 1
        Loop Until i = 8
    End Sub

    Private Sub rtbTXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXGN.Enter
        OldValue = sender.Text
        ' The MaxLength saved here is written back to the text box when KeyPress commits.
        MyLength = sender.MaxLength
    End Sub

    Private Sub rtbTXGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXGN.KeyPress
        If EnterKeypress(rtbTXGN, e) And e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength

            ' The TX gain bar holds thousandths: "1.25" sets it to 1250. The text is then
            ' normalised to "1.250", and that string becomes OldValue and the label text.
            hsTXGN.Value = rtbTXGN.Text * 1000
            rtbTXGN.Text = Format(Val(rtbTXGN.Text), "#0.000")
            rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbTXGN.Text
            lblTXGN2.Text = rtbTXGN.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            ChangesMade = ChangesMade Or (2 ^ 3)
            Me.Cursor = Cursors.Default
        End If
    End Sub


    Private Sub rtbTXGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXGN.Leave
        ' Resets MyLength to 6. Uncommitted text is replaced by OldValue formatted to three
        ' decimals.
        MyLength = 6
        If rtbTXGN.Text <> OldValue Then
            rtbTXGN.Text = Format(Val(OldValue), "#0.000")
        End If
        rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub


    Private Sub hsTXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsTXGN.Enter
        OldValue = rtbTXGN.Text
        MyLength = rtbTXGN.MaxLength
    End Sub

    Private Sub hsTXGN_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsTXGN.Scroll
        If Not rtbTXGN.Focused Then rtbTXGN.Focus()
        If e.NewValue <> e.OldValue Then
            ' NewValue 1250 gives OldValue 1.25 and the text "1.250".
            OldValue = e.NewValue / 1000
            rtbTXGN.Text = Format(e.NewValue / 1000, "#0.000")
            rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
            lblTXGN2.Text = rtbTXGN.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            ChangesMade = ChangesMade Or (2 ^ 3)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Values between 0 and 1 that need a third decimal are sent as a scaled three-byte field.
    ''' Every other value goes through UpdateTXGNTwoDecimals and its *15 command.
    ''' </summary>
    Private Sub UpdateTXGN()
        Dim msb, lsb, CC As String
        Dim i As Integer

        If Val(rtbTXGN.Text) < 1 And Val(rtbTXGN.Text) <> 0 Then
            CC = Val(Mid(rtbTXGN.Text, InStr(rtbTXGN.Text, "."))) 'takes the decimal from the value (< 1)
            ' Only values with more than two significant decimals take this path: "0.125" leaves
            ' ".125" (length 4), while "0.120" shrinks to ".12" through Val and goes to
            ' UpdateTXGNTwoDecimals.
            If Len(Mid(CC, InStr(CC, "."))) > 3 Then
                ' Echo is read right after *96 is sent. Characters 5 and 6, read as hex and masked
                ' with And 7, give an index from 0 to 7.
                SendChar("*96" & vbCr, 300)                      'read response from Rb
                Dim CarrierIdx As Byte = hex2num(Mid(Echo, 5, 2)) And 7
                Dim IntPart As Integer = CInt(Val(Mid(rtbTXGN.Text, 1, InStr(rtbTXGN.Text, ".") - 1)))
                ' Example for "0.125": IntPart is 0 and FracScaled is Int(0.125 * 32768) = 4096.
                ' The high byte is Int(4096 / 256) = 16, the low byte is 4096 And 255 = 0, and lsb
                ' comes from IntPart.
                Dim FracScaled As Single = Int(Val((rtbTXGN.Text) - IntPart) * 32768)
                lsb = formattedHex(IntPart, 2)
                msb = formattedHex(Int(FracScaled / 256), 2)
                CC = formattedHex(Int(FracScaled And 255), 2)
                ' The bytes are sent in the order low fraction, high fraction, whole part. *47
                ' goes to each of the eight slots at EE_AuxInGainOffset, then *02 goes to the slot
                ' of the index read from Echo.
                For i = 0 To 7
                    Address = i * 80 + EEChanStart + EE_AuxInGainOffset
                    SendCmd("*47" & formattedHexInt(Address, 4) & CC & msb & lsb & vbCr, 16, 1, 3)
                Next
                Address = CarrierIdx * 80 + EEChanStart + EE_AuxInGainOffset
                SendCmd("*02" & formattedHexInt(Address, 4) & CC & msb & lsb & vbCr, 16, 1, 3)
            Else
                UpdateTXGNTwoDecimals()
            End If
        Else
            UpdateTXGNTwoDecimals()
        End If
    End Sub

    ''' <summary>
    ''' Builds *15 from a two-character whole part and a two-digit fraction, so any third decimal is
    ''' dropped.
    ''' </summary>
    Private Sub UpdateTXGNTwoDecimals()
        Dim FracPart, WholePart As String
        If InStr(rtbTXGN.Text, ".") < 1 Then
            ' Text without a dot, such as "3", is sent with fraction "00". A dotted zero sends
            ' "00" for both parts.
            WholePart = formattedString(rtbTXGN.Text, 2)
            FracPart = "00"
        ElseIf Val(rtbTXGN.Text) = 0 Then
            WholePart = "00"
            FracPart = "00"
        Else
            ' Values below 1 are padded to three decimals first, so "0.5" becomes "0.500", giving
            ' whole part "0" and fraction "50".
            If Val(rtbTXGN.Text) < 1 Then rtbTXGN.Text = Format(Val(rtbTXGN.Text), "#0.000")
            WholePart = formattedString(Mid(rtbTXGN.Text, 1, InStr(rtbTXGN.Text, ".") - 1), 2)
            FracPart = Mid(rtbTXGN.Text, InStr(rtbTXGN.Text, ".") + 1, 2)
            ' "1.250" sends fraction "25". "2.5" yields the single digit "5", which is padded to
            ' "50".
            If Len(FracPart) = 1 Then FracPart &= "0"
        End If
        rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
        SendCmd("*15" & WholePart & FracPart & vbCr, 10, 2, 3)                     'send to Rb
    End Sub

    ''' <summary>
    ''' Fine steps are 1 and 10 bar units, which is 0.001 and 0.010 of gain. Coarse steps are 100
    ''' and 1000, which is 0.1 and 1.0.
    ''' </summary>
    Private Sub rbAuxIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAuxInCourse.Click, rbAuxInFine.Click
        If rbAuxInFine.Checked = True Then
            hsTXGN.LargeChange = 10
            hsTXGN.SmallChange = 1
        ElseIf rbAuxInCourse.Checked = True Then
            hsTXGN.LargeChange = 1000
            hsTXGN.SmallChange = 100
        End If
    End Sub

    Private Sub rtbRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Enter
        OldValue = sender.Text
        MyLength = CInt(sender.MaxLength)
    End Sub

    Private Sub rtbRXGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXGN.KeyPress
        If EnterKeypress(rtbRXGN, e) And e.KeyChar = vbCr Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            ' The RX gain bar holds hundredths, so "2.5" sets 250. Format "f" then shows the text
            ' with two decimals, as "2.50".
            hsRXGN.Value = rtbRXGN.Text * 100
            rtbRXGN.Text = Format(Val(rtbRXGN.Text), "f")
            rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbRXGN.Text
            lblRXGN2.Text = rtbRXGN.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateRXGN()
            ChangesMade = ChangesMade Or (2 ^ 3)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbRXGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Leave
        ' Resets MyLength to 5. Uncommitted text is replaced by OldValue formatted with two
        ' decimals.
        MyLength = 5
        If sender.Text <> OldValue Then sender.Text = Format(Val(OldValue), "f")
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRXGN.Enter
        ' Stores the current RX gain text as OldValue, so a later Leave of the text box restores
        ' it.
        OldValue = rtbRXGN.Text
    End Sub

End Class
