' Handles the power table, pre-clip, clip filter, regulator and serial-number controls of the main
' form, turning each edit into serial commands sent through Comm. Power table state lives in
' shared arrays: PwrTblPwrLvl holds levels times 100, and PwrTblPot is indexed by frequency, then
' level. LastPower, LastFreq and the selected indices go with them. The combo boxes read these
' arrays to update the display, the slider writes into them, and Enter in the level box re-sorts
' them, writes them back and reloads them. Reading is set around that reload so the selection
' handlers return at once. Memory writes use "*47" with a hex address and data, and "*04" follows
' only once the writes succeed.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the pot value stored for the chosen frequency at the current power level in both the
    ''' text box and the slider, and records PwrTblFreqIndex. It then sends the frequency to the
    ''' device with *09 and the frequency index with *60.
    ''' </summary>
    Private Sub cmbPwrTblFreq_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPwrTblFreq.SelectedIndexChanged    'Power table frequency
        If Reading Then Exit Sub
        ' Picking a power table frequency always moves channel selector 2 to index 8.
        If cmbSelectChan2.SelectedIndex <> 8 Then cmbSelectChan2.SelectedIndex = 8
        'Update the potentiometer values           
        rtbPwrTblPot.Text = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
        hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        PwrTblFreqIndex = cmbPwrTblFreq.SelectedIndex
        ' TempRamChan being 0 is the only condition for the *21 command, which gets the longer
        ' 1000 wait; the level key handler clears it before a table update.
        If TempRamChan = 0 Then Comm.SendChar("*21" & vbCr, 1000)
        Comm.SendChar("*09" & PwrTblFreq(cmbPwrTblFreq.SelectedIndex) & "t" & vbCr, 100)
        'set the pot of the device to that value.  
        Comm.SendCmd("*60" & formattedHexInt(cmbPwrTblFreq.SelectedIndex, 2) & vbCr, 1, 2, 3)
        'Gray out values not needed.
        If cmbPwrTblFreq.SelectedIndex > LastFreq Then
            dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = False
        Else
            dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = True
        End If
        Cursor = Cursors.Default
    End Sub

#Region "Power Table Tab"

    ''' <summary>
    ''' Updates the level and pot arrays from the number typed in the level box, keeping levels
    ''' ascending. Val parses the text and the result is scaled by 100, so 2.5 becomes 250. Zero
    ''' deletes the selected level, and a value above the last level is appended. A selected slot
    ''' below LastPower is overwritten, and anything else is inserted at its sorted position.
    ''' </summary>
    Private Sub SortPwrTblbyPwr(ByVal sender As Object)
        Dim i As Int16
        ' Val also returns 0 for empty or non-numeric text, so such input takes the delete path
        ' too.
        If Val(sender.Text) = 0 Then GoTo DELPWR

        ' Appending needs a value strictly above the last level; an equal value falls through to
        ' the checks below.
        If PwrTblPwrLvl(LastPower) < Val(sender.Text) * 100 Then
            'Power is larger than the last.
            GoTo ADDEDNEWPWR
        ElseIf PwrTblPwrLvlIndex < LastPower Then
            'No sorting needed just replace the selected power
            GoTo AddPwr
        End If
        'Power inserted in the list 
        LastPower = LastPower + 1
        ' The scan stops at the first level equal to the new value, leaving the levels unchanged,
        ' or at the first larger one, which becomes the insertion point.
        For i = 0 To 12
            If PwrTblPwrLvl(i) = Val(sender.Text) * 100 Then
                Exit Sub 'This is when someone is modifing a power level.
            ElseIf PwrTblPwrLvl(i) > Val(sender.Text) * 100 Then
                Dim i2 As Int16
                Dim j As Int16
                For i2 = 12 To Math.Max(i, 1) Step -1
                    ' Shifting from the top down copies each entry before it is overwritten. The
                    ' new slot i ends up with the pot values of level i - 1, the next lower power;
                    ' a new lowest level (i = 0) keeps the pot values of the old lowest.
                    PwrTblPwrLvl(i2) = PwrTblPwrLvl(i2 - 1)
                    ' Pot values move with the level for all five frequency columns, indices 0 to
                    ' 4.
                    For j = 4 To 0 Step -1
                        PwrTblPot(j, i2) = PwrTblPot(j, i2 - 1)
                    Next
                Next i2
                ' Slot i is the freed one. For example, inserting 2.5 into 1, 2, 3 (100, 200, 300)
                ' puts 250 at index 2 and moves 300 to index 3.
                PwrTblPwrLvl(i) = Val(sender.Text) * 100
                'List inserted correctly
                Exit Sub
            End If
        Next
        Exit Sub
' Example: levels 100, 200, 300 with LastPower 2 and input 4 put 400 in slot 3. Slot 3 starts with
' slot 2's pot values for every frequency.
ADDEDNEWPWR:
        LastPower = LastPower + 1
        PwrTblPwrLvl(LastPower) = Val(sender.Text) * 100
        Dim ii As Integer
        For ii = 4 To 0 Step -1
            PwrTblPot(ii, LastPower) = PwrTblPot(ii, LastPower - 1)
        Next
        Exit Sub
' Every level above the selected index moves down one slot across all five frequency columns. The
' loop reads slot i + 1 up to 13.
DELPWR:
        'A power of zero removes the selected power level.
        LastPower = LastPower - 1
        For i = PwrTblPwrLvlIndex To 12
            PwrTblPwrLvl(i) = PwrTblPwrLvl(i + 1)
            Dim k As Int16
            For k = 0 To 4
                PwrTblPot(k, i) = PwrTblPot(k, i + 1)
            Next
        Next
        Exit Sub
' Only the level number at the selected index changes; its pot values stay as they were.
AddPwr:
        PwrTblPwrLvl(PwrTblPwrLvlIndex) = Val(sender.Text) * 100


    End Sub



    ''' <summary>
    ''' Filters typing in the level box and, on Enter, applies the new level to the table and
    ''' device. With the placeholder text shown and 14 entries already in the list, every key is
    ''' refused with a message. Space and Esc become the null character so they are discarded, and
    ''' Backspace passes through.
    ''' </summary>
    Private Sub cmbPwrTblPwrLvl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblPwrLvl.KeyPress
        If cmbPwrTblPwrLvl.Text = "Not Selected or Add" And cmbPwrTblPwrLvl.Items.Count = 14 Then
            MsgBox("Maxim number of power levels have been added to the list.")
            e.Handled = True
            Exit Sub
        End If
        If e.KeyChar = Chr(&H20) Then e.KeyChar = Chr(0) ' ignore spaces.
        If e.KeyChar = Chr(&H1B) Then e.KeyChar = Chr(0) ' ignore ESC.
        If e.KeyChar = Chr(&H8) Then Exit Sub
        ' Enter re-sorts the arrays, writes them with WritePwrTblLvl and WritePwrTblPots, and then
        ' reloads them. Reading is set during Load_PwrTbl so the SelectedIndexChanged handlers in
        ' this form return at once.
        If e.KeyChar = Chr(&HD) Then
            Cursor = Cursors.WaitCursor
            Comm.Reset()
            ' Clearing TempRamChan meets the condition the frequency handler checks before sending
            ' *21.
            TempRamChan = 0
            SortPwrTblbyPwr(sender)
            WritePwrTblLvl()
            WritePwrTblPots()
            Reading = True
            Load_PwrTbl()
            Comm.SendChar("*04" & vbCr, 500)
            Reading = False
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' InStr returns 0 when the character is absent, so only digits and the point reach the
        ' box. Enter was handled above and never reaches this test.
        If InStr("0123456789.", e.KeyChar) <= 0 Then e.KeyChar = Chr(0)
    End Sub

    Private Sub cmbPwrTblPwrLvl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPwrTblPwrLvl.Click
    End Sub

    ''' <summary>
    ''' Shows the stored pot value for the chosen level at the current frequency. It also records
    ''' PwrTblPwrLvlIndex, which SortPwrTblbyPwr uses to pick the slot to replace or delete.
    ''' </summary>
    Private Sub cmbPwrTblPwrLvl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPwrTblPwrLvl.SelectedIndexChanged    'Power table Power level
        If Reading Then Exit Sub
        'update the displayed values to match the table
        rtbPwrTblPot.Text = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
        hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        PwrTblPwrLvlIndex = cmbPwrTblPwrLvl.SelectedIndex
    End Sub

#End Region

#Region "PwrTbl POT slider Values"

    ''' <summary>
    ''' Stores a moved slider value in the table cell for the current frequency and level, sends it
    ''' with *46, and mirrors it into the grid. Grid rows are frequencies and grid cells are levels.
    ''' Scroll events ending at the same value do nothing.
    ''' </summary>
    Private Sub hsPwrTblPot_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsPwrTblPot.Scroll
        If e.NewValue <> e.OldValue Then
            rtbPwrTblPot.Text = e.NewValue
            rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
            ' The value is read back from the text box, so the table, the command and the grid all
            ' get the same number.
            PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex) = CInt(rtbPwrTblPot.Text)
            Cursor = Cursors.WaitCursor
            Comm.SendCmd("*46" & formattedHexInt(CInt(rtbPwrTblPot.Text), 2) & vbCr, 1, 2, 3)
            dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Cells(cmbPwrTblPwrLvl.SelectedIndex).Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
            Cursor = Cursors.Default
        End If
    End Sub
#End Region

#Region "Current, Band and Freq Tab"

#Region "Txt box right button menu"
    ''' <summary>
    ''' Copies the text of the first focused box, checked TX 1 to 8 then RX 1 to 8; with none
    ''' focused, nothing is copied.
    ''' </summary>
    Private Sub tsmFreqCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFreqCopy.Click
        If rtbTXFreq_1.Focused Then
            Clipboard.SetText(rtbTXFreq_1.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_2.Focused Then
            Clipboard.SetText(rtbTXFreq_2.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_3.Focused Then
            Clipboard.SetText(rtbTXFreq_3.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_4.Focused Then
            Clipboard.SetText(rtbTXFreq_4.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_5.Focused Then
            Clipboard.SetText(rtbTXFreq_5.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_6.Focused Then
            Clipboard.SetText(rtbTXFreq_6.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_7.Focused Then
            Clipboard.SetText(rtbTXFreq_7.Text, TextDataFormat.Text)
        ElseIf rtbTXFreq_8.Focused Then
            Clipboard.SetText(rtbTXFreq_8.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_1.Focused Then
            Clipboard.SetText(rtbRXFreq_1.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_2.Focused Then
            Clipboard.SetText(rtbRXFreq_2.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_3.Focused Then
            Clipboard.SetText(rtbRXFreq_3.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_4.Focused Then
            Clipboard.SetText(rtbRXFreq_4.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_5.Focused Then
            Clipboard.SetText(rtbRXFreq_5.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_6.Focused Then
            Clipboard.SetText(rtbRXFreq_6.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_7.Focused Then
            Clipboard.SetText(rtbRXFreq_7.Text, TextDataFormat.Text)
        ElseIf rtbRXFreq_8.Focused Then
            Clipboard.SetText(rtbRXFreq_8.Text, TextDataFormat.Text)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the focused frequency box's text with clipboard text; nothing happens when no
    ''' frequency box has focus.
    ''' </summary>
    Private Sub tmsFreqPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmsFreqPaste.Click

        If rtbTXFreq_1.Focused Then
            rtbTXFreq_1.Text = Clipboard.GetText()
            ' Pasted text goes through AcceptFreq as typed text does. TX boxes pass TX and RX
            ' boxes pass RX.
            AcceptFreq(TX, rtbTXFreq_1)
        ElseIf rtbTXFreq_2.Focused Then
            rtbTXFreq_2.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_2)
        ElseIf rtbTXFreq_3.Focused Then
            rtbTXFreq_3.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_3)
        ElseIf rtbTXFreq_4.Focused Then
            rtbTXFreq_4.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_4)
        ElseIf rtbTXFreq_5.Focused Then
            rtbTXFreq_5.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_5)
        ElseIf rtbTXFreq_6.Focused Then
            rtbTXFreq_6.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_6)
        ElseIf rtbTXFreq_7.Focused Then
            rtbTXFreq_7.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_7)
        ElseIf rtbTXFreq_8.Focused Then
            rtbTXFreq_8.Text = Clipboard.GetText()
            AcceptFreq(TX, rtbTXFreq_8)
        ElseIf rtbRXFreq_1.Focused Then
            rtbRXFreq_1.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_1)
        ElseIf rtbRXFreq_2.Focused Then
            rtbRXFreq_2.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_2)
        ElseIf rtbRXFreq_3.Focused Then
            rtbRXFreq_3.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_3)
        ElseIf rtbRXFreq_4.Focused Then
            rtbRXFreq_4.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_4)
        ElseIf rtbRXFreq_5.Focused Then
            rtbRXFreq_5.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_5)
        ElseIf rtbRXFreq_6.Focused Then
            rtbRXFreq_6.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_6)
        ElseIf rtbRXFreq_7.Focused Then
            rtbRXFreq_7.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_7)
        ElseIf rtbRXFreq_8.Focused Then
            rtbRXFreq_8.Text = Clipboard.GetText()
            AcceptFreq(RX, rtbRXFreq_8)
        End If
    End Sub

    ''' <summary>
    ''' Clears only the focused box; unlike paste, it does not call AcceptFreq.
    ''' </summary>
    Private Sub tmsFreqDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmsFreqDelete.Click
        If rtbTXFreq_1.Focused Then
            rtbTXFreq_1.Text = ""
        ElseIf rtbTXFreq_2.Focused Then
            rtbTXFreq_2.Text = ""
        ElseIf rtbTXFreq_3.Focused Then
            rtbTXFreq_3.Text = ""
        ElseIf rtbTXFreq_4.Focused Then
            rtbTXFreq_4.Text = ""
        ElseIf rtbTXFreq_5.Focused Then
            rtbTXFreq_5.Text = ""
        ElseIf rtbTXFreq_6.Focused Then
            rtbTXFreq_6.Text = ""
        ElseIf rtbTXFreq_7.Focused Then
            rtbTXFreq_7.Text = ""
        ElseIf rtbTXFreq_8.Focused Then
            rtbTXFreq_8.Text = ""
        ElseIf rtbRXFreq_1.Focused Then
            rtbRXFreq_1.Text = ""
        ElseIf rtbRXFreq_2.Focused Then
            rtbRXFreq_2.Text = ""
        ElseIf rtbRXFreq_3.Focused Then
            rtbRXFreq_3.Text = ""
        ElseIf rtbRXFreq_4.Focused Then
            rtbRXFreq_4.Text = ""
        ElseIf rtbRXFreq_5.Focused Then
            rtbRXFreq_5.Text = ""
        ElseIf rtbRXFreq_6.Focused Then
            rtbRXFreq_6.Text = ""
        ElseIf rtbRXFreq_7.Focused Then
            rtbRXFreq_7.Text = ""
        ElseIf rtbRXFreq_8.Focused Then
            rtbRXFreq_8.Text = ""
        End If
    End Sub
#End Region

#Region "Pre Clip Detect Button"
    ''' <summary>
    ''' Both radio buttons share this handler and are told apart by their text. Masking with
    ''' &amp;HFD clears bit 1, and only No sets it again, so a flag of &amp;H07 becomes &amp;H05 for
    ''' Yes and stays &amp;H07 for No. Other bits keep their values. The byte is written to address
    ''' 3.
    ''' </summary>
    Private Sub rb_PreClip(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_PreClip_No.Click, rb_PreClip_Yes.Click
        EEFlag2_1 = EEFlag2_1 And &HFD
        If sender.text = "No" Then EEFlag2_1 = EEFlag2_1 Or &H2

        If Comm.SendCmd("*47" & formattedHex(3, 4) & formattedHex(EEFlag2_1, 2) & vbCr, 10, 2, 3) Then
            Comm.SendCmd("*04" & vbCr, 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        End If
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "Clip Filter Setting Buttons"
    ''' <summary>
    ''' Each preset button sends the character code of its text's first character, as two hex
    ''' digits, to the bandwidth byte of all eight channel blocks. The box is read-only because the
    ''' value comes from the button.
    ''' </summary>
    Private Sub rbClipFilt(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbClipFilt_B.Click, rbClipFilt_W.Click, rbClipFilt_N.Click, rbClipFilt_S.Click
        Dim txtTemp As String = ""
        Dim addr As Integer
        Dim MemOffset As Integer = EEChanStart
        Dim i As Integer
        txtClipFilt.ReadOnly = True
        txtTemp = formattedHex(Asc(sender.text), 2)
        txtClipFilt.Text = txtTemp
        ' Data in flash is only saved from memory if the
        ' complete block is saved.  So write each clip filter
        For i = 0 To 7
            ' Channel blocks are &H50 bytes apart from EEChanStart, so channel 2 uses EEChanStart
            ' + &HA0 plus EE_ChanBandWidthOffset. The first failed write stops the loop, leaving
            ' later channels unwritten and skipping *04.
            addr = i * &H50 + MemOffset
            If Comm.SendCmd("*47" & formattedHexInt(addr + EE_ChanBandWidthOffset, 4) & txtTemp & vbCr, 10, 2, 3) Then
                'pass
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
        Next
        Comm.SendCmd("*04" & vbCr, 1, 2, 3)
        Cursor = Cursors.Default
        Refresh()
    End Sub
    ''' <summary>
    ''' Clears and unlocks the box so a custom value can be typed and sent with Enter.
    ''' </summary>
    Private Sub rbClipFilt_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbClipFilt_Other.Click
        txtClipFilt.Text = ""
        txtClipFilt.ReadOnly = False
        txtClipFilt.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' On Enter the typed text is sent unchanged as the data, not converted to a character code as
    ''' the presets are. It goes to the same eight addresses with the same stop-on-failure rule.
    ''' </summary>
    Private Sub txtClipFilt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClipFilt.KeyPress
        Dim txtTemp As String = ""
        Dim addr As Integer
        Dim MemOffset As Integer = EEChanStart
        Dim i As Integer
        If e.KeyChar = Chr(&HD) Then
            e.KeyChar = Chr(0) ' swallow Enter.
            txtTemp = sender.text
            For i = 0 To 7
                addr = i * &H50 + MemOffset
                If Comm.SendCmd("*47" & formattedHexInt(addr + EE_ChanBandWidthOffset, 4) & txtTemp & vbCr, 10, 2, 3) Then
                    'pass
                Else
                    MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                    Exit Sub
                End If
            Next
            Comm.SendCmd("*04" & vbCr, 1, 2, 3)
            Cursor = Cursors.Default
            Refresh()
        End If
    End Sub
#End Region

#Region "Set Serial Number Button"
    ''' <summary>
    ''' Writes the serial text as four two-character pieces to addresses 0054 through 0057, so
    ''' 12345678 stores 12, 34, 56 and 78. Shorter text gives Mid pieces that are short or empty.
    ''' Each write must succeed before the next is tried, and *04 follows only after all four.
    ''' </summary>
    Private Sub cmdProgSerNumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProgSerNumb.Click
        Dim SerNumb As String = ""

        SerNumb = txtSerNumb.Text
        If Comm.SendCmd("*470054" & Mid(SerNumb, 1, 2) & vbCr, 10, 2, 3) Then
            'pass
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If
        If Comm.SendCmd("*470055" & Mid(SerNumb, 3, 2) & vbCr, 10, 2, 3) Then
            'pass
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If
        If Comm.SendCmd("*470056" & Mid(SerNumb, 5, 2) & vbCr, 10, 2, 3) Then
            'pass
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If
        If Comm.SendCmd("*470057" & Mid(SerNumb, 7, 2) & vbCr, 10, 2, 3) Then
            'pass
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If
        Comm.SendCmd("*04" & vbCr, 1, 2, 3)
        Cursor = Cursors.Default
        Refresh()
    End Sub
#End Region

#Region "Regulator Setting Buttons"
    ''' <summary>
    ''' Sends the button's first character code as two hex digits to address 0053, as the clip
    ''' filter presets do.
    ''' </summary>
    Private Sub rbReg(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbReg_H.Click, rbReg_L.Click, rbReg_I.Click, rbReg_D.Click
        Dim txtTemp As String = ""
        txtRegulator.ReadOnly = True
        txtTemp = formattedHex(Asc(sender.text), 2)
        txtRegulator.Text = txtTemp

        If Comm.SendCmd("*470053" & txtTemp & vbCr, 10, 2, 3) Then
            Comm.SendCmd("*04" & vbCr, 1, 2, 3)
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub rbReg_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbReg_Other.Click
        txtRegulator.Text = ""
        txtRegulator.ReadOnly = False
        txtRegulator.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Enter sends the typed text unchanged as the data for address 0053, with *04 only on success.
    ''' </summary>
    Private Sub txtRegulator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegulator.KeyPress
        If e.KeyChar = Chr(&HD) Then
            e.KeyChar = Chr(0) ' swallow Enter.
            If Comm.SendCmd("*470053" & sender.text & vbCr, 10, 2, 3) Then
                Comm.SendCmd("*04" & vbCr, 1, 2, 3)
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            Cursor = Cursors.Default
        End If
    End Sub
#End Region

#End Region
End Class
