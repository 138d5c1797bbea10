' Drives a radio over a serial link from the main form: it writes the power table's frequencies,
' power levels and pot settings, commits or clones the on-screen data to ROM, and points the radio
' at the channel or band edge being tuned. Commands are "*"-prefixed strings ending in a carriage
' return, sent through Comm.SendChar or Comm.SendCmd. Replies are read into the shared Echo string
' by checkport, which drains the port once bytes stop arriving. Power-table edits run in a fixed
' order: sort the list, write frequencies, write pots, send "*04", then reload with Reading set
' True so the channel selection handler here exits early. TempRamChan and LastChannel record which
' tuning target the radio is currently set to.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes all five frequency slots as an index/value pair of commands ("*60" with a two-digit
    ''' hex index, then "*64" with the value). A slot holding 0 is sent as the fixed zero value. The
    ''' writes sit between the "*990" and "*998" commands.
    ''' </summary>
    Private Sub WritePwrTblFreq()
        Comm.SendChar("*990" & vbCr, 1000) ' assign usage for zero freq (1=RX, 2=HB, 3=LB)
        Dim i As Int16
        For i = 0 To 4
            Comm.SendChar("*60" & formattedHexInt(i, 2) & vbCr, 300) 'write index
            If PwrTblFreq(i) = 0 Then
                Comm.SendChar("*64000000000" & vbCr, 300) 'write value when freq zero (no power table data)
            Else
                Comm.SendChar("*64" & PwrTblFreq(i) & vbCr, 300) 'write value to psoc
            End If
        Next i
        ' If the table is empty, slot 0 holds 0, so both the TX and RX commands carry "0".
        Comm.SendChar("*09" & PwrTblFreq(0) & "t" & vbCr, 1000) 'set tx freq to first freq in power table (else ones from power table not selectable)
        Comm.SendChar("*09" & PwrTblFreq(0) & "r" & vbCr, 1000) 'set rx freq to first freq in power table
        Comm.SendChar("*998" & vbCr, 1000) ' end assigning usage for zero freq

    End Sub

    ''' <summary>
    ''' Sends all thirteen power levels as "*61" index and "*65" value pairs, with the value as four
    ''' hex digits; CInt rounds a fractional level before formatting.
    ''' </summary>
    Private Sub WritePwrTblLvl()
        Dim i As Int16
        For i = 0 To 12
            Comm.SendChar("*61" & formattedHexInt(i, 2) & vbCr, 300)
            Comm.SendChar("*65" & formattedHexInt(CInt(PwrTblPwrLvl(i)), 4) & vbCr, 300)
        Next
    End Sub

    ''' <summary>
    ''' Sends the whole 5x13 pot grid, one "*68" command per cell with frequency index, power index
    ''' and pot value as two hex digits each. Cells beyond LastFreq or LastPower are zeroed in the
    ''' array before sending, so unused slots reach the radio as 0. For example, LastFreq=2 and
    ''' LastPower=6 zero rows 3–4 and columns 7–12.
    ''' </summary>
    Private Sub WritePwrTblPots()
        Dim i, j As Int16
        For i = 0 To 4
            For j = 0 To 12
                If i >= LastFreq + 1 Or j >= LastPower + 1 Then
                    PwrTblPot(i, j) = 0
                End If
                Comm.SendCmd("*68" & formattedHexInt(i, 2) & formattedHexInt(j, 2) & formattedHexInt(PwrTblPot(i, j), 2) & vbCr, 1, 2, 3)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Closes an open squelch first. On tab 3 with the power-table page shown, it rewrites and
    ''' reloads the pot grid instead of committing ROM. Otherwise it returns tuning to "no
    ''' selection" (index 8) before CommitROM.
    ''' </summary>
    Private Sub cmdCommitROM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommitROM.Click
        If cmdMonitor.Text = "Open Squelch" Then
            SetBackgroundColor(cmdMonitor)
            cmdMonitor.Text = "Monitor"
            Refresh()
        End If
        If tcMainIndex = 3 Then
            If tcAlign.SelectedIndex = 1 Then ' write power table
                If cmdTX_RX.Text = "Transmitting" Then
                    ' The radio is dropped out of transmit before any table writes.
                    Comm.SendChar("*14" & vbCr, 1000) ' Set to Receive
                    cmdTX_RX.Text = "Receiving"
                    SetBackgroundColor(cmdTX_RX)
                    Me.Cursor = Cursors.Default
                    Refresh()
                End If
                Comm.Reset()
                TempRamChan = 0 'reset so power table frequency set correctly
                WritePwrTblPots()
                Comm.SendChar("*04" & vbCr, 500)
                Reading = True
                Load_PwrTbl()
                Reading = False
                ' The table was just reloaded from the radio, so the screen holds no unsaved
                ' edits.
                ChangesMade = 0
                Me.Cursor = Cursors.Default
            Else
                If LastChannel <> 8 Then
                    ' Changing the selection raises cmbSelectChan2_SelectedIndexChanged, which
                    ' sends "*01" and disables edge alignment if a tuning target was active.
                    cmbSelectChan2.SelectedIndex = 8
                    LastChannel = 8
                End If
                CommitROM()
            End If
        Else
            CommitROM()
        End If
    End Sub

    ''' <summary>
    ''' Packs the screen data into the output buffer, checks that the connected radio's model
    ''' matches, then runs the Init routines and CommitROM. A final Comm.Reset confirms the radio
    ''' still answers.
    ''' </summary>
    Private Sub cmdClone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClone.Click
        full_restore = True 'this will program all bytes
        ProgBar1Num = 1
        If cmdTX_RX.Text = "Transmitting" Then
            Comm.SendChar("*14" & vbCr, 1000) ' Set to Receive
            cmdTX_RX.Text = "Receiving"
            SetBackgroundColor(cmdTX_RX)
            Me.Cursor = Cursors.Default
            Refresh()
        End If
        If Comm.RadioDataToOutbuf(Structures.RadioData, RadioType, ModelName, fwrev, MemMapId) = False Then
            Call Beep()
            Call MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            Exit Sub
        End If

        ' Echo holds the latest reply read by checkport.
        Comm.SendChar("*07" & vbCr, 300) ' Read model from PC
        ' Characters 17–19 of the reply must equal characters 12–14 of the model label; any
        ' difference aborts before anything is written.
        If VB.Mid(Echo, 17, 3) <> VB.Mid(lblModel.Text, 12, 3) Then
            Call Beep()
            Call MsgBox("The radio cannot be cloned with this data.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Incompatible Models")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ProgressBar1.Maximum = 100
        ProgressBar1.Step = 1
        lblProg.Text = "Cloning radio from screen"
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        gbStatus.BringToFront()
        gbStatus.Visible = True
        Refresh()

        InitChnlInfo()
        InitSettingInfo()
        InitTuneInfo()

        ProgressBar1.Value = 100
        Refresh()

        CommitROM()
        ' After the commit, a failed Reset is reported as no radio, and the status panel and
        ' cursor are put back.
        If Not Comm.Reset Then
            Call Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Sub
        End If

        tcMain.SelectedIndex = 0
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        checkport()
    End Sub
    ''' <summary>
    ''' Waits until the receive count stops growing, then reads it all at once. A poll that finds
    ''' more bytes restarts the count; each poll without growth sleeps 50 ms. Ten quiet polls in a
    ''' row, about 500 ms of silence, end the wait. For example, 20 bytes that stop arriving are
    ''' read after those ten polls.
    ''' </summary>
    Public Sub checkport() 'the purpose of this is to allow other parts of the program to 'force' reading serial input

        Dim icount, lastcount, lastidx As Integer

        lastcount = SerialPort1.BytesToRead
        ' With nothing buffered, Echo keeps its previous value, so callers see the last reply
        ' read.
        If lastcount <= 0 Then Exit Sub 'forced reads only work if there is data in the input buffer

        lastidx = 0
        Do
            icount = SerialPort1.BytesToRead
            If icount > lastcount Then
                lastcount = icount : lastidx = 0
            Else
                lastidx = lastidx + 1
                Thread.Sleep(50)
            End If
        Loop Until lastidx = 10

        ' VB array bounds are inclusive, so the buffer has icount+1 elements and the last is never
        ' filled.
        Dim MyBuffer(icount) As Byte

        SerialPort1.Read(MyBuffer, 0, icount)

        ' Each byte becomes one character of Echo, which is then copied to the terminal box.
        Echo = Chr(MyBuffer(0))
        For i = 1 To icount - 1
            Echo = Echo & Chr(MyBuffer(i))
        Next i
        rtbTerminal.AppendText(Echo + vbCrLf)
        rtbTerminal.ScrollToCaret()
        rtbTerminal.AppendText(vbCrLf)
    End Sub
    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
    End Sub
    Private Sub SerialPort1_PinChanged(sender As Object, e As SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
    End Sub
    ''' <summary>
    ''' While the event type compares equal to the break value, the port is closed and reopened,
    ''' with a 300 ms pause after each step.
    ''' </summary>
    Private Sub SerialPort1_ErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        Do While e.EventType = SerialPinChange.Break
            SerialPort1.Close()
            Thread.Sleep(300)
            SerialPort1.Open()
            Thread.Sleep(300)
        Loop
    End Sub

    ''' <summary>
    ''' Shows the write error and restores the cursor.
    ''' </summary>
    Public Sub BadWrite()
        MsgBox("Error Writing Data!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Data Write Error!")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Index 8 means no tuning target, 9 the lower band edge, 10 the upper band edge, and any other
    ''' index a channel. TempRamChan mirrors this as 0, 1, 2 or 3. "*21" is sent only when leaving
    ''' state 0, and "*01" only when returning to it.
    ''' </summary>
    Private Sub cmbSelectChan2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSelectChan2.SelectedIndexChanged
        Dim FreqHz As String

        If Reading = True Then
            Exit Sub
        End If
        ' Entering either band edge from anywhere else requires Check4CustBalDev to pass.
        ' Otherwise the previous selection is restored, which re-enters this handler and resends
        ' that target's commands.
        If LastChannel <> 9 And LastChannel <> 10 And (sender.SelectedIndex = 9 Or sender.SelectedIndex = 10) Then 'making selection to edit band edge
            If Check4CustBalDev() = False Then
                sender.SelectedIndex = LastChannel
                Exit Sub
            End If
        End If

        Select Case sender.SelectedIndex
            Case 8 'No selection to Tune
                If TempRamChan <> 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Comm.SendChar("*01" & vbCr, 1000) 'may not be any custom deviation settings
                    EdgeAlignDisable()
                    TempRamChan = 0
                    LastChannel = 8
                    gbAALBE.Enabled = False
                    gbAAUBE.Enabled = False
                    cmdCommitROM.Enabled = True
                End If

            Case 9 ' edit band edge
                Me.Cursor = Cursors.WaitCursor
                If TempRamChan = 0 Then Comm.SendChar("*21" & vbCr, 1000) 'for custom ramp rates
                ' The band-edge value is multiplied by 1,000,000 to give Hz. For example, 136
                ' becomes "136000000".
                FreqHz = CStr(Structures.RadioData.ReadOnlys.RADFRQL * 1000000)
                Comm.SendChar("*09" & FreqHz & "t" & vbCr, 100) '  Write TX Freq in Hz
                Comm.SendChar("*09" & FreqHz & "r" & vbCr, 100) '  Write RX Freq in Hz
                TempRamChan = 1
                LastChannel = 9
                gbAALBE.Enabled = True
                gbAAUBE.Enabled = False
                EdgeAlignEnable()

            Case 10 ' edit band edge
                Me.Cursor = Cursors.WaitCursor
                If TempRamChan = 0 Then Comm.SendChar("*21" & vbCr, 1000) 'for custom ramp rates
                FreqHz = CStr(Structures.RadioData.ReadOnlys.RADFRQH * 1000000)
                Comm.SendChar("*09" & FreqHz & "t" & vbCr, 100) '  Write TX Freq in Hz
                Comm.SendChar("*09" & FreqHz & "r" & vbCr, 100) '  Write RX Freq in Hz
                TempRamChan = 2
                LastChannel = 10
                gbAALBE.Enabled = False
                gbAAUBE.Enabled = True
                EdgeAlignEnable()

            Case Else
                ' A channel whose TX and RX frequencies are both zero is refused. Selecting index
                ' 8 re-enters this handler, which releases any active target.
                If FreqCh(sender.SelectedIndex, DataArrayHandler.TX_Rx.TX) = 0 And FreqCh(sender.SelectedIndex, DataArrayHandler.TX_Rx.RX) = 0 Then
                    MsgBox("The selected channel does not have frequency data.", MsgBoxStyle.OkOnly, "No Channel Data")
                    sender.SelectedIndex = 8
                    LastChannel = 8
                    cmdCommitROM.Enabled = True
                Else

                    Me.Cursor = Cursors.WaitCursor
                    If TempRamChan = 0 Then Comm.SendChar("*21" & vbCr, 1000) 'for custom ramp rates
                    ' Channel frequencies are sent as stored, with no scaling, unlike the band
                    ' edges.
                    FreqHz = CStr(FreqCh(sender.SelectedIndex, DataArrayHandler.TX_Rx.TX))
                    Comm.SendChar("*09" & FreqHz & "t" & vbCr, 100) '  Write TX Freq in Hz
                    FreqHz = CStr(FreqCh(sender.SelectedIndex, DataArrayHandler.TX_Rx.RX))
                    Comm.SendChar("*09" & FreqHz & "r" & vbCr, 100) '  Write RX Freq in Hz
                    TempRamChan = 3
                    LastChannel = sender.SelectedIndex
                    gbAALBE.Enabled = False
                    gbAAUBE.Enabled = False

                    tlpDevBal.Enabled = True

                End If
        End Select
        Me.Cursor = Cursors.Default
        ' Runs after every selection that passes the guards, including re-entrant ones.
        UpdateRNET()
    End Sub

    ''' <summary>
    ''' Remembers the text so Leave can restore it if the user exits without pressing Enter.
    ''' </summary>
    Private Sub rtbCD_CAL_LOW_Enter(sender As Object, e As EventArgs) Handles rtbCD_CAL_LOW.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Enter commits the value and the key itself is discarded. Firmware below 1.0 gets the
    ''' absolute whole value with width 3. Newer firmware gets one decimal scaled by 10 with width
    ''' 4. For example, "-12.3" is shown as "-12.3" and sent as 123.
    ''' </summary>
    Private Sub rtbCD_CAL_LOW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbCD_CAL_LOW.KeyPress
        If EnterKeypress(rtbCD_CAL_LOW, e) = True And e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            sender.MaxLength = MyLength
            Me.Cursor = Cursors.WaitCursor
            If fwrev < 1.0# Then
                rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center
                ' OldValue is updated to the committed text so Leave does not undo it.
                OldValue = rtbCD_CAL_LOW.Text
                Comm.SendCmd("*45" & formattedString(Math.Abs(Val(rtbCD_CAL_LOW.Text)), 3) & vbCr, 9, 2, 3)
            Else
                rtbCD_CAL_LOW.Text = Format(Val(rtbCD_CAL_LOW.Text), "###.0")
                rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbCD_CAL_LOW.Text
                Comm.SendCmd("*45" & formattedString(Math.Abs(Val(rtbCD_CAL_LOW.Text) * 10), 4) & vbCr, 9, 2, 3)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Text edited but not committed with Enter reverts to the last committed value, reformatted to
    ''' one decimal on newer firmware.
    ''' </summary>
    Private Sub rtbCD_CAL_LOW_Leave(sender As Object, e As EventArgs) Handles rtbCD_CAL_LOW.Leave
        If fwrev < 1.0# Then
            If sender.Text <> OldValue Then sender.Text = OldValue
        Else
            If sender.Text <> OldValue Then sender.Text = Format(Val(OldValue), "###.0")
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbCD_CAL_HI_Enter(sender As Object, e As EventArgs) Handles rtbCD_CAL_HI.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Same commit rules as the low field, but sent with "*44".
    ''' </summary>
    Private Sub rtbCD_CAL_HI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbCD_CAL_HI.KeyPress
        If EnterKeypress(rtbCD_CAL_HI, e) = True And e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            sender.MaxLength = MyLength
            Me.Cursor = Cursors.WaitCursor
            If fwrev < 1.0# Then
                rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbCD_CAL_HI.Text
                Comm.SendCmd("*44" & formattedString(Math.Abs(Val(rtbCD_CAL_HI.Text)), 3) & vbCr, 9, 2, 3)
            Else
                rtbCD_CAL_HI.Text = Format(Val(rtbCD_CAL_HI.Text), "###.0")
                rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbCD_CAL_HI.Text
                Comm.SendCmd("*44" & formattedString(Math.Abs(Val(rtbCD_CAL_HI.Text) * 10), 4) & vbCr, 9, 2, 3)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same revert rules as the low field.
    ''' </summary>
    Private Sub rtbCD_CAL_HI_Leave(sender As Object, e As EventArgs) Handles rtbCD_CAL_HI.Leave
        If fwrev < 1.0# Then
            If sender.Text <> OldValue Then sender.Text = OldValue
        Else
            If sender.Text <> OldValue Then sender.Text = Format(Val(OldValue), "###.0")
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Keeps PwrTblFreq(0..LastFreq) in ascending order and moves each pot row with its frequency.
    ''' A zero entry removes the selected slot. A value above the last frequency is appended. When
    ''' the selected index is at or past LastFreq, the value is inserted in order. Otherwise the
    ''' selected slot is overwritten in place without reordering.
    ''' </summary>
    Private Sub SortPwrTblbyFreq(ByVal sender As System.Object)
        Dim n As Int16
        Dim m As Int16
        Dim k As Int16

        ' For example, with LastFreq=3 and PwrTblFreqIndex=1, slots 1–3 take the values of slots
        ' 2–4. Slot 3 is then cleared and LastFreq becomes 2.
        If Val(sender.Text) = 0 Then 'remove the selected frequency from the list
            For n = PwrTblFreqIndex To 3
                PwrTblFreq(n) = PwrTblFreq(n + 1)
                For m = 0 To 12
                    PwrTblPot(n, m) = PwrTblPot(n + 1, m)
                Next m
            Next n
            PwrTblFreq(LastFreq) = 0
            LastFreq = LastFreq - 1
        ElseIf sender.Text > PwrTblFreq(LastFreq) Then 'just add value to end of list
            ' The new last row copies the previous row's pots for columns 0..LastPower, so it
            ' starts from its neighbour's settings.
            LastFreq = LastFreq + 1
            PwrTblFreq(LastFreq) = sender.Text
            For m = LastPower To 0 Step -1 'move pot settings so they stay with original frequency settings
                PwrTblPot(LastFreq, m) = PwrTblPot(LastFreq - 1, m)
            Next m
        ElseIf PwrTblFreqIndex >= LastFreq Then
            For n = 0 To 4
                ' A duplicate frequency leaves the table and LastFreq unchanged.
                If PwrTblFreq(n) = sender.Text Then
                    Exit Sub
                ElseIf PwrTblFreq(n) > sender.Text Then 'insertion, not at end of list
                    'move all values in list with greater frequency down one slot
                    For k = LastFreq + 1 To n + 1 Step -1
                        ' For example, with 150M, 160M, 170M and LastFreq=2, inserting 155M finds
                        ' n=1. Slots 2 and 1 shift up to slots 3 and 2, and the loop leaves k=1.
                        PwrTblFreq(k) = PwrTblFreq(k - 1)
                        For m = LastPower To 0 Step -1 'move pot settings so they stay with original frequency settings
                            PwrTblPot(k, m) = PwrTblPot(k - 1, m)
                        Next m
                    Next k
                    ' k equals n here, and row n still holds its old pots, so the new frequency
                    ' takes the pots of the next higher one.
                    PwrTblFreq(k) = sender.Text
                    Exit For 'exit the for loop
                End If
            Next
            LastFreq = LastFreq + 1
        Else
            ' The selected slot is replaced in place and its order is not rechecked.
            PwrTblFreq(PwrTblFreqIndex) = sender.Text
        End If

    End Sub
    ''' <summary>
    ''' Blocks typing into the "add" entry once the list holds six items. Space and Escape are
    ''' swallowed, Backspace and digits pass, and other keys are dropped. Enter runs the full
    ''' write-and-reload sequence.
    ''' </summary>
    Private Sub cmbPwrTblFreq_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblFreq.KeyPress
        If Me.cmbPwrTblFreq.Text = "Not Selected or Add" And cmbPwrTblFreq.Items.Count = 6 Then
            MsgBox("Maxim number of frequences has been added to the list.")
            eventArgs.Handled = True
            Exit Sub
        End If

        Select Case eventArgs.KeyChar
            Case Chr(Keys.Space) 'ignore space bar
                eventArgs.KeyChar = vbNullChar
                Exit Sub
            Case Chr(Keys.Escape)
                eventArgs.KeyChar = vbNullChar 'ignore escape key
                Exit Sub
            Case vbBack 'backspace
            Case vbCr
                Me.Cursor = Cursors.WaitCursor
                Comm.Reset()

                If Val(eventSender.Text) <> 0 Then
                    ' Nonzero entries are normalised to width 9 before sorting. Zero is left as
                    ' typed so the sort treats it as a removal.
                    eventSender.text = formattedWholeNumber(Val(eventSender.text), 9)
                End If
                ' The arrays must be final before WritePwrTblFreq and WritePwrTblPots send them.
                ' The reload then refreshes both the table and the pot grid.
                SortPwrTblbyFreq(eventSender)
                WritePwrTblFreq()
                WritePwrTblPots()
                Comm.SendChar("*04" & vbCr, 500)
                Reading = True
                Load_PwrTbl()
                Load_dgvPwrPot()
                Reading = False
                Me.Cursor = Cursors.Default
            Case Else
                If InStr("0123456789", eventArgs.KeyChar) <= 0 Then
                    eventArgs.KeyChar = vbNullChar
                End If
        End Select

    End Sub
    Private Sub cmbPwrTblFreq_Click(sender As Object, e As EventArgs) Handles cmbPwrTblFreq.Click
    End Sub

End Class
