' Keeps the RX and TX offset scrollbars in step with their rich text boxes and sends each accepted
' value to the radio through SendCmd. The command is *49 for RX or *71 for TX, then the signed
' text from FREQ_POT, then a carriage return. OldValue is shared by these handlers and holds the
' last accepted value, so typing that was never committed is discarded when the TX box loses
' focus. Each send also sets a bit in ChangesMade to record that an offset changed.
Option Explicit On
Imports System.IO.Ports
Imports System.ComponentModel.ComponentResourceManager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub hsRX_Offset_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles hsRX_Offset.Scroll
        If rtbRX_Offset.Focused = False Then
            rtbRX_Offset.Focus()
        End If
        ' Scroll events can report the current position again, so the command is sent only when
        ' the position actually changes.
        If e.NewValue <> e.OldValue Then
            rtbRX_Offset.Text = e.NewValue
            OldValue = e.NewValue
            rtbRX_Offset.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            Call SendCmd("*49" & FREQ_POT(Val(rtbRX_Offset.Text)) & vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or RcvOff
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbTX_Offset_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTX_Offset.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbTX_Offset_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTX_Offset.KeyPress


        If e.KeyChar = Chr(32) Then   ' Is a space
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        If e.KeyChar = Chr(8) Then  ' Check for backspace (is digit won't allow backspace)
            Exit Sub
        End If

        ' Enter commits the typed value. If Range.CompareMinMaxRTB rejects it, OldValue is
        ' restored and selected for retyping. Otherwise the scrollbar, OldValue and the radio are
        ' all set to it.
        If e.KeyChar = Chr(13) Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength
            If Range.CompareMinMaxRTB(rtbTX_Offset) = False Then
                rtbTX_Offset.Text = OldValue
                rtbTX_Offset.Focus()
                rtbTX_Offset.Select(0, rtbTX_Offset.Text.Length)
            Else
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                hsTX_Offset.Value = CInt(rtbTX_Offset.Text)
                OldValue = hsTX_Offset.Value
                Cursor = Cursors.WaitCursor
                Call SendCmd("*71" & FREQ_POT(Val(rtbTX_Offset.Text)) & vbCr, 10, 2, 3)
                ChangesMade = ChangesMade Or 256
                Cursor = Cursors.WaitCursor
            End If
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' All other characters other than those above detected are ignored below.

        If InStr("0123456789-", e.KeyChar) <= 0 Then ' Only allow digits and the hyphen
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub rtbTX_Offset_Leave(sender As Object, e As System.EventArgs) Handles rtbTX_Offset.Leave
        ' OldValue changes only on an accepted Enter or a scroll, so uncommitted text is reverted
        ' here.
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub


    Private Sub hsTX_Offset_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsTX_Offset.Enter
        OldValue = rtbTX_Offset.Text
    End Sub

    Private Sub hsTX_Offset_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsTX_Offset.Scroll
        ' Moving focus to the text box lets its Leave handler later compare against the OldValue
        ' that this scroll records.
        If rtbTX_Offset.Focused = False Then
            rtbTX_Offset.Focus()
        End If
        If e.NewValue <> e.OldValue Then
            rtbTX_Offset.Text = e.NewValue
            OldValue = e.NewValue
            rtbTX_Offset.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            Call SendCmd("*71" & FREQ_POT(Val(rtbTX_Offset.Text)) & vbCr, 10, 2, 3)
            ChangesMade = ChangesMade Or 256
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Builds a sign character followed by the absolute value passed through formattedString with
    ''' width 4. For -25 this gives "-" followed by formattedString("25", 4), and zero takes the "+"
    ''' sign.
    ''' </summary>
    Public Function FREQ_POT(ByRef OffsetValue As Integer) As String
        Dim ST As String = CStr(OffsetValue)
        Dim SG As String

        If Val(ST) < 0 Then
            SG = "-" & formattedString(CStr(Math.Abs(Val(ST))), 4)
        Else
            SG = "+" & formattedString(CStr(Val(ST)), 4)
        End If
        FREQ_POT = SG
    End Function

    ''' <summary>
    ''' Repeats with no exit condition. On tab index 3 it picks channel index 9 and clicks cmdTX_RX.
    ''' On tab index 2 it commits to ROM and reads the radio, once before and once after selecting
    ''' channel index 5, repainting between steps.
    ''' </summary>
    Private Sub cmdDebugLoop_Click(sender As Object, e As System.EventArgs) Handles cmdDebugLoop.Click
        Do
            tcMain.SelectedIndex = 3

            cmbSelectChan2.SelectedIndex = 9
            Refresh()
            cmdTX_RX.PerformClick()
            Refresh()
            tcMain.SelectedIndex = 2
            Refresh()

            cmdCommitROM.PerformClick()
            Refresh()
            cmdReadRadio.PerformClick()
            Refresh()

            cmbSelectChan.SelectedIndex = 5
            Refresh()

            cmdCommitROM.PerformClick()
            Refresh()
            cmdReadRadio.PerformClick()
            Refresh()
        Loop

    End Sub


End Class
