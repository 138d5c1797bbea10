' Keeps the receive gain, high and low squelch, and transmit and receive frequency controls of the
' main form in step with a radio over a serial command link. Each setting pairs a scroll bar with
' a rich text box and a mirror label. Scrolling, or pressing Enter in the box, updates all three,
' then an Update routine turns the value into a fixed-width "*NN" command and sends it through
' Comm. The Enter and Leave handlers share the form-level OldValue, which holds the last accepted
' value, so a box left with an unsent edit snaps back to it. Each accepted change ORs its own bit
' into ChangesMade: 8 for gain, 16 for either squelch, 32 for TX and 1024 for RX.
Option Explicit On
Imports System.Threading
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Math
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "TXRXGN"

    ''' <summary>
    ''' The scroll bar counts hundredths: NewValue 250 becomes the text "2.50", which is shown in
    ''' the box and the label and then sent by UpdateRXGN. The box takes focus first so that its
    ''' Leave handler can run later, and an unchanged value exits early so no duplicate command is
    ''' sent.
    ''' </summary>
    Private Sub hsRXGN_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles hsRXGN.Scroll
        If Not rtbRXGN.Focused Then
            rtbRXGN.Focus()
        End If
        If e.NewValue = e.OldValue Then
            Exit Sub
        End If

        ' Here OldValue is given the number (2.5), not the formatted text that the other handlers
        ' store.
        OldValue = e.NewValue / 100.0#
        rtbRXGN.Text = Format(e.NewValue / 100.0#, "f")
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
        lblRXGN2.Text = rtbRXGN.Text
        Cursor = Cursors.WaitCursor
        UpdateRXGN()
        ChangesMade = ChangesMade Or 8
        Cursor = Cursors.Default

    End Sub
    Private Sub UpdateRXGN()
        Dim WholePart As String
        Dim FracPart As String
        ' A one-character value such as "3" has no decimal point. The whole text becomes WholePart and
        ' the hundredths are "00".
        If Len(rtbRXGN.Text) = 1 Then
            WholePart = formattedString(rtbRXGN.Text, 2)
            FracPart = "00"
        ElseIf Val(rtbRXGN.Text) = 0 Then
            WholePart = "00"
            FracPart = "00"
        Else
            ' Values below 1 are reformatted with "f" so that the text always has a leading digit
            ' and a decimal point before it is split, e.g. 0.5 becomes "0.50".
            If Val(rtbRXGN.Text) < 1 Then
                rtbRXGN.Text = Format(Val(rtbRXGN.Text), "f")
            End If
            ' "2.50" splits into WholePart from "2" and FracPart "50". A single fractional digit, as in "2.5",
            ' is padded to "50" below.
            WholePart = formattedString(Microsoft.VisualBasic.Left(rtbRXGN.Text, InStr(rtbRXGN.Text, ".") - 1), 2)
            FracPart = Mid(rtbRXGN.Text, InStr(rtbRXGN.Text, ".") + 1, 2)
            If Len(FracPart) = 1 Then
                FracPart = FracPart + "0"
            End If
        End If
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
        ' The command is "*10" followed by the whole part and then the two hundredths digits,
        ' ending in a carriage return.
        Comm.SendCmd("*10" + WholePart + FracPart + vbCr, 10, 2, 3)
    End Sub
    ''' <summary>
    ''' Because the scroll unit is one hundredth, Fine steps 0.01 per arrow and 0.10 per page, while
    ''' Course steps 0.10 and 1.00.
    ''' </summary>
    Private Sub rbAuxOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAuxOutFine.Click, rbAuxOutCourse.Click
        If rbAuxOutFine.Checked = True Then
            hsRXGN.LargeChange = 10
            hsRXGN.SmallChange = 1
        ElseIf rbAuxOutCourse.Checked = True Then
            hsRXGN.LargeChange = 100
            hsRXGN.SmallChange = 10
        End If
    End Sub
#End Region
#Region "SQUELCH"

#Region "HISQ"

    ''' <summary>
    ''' Remembers the text on entry so that Leave can restore it if the edit is never committed with
    ''' Enter.
    ''' </summary>
    Private Sub rtbHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbHiSq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbHiSq.KeyPress
        ' VB's And does not short-circuit, so EnterKeypress is called for every key, not only for
        ' Enter.
        If (EnterKeypress(rtbHiSq, e) And e.KeyChar = vbCr) Then
            ' Swallowing the Enter key stops the rich text box from inserting a line break.
            e.KeyChar = Nothing
            sender.MaxLength = MyLength
            ' Below firmware 1.0 the scroll value equals the typed number. From 1.0 on, the scroll
            ' bar holds tenths: "12.3" sets Value 123, and the text is redisplayed with "###.0",
            ' so 0.5 shows as ".5".
            If fwrev < 1.0 Then
                hsHiSq.Value = rtbHiSq.Text
                rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbHiSq.Text
                lblHiSq2.Text = rtbHiSq.Text
            Else
                hsHiSq.Value = rtbHiSq.Text * 10
                rtbHiSq.Text = Format(Val(rtbHiSq.Text), "###.0")
                rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbHiSq.Text
                lblHiSq2.Text = rtbHiSq.Text
            End If
            Cursor = Cursors.WaitCursor
            UpdateHiSq()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' An edit left without Enter is discarded: the text reverts to OldValue, reformatted to one
    ''' decimal place for newer firmware.
    ''' </summary>
    Private Sub rtbHiSq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Leave
        If fwrev < 1.0 Then
            If Not sender.Text = OldValue Then
                sender.Text = OldValue
            End If
        Else
            If Not sender.Text = OldValue Then
                sender.Text = Format(Val(OldValue), "###.0")
            End If
        End If
        rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Focusing the scroll bar captures the box text so that Leave has a value to fall back to.
    ''' </summary>
    Private Sub hsHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsHiSq.Enter
        OldValue = rtbHiSq.Text
    End Sub

    ''' <summary>
    ''' This mirrors rtbHiSq_KeyPress from the other side. Under newer firmware NewValue 123 is
    ''' shown and stored as "12.3", and the command is sent only when the position actually changed.
    ''' </summary>
    Private Sub hsHiSq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsHiSq.Scroll
        If Not rtbHiSq.Focused Then
            rtbHiSq.Focus()
        End If
        If Not (e.NewValue = e.OldValue) Then
            If fwrev < 1.0 Then
                rtbHiSq.Text = e.NewValue
                rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
                OldValue = e.NewValue
                lblHiSq2.Text = rtbHiSq.Text
            Else
                rtbHiSq.Text = Format(e.NewValue / 10, "###.0")
                rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
                OldValue = Format(e.NewValue / 10, "###.0")
                lblHiSq2.Text = rtbHiSq.Text
            End If
            Cursor = Cursors.WaitCursor
            UpdateHiSq()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The command is "*11" plus the absolute value at width 4. Newer firmware sends the value
    ''' times ten, so "12.3" sends 123, which matches the scroll bar position.
    ''' </summary>
    Private Sub UpdateHiSq()
        If fwrev < 1.0 Then
            Comm.SendCmd("*11" & formattedString(CStr(Math.Abs(Val(rtbHiSq.Text))), 4) & vbCr, 10, 2, 3)
        Else
            Comm.SendCmd("*11" & formattedString(CStr(Math.Abs(Val(rtbHiSq.Text) * 10)), 4) & vbCr, 10, 2, 3)
        End If
    End Sub

#End Region
#Region "LOSQ"

    ''' <summary>
    ''' The low squelch setting follows the same pattern as the high squelch, using command "*12".
    ''' It shares ChangesMade bit 16 with the high squelch.
    ''' </summary>
    Private Sub rtbLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Enter commits the value: it sets the scroll bar (times ten from firmware 1.0), reformats the
    ''' text, records OldValue, updates the label and sends the value.
    ''' </summary>
    Private Sub rtbLoSqSet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbLoSqSet.KeyPress
        If (EnterKeypress(rtbLoSqSet, e) And e.KeyChar = vbCr) Then
            e.KeyChar = Nothing
            sender.MaxLength = MyLength
            If fwrev < 1.0 Then
                hsLoSqSet.Value = rtbLoSqSet.Text
                rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbLoSqSet.Text
                lblLoSqSet2.Text = rtbLoSqSet.Text
            Else
                hsLoSqSet.Value = rtbLoSqSet.Text * 10
                rtbLoSqSet.Text = Format(Val(rtbLoSqSet.Text), "###.0")
                rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbLoSqSet.Text
                lblLoSqSet2.Text = rtbLoSqSet.Text
            End If
            Cursor = Cursors.WaitCursor
            UpdateLoSqSet()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reverts any edit not committed with Enter, using one decimal place for newer firmware.
    ''' </summary>
    Private Sub rtbLoSqSet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Leave
        If fwrev < 1.0 Then
            If Not sender.Text = OldValue Then
                sender.Text = OldValue
            End If
        Else
            If Not sender.Text = OldValue Then
                sender.Text = Format(Val(OldValue), "###.0")
            End If
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsLoSqSet.Enter
        OldValue = rtbLoSqSet.Text
    End Sub

    ''' <summary>
    ''' Scroll positions are tenths under newer firmware, e.g. 45 is shown and stored as "4.5".
    ''' </summary>
    Private Sub hsLoSqSet_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsLoSqSet.Scroll
        If Not rtbLoSqSet.Focused Then
            rtbLoSqSet.Focus()
        End If
        If Not (e.NewValue = e.OldValue) Then
            If fwrev < 1.0 Then
                rtbLoSqSet.Text = e.NewValue
                rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
                OldValue = e.NewValue
                lblLoSqSet2.Text = rtbLoSqSet.Text
            Else
                rtbLoSqSet.Text = Format(e.NewValue / 10, "###.0")
                rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
                OldValue = Format(e.NewValue / 10, "###.0")
                lblLoSqSet2.Text = rtbLoSqSet.Text
            End If
            Cursor = Cursors.WaitCursor
            UpdateLoSqSet()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' As with UpdateHiSq, "4.5" sends 45 when fwrev is at least 1.0, and 4.5 (read by Val) before
    ''' that.
    ''' </summary>
    Private Sub UpdateLoSqSet()
        If fwrev < 1.0 Then
            Comm.SendCmd("*12" & formattedString(CStr(Math.Abs(Val(rtbLoSqSet.Text))), 4) & vbCr, 10, 2, 3)
        Else
            Comm.SendCmd("*12" & formattedString(CStr(Math.Abs(Val(rtbLoSqSet.Text) * 10)), 4) & vbCr, 10, 2, 3)
        End If
    End Sub

#End Region
#End Region
#Region "TX AND RX FREQ"

#Region "TX"
    Private Sub rtbTXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Spaces and any character other than digits or '-' are dropped, and Backspace passes through.
    ''' Enter checks the range with CompareMinMaxRTB: out-of-range text is replaced by OldValue and
    ''' fully selected for retyping, while accepted text moves the scroll bar, becomes the new
    ''' OldValue and is sent.
    ''' </summary>
    Private Sub rtbTXFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = Nothing
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Nothing
            sender.MaxLength = MyLength
            If Not CompareMinMaxRTB(rtbTXFreq) Then
                rtbTXFreq.Text = OldValue
                rtbTXFreq.Focus()
                rtbTXFreq.Select(0, rtbTXFreq.Text.Length)
            Else
                hsTXFreq.Value = rtbTXFreq.Text
                OldValue = rtbTXFreq.Text
                lblTXFreq2.Text = rtbTXFreq.Text
                Cursor = Cursors.WaitCursor
                UpdateTXFreq()
                ChangesMade = ChangesMade Or 32
            End If
            ' This runs in both Enter branches, so the cursor is reset even when validation fails.
            Cursor = Cursors.Default
        ElseIf InStr("0123456789-", e.KeyChar) <= 0 Then
            e.KeyChar = Nothing
        End If
        rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Uncommitted text reverts to the last accepted value.
    ''' </summary>
    Private Sub rtbTXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq.Leave
        If Not sender.Text = OldValue Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Here OldValue takes the scroll bar's number rather than the box text.
    ''' </summary>
    Private Sub hsTXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsTXFreq.Enter
        OldValue = hsTXFreq.Value
    End Sub
    ''' <summary>
    ''' Moving the scroll bar commits the value straight away, with no range check, because the
    ''' scroll bar's own limits bound it.
    ''' </summary>
    Private Sub hsTXFreq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsTXFreq.Scroll
        If Not rtbTXFreq.Focused Then
            rtbTXFreq.Focus()
        End If
        If Not e.NewValue = e.OldValue Then
            rtbTXFreq.Text = e.NewValue
            rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbTXFreq.Text
            lblTXFreq2.Text = rtbTXFreq.Text
            Cursor = Cursors.WaitCursor
            UpdateTXFreq()
            ChangesMade = ChangesMade Or 32
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' First queries status with "*96" and reads the hex byte at characters 5–6 of Echo. Bit 8 of
    ''' that byte (DIR) decides whether the offset command needs the "*13" … "*14" wrapper.
    ''' </summary>
    Private Sub UpdateTXFreq()
        Comm.SendChar("*96" + vbCr, 300)
        Dim STAT, DIR As Byte
        STAT = hex2num(Mid(Echo, 5, 2))
        DIR = STAT And 8
        ' With a String on one side, + adds numerically here, so text "-200" gives OffsetSum "-50"
        ' and text "0" gives "150".
        Dim OffsetSum As String = rtbTXFreq.Text + 150
        ' A negative OffsetSum sends "*16-" with its magnitude. Zero or above sends "*16+".
        If Val(OffsetSum) < 0 Then
            If DIR = 8 Then
                ' The magnitude sent is OffsetSum * 15 after the sign: "-50" gives 750, so the command
                ' is "*16-" plus formattedString("750", 4).
                Comm.SendCmd("*16-" & formattedString(CStr(Abs(Val(OffsetSum * 15))), 4) & vbCr, 11, 1, 3)
            Else
                ' When bit 8 is clear, the offset command is sent between "*13" and "*14", with
                ' 100 ms pauses between the three sends.
                Comm.SendCmd("*13" & vbCr, 6, 1, 3)
                Thread.Sleep(100)
                Comm.SendCmd("*16-" & formattedString(CStr(Abs(Val(OffsetSum * 15))), 4) & vbCr, 11, 1, 3)
                Thread.Sleep(100)
                Comm.SendCmd("*14" & vbCr, 6, 1, 3)
            End If
        Else
            ' Example: text "0" gives OffsetSum 150, and 150 * 15 sends "*16+" with 2250 at width
            ' 4.
            If DIR = 8 Then
                Comm.SendCmd("*16+" & formattedString(CStr(Val(OffsetSum * 15)), 4) & vbCr, 11, 1, 3)
            Else
                Comm.SendCmd("*13" & vbCr, 6, 1, 3)
                Thread.Sleep(100)
                Comm.SendCmd("*16+" & formattedString(CStr(Val(OffsetSum * 15)), 4) & vbCr, 11, 1, 3)
                Thread.Sleep(100)
                Comm.SendCmd("*14" & vbCr, 6, 1, 3)
            End If
        End If
        ' A last 100 ms pause follows the final command before control returns to the handler.
        Thread.Sleep(100)
    End Sub
#End Region
#Region "RX"
    ''' <summary>
    ''' This runs only while AdjRXFreq is False, and sets it to True. It saves OldValue, then reads
    ''' the status byte from a "*96" query. If bit 8 is clear, it rewrites the channel combo text
    ''' with the channel number and the local oscillator in MHz. That figure is the RX frequency
    ''' plus 43.65 for VHF models and minus 43.65 otherwise, e.g. FreqCh 150000000 on VHF shows
    ''' 193.65. If bit 8 is set, it shows a message instead.
    ''' </summary>
    Private Sub rtbRXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq.Enter
        If Not AdjRXFreq Then
            AdjRXFreq = True
            OldValue = rtbRXFreq.Text
            Comm.SendChar("*96" + vbCr, 300)
            Dim STAT, DIR As Byte
            STAT = hex2num(Mid(Echo, 5, 2))
            DIR = STAT And 8
            If Not DIR = 8 Then
                If cmbSelectChan.SelectedIndex = 8 Then
                    ' Index 8 shows the channel taken from the low three status bits (0–7),
                    ' displayed as 1–8.
                    STAT = (hex2num(Mid(Echo, 5, 2)) And 7)
                    If VHFmodel Then
                        cmbSelectChan.Text = "Hardware Chan Select " & STAT + 1 & " *Local Oscillator:  " & (FreqCh(STAT, DataArrayHandler.TX_Rx.RX) / 1000000 + 43.65) & " MHz  * "
                    Else
                        cmbSelectChan.Text = "Hardware Chan Select " & STAT + 1 & " *Local Oscillator:  " & (FreqCh(STAT, DataArrayHandler.TX_Rx.RX) / 1000000 - 43.65) & " MHz  * "
                    End If
                ElseIf cmbSelectChan.SelectedIndex = 9 Then
                    If VHFmodel Then
                        ' Indexes 9 and 10 base the oscillator on the stored RADFRQL and RADFRQH
                        ' values, which are already in MHz, rather than on FreqCh.
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (CDbl(Structures.RadioData.ReadOnlys.RADFRQL) + 43.65) & " MHz  * "
                    Else
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (CDbl(Structures.RadioData.ReadOnlys.RADFRQL) - 43.65) & " MHz  * "
                    End If
                ElseIf cmbSelectChan.SelectedIndex = 10 Then
                    If VHFmodel Then
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (CDbl(Structures.RadioData.ReadOnlys.RADFRQH) + 43.65) & " MHz  * "
                    Else
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (CDbl(Structures.RadioData.ReadOnlys.RADFRQH) - 43.65) & " MHz  * "
                    End If
                Else
                    If VHFmodel Then
                        ' Every other index looks up FreqCh for the selected channel and converts
                        ' hertz to MHz.
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (FreqCh(cmbSelectChan.SelectedIndex, DataArrayHandler.TX_Rx.RX) / 1000000 + 43.65) & " MHz  * "
                    Else
                        cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (FreqCh(cmbSelectChan.SelectedIndex, DataArrayHandler.TX_Rx.RX) / 1000000 - 43.65) & " MHz  * "
                    End If
                End If
            Else
                MsgBox("RX frequency can not be set while transmitting.", MsgBoxStyle.Critical, "Radio is Transmitting")
            End If
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbRXFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = Nothing
        ElseIf e.KeyChar = ChrW(27) Then
            e.KeyChar = Nothing
            rtbRXFreq.Text = OldValue
            hsRXFreq.Value = rtbRXFreq.Text
            lblRXFreq2.Text = rtbRXFreq.Text
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Nothing
            sender.MaxLength = MyLength
            ' Out-of-range text reverts and is selected. Otherwise the scroll bar moves, and
            ' UpdateRXFreq's Boolean decides the outcome: on True the value and ChangesMade bit
            ' 1024 are committed, and on False the box and scroll bar roll back to OldValue.
            If Not CompareMinMaxRTB(rtbRXFreq) Then
                rtbRXFreq.Text = OldValue
                rtbRXFreq.Focus()
                rtbRXFreq.Select(0, rtbRXFreq.Text.Length)
            Else
                Cursor = Cursors.WaitCursor
                hsRXFreq.Value = rtbRXFreq.Text
                If UpdateRXFreq() Then
                    OldValue = rtbRXFreq.Text
                    ChangesMade = ChangesMade Or 1024
                Else
                    rtbRXFreq.Text = OldValue
                    hsRXFreq.Value = OldValue
                End If
                Cursor = Cursors.Default
            End If
            ' The label is refreshed on every Enter path, so it shows whichever value remained
            ' after validation and sending.
            lblRXFreq2.Text = rtbRXFreq.Text
        ElseIf InStr("0123456789-", e.KeyChar) <= 0 Then
            e.KeyChar = Nothing
        End If
        rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub
#End Region
#End Region

End Class
