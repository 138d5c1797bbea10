''' <summary>
''' Lists the channels whose custom balance (CustModBAL) or custom deviation (CustDev) bits are set.
''' OK clears the bits of the entries the user unchecked; Cancel keeps every channel as it was.
''' </summary>
Public Class diaIsCustAutoAlign
    Inherits System.Windows.Forms.Form

    Friend WithEvents clbChannels As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.clbChannels = New System.Windows.Forms.CheckedListBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Size = New System.Drawing.Size(280, 30)
        Me.Label1.Text = "These channels have custom alignment data. Uncheck a channel to have it follow the band edges."
        Me.clbChannels.CheckOnClick = True
        Me.clbChannels.Location = New System.Drawing.Point(12, 42)
        Me.clbChannels.Size = New System.Drawing.Size(280, 124)
        Me.OK_Button.Location = New System.Drawing.Point(136, 176)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(217, 176)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(304, 211)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.clbChannels)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Alignment Data"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' One checked entry per set bit, named by channel number and kind.
    ''' </summary>
    Private Sub diaIsCustAutoAlign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cleared first so each showing lists only the bits set now, with no entries left over
        ' from an earlier showing.
        clbChannels.Items.Clear()
        For i As Integer = 0 To 7
            ' Bit i maps to channel i + 1. With bit value 8 set (i = 3), the entry reads "Channel
            ' 4 Balance" and starts checked.
            If CustModBAL And 2 ^ i Then clbChannels.Items.Add("Channel " & (i + 1) & " Balance", True)
            If CustDev And 2 ^ i Then clbChannels.Items.Add("Channel " & (i + 1) & " Deviation", True)
        Next
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        For n As Integer = 0 To clbChannels.Items.Count - 1
            If Not clbChannels.GetItemChecked(n) Then
                Dim words() As String = Split(clbChannels.Items(n), " ")
                ' The bit is parsed back from the entry text, so the item wording must keep the
                ' "Channel n Kind" form. "Channel 4 Deviation" gives 2 ^ 3 = 8.
                Dim bit As Byte = 2 ^ (CInt(words(1)) - 1)
                If words(2) = "Balance" Then
                    ' Only the unchecked channel's bit is cleared. Checked entries leave their
                    ' bits set.
                    CustModBAL = CustModBAL And Not bit
                Else
                    CustDev = CustDev And Not bit
                End If
            End If
        Next
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel leaves both bit sets as they were.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
