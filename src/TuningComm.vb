Module TuningComm

    Public Const START_CMD As String = "*"
    Public Const CR As String = vbCr
    ''' <summary>
    ''' The commit command: the radio copies its RAM image into EEPROM.
    ''' </summary>
    Public Const STOP_CMD As String = "*04" & vbCr
    ''' <summary>
    ''' ChangesMade bit for the receiver offset, the same bit the offset slider sets.
    ''' </summary>
    Public Const RcvOff As Integer = 256

    ''' <summary>
    ''' Hex text to its value: "" gives 0 and "FFFF" gives 65535.
    ''' </summary>
    Public Function hex2num(ByVal HexText As String) As Long
        HexText = Trim(HexText)
        If HexText = "" Then Return 0
        Return CLng("&H" & HexText)
    End Function

    ''' <summary>
    ''' Upper-case hex of value, padded with "0" to digits characters: (22, 4) gives "0016".
    ''' </summary>
    Public Function formattedHex(ByVal value As Long, ByVal digits As Integer) As String
        Return Hex(value).PadLeft(digits, "0"c)
    End Function

    Public Function formattedHexInt(ByVal value As Integer, ByVal digits As Integer) As String
        Return formattedHex(value, digits)
    End Function

    ''' <summary>
    ''' The value as text, left-padded with "0" to digits characters: (5, 4) gives "0005".
    ''' </summary>
    Public Function formattedString(ByVal value As String, ByVal digits As Integer) As String
        Return value.PadLeft(digits, "0"c)
    End Function

    ''' <summary>
    ''' A frequency in Hz as whole digits, padded to digits characters (9 for the radio's fields).
    ''' </summary>
    Public Function formattedWholeNumber(ByVal value As Double, ByVal digits As Integer) As String
        Return Format(Int(value), New String("0"c, digits))
    End Function

    ''' <summary>
    ''' Upper-case hex of value in the width of the pattern: (1234, "0000") gives "04D2".
    ''' </summary>
    Public Function HexFormat(ByVal value As Long, ByVal pattern As String) As String
        Return formattedHex(value, Len(pattern))
    End Function

    ''' <summary>
    ''' Key filter of the numeric boxes: drops spaces and any key that is not a digit, a point or
    ''' backspace; Escape restores OldValue. Enter stays in e.KeyChar, and the result is True only
    ''' when the text lies within the box's Tag range.
    ''' </summary>
    Public Function EnterKeypress(ByVal box As RichTextBox, ByVal e As KeyPressEventArgs) As Boolean
        EnterKeypress = False
        If e.KeyChar = Chr(32) Then
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(27) Then
            e.KeyChar = Chr(0)
            box.Text = OldValue
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = vbCr Then
            If CompareMinMaxRTB(box) Then
                EnterKeypress = True
            Else
                box.Text = OldValue
                box.Focus()
                box.Select(0, box.Text.Length)
                box.SelectionAlignment = HorizontalAlignment.Center
            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)
        End If
    End Function

End Module
