Module Structures

    ''' <summary>
    ''' Values that the radio reports and the program only shows: band limits in Hz, the alignment
    ''' band edges in MHz as text, and the serial number as hex digits. Strings, so that a limit
    ''' times 1000000 prints as plain digits.
    ''' </summary>
    Public Structure t_ReadOnlys
        Public FREQLOWLIM As String
        Public FREQHILIM As String
        Public RADFRQL As String
        Public RADFRQH As String
        Public SERIALN As String
    End Structure

    Public Structure t_UserPrefs
        Public EECust As String
    End Structure

    ''' <summary>
    ''' ChanStruct(channel, n) holds the nine ASCII digits of the TX frequency (n 0 to 8) and of the
    ''' RX frequency (n 9 to 17); frmMain_Load ReDims it and Hysteresis.
    ''' </summary>
    Public Structure t_Radio
        Public ChanStruct(,) As Byte
        Public Hysteresis() As Byte
        Public ReadOnlys As t_ReadOnlys
        Public UserPrefs As t_UserPrefs
    End Structure

    ''' <summary>
    ''' Alignment data of the eight channels, in the byte order of the radio's image (low byte in
    ''' column 0). DEVIATION and the band-edge deviations hold the value, not the value times 3.
    ''' </summary>
    Public Structure t_AlignmentData
        Public ABALL As Byte
        Public ABALH As Byte
        Public ADEVL() As Integer
        Public ADEVH() As Integer
        Public COMNLOPWR() As Byte
        Public COMNHIPWR() As Byte
        Public TX_FR_REF(,) As Byte
        Public RX_FR_REF(,) As Byte
        Public MODBAL(,) As Byte
        Public PWRL(,) As Byte
        Public PWRH(,) As Byte
        Public PowILow(,) As Byte
        Public PowIHi(,) As Byte
        Public ChanBandWidth(,) As Byte
        Public DEVIATION(,) As Integer
        Public CustMODBAL() As Byte
        Public CustDEV() As Byte
        Public AuxInGNArray(,) As Byte
        Public AuxOutGNArray(,) As Byte
        Public AudPAGNArray(,) As Byte
        Public CarDetOnSet(,) As Byte
        Public CarDetOffSet(,) As Byte

        Public Sub Initialize()
            ReDim ADEVL(0)
            ReDim ADEVH(0)
            ReDim COMNLOPWR(1)
            ReDim COMNHIPWR(1)
            ReDim TX_FR_REF(7, 1)
            ReDim RX_FR_REF(7, 1)
            ReDim MODBAL(7, 1)
            ReDim PWRL(7, 1)
            ReDim PWRH(7, 1)
            ReDim PowILow(7, 1)
            ReDim PowIHi(7, 1)
            ReDim ChanBandWidth(7, 1)
            ReDim DEVIATION(7, 0)
            ReDim CustMODBAL(7)
            ReDim CustDEV(7)
            ReDim AuxInGNArray(7, 3)
            ReDim AuxOutGNArray(7, 3)
            ReDim AudPAGNArray(7, 2)
            ReDim CarDetOnSet(7, 2)
            ReDim CarDetOffSet(7, 2)
        End Sub
    End Structure

    Public RadioData As t_Radio
    Public currAlignmentData As t_AlignmentData

End Module
