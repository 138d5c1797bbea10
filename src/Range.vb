Module Range

    ' These constant values are used to specify the data types
    ' used in the information tag for each field
    Private Const INTEGER_FIELD = 0
    Private Const DOUBLE_FIELD = 1
    Private Const FREQ_FIELD = 2
    Private Const PHONE_FIELD = 3
    Private Const TEXT_FIELD = 4

    ' Set during information tag decoding
    Private thisFieldType As Integer
    Private thisMax As Double
    Private thisMin As Double
    Private thisMinDigits As Integer


    ''' <summary>
    ''' Late-bound: any control with Text, ForeColor and BackColor works; a missing member fails at
    ''' run time. Limits are inclusive: with 400 to 470, 470 passes and 470.001 fails.
    ''' </summary>
    Function FreqRangeCheck(ByRef field As Object, ByRef RadioData As Structures.t_Radio) As Boolean
        FreqRangeCheck = True

        ' An empty box is written back as "0", which the user then sees.
        If field.Text = "" Then field.Text = "0"
        ' Val gives 0 when nothing numeric leads, so empty limits make the range 0 to 0. Val
        ' always reads a period as the decimal point; CDbl below follows the current culture.
        thisMax = Val(RadioData.ReadOnlys.RADFRQH)
        thisMin = Val(RadioData.ReadOnlys.RADFRQL)

        ' Text that is not a number makes CDbl raise, and nothing here catches it.
        If CDbl(field.Text) > thisMax Or CDbl(field.Text) < thisMin Then

            ' Red shows only while the modal box is open. Unlike CompareMinMax, the out-of-range
            ' text is left in the box.
            field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", _
            MsgBoxStyle.Exclamation, "Warning!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            FreqRangeCheck = False
        End If
    End Function


    '-------------------------------------------------------------------------------
    '| FUNCTION: CompareMinMax                                                     |
    '-------------------------------------------------------------------------------
    '| INPUTS: field - (ByRef) Must be a form text-box.                            |
    '| RETURN: True - if the value of the field is between the min and max         |
    '|               values specified by the tag.                                  |
    '|         False - if the value of the field is not between the min and max    |
    '|               values specified by the tag.                                  |
    '| DESCRIPTION: This function checks to make sure that the value entered       |
    '|               within a given text-box falls between given upper and        |
    '|               lower ranges.  These ranges are specifed in the tag          |
    '|               property of the field.  This information is first            |
    '|               extracted by calling the function ParseFieldMinMax().        |
    '-------------------------------------------------------------------------------
    Public Function CompareMinMax(ByRef field As System.Windows.Forms.TextBox) As Boolean


        ParseFieldMinMax(field.Tag)

        ' With a tag range of 1 to 16, an empty box becomes "0", fails the lower bound and is
        ' cleared back to "".
        If field.Text = "" Then field.Text = "0"

        ' Comparing the String Text with a Double converts the text to Double, so "9" against 16
        ' is a numeric test; text that is not a number raises here, with no handler.
        If (field.Text > thisMax) Then

            'first change color of box, then display out of range message and clear box
            field.ForeColor = Color.Red

            MsgBox("Value must be between " & thisMin & " and " & thisMax, _
                MsgBoxStyle.Exclamation, "Out of Range!")

            field.ForeColor = Color.Black
            field.BackColor = Color.White

            ' Out-of-range text is cleared, not clamped to the nearest limit, so the user must
            ' type a new value.
            field.Text = ""

            CompareMinMax = False
            frmMain.Show()
        ElseIf field.Text < thisMin Then

            'first change color of box, then display out of range message and clear box
            field.ForeColor = Color.Red

            MsgBox("Value must be between " & thisMin & " and " & thisMax, _
                MsgBoxStyle.Exclamation, "Out of Range!")

            field.ForeColor = Color.Black
            field.BackColor = Color.White

            field.Text = ""

            CompareMinMax = False

            frmMain.Show()
        Else
            CompareMinMax = True
        End If
    End Function


    ''' <summary>
    ''' Same checks as CompareMinMax, except any run-time error, such as non-numeric text, goes to
    ''' EH, which returns False without clearing the text.
    ''' </summary>
    Public Function CompareMinMaxRTB(ByRef field As System.Windows.Forms.RichTextBox) As Boolean
        On Error GoTo EH

        ParseFieldMinMax(field.Tag)

        If field.Text = "" Then field.Text = "0"

        CompareMinMaxRTB = True
        If (field.Text > thisMax) Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, _
             MsgBoxStyle.Exclamation, "Out of Range!")

            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
            Exit Function
        ElseIf (field.Text < thisMin) Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, _
             MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
            Exit Function
        End If
        ' Keeps the in-range path from falling into the handler below.
        Exit Function
EH:
        MsgBox("Error in data." & field.Text, MsgBoxStyle.OkOnly, "Form System Error")
        CompareMinMaxRTB = False

    End Function

    'The message informs the user of the data entry range.
    Public Function ParseFieldMinMaxText(ByVal varstr As String) As String

        Dim tempNumber As String                    ' Temporary number as string
        Dim [Char] As String                         ' Character at a given point in the string
        Dim cntr As Integer                         ' Used as incrementing index
        Dim FirstOne As Boolean                     ' This flag is true if we have already
        ' read a maximum in a max, min tag

        tempNumber = ""
        ' Mid is 1-based, so starting at 3 skips the first two characters; the first is the type
        ' letter read by ParseFieldType.
        cntr = 3
        FirstOne = False

        Do
            [Char] = Mid(varstr, cntr, 1)            ' Get the next character in the string
            If [Char] = "|" Then                     ' If it is a delimeter seperating the 
                If FirstOne Then                       ' If this is the second delim, then we
                    ' Every segment after the first delimiter writes thisMax, so the last one
                    ' wins: "I|0|16|99|" sets the max to 99.
                    thisMax = tempNumber                  '   have finished reading the max
                    ' value, so save it
                Else                                    ' else, we have finished reading the
                    ' The assignment converts the text to Double; an empty segment, as in
                    ' "I||16|", raises instead of giving 0.
                    thisMin = tempNumber                  '   min value, so save it
                    thisMinDigits = Len(tempNumber)
                End If

                tempNumber = ""                       ' Clear the temp number storage
                FirstOne = True                       ' The fist max, min is finished

            Else                                    ' We have gotten the first digit of this
                ' form number
                tempNumber = tempNumber + [Char]        ' So, keep tacking digits on the end
            End If
            cntr = cntr + 1                           ' Increment the index for each symbol
        Loop While [Char] <> ""                   ' until the end of the string character
        ParseFieldMinMaxText = (thisMin & " to " & thisMax)

    End Function

    '-------------------------------------------------------------------------------
    '| FUNCTION: ParseFieldMinMax                                                  |
    '-------------------------------------------------------------------------------
    '| INPUTS: varstr - (ByVal) Must be a string containing the tag from a form    |
    '|                   field.  It is from this string that the min and max       |
    '|                   values for a given form fields are "parsed out".  This    |
    '|                   function sets the module level variables "thisMax" and    |
    '|                   "thisMin".                                                |
    '| RETURN: N/A                                                                 |
    '| DESCRIPTION: This function takes the tag string from a form field and       |
    '|               parses out the information about what the max and min values  |
    '|               for that field should be.  The tag string comes from a       |
    '|               field label and is a property of it.  Hence, if the input     |
    '|               tag has something besides a min and max value, this           |
    '|               function causes a run-time error.                             |
    '-------------------------------------------------------------------------------
    Private Sub ParseFieldMinMax(ByVal varstr As String)

        Dim tempNumber As String                    ' Temporary number as string
        Dim [Char] As String                         ' Character at a given point in the string
        Dim cntr As Integer                         ' Used as incrementing index
        Dim FirstOne As Boolean                     ' This flag is true if we have already
        ' read a maximum in a max, min tag

        tempNumber = ""
        cntr = 3
        FirstOne = False

        Do
            [Char] = Mid(varstr, cntr, 1)            ' Get the next character in the string
            If [Char] = "|" Then                     ' If it is a delimeter seperating the 
                If FirstOne Then                       ' If this is the second delim, then we
                    thisMax = tempNumber                  '   have finished reading the max
                    ' value, so save it
                Else                                    ' else, we have finished reading the
                    thisMin = tempNumber                  '   min value, so save it
                    thisMinDigits = Len(tempNumber)
                End If

                tempNumber = ""                       ' Clear the temp number storage
                FirstOne = True                       ' The fist max, min is finished

            Else                                    ' We have gotten the first digit of this
                ' form number
                tempNumber = tempNumber + [Char]        ' So, keep tacking digits on the end
            End If
            cntr = cntr + 1                           ' Increment the index for each symbol
        Loop While [Char] <> ""                   ' until the end of the string character

    End Sub
    '-------------------------------------------------------------------------------
    '| FUNCTION: ParseFieldType                                                    |
    '-------------------------------------------------------------------------------
    '| INPUTS: varstr - (ByVal) Must be a string containing the tag from a form    |
    '|                   field.  It is from this string that the field type is   |
    '|                   determined.  This function sets the module level variable|
    '|                   "thisFieldType".                                          |
    '| RETURN: N/A                                                                 |
    '| DESCRIPTION: This function reads the type of data field that is to          |
    '|               be used.                                                      |
    '-------------------------------------------------------------------------------
    Private Sub ParseFieldType(ByVal varstr As String)

        ' Left of an empty tag gives "", and Asc("") raises. The letter is case-sensitive;
        ' anything other than D, F, I, P or T leaves thisFieldType at the previous field's value.
        Select Case CByte(Asc(Left(varstr, 1)))
            Case Is = Asc("D")
                thisFieldType = DOUBLE_FIELD
            Case Is = Asc("F")
                thisFieldType = FREQ_FIELD
            Case Is = Asc("I")
                thisFieldType = INTEGER_FIELD
            Case Is = Asc("P")
                thisFieldType = PHONE_FIELD
            Case Is = Asc("T")
                thisFieldType = TEXT_FIELD
        End Select

    End Sub

    '-------------------------------------------------------------------------------
    '| FUNCTION: goodKey                                                           |
    '-------------------------------------------------------------------------------
    '| INPUTS: fieldType - (ByVal) Gives the data type of the text-box that tbyte  |
    '|                       is to be input into.  This may be one of several data |
    '|                       types, including: INTEGER_FIELD, DOUBLE_FIELD,        |
    '|                       FREQ_FIELD, PHONE_FIELD, or TEXT_FIELD.               |
    '|          tbyte - (ByVal) Holds the numerical value of the ASCII character   |
    '|                   keyed in on the keyboard.                                 |
    '| RETURN: True - If tbyte is a legal character for an entry in the fieldType  |
    '|                of text-box.                                                 |
    '|          False - If the input tbyte is not a valid character for this       |
    '|                   fieldType.                                                |
    '| DESCRIPTION: This function checks to see if the input ASCII character is a  |
    '|               valid character for a given type of data entry text-box.      |
    '-------------------------------------------------------------------------------
    Private Function goodKey(ByVal fieldType As Integer, ByVal tbyte As Byte) As Boolean

        ' Reads thisMin, so the field's tag must be parsed first. Each case returns True only for
        ' the codes it matches; every other byte, in any field type, reaches False.
        Select Case fieldType
            Case Is = INTEGER_FIELD ' Negative allowed if min is negative
                If (thisMin < 0 And tbyte = 45) Then         ' CHR 45 = dash
                    goodKey = True
                    ' Check for valid keys
                    Exit Function
                End If
            Case DOUBLE_FIELD, FREQ_FIELD                   ' IF a double or frequency field, allow
                ' for the decimal digit
                If tbyte = 46 Then      ' CHR 46 = dot/period
                    goodKey = True
                    ' Check for valid keys
                    Exit Function
                End If
            Case Is = PHONE_FIELD   ' Scan for good "phone" chars.
                If tbyte = 35 Or tbyte = 42 Or tbyte = 44 Then
                    goodKey = True
                    ' Check for valid keys
                    Exit Function
                End If
            Case Is = TEXT_FIELD    ' Most any key accepted here, including space
                If tbyte >= 32 And tbyte <= 126 Then
                    goodKey = True
                    ' Check for valid keys
                    Exit Function
                End If
        End Select

        goodKey = False

    End Function

    '-------------------------------------------------------------------------------
    '| FUNCTION: RangeCheck                                                        |
    '-------------------------------------------------------------------------------
    '| INPUTS: field - (ByVal) Holds the name of the text-box field that the user  |
    '|                         is typing into.                                     |
    '| OUTPUTS: N/A                                                                |
    '| DESCRIPTION: This calls the function CompareMinMax() to determine if a     |
    '|           value is (or isn't) within a specified range.                    |
    '-------------------------------------------------------------------------------
    Function RangeCheck(ByVal field As System.Windows.Forms.TextBox) As Boolean

        ' TextBox is a reference type, so clearing done by CompareMinMax reaches the caller's box
        ' despite ByVal. Empty text returns False at once with no message and, unlike
        ' CompareMinMax, is not turned into "0".
        RangeCheck = False

        If field.Text = "" Then Exit Function
        ' Make sure that the min and max values are 
        ' current for this field
        ParseFieldMinMax(field.Tag)
        ' Get the field type
        ParseFieldType(field.Tag)

        ' Check the range of this field
        Return CompareMinMax(field)
    End Function
End Module
