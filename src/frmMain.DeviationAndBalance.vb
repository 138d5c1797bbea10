' Handles the form's controls for receive frequency, band-edge deviation and modulation balance
' (high and low), and the per-channel deviation, balance and power boxes. Each control commits its
' value to the radio over the serial command helpers, sets a bit in ChangesMade, and refreshes the
' matching table from currAlignmentData. Enter handlers copy the box text into the shared
' OldValue, and Leave handlers put that value back, so an edit that was never committed with Enter
' or the slider is thrown away. For the band edges, the Update routine sends a query and copies
' the reply into Echo2, then the *20 or *19 send follows, and then the Sort routine parses Echo2.
' The Update routine must therefore run before the Sort routine, and CustDev and CustModBAL decide
' which channels keep their own value rather than the parsed one.
Imports DTXP2_PCPS.Globals
Imports DTXP2_PCPS.Structures

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "RX Frequency"

    ''' <summary>
    ''' Leaving the box drops any uncommitted typing and hands channel selection back to index 8. If
    ''' index 8 is already selected, only the combo text is rewritten; otherwise the index is set
    ''' and LastChannel is kept in step with it.
    ''' </summary>
    Private Sub rtbRXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq.Leave
        AdjRXFreq = False
        ' OldValue holds the last committed text, which Enter or a successful scroll stored, so a
        ' typed value that was never sent is replaced here.
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
        If cmbSelectChan.SelectedIndex = 8 Then
            cmbSelectChan.Text = "Channel Controlled by Hardware"
        Else
            cmbSelectChan.SelectedIndex = 8
            LastChannel = 8
        End If
    End Sub

    ''' <summary>
    ''' Moves the frequency box to the slider's new value and sends it to the radio. If the radio is
    ''' transmitting, the slider and box are put back to their old position.
    ''' </summary>
    Private Sub hsRXFreq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsRXFreq.Scroll
        ' While AdjRXFreq is False, focus is moved to the text box so that its Leave handler later
        ' reverts and re-centres it.
        If Not AdjRXFreq Then
            rtbRXFreq.Focus()
        End If

        ' Scroll events that repeat the same value send nothing.
        If e.NewValue <> e.OldValue Then
            rtbRXFreq.Text = e.NewValue
            ' OldValue is updated together with the text so that rtbRXFreq_Leave, which restores
            ' OldValue, keeps the value set by the slider.
            OldValue = rtbRXFreq.Text

            rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor

            ' Bits in ChangesMade mark what is waiting to be saved: 1024 for the RX frequency, 128
            ' for deviation, 256 for modulation balance. Nothing sent while transmitting puts the
            ' slider and box back.
            If UpdateRXFreq() Then
                ChangesMade = ChangesMade Or 1024
            Else
                ' On refusal the text, OldValue and the scroll event's NewValue all go back to the
                ' previous value, so the box, the Leave handler and the scrollbar agree.
                rtbRXFreq.Text = e.OldValue
                OldValue = rtbRXFreq.Text
                e.NewValue = e.OldValue
            End If

            Me.Cursor = Cursors.Default
            ' Resynchronises the slider from the box text, which holds either the new value or the
            ' restored old one.
            hsRXFreq.Value = CInt(rtbRXFreq.Text)
            lblRXFreq2.Text = rtbRXFreq.Text
        End If
    End Sub

    ''' <summary>
    ''' Like rtbRXFreq_Leave, this hands the channel back to index 8 but does not restore text. It
    ''' also leaves LastChannel unchanged.
    ''' </summary>
    Private Sub hsRXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRXFreq.Leave
        AdjRXFreq = False
        If cmbSelectChan.SelectedIndex = 8 Then
            cmbSelectChan.Text = "Channel Controlled by Hardware"
        Else
            cmbSelectChan.SelectedIndex = 8
        End If
    End Sub

    ''' <summary>
    ''' Returns False without sending anything if the radio reports that it is transmitting;
    ''' otherwise it sends the box value as a signed *16 offset and returns True.
    ''' </summary>
    Private Function UpdateRXFreq() As Boolean
        ' The *96 reply is read from Echo. Two hex digits from the fifth character onward form a
        ' status byte, and bit 3 (value 8) is taken as the transmit flag.
        SendChar("*96" & vbCr, 300)
        Dim R0Val As Byte = TuningComm.hex2num(Mid(Echo, 5, 2))
        If (R0Val And 8) = 8 Then
            MsgBox("RX frequency can not be set while transmitting.", MsgBoxStyle.Critical, "Radio is Transmitting")
            Return False
        End If

        ' The box value is shifted by 150 and scaled by 15 before sending. For example, 10 gives
        ' 160 and then 2400, sent as "*16+" with 2400 formatted to width 4. A value of -200 gives
        ' -50, sent as "*16-" with 750.
        Dim OffsetSum As String = CStr(CDbl(rtbRXFreq.Text) + 150)

        ' The sign goes into the command character and only the magnitude is formatted, so
        ' formattedString never receives a negative number.
        If Val(OffsetSum) < 0 Then
            SendCmd("*16-" + formattedString(Math.Abs(Val(CDbl(OffsetSum) * 15)), 4) & vbCr, 11, 1, 3)
        Else
            SendCmd("*16+" & formattedString(Val(CDbl(OffsetSum) * 15), 4) + vbCr, 11, 1, 3)
        End If
        Return True
    End Function

#End Region

#Region "Data Table Functions"

#Region "Dev High"

    Private Sub rtbADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVH.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' TuningComm.EnterKeypress runs on every keystroke because VB's And does not short-circuit.
    ''' The value is committed only when it returns True and the key is Enter.
    ''' </summary>
    Private Sub rtbADEVH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVH.KeyPress
        If TuningComm.EnterKeypress(rtbADEVH, e) And e.KeyChar = vbCr Then
            ' Clearing KeyChar keeps the Enter key from reaching the RichTextBox as a new line.
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' The slider and OldValue are updated first so that the following Leave keeps the
            ' committed text.
            hsADEVH.Value = CInt(rtbADEVH.Text)
            OldValue = rtbADEVH.Text
            Cursor = Cursors.WaitCursor
            ' UpdateADEVH must run before the *20 send and SortADev, because it fills Echo2, which
            ' SortADev parses.
            UpdateADEVH()
            ' Deviation goes to the radio as three times the box value; for example, 4 is sent as
            ' formattedString(12, 4). SortADev divides by 3 on the way back.
            SendCmd("*20" + formattedString(CDbl(rtbADEVH.Text) * 3, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 128
            SortADev()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Restores the last committed text, which drops an uncommitted edit, and re-centres the box.
    ''' </summary>
    Private Sub rtbADEVH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVH.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Entering the slider records the box text, because the slider's scroll handler commits
    ''' through the same shared OldValue.
    ''' </summary>
    Private Sub hsADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsADEVH.Enter
        OldValue = rtbADEVH.Text
    End Sub

    Private Sub hsADEVH_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVH.Scroll
        ' Focus is moved to the box, so the value is checked against OldValue again when focus
        ' leaves it.
        If Not rtbADEVH.Focused Then
            rtbADEVH.Focus()
        End If

        If (e.NewValue <> e.OldValue) Then
            rtbADEVH.Text = e.NewValue
            ' OldValue takes the new value here because the box's Leave handler would otherwise
            ' restore the pre-scroll text.
            OldValue = e.NewValue

            rtbADEVH.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor

            UpdateADEVH()
            SendCmd("*20" + formattedString(CDbl(rtbADEVH.Text) * 3, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 128

            SortADev()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the *29 query with the high value times 3 and keeps its reply for SortADev. It then
    ''' rewrites every channel whose bit is set in CustDev with its stored deviation, and rebuilds
    ''' all eight CustDEV flags from that mask.
    ''' </summary>
    Private Sub UpdateADEVH()
        'Get the data
        SendCmd("*29" & formattedString(CDbl(rtbADEVH.Text) * 3, 4) + vbCr, 50, 2, 3)
        ' SortADev reads this copy after the *20 send and the per-channel writes below, so the
        ' parsing does not depend on Echo at that later point.
        Echo2 = Echo

        'Write to the chip if necessary to make the table read - only
        For i As Integer = 0 To 7
            ' Bit i of CustDev marks channel i as custom; for example, CustDev = 5 selects
            ' channels 0 and 2.
            If CustDev And 2 ^ i Then
                ' Channel records are 80 apart, so channel 2's value goes to hex address 160 +
                ' EEChanStart + EE_DeviationOffset + 1, formatted to four digits. The stored value
                ' is scaled by 3, as the other deviation sends are.
                If Not SendCmd20(TuningComm.formattedHexInt(i * 80 + EEChanStart + EE_DeviationOffset + 1, 4), _
                                 TuningComm.formattedString(currAlignmentData.DEVIATION(i, 0) * 3, 4), CByte(i)) Then
                    BadWrite()
                    ' On a failed write the loop stops, so CustDEV keeps its old entries for this
                    ' channel and all later ones.
                    Exit Sub
                End If
                ' CustDEV is rewritten for all eight channels from CustDev, so the array always
                ' mirrors the bit mask after a complete pass.
                currAlignmentData.CustDEV(i) = &H80
            Else
                currAlignmentData.CustDEV(i) = 0
            End If
        Next
    End Sub

#End Region

#Region "Dev Low"

    Private Sub rtbADEVL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVL.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Same commit sequence as the high edge, but it updates hsADEVL and queries the radio with *27
    ''' through UpdateADEVL.
    ''' </summary>
    Private Sub rtbADEVL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVL.KeyPress
        If TuningComm.EnterKeypress(rtbADEVL, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            hsADEVL.Value = CInt(rtbADEVL.Text)
            OldValue = rtbADEVL.Text
            Cursor = Cursors.WaitCursor
            UpdateADEVL()
            SendCmd("*20" + formattedString(CDbl(rtbADEVL.Text) * 3, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 128
            SortADev()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Restores the last committed low-edge text, dropping an uncommitted edit.
    ''' </summary>
    Private Sub rtbADEVL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVL.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsADEVL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsADEVL.Enter
        OldValue = rtbADEVL.Text
    End Sub

    ''' <summary>
    ''' Slider counterpart of rtbAbalL_KeyPress's deviation twin: it moves the box, keeps OldValue
    ''' in step, and sends the low edge.
    ''' </summary>
    Private Sub hsADEVL_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVL.Scroll
        If Not rtbADEVL.Focused Then
            rtbADEVL.Focus()
        End If

        If (e.NewValue <> e.OldValue) Then
            rtbADEVL.Text = e.NewValue
            OldValue = e.NewValue

            rtbADEVL.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor

            UpdateADEVL()
            SendCmd("*20" + formattedString(CDbl(rtbADEVL.Text) * 3, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 128

            SortADev()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Identical to UpdateADEVH except for the query, which is *27 built from the low-edge box. The
    ''' reply copied to Echo2 has the same layout, so SortADev parses it the same way.
    ''' </summary>
    Private Sub UpdateADEVL()
        'Get the data
        SendCmd("*27" & formattedString(CDbl(rtbADEVL.Text) * 3, 4) + vbCr, 50, 2, 3)
        Echo2 = Echo

        'Write to the chip if necessary to make the table read - only
        For i As Integer = 0 To 7
            If CustDev And 2 ^ i Then
                If Not SendCmd20(TuningComm.formattedHexInt(i * 80 + EEChanStart + EE_DeviationOffset + 1, 4), _
                                 TuningComm.formattedString(currAlignmentData.DEVIATION(i, 0) * 3, 4), CByte(i)) Then
                    BadWrite()
                    Exit Sub
                End If
                currAlignmentData.CustDEV(i) = &H80
            Else
                currAlignmentData.CustDEV(i) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies each non-custom channel's deviation out of the saved reply and redraws the table.
    ''' Custom channels keep the values that were written to them.
    ''' </summary>
    Private Sub SortADev()
        For i As Integer = 0 To 7
            If CustDev And 2 ^ i Then
                Continue For
            End If
            ' Each channel takes a five-character slot whose first four characters are hex.
            ' Channel 0 reads characters 9-12 and channel 7 reads characters 44-47. The hex value
            ' is divided by 3 and rounded; for example, 0024 gives 36 and then 12.
            currAlignmentData.DEVIATION(i, 0) = CInt(TuningComm.hex2num(Mid(Echo2, 9 + 5 * i, 4)) / 3)
        Next
        LoadDevTable()
    End Sub

#End Region

#Region "ABal High"

    Private Sub rtbAbalH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALH.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Balance commit: unlike deviation, the value is sent unscaled, as four digits with *19, and
    ''' ChangesMade bit 256 is set.
    ''' </summary>
    Private Sub rtbAbalH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbABALH.KeyPress
        If TuningComm.EnterKeypress(rtbABALH, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            sender.Maxlength = MyLength
            hsABALH.Value = CInt(rtbABALH.Text)
            OldValue = rtbABALH.Text
            Cursor = Cursors.WaitCursor
            ' UpdateAbalH fills Echo2 before SortABal parses it, so these calls must stay in this
            ' order.
            UpdateAbalH()
            SendCmd("*19" + formattedString(rtbABALH.Text, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 256
            SortABal()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbABALH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALH.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsAbalH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsABALH.Enter
        OldValue = rtbABALH.Text
    End Sub

    ''' <summary>
    ''' Slider version of the high-balance commit, keeping OldValue equal to the new value so that
    ''' the box's Leave handler does not revert it.
    ''' </summary>
    Private Sub hsAbalH_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsABALH.Scroll
        If Not rtbABALH.Focused Then
            rtbABALH.Focus()
        End If

        If (e.NewValue <> e.OldValue) Then
            rtbABALH.Text = e.NewValue
            OldValue = e.NewValue
            rtbABALH.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateAbalH()
            SendCmd("*19" + formattedString(rtbABALH.Text, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 256
            SortABal()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Queries with *26 and the box value formatted to width 3, asking for a 49-character reply. It
    ''' then rewrites each custom-balance channel and rebuilds CustMODBAL from CustModBAL.
    ''' </summary>
    Private Sub UpdateAbalH()
        'Get the Data
        SendCmd("*26" & formattedString(rtbABALH.Text, 3) + vbCr, 49, 2, 3)
        Echo2 = Echo

        'Write to the chip if necessary to make the table read - only
        For i As Integer = 0 To 7
            If CustModBAL And 2 ^ i Then
                ' Uses the same 80-per-channel address layout as deviation, with EE_ModBalOffset,
                ' and sends the stored MODBAL(i, 0) unscaled.
                If Not SendCmd19(TuningComm.formattedHexInt(i * 80 + EEChanStart + EE_ModBalOffset + 1, 4), _
                                 formattedString(CInt(currAlignmentData.MODBAL(i, 0)), 4), CByte(i)) Then
                    ' Here a failed write does not end the loop: the flag is still set to &H80 and
                    ' the remaining channels are processed.
                    BadWrite()
                End If
                currAlignmentData.CustMODBAL(i) = &H80
            Else
                currAlignmentData.CustMODBAL(i) = 0
            End If
        Next
    End Sub

#End Region

#Region "ABal Low"

    Private Sub rtbABALL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALL.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Low-edge balance commit; only the query command (*24, in UpdateAbalL) differs from the high
    ''' edge.
    ''' </summary>
    Private Sub rtbAbalL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbABALL.KeyPress
        If TuningComm.EnterKeypress(rtbABALL, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            sender.Maxlength = MyLength
            hsABALL.Value = CInt(rtbABALL.Text)
            OldValue = rtbABALL.Text
            Cursor = Cursors.WaitCursor
            UpdateAbalL()
            SendCmd("*19" + formattedString(rtbABALL.Text, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 256
            SortABal()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbABALL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALL.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsABALL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsABALL.Enter
        OldValue = rtbABALL.Text
    End Sub

    ''' <summary>
    ''' Slider commit for the low balance edge, following the same order: update, *19 send, then
    ''' SortABal.
    ''' </summary>
    Private Sub hsAbalL_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsABALL.Scroll
        If Not rtbABALL.Focused Then
            rtbABALL.Focus()
        End If

        If (e.NewValue <> e.OldValue) Then
            rtbABALL.Text = e.NewValue
            OldValue = e.NewValue
            rtbABALL.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateAbalL()
            SendCmd("*19" + formattedString(rtbABALL.Text, 4) + vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 256
            SortABal()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateAbalH but with the *24 query and the low-edge box. Its reply is read by
    ''' SortABal using the same offsets.
    ''' </summary>
    Private Sub UpdateAbalL()
        'Get the data
        SendCmd("*24" & formattedString(rtbABALL.Text, 3) + vbCr, 49, 2, 3)
        Echo2 = Echo

        'Write to the chip if necessary to make the table read - only
        For i As Integer = 0 To 7
            If CustModBAL And 2 ^ i Then
                If Not SendCmd19(TuningComm.formattedHexInt(i * 80 + EEChanStart + EE_ModBalOffset + 1, 4), _
                                 formattedString(CInt(currAlignmentData.MODBAL(i, 0)), 4), CByte(i)) Then
                    BadWrite()
                End If
                currAlignmentData.CustMODBAL(i) = &H80
            Else
                currAlignmentData.CustMODBAL(i) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills both bytes of MODBAL for each non-custom channel from the saved reply, then redraws
    ''' the balance table.
    ''' </summary>
    Private Sub SortABal()
        For i As Integer = 0 To 7
            If CustModBAL And 2 ^ i Then
                Continue For
            End If
            ' Within channel i's slot starting at character 8 + 5i, the pair at 8 + 5i goes to
            ' index 1 and the pair at 10 + 5i goes to index 0. Channel 0, for example, reads
            ' characters 8-9 into MODBAL(0, 1) and 10-11 into MODBAL(0, 0).
            currAlignmentData.MODBAL(i, 0) = CByte(TuningComm.hex2num(Mid(Echo2, 10 + 5 * i, 2)))
            currAlignmentData.MODBAL(i, 1) = CByte(TuningComm.hex2num(Mid(Echo2, 8 + 5 * i, 2)))
        Next
        LoadBalTable()
    End Sub

#End Region

    ''' <summary>
    ''' One handler pair serves all the per-channel boxes (deviation, balance, low and high power).
    ''' OldValue is shared, so only the box in focus is tracked.
    ''' </summary>
    Private Sub rtbDevCh_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevCh1.Enter, _
                                                                                            rtbDevCh2.Enter, _
                                                                                            rtbDevCh3.Enter, _
                                                                                            rtbDevCh4.Enter, _
                                                                                            rtbDevCh5.Enter, _
                                                                                            rtbDevCh6.Enter, _
                                                                                            rtbDevCh7.Enter, _
                                                                                            rtbDevCh8.Enter, _
                                                                                            rtbMODBALCh1.Enter, _
                                                                                            rtbMODBALCh2.Enter, _
                                                                                            rtbMODBALCh3.Enter, _
                                                                                            rtbMODBALCh4.Enter, _
                                                                                            rtbMODBALCh5.Enter, _
                                                                                            rtbMODBALCh6.Enter, _
                                                                                            rtbMODBALCh7.Enter, _
                                                                                            rtbMODBALCh8.Enter, _
                                                                                            rtbPWRLCh1.Enter, _
                                                                                            rtbPWRLCh2.Enter, _
                                                                                            rtbPWRLCh3.Enter, _
                                                                                            rtbPWRLCh4.Enter, _
                                                                                            rtbPWRLCh5.Enter, _
                                                                                            rtbPWRLCh6.Enter, _
                                                                                            rtbPWRLCh7.Enter, _
                                                                                            rtbPWRLCh8.Enter, _
                                                                                            rtbPWRHCh1.Enter, _
                                                                                            rtbPWRHCh2.Enter, _
                                                                                            rtbPWRHCh3.Enter, _
                                                                                            rtbPWRHCh4.Enter, _
                                                                                            rtbPWRHCh5.Enter, _
                                                                                            rtbPWRHCh6.Enter, _
                                                                                            rtbPWRHCh7.Enter, _
                                                                                            rtbPWRHCh8.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Shared Leave for all 32 per-channel boxes. Because OldValue holds the text of whichever box
    ''' was entered last, the box being left gets back its own entry value.
    ''' </summary>
    Private Sub rtbDevCh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevCh1.Leave, _
                                                                                            rtbDevCh2.Leave, _
                                                                                            rtbDevCh3.Leave, _
                                                                                            rtbDevCh4.Leave, _
                                                                                            rtbDevCh5.Leave, _
                                                                                            rtbDevCh6.Leave, _
                                                                                            rtbDevCh7.Leave, _
                                                                                            rtbDevCh8.Leave, _
                                                                                            rtbMODBALCh1.Leave, _
                                                                                            rtbMODBALCh2.Leave, _
                                                                                            rtbMODBALCh3.Leave, _
                                                                                            rtbMODBALCh4.Leave, _
                                                                                            rtbMODBALCh5.Leave, _
                                                                                            rtbMODBALCh6.Leave, _
                                                                                            rtbMODBALCh7.Leave, _
                                                                                            rtbMODBALCh8.Leave, _
                                                                                            rtbPWRLCh1.Leave, _
                                                                                            rtbPWRLCh2.Leave, _
                                                                                            rtbPWRLCh3.Leave, _
                                                                                            rtbPWRLCh4.Leave, _
                                                                                            rtbPWRLCh5.Leave, _
                                                                                            rtbPWRLCh6.Leave, _
                                                                                            rtbPWRLCh7.Leave, _
                                                                                            rtbPWRLCh8.Leave, _
                                                                                            rtbPWRHCh1.Leave, _
                                                                                            rtbPWRHCh2.Leave, _
                                                                                            rtbPWRHCh3.Leave, _
                                                                                            rtbPWRHCh4.Leave, _
                                                                                            rtbPWRHCh5.Leave, _
                                                                                            rtbPWRHCh6.Leave, _
                                                                                            rtbPWRHCh7.Leave, _
                                                                                            rtbPWRHCh8.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If

        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Enter within the box's Tag range sets that channel's deviation in the radio as custom: *20
    ''' with the value times 3, then bit 7 at the channel's flag address (offset 55). Its bit in
    ''' CustDev keeps it custom when the band edges are sent again.
    ''' </summary>
    Private Sub rtbDevCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDevCh1.KeyPress, _
                                                                                                                     rtbDevCh2.KeyPress, _
                                                                                                                     rtbDevCh3.KeyPress, _
                                                                                                                     rtbDevCh4.KeyPress, _
                                                                                                                     rtbDevCh5.KeyPress, _
                                                                                                                     rtbDevCh6.KeyPress, _
                                                                                                                     rtbDevCh7.KeyPress, _
                                                                                                                     rtbDevCh8.KeyPress
        If TuningComm.EnterKeypress(sender, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            ' The channel index comes from the last character of the control name; rtbDevCh3 gives
            ' 2. This relies on the names ending in a single digit from 1 to 8.
            Dim ChIndex As Integer = CInt(Microsoft.VisualBasic.Right(sender.Name, 1)) - 1
            ' Storing the new text as OldValue lets the shared Leave handler keep the committed
            ' value.
            OldValue = sender.Text
            Cursor = Cursors.WaitCursor
            If Not SendCmd20(formattedHexInt(ChIndex * 80 + EEChanStart + EE_DeviationOffset + 1, 4), formattedString(CDbl(sender.Text) * 3, 4), ChIndex) Then
                BadWrite()
            End If
            ' The stored deviation, the CustDEV flag and the CustDev bit are updated whether or
            ' not SendCmd20 reported success.
            currAlignmentData.DEVIATION(ChIndex, 0) = CInt(sender.Text)
            currAlignmentData.CustDEV(ChIndex) = &H80
            ' Setting this bit makes SortADev skip the channel and makes UpdateADEVH/UpdateADEVL
            ' rewrite it, so a later band-edge change does not overwrite it. For example, channel
            ' index 2 ORs in 4.
            CustDev = CustDev Or (2 ^ ChIndex)
            LoadDevTable()
            ChangesMade = ChangesMade Or 128
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The same for balance: *19 with the value, then bit 7 at the channel's flag address (offset 53).
    ''' </summary>
    Private Sub rtbMODBALCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMODBALCh1.KeyPress, _
                                                                                                                        rtbMODBALCh2.KeyPress, _
                                                                                                                        rtbMODBALCh3.KeyPress, _
                                                                                                                        rtbMODBALCh4.KeyPress, _
                                                                                                                        rtbMODBALCh5.KeyPress, _
                                                                                                                        rtbMODBALCh6.KeyPress, _
                                                                                                                        rtbMODBALCh7.KeyPress, _
                                                                                                                        rtbMODBALCh8.KeyPress
        If TuningComm.EnterKeypress(sender, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            Dim ChIndex As Integer = CInt(Microsoft.VisualBasic.Right(sender.Name, 1)) - 1
            OldValue = sender.Text
            Cursor = Cursors.WaitCursor
            ' Balance is sent unscaled, as a four-digit value, to the channel's address 80 ×
            ' ChIndex + EEChanStart + EE_ModBalOffset + 1.
            If Not SendCmd19(formattedHexInt(ChIndex * 80 + EEChanStart + EE_ModBalOffset + 1, 4), formattedString(CInt(sender.Text), 4), ChIndex) Then
                BadWrite()
            End If
            ' CByte requires the text to fit in 0-255. The byte becomes MODBAL(ChIndex, 0), which
            ' UpdateAbalH/UpdateAbalL resend for custom channels.
            currAlignmentData.MODBAL(ChIndex, 0) = CByte(sender.Text)
            currAlignmentData.CustMODBAL(ChIndex) = &H80
            ' Marks the channel as custom in CustModBAL so that SortABal leaves it alone and the
            ' Update routines rewrite it.
            CustModBAL = CustModBAL Or (2 ^ ChIndex)
            LoadBalTable()
            ChangesMade = ChangesMade Or 256
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Enter within the Tag range sets that channel's low (*18) or high (*17) power, sent as watts
    ''' times 100 with the channel digit, as InitTuneInfo sends them.
    ''' </summary>
    Private Sub rtbPWRCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRLCh1.KeyPress, _
                                                                                                                     rtbPWRLCh2.KeyPress, _
                                                                                                                     rtbPWRLCh3.KeyPress, _
                                                                                                                     rtbPWRLCh4.KeyPress, _
                                                                                                                     rtbPWRLCh5.KeyPress, _
                                                                                                                     rtbPWRLCh6.KeyPress, _
                                                                                                                     rtbPWRLCh7.KeyPress, _
                                                                                                                     rtbPWRLCh8.KeyPress, _
                                                                                                                     rtbPWRHCh1.KeyPress, _
                                                                                                                     rtbPWRHCh2.KeyPress, _
                                                                                                                     rtbPWRHCh3.KeyPress, _
                                                                                                                     rtbPWRHCh4.KeyPress, _
                                                                                                                     rtbPWRHCh5.KeyPress, _
                                                                                                                     rtbPWRHCh6.KeyPress, _
                                                                                                                     rtbPWRHCh7.KeyPress, _
                                                                                                                     rtbPWRHCh8.KeyPress
        ' The box name decides the command. Names containing PWRL send *18 and update the
        ' low-power table; all the others here are PWRH names and send *17.
        If TuningComm.EnterKeypress(sender, e) And e.KeyChar = vbCr Then
            e.KeyChar = ""
            Dim ChIndex As Integer = CInt(Microsoft.VisualBasic.Right(sender.Name, 1)) - 1
            ' Power is scaled by 100 and rounded to an integer. For example, 12.34 becomes 1234.
            Dim Power As Integer = CInt(CDbl(sender.Text) * 100)
            OldValue = sender.Text
            Cursor = Cursors.WaitCursor
            If InStr(sender.Name, "PWRL") > 0 Then
                ' The channel digit is the 0-based index, so rtbPWRLCh1 appends 0 after the
                ' four-digit power value.
                Comm.SendCmd("*18" & formattedString(Power, 4) & ChIndex & vbCr, 11, 2, 3)
                ' The scaled power is kept as two bytes, low then high. For 1234 these are 210
                ' (1234 And &HFF) and 4 (1234 \ 256).
                currAlignmentData.PWRL(ChIndex, 0) = Power And &HFF
                currAlignmentData.PWRL(ChIndex, 1) = Power \ 256
                LoadLowPowerTable()
            Else
                Comm.SendCmd("*17" & formattedString(Power, 4) & ChIndex & vbCr, 11, 2, 3)
                currAlignmentData.PWRH(ChIndex, 0) = Power And &HFF
                currAlignmentData.PWRH(ChIndex, 1) = Power \ 256
                LoadHiPowerTable()
            End If
            ' Power changes set ChangesMade bit 512, next to 128 for deviation, 256 for balance
            ' and 1024 for RX frequency.
            ChangesMade = ChangesMade Or (2 ^ 9)
            Cursor = Cursors.Default
        End If
    End Sub

#End Region

End Class
