' Converts between a raw memory image of the radio and the program's shared state, and handles the
' serial exchanges that read and change it. ListenForAllData fills inBuf from a dump reply.
' InBuftoRadioData then decodes inBuf into flag booleans, currAlignmentData and the RadioData
' channel records. Save_Alingment_Data repacks values typed on the main form into
' currAlignmentData. RadioDataToOutbuf copies inBuf into outBuf and overlays the edited values at
' the same addresses the decoder reads, so inBuf must already hold an image. Every serial helper
' leaves the reply in the shared Echo string, which Read_FWVer, Read_Model, SendCmd19 and
' SendCmd20 parse; SetSerialPort opens the port they use.
Imports System.Threading

Module Comm
    ''' <summary>
    ''' The result is NoErrors, which this method never sets to False, so a failed read does not
    ''' show up in the return value. Per-field failures are absorbed by the error handlers at the
    ''' end instead.
    ''' </summary>
    Public Function InBuftoRadioData(ByRef RadioData As Structures.t_Radio, _
                              ByRef inbuf() As Byte) As Boolean
        ' With this handler, a runtime error in any statement (for example an index past the end
        ' of inbuf) jumps to L1, which resumes at the next statement. The field that failed keeps
        ' its previous value and decoding goes on.
        On Error GoTo L1
        Dim i, j As Integer
        Dim x As Integer
        Dim twobytes As Integer
        Dim SwEnableByte As Byte
        Dim NoErrors As Boolean = True
        ' Byte 0 is a set of independent flag bits, and each IIf tests one mask; bit &H40 of this
        ' byte is not decoded here.
        EEFlag1_0 = inbuf(0)
        RNET_Enabled = IIf((EEFlag1_0 And &H1) <> 0, True, False)
        Mic_Muted = IIf((EEFlag1_0 And &H2) <> 0, True, False)
        MicGain = IIf((EEFlag1_0 And &H4) <> 0, True, False)
        CTSPol = IIf((EEFlag1_0 And &H8) <> 0, True, False)
        RXDef_En = IIf((EEFlag1_0 And &H10) <> 0, True, False)
        Audio_PA_En = IIf((EEFlag1_0 And &H20) <> 0, True, False)
        RX_Desc_Coup = IIf((EEFlag1_0 And &H80) <> 0, True, False)
        EEFlag1_1 = inbuf(1)
        TX_PreEmph_En = IIf((EEFlag1_1 And &H1) <> 0, True, False)
        RX_SQ_En = IIf((EEFlag1_1 And &H2) <> 0, True, False)
        ' Unlike its neighbours, this flag is inverted: a set bit gives False. For example,
        ' EEFlag1_1 = &H04 makes BCLO_En False, and &H00 makes it True. The same inversion applies
        ' to TX_Aud_In_Mute_En, RX_Aud_Out_Mute_En, TX_DC_Coup and TempShutDnDis.
        BCLO_En = IIf((EEFlag1_1 And &H4) <> 0, False, True)
        CarDetPolOut = IIf((EEFlag1_1 And &H8) <> 0, True, False)
        PTT_Pol = IIf((EEFlag1_1 And &H10) <> 0, True, False)
        MonInputPol = IIf((EEFlag1_1 And &H20) <> 0, True, False)
        TX_Aud_In_Mute_En = IIf((EEFlag1_1 And &H40) <> 0, False, True)
        RX_Aud_Out_Mute_En = IIf((EEFlag1_1 And &H80) <> 0, False, True)
        EEFlag2_0 = inbuf(2)
        HPF_250 = IIf((EEFlag2_0 And &H1) <> 0, True, False)
        TX_DC_Coup = IIf((EEFlag2_0 And &H4) <> 0, False, True)
        TempShutDnDis = IIf((EEFlag2_0 And &H8) <> 0, False, True)
        ' EEFlag2_1 is kept as a whole byte, and none of its bits is decoded into a boolean here.
        EEFlag2_1 = inbuf(3)
        ' The LED control bytes are copied raw from their ROM offsets and written back unchanged
        ' by RadioDataToOutbuf.
        RedLedCntl = inbuf(ROMRedLedCntl)
        GreenLedCntl = inbuf(ROMGreenLedCntl)

        ' Write RxOFFSET to RadioData
        If inbuf(11) And &H80 Then
            ' Signed 16-bit offset: the high byte is at 11 and the low byte at ROMRX_Offset. When
            ' bit 7 of the high byte is set, the next line turns the unsigned value into its
            ' negative two's-complement value.
            twobytes = inbuf(11) * 256 + inbuf(ROMRX_Offset)
            ' Example: bytes FF FE give 65534; Xor &HFFFF gives 1, +1 gives 2, and * -1 gives -2.
            ' Without the sign bit, for example 00 05, the value is simply 5.
            twobytes = (((twobytes Xor &HFFFF) + 1) * -1)
        Else
            twobytes = inbuf(11) * 256 + inbuf(ROMRX_Offset)
        End If
        ' RX_Offset is not written back to outBuf by RadioDataToOutbuf; the bytes reach outBuf
        ' only through the bulk copy of inBuf.
        RX_Offset = twobytes
        ' Write TX_OFFSET to RadioData
        If inbuf(1177) And &H80 Then
            ' Same two's-complement decoding as the RX offset, with the high byte at 1177 and the
            ' low byte at ROMTX_Offset.
            twobytes = inbuf(1177) * 256 + inbuf(ROMTX_Offset)
            twobytes = (((twobytes Xor &HFFFF) + 1) * -1)
        Else
            twobytes = inbuf(1177) * 256 + inbuf(ROMTX_Offset)
        End If
        TX_Offset = twobytes
        ' The transmit time-out is a single raw byte, and it goes back to EETXTOUT unchanged in
        ' RadioDataToOutbuf.
        TX_TimeOut = inbuf(EETXTOUT)

        ' Write FreqLowLim to RadioData
        On Error GoTo L0
        ' From here, errors go to L0 instead of L1. The limit is a 32-bit little-endian value with
        ' EEFREQLOW as the lowest byte and 27 as the highest. Example: 27..25 = 00 98 96 and
        ' EEFREQLOW = 80 give 10,000,000. Because ^ yields Double, the sum is formed in Double and
        ' cannot overflow an Integer.
        RadioData.ReadOnlys.FREQLOWLIM = (inbuf(27) * 2 ^ 24) + (inbuf(26) * 2 ^ 16) + (inbuf(25) * 2 ^ 8) + inbuf(EEFREQLOW)
        ' Write FreqHiLim to RadioData
        RadioData.ReadOnlys.FREQHILIM = (inbuf(31) * 2 ^ 24) + (inbuf(30) * 2 ^ 16) + (inbuf(29) * 2 ^ 8) + inbuf(EEFREQHI)
        ' Write RadFrqL to RadioData
        RadioData.ReadOnlys.RADFRQL = _
              Chr(inbuf(44)) & Chr(inbuf(45)) & Chr(inbuf(46))
        ' The band text is three raw characters at 44-46. Val reads its leading digits, so "136"
        ' gives 136, and text that does not start with a digit gives 0.
        AFreqLow = Val(RadioData.ReadOnlys.RADFRQL)
        ' Write RadFrqH to RadioData
        RadioData.ReadOnlys.RADFRQH = _
              Chr(inbuf(50)) & Chr(inbuf(51)) & Chr(inbuf(52))
        AFreqHigh = Val(RadioData.ReadOnlys.RADFRQH)

        ' Write AB_ALL, AB_ALH, AD_ALL, and AD_HLH
        On Error GoTo L1
        ' Errors go back to the skip-and-continue handler L1 from this point on. The balance bytes
        ' are copied raw: low at EE_ABAL, high at 58.
        currAlignmentData.ABALL = inbuf(EE_ABAL)
        currAlignmentData.ABALH = inbuf(58)
        ' 10-bit value: the low two bits of byte 61 form the high part, EE_ADEV is the low byte,
        ' and the whole is divided by 3. Example: bits = 1, low byte = 44 gives 300 / 3 = 100.
        ' RadioDataToOutbuf multiplies by 3 again. CInt rounds, so a stored 301 reads as 100 and
        ' is later written back as 300.
        currAlignmentData.ADEVL(0) = CInt(((inbuf(61) And &H3) * 256 + inbuf(EE_ADEV)) / 3)
        currAlignmentData.ADEVH(0) = CInt(((inbuf(65) And &H3) * 256 + inbuf(64)) / 3)
        ' Index 0 is the low byte and index 1 the high byte, matching how Save_Alingment_Data
        ' splits these values with Int(/256) and And &HFF.
        currAlignmentData.COMNLOPWR(0) = inbuf(Ram_COMNLOPWR)
        currAlignmentData.COMNLOPWR(1) = inbuf(1131)
        currAlignmentData.COMNHIPWR(0) = inbuf(Ram_COMNHIPWR)
        currAlignmentData.COMNHIPWR(1) = inbuf(1133)
        ' The serial number is rebuilt from bytes 84 to 87, each formatted by formattedHex to two
        ' hex digits, giving eight characters.
        RadioData.ReadOnlys.SERIALN = ""
        For x = 84 To 87
            RadioData.ReadOnlys.SERIALN += formattedHex(inbuf(x), 2)
        Next x
        ' There are eight channel records of 80 bytes each, one after the other from EEChanStart.
        ' RadioDataToOutbuf uses the same stride, so both methods must change together.
        Dim BaseAddy As Integer = EEChanStart
        Dim ChanBase As Integer
        For i = 0 To 7
            ' Example: channel 3 starts at EEChanStart + 240, and its bytes 0..79 are addressed as
            ' ChanBase + offset.
            ChanBase = i * 80 + BaseAddy
            For j = 0 To 8
                ' Record bytes 0-8 are the nine TX frequency characters and bytes 9-17 the RX
                ' characters; FreqSetting fills both as ASCII digits of the frequency in Hz.
                RadioData.ChanStruct(i, j) = inbuf(ChanBase + j)
            Next
            For j = 9 To 17
                RadioData.ChanStruct(i, j) = inbuf(ChanBase + j)
            Next
            ' Each alignment setting is a two-byte pair. Index 0 sits at the named offset and
            ' index 1 at the literal offset beside it. For carrier detect, the on-set pair uses
            ' offset 75 and the off-set pair offset 77.
            currAlignmentData.TX_FR_REF(i, 0) = inbuf(ChanBase + EE_TXFreqTrimOffset)
            currAlignmentData.TX_FR_REF(i, 1) = inbuf(ChanBase + 49)
            currAlignmentData.RX_FR_REF(i, 0) = inbuf(ChanBase + EE_RXFreqTrimOffset)
            currAlignmentData.RX_FR_REF(i, 1) = inbuf(ChanBase + 51)
            currAlignmentData.MODBAL(i, 0) = inbuf(ChanBase + EE_ModBalOffset)
            currAlignmentData.CustMODBAL(i) = inbuf(ChanBase + 53)
            ' Per-channel deviation uses the same 10-bit, divide-by-3 scheme as the common
            ' deviation. Only the low two bits of byte 55 belong to the value.
            currAlignmentData.DEVIATION(i, 0) = CInt(((inbuf(ChanBase + 55) And &H3) * 256 + inbuf(ChanBase + EE_DeviationOffset)) / 3)
            ' CustDEV keeps the upper six bits of byte 55; RadioDataToOutbuf rebuilds that byte
            ' from the deviation and sets only bit 7 from CustDEV.
            currAlignmentData.CustDEV(i) = inbuf(ChanBase + 55) And &HFC
            currAlignmentData.AuxInGNArray(i, 0) = inbuf(ChanBase + EE_AuxInGainOffset)
            currAlignmentData.AuxInGNArray(i, 1) = inbuf(ChanBase + 57)
            currAlignmentData.AuxInGNArray(i, 2) = inbuf(ChanBase + 58)
            currAlignmentData.AuxInGNArray(i, 3) = inbuf(ChanBase + 59)
            currAlignmentData.AuxOutGNArray(i, 0) = inbuf(ChanBase + EE_AuxOutGainOffset)
            currAlignmentData.AuxOutGNArray(i, 1) = inbuf(ChanBase + 61)
            currAlignmentData.AuxOutGNArray(i, 2) = inbuf(ChanBase + 62)
            currAlignmentData.AuxOutGNArray(i, 3) = inbuf(ChanBase + 63)
            currAlignmentData.AudPAGNArray(i, 0) = inbuf(ChanBase + EE_AfPaGainOffset)
            currAlignmentData.AudPAGNArray(i, 1) = inbuf(ChanBase + 65)
            currAlignmentData.PWRL(i, 0) = inbuf(ChanBase + EE_PowLowOffset)
            currAlignmentData.PWRL(i, 1) = inbuf(ChanBase + 67)
            currAlignmentData.PWRH(i, 0) = inbuf(ChanBase + EE_PowHiOffset)
            currAlignmentData.PWRH(i, 1) = inbuf(ChanBase + 69)
            currAlignmentData.PowILow(i, 0) = inbuf(ChanBase + EE_PowILowOffset)
            currAlignmentData.PowILow(i, 1) = inbuf(ChanBase + 71)
            currAlignmentData.PowIHi(i, 0) = inbuf(ChanBase + EE_PowIHiOffset)
            currAlignmentData.PowIHi(i, 1) = inbuf(ChanBase + 73)
            currAlignmentData.CarDetOffSet(i, 0) = inbuf(ChanBase + EE_CarDetOffOffset)
            currAlignmentData.CarDetOffSet(i, 1) = inbuf(ChanBase + 77)
            currAlignmentData.CarDetOnSet(i, 0) = inbuf(ChanBase + EE_CarDetOnOffset)
            currAlignmentData.CarDetOnSet(i, 1) = inbuf(ChanBase + 75)
            currAlignmentData.ChanBandWidth(i, 0) = inbuf(ChanBase + EE_ChanBandWidthOffset)
            currAlignmentData.ChanBandWidth(i, 1) = inbuf(ChanBase + 79)
        Next
        StoredPW = ""
        For x = Ram_Password To 306
            inbuf(x) = Asc("0")
            If inbuf(x) <> &HFF Then
                StoredPW += Chr(inbuf(x))
            End If
        Next
        ' Read and Write Power Table
        StoredPW = ""
        ' The power table has 13 levels of two little-endian bytes, starting at EE_PwrTblPwrLvl.
        ' Level 0 takes its high byte from 1019 and is copied whatever its value.
        Array.Clear(PwrTblPwrLvl, 0, 13)
        PwrTblPwrLvl(0) = (inbuf(1019) * 256 + inbuf(EE_PwrTblPwrLvl))
        For i = 1 To 12
            ' Example: level 5 reads its low byte at EE_PwrTblPwrLvl + 10 and its high byte at +
            ' 11.
            ChanBase = EE_PwrTblPwrLvl + i * 2
            ' Example: low 2C, high 01 give 300. A zero pair is skipped, so that level keeps the 0
            ' that Array.Clear just put there.
            twobytes = inbuf(ChanBase + 1) * 256 + inbuf(ChanBase)
            ' if there is a value stored in the power level array then use it
            ' otherwise use the value from the originally defined array
            If twobytes <> 0 Then
                PwrTblPwrLvl(i) = inbuf(ChanBase + 1) * 256 + inbuf(ChanBase + 0)
            End If
        Next i
        Array.Clear(PwrTblPot, 0, 70)
        For i = 0 To 4
            ' Five rows of 13 consecutive pot bytes; row i starts at EE_PwrTblPot + 13 * i, so row
            ' 2 starts at + 26.
            ChanBase = EE_PwrTblPot + i * 13
            For j = 0 To 12
                PwrTblPot(i, j) = inbuf(ChanBase + j)
            Next j
        Next i
        Array.Clear(PwrTblFreq, 0, 5)
        For i = 0 To 4
            ' Five 32-bit little-endian frequencies at a 4-byte stride. As with the limits above,
            ' the sum is formed in Double through the ^ operator.
            ChanBase = EE_PwrTblFreq + i * 4
            PwrTblFreq(i) = inbuf(ChanBase + 3) * 2 ^ 24 _
                                      + inbuf(ChanBase + 2) * 2 ^ 16 _
                                      + inbuf(ChanBase + 1) * 2 ^ 8 _
                                      + inbuf(ChanBase + 0)
        Next i
        ' Read in the Hi and Low Calibration pot values
        CD_CAL_LOW = inbuf(1167) * 256 + inbuf(Ram_CD_CAL_LOW)
        ' Both carrier-detect calibration values are little-endian pairs: low bytes at
        ' Ram_CD_CAL_LOW and Ram_CD_CAL_HI, high bytes at 1167 and 1171.
        CD_CAL_HI = inbuf(1171) * 256 + inbuf(Ram_CD_CAL_HI)
        ' Read Software Enable bytes
        SwEnableByte = inbuf(EE_SQwPwrSvr_En)
        ' Only bit 0 of the software-enable byte is decoded. RadioDataToOutbuf writes the whole
        ' byte back as 1 or 0.
        SQwPwrSvr_En = IIf((SwEnableByte And &H1) <> 0, True, False)

        ' The return comes before the labels, so the handler code below runs only when an error
        ' has jumped there.
        Return NoErrors
        ' Read in the Low and High Frequencies
L0:
        ' Reached only when a statement in the frequency-limit block raised. It rebuilds both band
        ' strings, then makes each limit the three-character band text followed by six zeros, so
        ' "136" becomes "136000000".
        RadioData.ReadOnlys.RADFRQL = _
              Chr(inbuf(44)) & Chr(inbuf(45)) & Chr(inbuf(46))
        AFreqLow = Val(RadioData.ReadOnlys.RADFRQL)
        ' Write RadFrqH to RadioData
        RadioData.ReadOnlys.RADFRQH = _
              Chr(inbuf(50)) & Chr(inbuf(51)) & Chr(inbuf(52))
        AFreqHigh = Val(RadioData.ReadOnlys.RADFRQH)
        RadioData.ReadOnlys.FREQLOWLIM = _
              RadioData.ReadOnlys.RADFRQL & "000000"
        RadioData.ReadOnlys.FREQHILIM = _
              RadioData.ReadOnlys.RADFRQH & "000000"
        ' Resume Next continues with the statement after the one that failed. Later statements of
        ' the same block can therefore still overwrite the fallback values set here.
        Resume Next
' Generic handler: skips the failing statement and continues decoding, leaving that target
' unchanged.
L1:
        Resume Next
    End Function

    'Assigns data from the inbuf to the main data structure
    'Then also assigns data from when item for whatever reason was not changed
    'Copies only the data needed for the radio type from inbuf to outbuf
    Public Function InBuftoRadioDataOld(ByRef RadioData As Structures.t_Radio, _
                                    ByRef inbuf() As Byte) As Boolean
        ' Decodes an older memory layout: flag bits at bytes 0, 1, 2 and 17, band edges as
        ' hex-digit text, and nine 3-byte TX and RX frequency entries. There is no error handler,
        ' so an exception reaches the caller; otherwise the result is True.
        Dim i, j As Integer
        EEFlag1_0 = inbuf(0)
        ' In this layout, byte 0 uses different bit positions than in InBuftoRadioData. For
        ' example, RXDef_En is &H40 here and &H10 there.
        RNET_Enabled = IIf((EEFlag1_0 And &H1) <> 0, True, False)
        ' This is REALLY CSN_HiLo_Power but CSN_HiLo_Power sums to 2 so it is &H4
        CSN_HiLo_Power = IIf((EEFlag1_0 And &H4) <> 0, True, False)
        ' Bit &H10 of byte 0 is not decoded.
        RSSI_En = IIf((EEFlag1_0 And &H8) <> 0, True, False)
        TX_ClipFilt_EN = IIf((EEFlag1_0 And &H20) <> 0, True, False)
        RXDef_En = IIf((EEFlag1_0 And &H40) <> 0, True, False)
        RX_Audio_En = IIf((EEFlag1_0 And &H80) <> 0, True, False)
        EEFlag1_1 = inbuf(1)
        Audio_PA_En = IIf((EEFlag1_1 And &H1) <> 0, True, False)
        RX_Desc_Coup = IIf((EEFlag1_1 And &H2) <> 0, True, False)
        TX_PreEmph_En = IIf((EEFlag1_1 And &H4) <> 0, True, False)
        RX_SQ_En = IIf((EEFlag1_1 And &H20) <> 0, True, False)
        ' Bits &H08, &H10 and &H80 of byte 1 are not decoded here.
        BCLO_En = IIf((EEFlag1_1 And &H40) <> 0, True, False)

        ' Byte 2 holds the polarity and mute bits. Both mute flags are inverted: a set bit gives
        ' False.
        EEFlag3W = inbuf(2)
        CarDetPolOut = IIf((EEFlag3W And &H1) <> 0, True, False)
        PTT_Pol = IIf((EEFlag3W And &H2) <> 0, True, False)
        MonInputPol = IIf((EEFlag3W And &H4) <> 0, True, False)
        TX_Aud_In_Mute_En = IIf((EEFlag3W And &H10) <> 0, False, True)
        RX_Aud_Out_Mute_En = IIf((EEFlag3W And &H20) <> 0, False, True)

        ' Only bit 0 of byte 17 is decoded, but RadioDataToOutbufOld writes the whole EEFlag5W
        ' back.
        EEFlag5W = inbuf(17)
        CTSPol = IIf((EEFlag5W And &H1) <> 0, True, False)
        ' Write RadFrqL to RadioData
        ' 46=Model, 47=sensitivity, 48=power
        AFreqLow = CLng(formattedHex(inbuf(44), 2) & formattedHex(inbuf(45), 2) & formattedHex(inbuf(46), 2))
        ' The three bytes are printed as two hex digits each and parsed as a number, so each
        ' nibble must be a decimal digit. Bytes 13 60 00 give 136000, and the dot after three
        ' digits then gives "136.000". A nibble from A to F makes CLng throw.
        RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3) & "." & Mid(AFreqLow, 4)
        ' Write RadFrqH to RadioData
        AFreqHigh = CLng(formattedHex(inbuf(50), 2) & formattedHex(inbuf(51), 2) & formattedHex(inbuf(52), 2))
        ' Same hex-digit decoding for the upper band edge at bytes 50-52.
        RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3) & "." & Mid(AFreqHigh, 4)

        ' Write AB_ALL, AB_ALH, AD_ALL, and AD_HLH
        currAlignmentData.ABALL = inbuf(54)
        ' In this layout the balance bytes sit at 54 and 56, not at EE_ABAL and 58.
        currAlignmentData.ABALH = inbuf(56)

        RadioData.ReadOnlys.SERIALN = ""
        ' The serial number runs from SNUM through 43, two hex digits per byte.
        For j = SNUM To 43
            RadioData.ReadOnlys.SERIALN += formattedHex(inbuf(j), 2)
        Next j
        ' Set pointer to default value
        Dim PagePtr As Integer
        ' Write to Channels 0 - 9 for seconds five bytes
        PagePtr = TxFreqArray
        ' Nine channels (0 to 8) of three bytes each. Channel i's TX bytes start at TxFreqArray +
        ' 3 * i and land in ChanStruct columns 0-2.
        Dim ChanBase As Integer
        For i = 0 To 8
            ChanBase = i * 3 + PagePtr
            For j = 0 To 2
                RadioData.ChanStruct(i, j) = inbuf(ChanBase + j)
            Next
        Next
        PagePtr = RxFreqArray
        For i = 0 To 8
            ChanBase = i * 3 + PagePtr
            For j = 9 To 11
                ' j - 9 maps columns 9-11 onto the three RX bytes at RxFreqArray + 3 * i.
                RadioData.ChanStruct(i, j) = inbuf(ChanBase + j - 9)
            Next
        Next
        ' The time-out byte sits at EETXTOUTArray in this layout.
        TX_TimeOut = inbuf(EETXTOUTArray)
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_TXGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_RXGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next

        PagePtr = EE_AudioPAGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_HiPower
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_LowPower
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next

        PagePtr = EE_LowSqSet
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_UpSqSet
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next

        Return True
    End Function


    ' Loops through inbuffer and writes data to current channels
    ' Also writes other data from the datastructure to the output buffer
    Public Function RadioDataToOutbuf(ByVal RadioData As Structures.t_Radio, _
                                      ByVal RadioType As Byte, _
                                      ByVal ModelName As String, _
                                      ByVal fwrev As Single, _
                                      ByVal MemMapId As Integer) As Boolean
        ' Builds outBuf for writing to the radio, using the same addresses InBuftoRadioData reads.
        ' The result is True on every path.
        Dim i, j As Integer
        ' The bulk copy must come first. It gives outBuf every byte the decoder did not touch,
        ' such as EEFlag2_1 at byte 3, and the writes below then overwrite only the edited
        ' addresses.
        For i = START_OF_DATA To END_OF_DATA
            outBuf(i) = inBuf(i)
        Next i
        ' The flag bytes go back whole. Changing a decoded boolean such as RNET_Enabled has no
        ' effect here unless EEFlag1_0 itself was updated.
        outBuf(0) = EEFlag1_0
        outBuf(1) = EEFlag1_1
        outBuf(2) = EEFlag2_0
        outBuf(ROMRedLedCntl) = RedLedCntl
        outBuf(ROMGreenLedCntl) = GreenLedCntl
        outBuf(EETXTOUT) = TX_TimeOut

        outBuf(EE_ABAL) = currAlignmentData.ABALL
        outBuf(58) = currAlignmentData.ABALH

        ' Inverse of the decode: multiply by 3, put the low byte at EE_ADEV and the quotient by
        ' 256 into byte 61. Example: ADEVL = 100 gives 300, which writes 44 and 1. The whole of
        ' byte 61 is replaced, not just its low two bits.
        outBuf(EE_ADEV) = (currAlignmentData.ADEVL(0) * 3) Mod 256
        outBuf(61) = (currAlignmentData.ADEVL(0) * 3) \ 256
        outBuf(64) = (currAlignmentData.ADEVH(0) * 3) Mod 256
        outBuf(65) = (currAlignmentData.ADEVH(0) * 3) \ 256

        ' For Channels

        Dim BaseAddy As Integer = EEChanStart
        ' Same eight 80-byte records from EEChanStart as the decoder, with the same offsets for
        ' every pair.
        Dim ChanBase As Integer
        For i = 0 To 7
            ChanBase = i * 80 + BaseAddy
            For j = 0 To 8
                outBuf(ChanBase + j) = RadioData.ChanStruct(i, j)
            Next
            For j = 9 To 17
                outBuf(ChanBase + j) = RadioData.ChanStruct(i, j)
            Next
            outBuf(ChanBase + EE_TXFreqTrimOffset) = currAlignmentData.TX_FR_REF(i, 0)
            outBuf(ChanBase + 49) = currAlignmentData.TX_FR_REF(i, 1)
            outBuf(ChanBase + EE_RXFreqTrimOffset) = currAlignmentData.RX_FR_REF(i, 0)
            outBuf(ChanBase + 51) = currAlignmentData.RX_FR_REF(i, 1)
            outBuf(ChanBase + EE_ModBalOffset) = currAlignmentData.MODBAL(i, 0)
            outBuf(ChanBase + 53) = currAlignmentData.CustMODBAL(i)
            ' Example: DEVIATION = 100 gives 300, so the low byte is 44 and byte 55 is 1 before
            ' the CustDEV bit is added.
            outBuf(ChanBase + EE_DeviationOffset) = (currAlignmentData.DEVIATION(i, 0) * 3) Mod 256
            outBuf(ChanBase + 55) = (currAlignmentData.DEVIATION(i, 0) * 3) \ 256
            ' Any nonzero CustDEV sets bit 7 of byte 55. With the example above, byte 55 becomes
            ' &H81. Other upper bits read into CustDEV are not restored.
            If currAlignmentData.CustDEV(i) And &HFF Then
                outBuf(ChanBase + 55) = outBuf(ChanBase + 55) Or &H80
            End If

            outBuf(ChanBase + EE_AuxInGainOffset) = currAlignmentData.AuxInGNArray(i, 0)
            outBuf(ChanBase + 57) = currAlignmentData.AuxInGNArray(i, 1)
            outBuf(ChanBase + 58) = currAlignmentData.AuxInGNArray(i, 2)
            outBuf(ChanBase + 59) = currAlignmentData.AuxInGNArray(i, 3)
            outBuf(ChanBase + EE_AuxOutGainOffset) = currAlignmentData.AuxOutGNArray(i, 0)
            outBuf(ChanBase + 61) = currAlignmentData.AuxOutGNArray(i, 1)
            outBuf(ChanBase + 62) = currAlignmentData.AuxOutGNArray(i, 2)
            outBuf(ChanBase + 63) = currAlignmentData.AuxOutGNArray(i, 3)
            outBuf(ChanBase + EE_AfPaGainOffset) = currAlignmentData.AudPAGNArray(i, 0)
            outBuf(ChanBase + 65) = currAlignmentData.AudPAGNArray(i, 1)
            outBuf(ChanBase + EE_PowLowOffset) = currAlignmentData.PWRL(i, 0)
            outBuf(ChanBase + 67) = currAlignmentData.PWRL(i, 1)
            outBuf(ChanBase + EE_PowHiOffset) = currAlignmentData.PWRH(i, 0)
            outBuf(ChanBase + 69) = currAlignmentData.PWRH(i, 1)
            outBuf(ChanBase + EE_PowILowOffset) = currAlignmentData.PowILow(i, 0)
            outBuf(ChanBase + 71) = currAlignmentData.PowILow(i, 1)
            outBuf(ChanBase + EE_PowIHiOffset) = currAlignmentData.PowIHi(i, 0)
            outBuf(ChanBase + 73) = currAlignmentData.PowIHi(i, 1)
            outBuf(ChanBase + EE_CarDetOffOffset) = currAlignmentData.CarDetOffSet(i, 0)
            outBuf(ChanBase + 77) = currAlignmentData.CarDetOffSet(i, 1)
            outBuf(ChanBase + EE_CarDetOnOffset) = currAlignmentData.CarDetOnSet(i, 0)
            outBuf(ChanBase + 75) = currAlignmentData.CarDetOnSet(i, 1)
            outBuf(ChanBase + EE_ChanBandWidthOffset) = currAlignmentData.ChanBandWidth(i, 0)
            outBuf(ChanBase + 79) = currAlignmentData.ChanBandWidth(i, 1)
        Next
        ' The common power pairs sit outside the channel records, with high bytes at 1131 and
        ' 1133.
        outBuf(Ram_COMNLOPWR) = currAlignmentData.COMNLOPWR(0)
        outBuf(1131) = currAlignmentData.COMNLOPWR(1)
        outBuf(Ram_COMNHIPWR) = currAlignmentData.COMNHIPWR(0)
        outBuf(1133) = currAlignmentData.COMNHIPWR(1)
        ' The whole enable byte is replaced by 1 or 0, so bits other than bit 0 read from the
        ' radio are cleared.
        If SQwPwrSvr_En Then
            outBuf(EE_SQwPwrSvr_En) = 1
        Else
            outBuf(EE_SQwPwrSvr_En) = 0
        End If

        Return True
    End Function
    ''' <summary>
    ''' Mirror of InBuftoRadioDataOld for the older layout. It copies bytes 0-1023, then overlays
    ''' flags, balance, nine TX and RX frequencies, the time-out, and one byte per channel for
    ''' gains, power and squelch settings. It returns True.
    ''' </summary>
    Public Function RadioDataToOutbufOld(ByVal RadioData As Structures.t_Radio, _
                                      ByVal RadioType As Byte, _
                                      ByVal ModelName As String, _
                                      ByVal fwrev As Single, _
                                      ByVal MemMapId As Integer) As Boolean

        Dim i, j As Integer
        ' The bulk copy keeps every byte that is not overlaid below; a fixed range of 0 to 1023 is
        ' used here instead of START_OF_DATA..END_OF_DATA.
        For i = 0 To 1023
            outBuf(i) = inBuf(i)
        Next i
        ' EEFlag3W and EEFlag5W are written whole, as decoded from bytes 2 and 17.
        outBuf(0) = EEFlag1_0
        outBuf(1) = EEFlag1_1
        outBuf(2) = EEFlag3W
        outBuf(17) = EEFlag5W
        outBuf(54) = currAlignmentData.ABALL
        outBuf(56) = currAlignmentData.ABALH
        ' Set pointer to default value
        Dim PagePtr As Integer
        Dim ChanBase As Integer
        ' to Channels 0 - 9 for seconds five bytes
        PagePtr = TxFreqArray
        ' Nine 3-byte TX entries from ChanStruct columns 0-2, at TxFreqArray + 3 * i.
        For i = 0 To 8
            ChanBase = i * 3 + PagePtr
            For j = 0 To 2
                outBuf(ChanBase + j) = RadioData.ChanStruct(i, j)
            Next
        Next
        ' Nine 3-byte RX entries from ChanStruct columns 9-11, at RxFreqArray + 3 * i.
        PagePtr = RxFreqArray
        For i = 0 To 8
            ChanBase = i * 3 + PagePtr
            For j = 9 To 11
                outBuf(ChanBase + j - 9) = RadioData.ChanStruct(i, j)
            Next
        Next
        outBuf(EETXTOUTArray) = TX_TimeOut

        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
        Next
        PagePtr = EE_TXGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            ' In these tables each channel takes one byte at PagePtr + i, so channel 5's TX gain
            ' goes to EE_TXGain + 5. Only index 0 of each two-byte alignment pair is written.
            outBuf(i + PagePtr) = currAlignmentData.AuxInGNArray(i, 0)
        Next
        PagePtr = EE_RXGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            outBuf(i + PagePtr) = currAlignmentData.AuxOutGNArray(i, 0)
        Next
        PagePtr = EE_AudioPAGain
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            ' The audio PA gain takes index 2 of AudPAGNArray, unlike the other tables, which use
            ' index 0.
            outBuf(i + PagePtr) = currAlignmentData.AudPAGNArray(i, 2)
        Next
        PagePtr = EE_HiPower
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            outBuf(i + PagePtr) = currAlignmentData.PWRH(i, 0)
        Next
        PagePtr = EE_LowPower
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            outBuf(i + PagePtr) = currAlignmentData.PWRL(i, 0)
        Next
        PagePtr = EE_LowSqSet
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            outBuf(i + PagePtr) = currAlignmentData.CarDetOffSet(i, 0)
        Next
        PagePtr = EE_UpSqSet
        For i = 0 To 7
            ChanBase = i * 3 + PagePtr
            outBuf(i + PagePtr) = currAlignmentData.CarDetOnSet(i, 0)
        Next
        Return True

    End Function

    ' Writes all of the data from the radio into the data structure
    ' Looks for receipt of all of the data
    ' This enables the object to have set points instead of a sequencial loop
    Public Sub Save_Alingment_Data()
        ' With Resume Next, a field whose text cannot be converted (CSng of blank text, for
        ' example) leaves that value unchanged, and the remaining fields are still processed.
        On Error Resume Next
        Dim i As Integer
        Dim temp As Integer
        Dim tempvar As Single

        ' Gain packing: the integer part goes in index 2, and the fraction is scaled by 32768 and
        ' split into high (index 1) and low (index 0) bytes. Example: "3.25" gives 3, then 0.25 *
        ' 32768 = 8192, so index 1 = 32 and index 0 = 0.
        If InStr(frmMain.lblTXGN2.Text, ".") > 0 Then
            currAlignmentData.AuxInGNArray(0, 2) = Val(Mid(frmMain.lblTXGN2.Text, 1, InStr(frmMain.lblTXGN2.Text, ".") - 1))
            ' The text minus the integer part leaves only the fraction before scaling. &H8000I is
            ' 32768.
            tempvar = Int(Val(frmMain.lblTXGN2.Text - currAlignmentData.AuxInGNArray(0, 2)) * &H8000I)
            ' Int(/256) takes the high byte and And &HFF the low byte of the scaled fraction.
            currAlignmentData.AuxInGNArray(0, 1) = Int(tempvar / 256)
            currAlignmentData.AuxInGNArray(0, 0) = tempvar And &HFF
        Else
            currAlignmentData.AuxInGNArray(0, 2) = Val(frmMain.lblTXGN2.Text)
            currAlignmentData.AuxInGNArray(0, 1) = 0
            currAlignmentData.AuxInGNArray(0, 0) = 0
        End If

        ' Only one gain is entered; channel 0's three bytes are copied to channels 1 through 7.
        For i = 1 To 7
            currAlignmentData.AuxInGNArray(i, 2) = currAlignmentData.AuxInGNArray(0, 2)
            currAlignmentData.AuxInGNArray(i, 1) = currAlignmentData.AuxInGNArray(0, 1)
            currAlignmentData.AuxInGNArray(i, 0) = currAlignmentData.AuxInGNArray(0, 0)
        Next

        ' RX gain uses the same integer-plus-scaled-fraction packing and is copied to all eight
        ' channels.
        If InStr(frmMain.rtbRXGN.Text, ".") > 0 Then
            currAlignmentData.AuxOutGNArray(0, 2) = Val(Mid(frmMain.rtbRXGN.Text, 1, InStr(frmMain.rtbRXGN.Text, ".") - 1))
            tempvar = Int(Val(frmMain.rtbRXGN.Text - currAlignmentData.AuxOutGNArray(0, 2)) * &H8000I)
            currAlignmentData.AuxOutGNArray(0, 1) = Int(tempvar / 256)
            currAlignmentData.AuxOutGNArray(0, 0) = tempvar And &HFF
        Else
            currAlignmentData.AuxOutGNArray(0, 2) = Val(frmMain.rtbRXGN.Text)
            currAlignmentData.AuxOutGNArray(0, 1) = 0
            currAlignmentData.AuxOutGNArray(0, 0) = 0
        End If
        For i = 1 To 7
            currAlignmentData.AuxOutGNArray(i, 2) = currAlignmentData.AuxOutGNArray(0, 2)
            currAlignmentData.AuxOutGNArray(i, 1) = currAlignmentData.AuxOutGNArray(0, 1)
            currAlignmentData.AuxOutGNArray(i, 0) = currAlignmentData.AuxOutGNArray(0, 0)
        Next

        ' Squelch settings below firmware revision 1 are stored as typed. From revision 1 on they
        ' are multiplied by 10 first, so "12.5" becomes 125.
        If fwrev < 1 Then
            tempvar = CSng(frmMain.rtbHiSq.Text)
            currAlignmentData.CarDetOnSet(0, 1) = Int(tempvar / 256) And &HFF
            currAlignmentData.CarDetOnSet(0, 0) = tempvar And &HFF
            tempvar = CSng(frmMain.rtbLoSqSet.Text)
            currAlignmentData.CarDetOffSet(0, 1) = Int(tempvar / 256) And &HFF
            currAlignmentData.CarDetOffSet(0, 0) = tempvar And &HFF
        Else
            ' Example: a typed 30 gives 300, so the high byte is 1 and the low byte 44. Below
            ' revision 1, the same 30 would store 0 and 30.
            tempvar = CSng(frmMain.rtbHiSq.Text * 10)
            currAlignmentData.CarDetOnSet(0, 1) = Int(tempvar / 256) And &HFF
            currAlignmentData.CarDetOnSet(0, 0) = tempvar And &HFF
            tempvar = CSng(frmMain.rtbLoSqSet.Text * 10)
            currAlignmentData.CarDetOffSet(0, 1) = Int(tempvar / 256) And &HFF
            currAlignmentData.CarDetOffSet(0, 0) = tempvar And &HFF
        End If
        ' The channel-0 squelch pairs are copied to channels 1 to 7.
        For i = 1 To 7
            currAlignmentData.CarDetOnSet(i, 2) = currAlignmentData.CarDetOnSet(0, 2)
            currAlignmentData.CarDetOnSet(i, 1) = currAlignmentData.CarDetOnSet(0, 1)
            currAlignmentData.CarDetOnSet(i, 0) = currAlignmentData.CarDetOnSet(0, 0)
        Next
        For i = 1 To 7
            currAlignmentData.CarDetOffSet(i, 2) = currAlignmentData.CarDetOffSet(0, 2)
            currAlignmentData.CarDetOffSet(i, 1) = currAlignmentData.CarDetOffSet(0, 1)
            currAlignmentData.CarDetOffSet(i, 0) = currAlignmentData.CarDetOffSet(0, 0)
        Next

        ' Make the Reference Frequencies all the same value
        ' (Integer(TX Frequency in MHz)+150)*15
        ' (Integer(RX Frequency in MHz)+150)*15
        ' Right now it is limited to one TX and one RX Frequency
        temp = (CDbl(frmMain.rtbTXFreq.Text) + 150) * 15
        ' Reference = (MHz + 150) * 15, rounded on assignment to the Integer temp. Example: 450
        ' MHz gives 600 * 15 = 9000, so the high byte is 35 and the low byte 40. For 146.52,
        ' 296.52 * 15 = 4447.8, which stores 4448.
        currAlignmentData.TX_FR_REF(0, 1) = Int(temp / 256) And &HFF
        currAlignmentData.TX_FR_REF(0, 0) = temp And &HFF
        For i = 1 To 7
            currAlignmentData.TX_FR_REF(i, 1) = currAlignmentData.TX_FR_REF(0, 1)
            currAlignmentData.TX_FR_REF(i, 0) = currAlignmentData.TX_FR_REF(0, 0)
        Next
        ' The RX reference uses the same formula and is copied to all eight channels.
        temp = (CDbl(frmMain.rtbRXFreq.Text) + 150) * 15
        currAlignmentData.RX_FR_REF(0, 1) = Int(temp / 256) And &HFF
        currAlignmentData.RX_FR_REF(0, 0) = temp And &HFF
        For i = 1 To 7
            currAlignmentData.RX_FR_REF(i, 1) = currAlignmentData.RX_FR_REF(0, 1)
            currAlignmentData.RX_FR_REF(i, 0) = currAlignmentData.RX_FR_REF(0, 0)
        Next
        ' One audio PA gain value is used for all eight channels, in index 0 only.
        For i = 0 To 7
            currAlignmentData.AudPAGNArray(i, 0) = Val(frmMain.rtbAudPAGN.Text)
        Next
        ' A channel's deviation is updated only when its TX entry in FreqCh converts to True. A
        ' channel cleared to "000000000" by FreqSetting converts to False, so it keeps the value
        ' read from the radio.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(0, 0) = Val(frmMain.rtbDevCh1.Text)
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(1, 0) = Val(frmMain.rtbDevCh2.Text)
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(2, 0) = Val(frmMain.rtbDevCh3.Text)
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(3, 0) = Val(frmMain.rtbDevCh4.Text)
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(4, 0) = Val(frmMain.rtbDevCh5.Text)
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(5, 0) = Val(frmMain.rtbDevCh6.Text)
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(6, 0) = Val(frmMain.rtbDevCh7.Text)
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.DEVIATION(7, 0) = Val(frmMain.rtbDevCh8.Text)
        End If
        ' Modulation balance is gated on the TX entry of each channel in the same way.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(0, 0) = Val(frmMain.rtbMODBALCh1.Text)
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(1, 0) = Val(frmMain.rtbMODBALCh2.Text)
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(2, 0) = Val(frmMain.rtbMODBALCh3.Text)
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(3, 0) = Val(frmMain.rtbMODBALCh4.Text)
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(4, 0) = Val(frmMain.rtbMODBALCh5.Text)
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(5, 0) = Val(frmMain.rtbMODBALCh6.Text)
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(6, 0) = Val(frmMain.rtbMODBALCh7.Text)
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) Then
            currAlignmentData.MODBAL(7, 0) = Val(frmMain.rtbMODBALCh8.Text)
        End If

        ' Power is stored in hundredths in two bytes, for channels with a TX frequency only.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) Then
            ' Example: "2.5" gives 250, so high 0 and low 250. "5" gives 500, so high 1 and low
            ' 244.
            temp = 100 * Val(frmMain.rtbPWRLCh1.Text)
            currAlignmentData.PWRL(0, 1) = Int(temp / 256)
            currAlignmentData.PWRL(0, 0) = temp And &HFF
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh2.Text)
            currAlignmentData.PWRL(1, 1) = Int(temp / 256)
            currAlignmentData.PWRL(1, 0) = temp And &HFF
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh3.Text)
            currAlignmentData.PWRL(2, 1) = Int(temp / 256)
            currAlignmentData.PWRL(2, 0) = temp And &HFF
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh4.Text)
            currAlignmentData.PWRL(3, 1) = Int(temp / 256)
            currAlignmentData.PWRL(3, 0) = temp And &HFF
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh5.Text)
            currAlignmentData.PWRL(4, 1) = Int(temp / 256)
            currAlignmentData.PWRL(4, 0) = temp And &HFF
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh6.Text)
            currAlignmentData.PWRL(5, 1) = Int(temp / 256)
            currAlignmentData.PWRL(5, 0) = temp And &HFF
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh7.Text)
            currAlignmentData.PWRL(6, 1) = Int(temp / 256)
            currAlignmentData.PWRL(6, 0) = temp And &HFF
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRLCh8.Text)
            currAlignmentData.PWRL(7, 1) = Int(temp / 256)
            currAlignmentData.PWRL(7, 0) = temp And &HFF
        End If

        ' The common low power is not gated by any channel and uses the same hundredths packing.
        temp = 100 * Val(frmMain.rtbCOMNLOPWR.Text)
        currAlignmentData.COMNLOPWR(1) = Int(temp / 256)
        currAlignmentData.COMNLOPWR(0) = temp And &HFF

        ' High power per channel uses the same TX gate and hundredths packing as the low-power
        ' block above.
        If FreqCh(0, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh1.Text)
            currAlignmentData.PWRH(0, 1) = Int(temp / 256)
            currAlignmentData.PWRH(0, 0) = temp And &HFF
        End If
        If FreqCh(1, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh2.Text)
            currAlignmentData.PWRH(1, 1) = Int(temp / 256)
            currAlignmentData.PWRH(1, 0) = temp And &HFF
        End If
        If FreqCh(2, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh3.Text)
            currAlignmentData.PWRH(2, 1) = Int(temp / 256)
            currAlignmentData.PWRH(2, 0) = temp And &HFF
        End If
        If FreqCh(3, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh4.Text)
            currAlignmentData.PWRH(3, 1) = Int(temp / 256)
            currAlignmentData.PWRH(3, 0) = temp And &HFF
        End If
        If FreqCh(4, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh5.Text)
            currAlignmentData.PWRH(4, 1) = Int(temp / 256)
            currAlignmentData.PWRH(4, 0) = temp And &HFF
        End If
        If FreqCh(5, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh6.Text)
            currAlignmentData.PWRH(5, 1) = Int(temp / 256)
            currAlignmentData.PWRH(5, 0) = temp And &HFF
        End If
        If FreqCh(6, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh7.Text)
            currAlignmentData.PWRH(6, 1) = Int(temp / 256)
            currAlignmentData.PWRH(6, 0) = temp And &HFF
        End If
        If FreqCh(7, DataArrayHandler.TX_Rx.TX) Then
            temp = 100 * Val(frmMain.rtbPWRHCh8.Text)
            currAlignmentData.PWRH(7, 1) = Int(temp / 256)
            currAlignmentData.PWRH(7, 0) = temp And &HFF
        End If

        ' Common high power, not gated by any channel; index 1 is the high byte.
        temp = 100 * Val(frmMain.rtbCOMNHIPWR.Text)
        currAlignmentData.COMNHIPWR(1) = Int(temp / 256)
        currAlignmentData.COMNHIPWR(0) = temp And &HFF
    End Sub

    ' Request the start command
    ' Uses custom command to request dump of EEPROM
    ' Breaks the returned string into the inbuff
    ' Returns a boolean to predict the success of writing to the buffer and whether the loop has begun
    Public Function ListenForAllData() As Boolean
        ' Sends the dump command through SendCmdDump, which expects at least 1316 bytes in the
        ' reply. On success it copies the reply characters into inBuf. On both outcomes it copies
        ' inBuf to inBuf2 and writes the data range to Echo.txt. The result is True only when the
        ' dump succeeded.
        Dim i As Short
        Dim EchoStart As Short
        Dim EchoLength As Short
        ' Send Dump Command
        If (SendCmdDump("*08" & Chr(13), 1316, 9)) = False Then
            ' On failure inBuf is not refilled, so it keeps whatever an earlier read left there.
            ListenForAllData = False
            GoTo L1
        End If
        ' EchoStart is the 0-based position of the echoed command. When the reply starts with
        ' "*08", it is 0.
        EchoStart = InStr(Echo, "*08") - 1
        EchoLength = Len(Echo)
        For i = EchoStart To EchoLength - 6
            ' Mid is 1-based, so i + 5 skips the four characters "*08" plus CR. With EchoStart =
            ' 0, inBuf(0) takes the fifth character of Echo.
            inBuf(i) = Asc(Mid(Echo, i + 5, 1))
        Next
        ListenForAllData = True
' Both paths run this part.
L1:
        inBuf2 = inBuf
        ' The file under MyPath is overwritten, not appended, and holds one decimal byte value per
        ' line from START_OF_DATA to END_OF_DATA.
        Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(MyPath & "\Echo.txt", False)

        For i = START_OF_DATA To END_OF_DATA
            objWriter.WriteLine(inBuf(i))
        Next
        objWriter.Close()
    End Function
    ''' <summary>
    ''' Builds text such as "1 days, 5 minutes, 30 seconds", leaving out zero parts. Each part is
    ''' subtracted once reported, so later parts see only the remainder. Empty text becomes "0".
    ''' </summary>
    Private Function FormatTimeSpan(ByVal time_span As TimeSpan, _
                                    Optional ByVal whole_seconds As Boolean = True _
                                   ) _
        As String
        ' Every part is added with a leading ", ", and the two extra characters at the front are
        ' removed at the end.
        Dim result As String = ""

        ' Only positive parts count. A negative span therefore reports nothing and, with whole
        ' seconds, yields "0".
        If time_span.Days > 0 Then
            result = result & ", " & time_span.Days.ToString() & " days"
            Dim days_time_span As New TimeSpan(time_span.Days, 0, 0, 0)
            time_span = time_span.Subtract(days_time_span)
        End If

        If time_span.Hours > 0 Then
            result = result & ", " & time_span.Hours.ToString() & " hours"
            Dim hours_time_span As New TimeSpan(0, time_span.Hours, 0, 0)
            time_span = time_span.Subtract(hours_time_span)
        End If

        If time_span.Minutes > 0 Then
            result = result & ", " & time_span.Minutes.ToString() & " minutes"
            Dim minutes_time_span As New TimeSpan(0, 0, time_span.Minutes, 0)
            time_span = time_span.Subtract(minutes_time_span)
        End If

        ' In whole-seconds mode, zero seconds are left out. Otherwise TotalSeconds of the
        ' remainder is always added, fraction included, even when it is 0.
        If whole_seconds Then
            If time_span.Seconds > 0 Then
                result = result & ", " & time_span.Seconds.ToString() & " seconds"
            End If
        Else
            ' Example: 2 minutes 3.5 seconds gives "2 minutes, 3.5 seconds" in this mode.
            result = result & ", " & time_span.TotalSeconds.ToString() & " seconds"
        End If

        ' Substring(2) removes the leading ", " from the first part.
        If result.Length > 0 Then result = result.Substring(2)
        If result.Length = 0 Then result = "0"

        Return result
    End Function


    ' Writes Reset to the unit
    Public Function Reset() As Boolean
        ' The cursor and the two group boxes are changed before the reset. On both outcomes, the
        ' method returns with them disabled and the wait cursor still set.
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.gbAALBE.Enabled = False
        frmMain.gbAAUBE.Enabled = False
        Dim TrueOrFalse As Boolean = False
        ' The monitor button is put back to its "Monitor" state first, because the reset ends any
        ' open-squelch monitoring.
        If frmMain.cmdMonitor.Text = "Open Squelch" Then
            frmMain.SetBackgroundColor(frmMain.cmdMonitor)
            frmMain.cmdMonitor.Text = "Monitor"
            frmMain.Refresh()
        End If
        ' A single try that expects 42 bytes within 2 seconds. If it fails, the result is False
        ' and TempRamChan is left unchanged.
        If SendCmd("*00" & Chr(13), 42, 2, 1) = False Then
            GoTo L1
        End If
        ' The 2-second pause after a good reply comes before TempRamChan is set to 0 and True is
        ' returned.
        Thread.Sleep(2000)
        TempRamChan = 0
        TrueOrFalse = True
L1:
        Return TrueOrFalse
    End Function

    ' Listen for the model
    Public Function ListenForModel(ByRef RType As Byte, _
                                ByRef Name As String, _
                                ByRef Rev As Single, _
                                ByRef mem_map_id As Integer) As Boolean
        ' Runs Read_FWVer and then Read_Model, stopping at the first failure. Each success adds 5
        ' to ProgressBar1. True means both succeeded.
        Dim TrueOrFalse As Boolean = False
        ' mem_map_id is zeroed on every call, whatever the outcome.
        mem_map_id = 0
        If Read_FWVer() = False Then
            GoTo L1
        End If
        frmMain.ProgressBar1.Value += 5
        ' Send Model Request
        If Read_Model() = False Then
            GoTo L1
        End If
        frmMain.ProgressBar1.Value += 5
        TrueOrFalse = True
L1:
        ListenForModel = TrueOrFalse
    End Function
    Public Function Read_FWVer() As Boolean
        Dim TrueOrFalse As Boolean = False
        ' Read Firmware Version - supports some older firmware versions.
        If SendCmd("*06" & Chr(13) & Chr(13), 16, 2, 3) = False Then
            ' A failed "*06" exchange ends the method with False, and "*91" is not sent.
            GoTo L1
        End If
        ' The result depends only on this first reply being longer than 6 characters. A failure of
        ' the later "*91" exchange does not turn a True into False.
        If Len(Echo) > 6 Then
            TrueOrFalse = True
            ' The firmware revision is the reply text from character 12 onward, converted
            ' implicitly to fwrev's type.
            fwrev = Mid(Echo, 12)
        End If
        Thread.Sleep(100)
        ' Read newer firmware rev and build version.
        If SendCmd("*91" & Chr(13), 9, 2, 3) = False Then
            GoTo L1
        End If
        ' The build text is taken from character 7 onward. A conversion error is caught and
        ' ignored, leaving fwBuild unchanged.
        If Len(Echo) > 9 Then
            Try
                fwBuild = Mid(Echo, 7)
            Catch ex As Exception

            End Try
        End If
        Thread.Sleep(100)
L1:
        Read_FWVer = TrueOrFalse
    End Function
    ''' <summary>
    ''' This reads three words at EEPROM addresses 4E, 50 and 52 into six model bytes. A reply too
    ''' short to hold a word gives False; otherwise the result is that of FindModel.
    ''' </summary>
    Public Function Read_Model() As Boolean
        ' Each reply is read from its end. The two hex digits starting 4 characters before the end
        ' go to the even index, and the pair starting 6 before the end goes to the odd index. Once
        ' a reply is too short, the bytes of later words keep their old values.
        Dim TrueOrFalse As Boolean = False
        'Listen for data response
        SendChar("*05004E" & Chr(13), 300)
        ' SendChar neither retries nor checks the reply; only this length test guards the Mid
        ' calls below.
        If Len(Echo) < 7 Then GoTo L1
        ' Example: a reply whose last seven characters are "3130" plus three more gives
        ' EEModelNum(0) = &H30 and EEModelNum(1) = &H31.
        EEModelNum(0) = hex2num(Mid(Echo, Len(Echo) - 4, 2))
        EEModelNum(1) = hex2num(Mid(Echo, Len(Echo) - 6, 2))

        ' Listen For Model Response
        SendChar("*050050" & Chr(13), 300)
        If Len(Echo) < 7 Then GoTo L1
        EEModelNum(2) = hex2num(Mid(Echo, Len(Echo) - 4, 2))
        EEModelNum(3) = hex2num(Mid(Echo, Len(Echo) - 6, 2))

        ' Listen For Model Response
        SendChar("*050052" & Chr(13), 300)
        If Len(Echo) < 7 Then GoTo L1
        EEModelNum(4) = hex2num(Mid(Echo, Len(Echo) - 4, 2))
        EEModelNum(5) = hex2num(Mid(Echo, Len(Echo) - 6, 2))

        ' FindModel also updates the form labels from the six bytes just read.
        If FindModel() = False Then
            GoTo L1
        End If
        TrueOrFalse = True
L1:
        Return TrueOrFalse
    End Function
    ''' <summary>
    ''' Decodes the six ASCII model bytes: byte 0 selects the series and VHF or UHF, byte 1 the band
    ''' letter, byte 2 the connector, byte 3 the IF bandwidth, and bytes 4 and 5 the power and
    ''' supply. It builds the model string, sets the form labels and FreqToolTipText, and returns
    ''' True.
    ''' </summary>
    Public Function FindModel() As Boolean
        ' The flag is cleared first so that only a high-power series-5 radio sets it again below.
        _965_Model = False
        Dim TrueOrFalse As Boolean
        ' Power Level
        Select Case EEModelNum(5)
            ' An "H" in byte 5 marks a high-power radio. This changes the model prefix and makes
            ' byte 4 unused.
            Case Asc("H")
                HighPower = True
            Case Else
                HighPower = False
        End Select
        ' Model keeps the raw series character, for example Asc("4") = 52.
        Model = EEModelNum(0)
        Dim StrModel As String

        ' Each series sets VHFmodel and a prefix that depends on HighPower, then appends the band
        ' letter from byte 1. A letter not listed for the series appends "?".
        Select Case EEModelNum(0)
            ' VHF
            Case Asc("1")
                VHFmodel = True
                ' 0 = 160   0-Band
                If HighPower Then
                    StrModel = "DTX-165-"
                Else
                    StrModel = "DTX-160-"
                End If
                Select Case EEModelNum(1)
                    Case Asc("0")
                        StrModel &= "0"
                        If HighPower Then
                            FreqToolTipText = "VHF 165 0-Band, "
                        Else
                            FreqToolTipText = "VHF 160 0-Band, "
                        End If
                    Case Else
                        StrModel &= "?"
                        If HighPower Then
                            FreqToolTipText = "VHF 165 ?-Band, "
                        Else
                            FreqToolTipText = "VHF 160 ?-Band, "
                        End If
                End Select
                ' VHF
            Case Asc("2")
                VHFmodel = True
                ' 0 = 260   0-Band
                If HighPower Then
                    StrModel = "DTX-265-"
                Else
                    StrModel = "DTX-260-"
                End If
                Select Case EEModelNum(1)
                    Case Asc("0")
                        StrModel &= "0"
                        If HighPower Then
                            FreqToolTipText = "VHF 265 0-Band, "
                        Else
                            FreqToolTipText = "VHF 260 0-Band, "
                        End If
                    Case Else
                        StrModel &= "?"
                        If HighPower Then
                            FreqToolTipText = "VHF 265 ?-Band, "
                        Else
                            FreqToolTipText = "VHF 260 ?-Band, "
                        End If
                End Select
                ' UHF
            Case Asc("3")
                VHFmodel = False
                ' 0 = 360   0-Band
                ' G = 360   G-Band
                ' M = 360   M-Band
                If HighPower Then
                    StrModel = "DTX-365-"
                Else
                    StrModel = "DTX-360-"
                End If
                Select Case EEModelNum(1)
                    Case Asc("0")
                        StrModel &= "0"
                        If HighPower Then
                            FreqToolTipText = "UHF 365 0-Band, "
                        Else
                            FreqToolTipText = "UHF 360 0-Band, "
                        End If
                    Case Asc("G")
                        StrModel &= "G"
                        If HighPower Then
                            FreqToolTipText = "UHF 365 G-Band, "
                        Else
                            FreqToolTipText = "UHF 360 G-Band, "
                        End If
                    Case Asc("M")
                        StrModel &= "M"
                        If HighPower Then
                            FreqToolTipText = "UHF 365 M-Band, "
                        Else
                            FreqToolTipText = "UHF 360 M-Band, "
                        End If
                    Case Else
                        StrModel &= "?"
                        If HighPower Then
                            FreqToolTipText = "UHF 365 ?-Band, "
                        Else
                            FreqToolTipText = "UHF 360 ?-Band, "
                        End If
                End Select
                ' UHF
            Case Asc("4")
                VHFmodel = False
                ' 0 = 460   0-Band
                ' G = 460   G-Band
                ' A = 460   A-Band
                ' B = 460   B-Band
                ' C = 460   C-Band
                ' T = 460   T-Band
                If HighPower Then
                    StrModel = "DTX-465-"
                Else
                    StrModel = "DTX-460-"
                End If
                Select Case EEModelNum(1)
                    Case Asc("0")
                        StrModel &= "0"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 0-Band, "
                        Else
                            FreqToolTipText = "UHF 460 0-Band, "
                        End If
                    Case Asc("G")
                        StrModel &= "G"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 G-Band, "
                        Else
                            FreqToolTipText = "UHF 460 G-Band, "
                        End If
                    Case Asc("A")
                        StrModel &= "A"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 A-Band, "
                        Else
                            FreqToolTipText = "UHF 460 A-Band, "
                        End If
                    Case Asc("B")
                        StrModel &= "B"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 B-Band, "
                        Else
                            FreqToolTipText = "UHF 460 B-Band, "
                        End If
                    Case Asc("C")
                        StrModel &= "C"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 C-Band, "
                        Else
                            FreqToolTipText = "UHF 460 C-Band, "
                        End If
                    Case Asc("T")
                        StrModel &= "T"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 T-Band, "
                        Else
                            FreqToolTipText = "UHF 460 T-Band, "
                        End If
                    Case Else
                        StrModel &= "?"
                        If HighPower Then
                            FreqToolTipText = "UHF 465 ?-Band, "
                        Else
                            FreqToolTipText = "UHF 460 ?-Band, "
                        End If
                End Select
                ' UHF
            Case Asc("5")
                ' Series 5 is UHF and accepts only band "0"; any other letter appends "?".
                VHFmodel = False
                If HighPower Then
                    StrModel = "DTX-965-"
                    _965_Model = True
                Else
                    StrModel = "DTX-960-"
                End If
                Select Case EEModelNum(1)
                    ' 0 = 960   0-Band
                    Case Asc("0")
                        StrModel &= "0"
                        If HighPower Then
                            FreqToolTipText = "UHF 965 0-Band, "
                            _965_Model = True
                        Else
                            FreqToolTipText = "UHF 960 0-Band, "
                        End If
                    Case Else
                        StrModel &= "?"
                        If HighPower Then
                            FreqToolTipText = "UHF 965 ?-Band, "
                            _965_Model = True
                        Else
                            FreqToolTipText = "UHF 960 ?-Band, "
                        End If
                End Select
            ' For an unknown series, the model string is just "?", while VHFmodel and
            ' FreqToolTipText keep their earlier values.
            Case Else
                StrModel = "?"
        End Select
        ' Type of Connector
        Select Case EEModelNum(2)
            ' The connector letter is appended. An unknown value appends "?" and blanks the label
            ' with spaces.
            Case Asc("M")
                frmMain.lblConnector.Text = "M Connector"
                StrModel &= "M"
            Case Asc("B")
                frmMain.lblConnector.Text = "BNC Connector"
                StrModel &= "B"
            Case Asc("S")
                frmMain.lblConnector.Text = "SMA Connector"
                StrModel &= "S"
            Case Else
                frmMain.lblConnector.Text = "             "
                StrModel &= "?"
        End Select
        '=================================================
        '================Bandwidth
        Select Case EEModelNum(3)
            ' The bandwidth letter is appended in the same way, with "?" and a blank label for
            ' unknown values.
            Case Asc("N")
                frmMain.lblIFBandwidth.Text = "Narrow"
                StrModel &= "N"
            Case Asc("W")
                frmMain.lblIFBandwidth.Text = "Wide"
                StrModel &= "W"
            Case Asc("S")
                frmMain.lblIFBandwidth.Text = "Super Narrow"
                StrModel &= "S"
            Case Else
                frmMain.lblIFBandwidth.Text = "             "
                StrModel &= "?"
        End Select
        '=================================================
        '================Power
        '================ Nonhigh Power Models only
        If HighPower = False Then
            ' Only non-high-power radios decode byte 4 as the power rating and byte 5 as the
            ' supply. Example: bytes "4","G","B","N","6","D" give the low-power series-4 prefix
            ' plus "GBN6D", with BNC, Narrow, 6 Watts and 7.5 VDC labels.
            Select Case EEModelNum(4)
                Case Asc("3")
                    frmMain.lblMaxPow.Text = "3 Watts"
                    StrModel &= "3"
                Case Asc("6")
                    frmMain.lblMaxPow.Text = "6 Watts"
                    StrModel &= "6"
                Case Asc("9")
                    frmMain.lblMaxPow.Text = "9 Watts"
                    StrModel &= "9"
                Case Else
                    frmMain.lblMaxPow.Text = "       "
                    StrModel &= "?"
            End Select
            '=================================================
            '================Supply Voltage
            Select Case EEModelNum(5)
                Case Asc("D")
                    frmMain.lblSupplyVolts.Text = "7.5 VDC"
                    StrModel &= "D"
                Case Asc("H")
                    frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
                    StrModel &= "H"
                Case Asc("I")
                    frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
                    StrModel &= "I"
                Case Asc("L")
                    frmMain.lblSupplyVolts.Text = "Unregulated"
                    StrModel &= "L"
                Case Else
                    frmMain.lblSupplyVolts.Text = "           "
                    StrModel &= "?"
            End Select
            '=================================================
            '================High Power Models set power here
        Else
            ' High-power radios get fixed supply and power labels and append nothing for bytes 4
            ' and 5.
            frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
            frmMain.lblMaxPow.Text = "30 Watts"
        End If

        ' When the application's company name matches this value, the decoded string is replaced
        ' by a fixed VHF or UHF model string. The connector and other labels set above stay as
        ' decoded.
        If Application.CompanyName = "RF Eltaro" Then
            If VHFmodel Then
                StrModel = "NL5000-VHF/HN-T"
            Else
                StrModel = "NL5000-UHF/HN-T"
            End If
        End If
        TrueOrFalse = True
        frmMain.lblModel.Text = "Model: " & StrModel
        frmMain.lblModel2.Text = StrModel
        ' The revision is formatted with at least two decimals, so 1.5 shows as "1.50".
        frmMain.lblFirmware.Text = Format((fwrev), "###.00#")
        frmMain.lblBuild.Text = fwBuild.ToString()
        FindModel = TrueOrFalse
    End Function
    ''' <summary>
    ''' Older decoding from two bit-packed bytes. Byte 0 bit 7 selects VHF or UHF, bits 0-2 the band
    ''' and its MHz range, bit 4 the connector and bit 6 the bandwidth. Byte 1 bit 2 selects the
    ''' prefix, bits 0-1 the power and bits 4-5 the supply. It returns True.
    ''' </summary>
    Public Function FindModelold() As Boolean
        Dim TrueOrFalse As Boolean
        Dim LoByteNum As Integer = EEModelNum(0)
        Dim HiByteNum As Integer = EEModelNum(1)
        Dim StrModel As String
        ' Example: byte 0 = &H80 and byte 1 = &H01 give UHF, band 0 at 400-420 MHz, BNC, Wide, 6
        ' Watts and 7.5 VDC, so the letters appended are "GBW6D".
        If (LoByteNum And &H80) = 0 Then
            VHFmodel = True
            If (HiByteNum And &H4) = 0 Then
                StrModel = "DTX-154-"
            Else
                StrModel = "DTX-254-"
            End If
        Else
            VHFmodel = False
            If (HiByteNum And &H4) = 0 Then
                StrModel = "DTX-454-"
            Else
                StrModel = "DTX-354-"
            End If
        End If
        ' Lo portion of Freq Range
        Select Case LoByteNum And &H7
            ' Band 0 depends on VHF or UHF and, for UHF, on byte 1 bit 2. Bands 1, 2, 4, 5 and 6
            ' use one fixed range, and values of 7 give 0 to 999 with "?".
            Case 0
                If VHFmodel = True Then
                    RadioData.ReadOnlys.RADFRQL = 136
                    RadioData.ReadOnlys.RADFRQH = 162
                Else
                    If (HiByteNum And &H4) = 0 Then
                        RadioData.ReadOnlys.RADFRQL = 400
                        RadioData.ReadOnlys.RADFRQH = 420
                    Else
                        RadioData.ReadOnlys.RADFRQL = 340
                        RadioData.ReadOnlys.RADFRQH = 360
                    End If
                End If
                StrModel &= "G"
            Case 1
                RadioData.ReadOnlys.RADFRQL = 420
                RadioData.ReadOnlys.RADFRQH = 440
                StrModel &= "A"
            Case 2
                RadioData.ReadOnlys.RADFRQL = 430
                RadioData.ReadOnlys.RADFRQH = 450
                StrModel &= "B"
            Case 3
                If VHFmodel = True Then
                    If (HiByteNum And &H4) = 0 Then
                        RadioData.ReadOnlys.RADFRQL = 148
                        RadioData.ReadOnlys.RADFRQH = 174
                    Else
                        RadioData.ReadOnlys.RADFRQL = 217
                        RadioData.ReadOnlys.RADFRQH = 245
                    End If
                Else
                    If (HiByteNum And &H4) = 0 Then
                        RadioData.ReadOnlys.RADFRQL = 450
                        RadioData.ReadOnlys.RADFRQH = 472
                    Else
                        RadioData.ReadOnlys.RADFRQL = 360
                        RadioData.ReadOnlys.RADFRQH = 380
                    End If
                End If
                StrModel &= "O"
            Case 4
                RadioData.ReadOnlys.RADFRQL = 470
                RadioData.ReadOnlys.RADFRQH = 490
                StrModel &= "C"
            Case 5
                RadioData.ReadOnlys.RADFRQL = 490
                RadioData.ReadOnlys.RADFRQH = 512
                StrModel &= "T"
            Case 6
                RadioData.ReadOnlys.RADFRQL = 380
                RadioData.ReadOnlys.RADFRQH = 400
                StrModel &= "M"
            Case Else
                RadioData.ReadOnlys.RADFRQL = 0
                RadioData.ReadOnlys.RADFRQH = 999
                StrModel &= "?"
        End Select
        ' Type of Connector
        If (LoByteNum And &H10) = 0 Then
            ' Only a clear bit 4 is recognised, as BNC; a set bit blanks the label and appends
            ' "?".
            frmMain.lblConnector.Text = "BNC Connector"
            StrModel &= "B"
        Else
            frmMain.lblConnector.Text = "             "
            StrModel &= "?"
        End If
        If (LoByteNum And &H40) = 0 Then
            frmMain.lblIFBandwidth.Text = "Wide"
            StrModel &= "W"
        Else
            frmMain.lblIFBandwidth.Text = "Narrow"
            StrModel &= "N"
        End If
        ' High byte first half-Power
        Select Case (HiByteNum And 3)
            ' All four values of the two power bits are handled, so a power letter is always
            ' appended.
            Case 0
                frmMain.lblMaxPow.Text = "3 Watts"
                StrModel &= "3"
            Case 1
                frmMain.lblMaxPow.Text = "6 Watts"
                StrModel &= "6"
            Case 2
                frmMain.lblMaxPow.Text = "10 Watts"
                StrModel &= "9"
            Case 3
                frmMain.lblMaxPow.Text = "5 Watts"
                StrModel &= "5"
        End Select
        ' High byte second half-supply voltage
        Select Case HiByteNum And &H30
            ' The supply value &H30 has no case. In that case the supply label keeps its earlier
            ' text and no supply letter is appended.
            Case 0
                frmMain.lblSupplyVolts.Text = "7.5 VDC"
                StrModel &= "D"
            Case &H10
                frmMain.lblSupplyVolts.Text = "Unregulated"
                StrModel &= "L"
            Case &H20
                frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
                StrModel &= "I"
        End Select
        TrueOrFalse = True
        frmMain.lblModel.Text = "Model: " & StrModel
        frmMain.lblModel2.Text = StrModel
        ' The range label is built from the band edges set by the band decoding above.
        frmMain.lblFreqRange.Text = RadioData.ReadOnlys.RADFRQL & " - " & RadioData.ReadOnlys.RADFRQH & " MHz"

        Return TrueOrFalse
    End Function
    ''' <summary>
    ''' Writes Out one character at a time and reads away whatever has arrived after each one except
    ''' the last. After the last character it waits waittime milliseconds and reads everything into
    ''' Echo.
    ''' </summary>
    Public Sub SendCharOld(ByVal Out As String, _
                             ByVal waittime As Integer)
        Dim i As Integer
        Dim echobuff(Len(Out) * 2) As Byte
        ' The per-character reads discard echoed input so that it does not mix with the final
        ' reply.
        For i = 1 To Len(Out) - 1
            frmMain.SerialPort1.Write(Mid(Out, i, 1))
            frmMain.SerialPort1.Read(echobuff, 0, frmMain.SerialPort1.BytesToRead)
        Next
        frmMain.SerialPort1.Write(Mid(Out, Len(Out), 1))
        ' The wait is the only way the reply is collected; there is no byte count or retry.
        Thread.Sleep(waittime)

        Dim bytes As Integer = frmMain.SerialPort1.BytesToRead
        ' ReDim gives bytes + 1 elements, and the loop below reads the extra last element too.
        ' Echo therefore ends with Chr(0) and is one character longer than the bytes received.
        ReDim echobuff(bytes)
        frmMain.SerialPort1.Read(echobuff, 0, bytes)
        Echo = Chr(echobuff(0))
        For i = 1 To bytes
            Echo &= Chr(echobuff(i))
        Next
    End Sub
    ' TxorRx specifies transmit/receive
    Public Function FreqSetting(ByVal TxOrRx As Integer, ByVal Freq As String)
        ' Converts a frequency in MHz to nine ASCII digits in Hz, stores them in the current
        ' channel's TX or RX columns, records them in FreqCh and sends them with "*09". The result
        ' is True only when the command got its reply. ChanIndex is 1-based and the channel index
        ' is 0-based.
        frmMain.Cursor = Cursors.WaitCursor
        Dim ChIndex As Integer = ChanIndex - 1
        FreqSetting = False
        ' Val decides between a real frequency and a cleared channel. Blank, zero or non-numeric
        ' text stores nine zeros, which the FreqCh gates in Save_Alingment_Data treat as False.
        If Val(Freq) <> 0 Then
            ' The text is converted, multiplied and turned back into text. Example: "450.125"
            ' becomes "450125000". Frequencies of at least 100 MHz give exactly nine digits.
            Freq = Freq * 1000000
        Else
            Freq = "000000000"
        End If
        ' Any nonzero TxOrRx selects the TX columns and a "t" in the command; zero selects RX and
        ' "r".
        If TxOrRx Then
            ' Columns 0-8 hold the TX digits in order, matching bytes 0-8 of the channel record in
            ' RadioDataToOutbuf.
            RadioData.ChanStruct(ChIndex, 0) = Asc(Left(Freq, 1))
            RadioData.ChanStruct(ChIndex, 1) = Asc(Mid(Freq, 2, 1))
            RadioData.ChanStruct(ChIndex, 2) = Asc(Mid(Freq, 3, 1))
            RadioData.ChanStruct(ChIndex, 3) = Asc(Mid(Freq, 4, 1))
            RadioData.ChanStruct(ChIndex, 4) = Asc(Mid(Freq, 5, 1))
            RadioData.ChanStruct(ChIndex, 5) = Asc(Mid(Freq, 6, 1))
            RadioData.ChanStruct(ChIndex, 6) = Asc(Mid(Freq, 7, 1))
            RadioData.ChanStruct(ChIndex, 7) = Asc(Mid(Freq, 8, 1))
            RadioData.ChanStruct(ChIndex, 8) = Asc(Right(Freq, 1))
            ' Example: TX 450.125 on ChanIndex 2 sends "*09450125000t1" plus CR, expecting 17
            ' bytes within 1 second and allowing three tries.
            FreqCh(ChIndex, DataArrayHandler.TX_Rx.TX) = Freq
            If SendCmd("*09" & Freq & "t" & CStr(ChIndex) & Chr(13), 17, 1) = False Then
                GoTo L1
            End If
        Else
            ' Columns 9-17 hold the RX digits, matching record bytes 9-17.
            RadioData.ChanStruct(ChIndex, 9) = Asc(Left(Freq, 1))
            RadioData.ChanStruct(ChIndex, 10) = Asc(Mid(Freq, 2, 1))
            RadioData.ChanStruct(ChIndex, 11) = Asc(Mid(Freq, 3, 1))
            RadioData.ChanStruct(ChIndex, 12) = Asc(Mid(Freq, 4, 1))
            RadioData.ChanStruct(ChIndex, 13) = Asc(Mid(Freq, 5, 1))
            RadioData.ChanStruct(ChIndex, 14) = Asc(Mid(Freq, 6, 1))
            RadioData.ChanStruct(ChIndex, 15) = Asc(Mid(Freq, 7, 1))
            RadioData.ChanStruct(ChIndex, 16) = Asc(Mid(Freq, 8, 1))
            RadioData.ChanStruct(ChIndex, 17) = Asc(Right(Freq, 1))
            FreqCh(ChIndex, DataArrayHandler.TX_Rx.RX) = Freq
            If SendCmd("*09" & Freq & "r" & CStr(ChIndex) & Chr(13), 17, 1) = False Then
                GoTo L1
            End If
        End If
        FreqSetting = True
        ' Bit &H400 marks a frequency change in the shared ChangesMade mask. It is set only after
        ' the radio answered.
        ChangesMade = ChangesMade Or &H400
L1:
    End Function
    ''' <summary>
    ''' Writes a hex string one byte at a time, starting from the string's end: the last two
    ''' characters go to address, the two before them to address + 1, and so on.
    ''' </summary>
    Public Sub RamWrite(ByVal address As Integer, ByVal data As String)
        Dim index As Integer
        Dim dat As String
        frmMain.Cursor = Cursors.WaitCursor
        ' A lone CR goes out first, before any write command.
        SendChar(vbCr, 100)
        ' The index is raised inside the loop as well as by Next, so it steps 1, 3, 5, and so on.
        For index = 0 To Len(data) - 1
            index = index + 1
            ' Example: data "AABB" with address 10 first sends "BB" to 10 (index 1 gives Mid(data,
            ' 3, 2)), then "AA" to 11 (index 3 gives Mid(data, 1, 2)).
            dat = Mid(data, Len(data) - index, 2)
            ' Each byte is sent as "*47", the address as four hex digits, then the two data
            ' characters and CR, with a 100 ms wait and no reply check.
            SendChar("*47" & formattedHexInt(address, 4) & dat & Chr(13), 100)
            address = address + 1
        Next
        frmMain.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sends the "*20" value command, then reads the byte at Address and writes it back with bit 7
    ''' set. The result is True only when the "*20" and "*47" exchanges both got their expected
    ''' replies and the read reply was long enough.
    ''' </summary>
    Public Function SendCmd20(ByVal Address As String, ByVal DevVal As String, ByVal ChIndex As Byte)
        SendCmd20 = False
        If SendCmd("*20" & DevVal & ChIndex & Chr(13), 11) = False Then
            GoTo L1
        End If
        ' The read reply is parsed like the model words: the two hex digits starting 4 characters
        ' before the end of Echo.
        SendChar("*05" & Address & Chr(13), 100)
        If Len(Echo) < 5 Then GoTo L1
        ' Example: a read byte of &H12 is written back as "92", because &H80 Or &H12 = &H92.
        Dim byte1 As Byte = hex2num(Mid(Echo, Len(Echo) - 4, 2))
        If SendCmd("*47" + Address + formattedHex(&H80 Or byte1, 2) & Chr(13), 10) = False Then
            GoTo L1
        End If
        SendCmd20 = True
L1:
    End Function
    ''' <summary>
    ''' Same three-step sequence as SendCmd20, but with the "*19" balance command first.
    ''' </summary>
    Public Function SendCmd19(ByVal Address As String, ByVal BalVal As String, ByVal ChIndex As Byte)
        SendCmd19 = False
        ' Note BalVal is Hex String and streams in LsB first
        If SendCmd("*19" & BalVal & ChIndex & Chr(13), 11) = False Then
            GoTo L1
        End If
        ' This reads the byte at Address so that the following "*47" can write it back with bit 7
        ' set, like SendCmd20.
        SendChar("*05" & Address & Chr(13), 100)
        If Len(Echo) < 5 Then GoTo L1
        Dim byte1 As Byte = hex2num(Mid(Echo, Len(Echo) - 4, 2))
        If SendCmd("*47" + Address + formattedHex(&H80 Or byte1, 2) & Chr(13), 10) = False Then
            GoTo L1
        End If
        SendCmd19 = True
L1:
    End Function
    ''' <summary>
    ''' This sends up to three times and keeps reading until BytesToRead has not grown for two
    ''' seconds. A try counts as good when at least Count bytes came and the text after the first
    ''' Count characters is not "Not". The result is True only when a try was good.
    ''' </summary>
    Public Function SendCmdDump(ByVal Out As String, ByVal Count As Integer, Optional ByVal WaitTime As Integer = 2) As Boolean
        Dim NowTime As Double
        Dim LoopCounter As Integer
        Dim i As Integer
        Dim InCount As Integer
        ' Unlike SendCmd, this has no fixed time limit and ends only when the reply stops growing.
        ' The WaitTime argument plays no part.
        Dim Success As Boolean = False, Happy As Boolean = True
        frmMain.Cursor = Cursors.WaitCursor
        ' Stale input is discarded so that the byte count below counts only this reply.
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Thread.Sleep(200)
        LoopCounter = 0
        Do
            ' The time and count of the last growth are reset on each try, so every try measures
            ' its own reply.
            Dim LastByteTime As Double = 0, lastcount As Integer = 0
            LoopCounter += 1
            frmMain.SerialPort1.Write(Out)
            Thread.Sleep(200)
            ' The loop ends once 2 seconds have passed since BytesToRead last grew. A steady
            ' stream of bytes therefore keeps it running.
            Do
                InCount = frmMain.SerialPort1.BytesToRead
                If InCount > lastcount Then
                    LastByteTime = DateAndTime.Timer
                    lastcount = InCount
                Else
                    ' NowTime changes only when no new bytes arrived in this pass.
                    NowTime = DateAndTime.Timer
                End If
            Loop Until NowTime > LastByteTime + 2
            ' The array has InCount + 1 elements, and the loop below reads the last one, which
            ' Read never fills. Echo therefore ends with Chr(0).
            Dim Inbuff(InCount) As Byte
            frmMain.SerialPort1.Read(Inbuff, 0, InCount)
            Echo = Chr(Inbuff(0))
            For i = 1 To InCount
                Echo &= Chr(Inbuff(i))
            Next
            ' Example: with Count = 1316, a reply of at least 1316 bytes whose characters
            ' 1317-1319 spell "Not" is rejected and retried, up to three tries.
            If InCount >= Count Then
                If Not (Mid(Echo, Count + 1, 3) = "Not") Then Success = True
            End If
        Loop Until LoopCounter >= 3 Or Success
        ' The final check uses only the last try's byte count, and both buffers are cleared on
        ' either outcome.
        If InCount >= Count Then
            ' Add in a sleep this solves the buffer overrun issue
            Thread.Sleep(50)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Happy = False
        End If
        SendCmdDump = Happy And Success
    End Function

    ' Supply expected number of bytes to return at end of transmission as Count
    ' The expected number of bytes as Count
    ' WaitTime in seconds
    ' LoopCount is the number of times the command is attempted before failing
    ' Returns True when a try returns the expected number of bytes without "Not" after them
    Public Function SendCmd(ByVal Out As String, _
                             Optional ByVal Count As Integer = 1, _
                             Optional ByVal WaitTime As Integer = 2, _
                             Optional ByVal LoopCount As Integer = 3) As Boolean
        Dim StartTime As Double
        Dim NowTime As Double
        Dim LoopCounter As Integer
        Dim i As Integer
        Dim InCount As Integer
        Dim Success As Boolean = False, Happy As Boolean = True
        ' The wait cursor is set here and not restored by this method.
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        LoopCounter = 0
        ' This polls without sleeping until Count bytes arrive or WaitTime seconds pass. A reply
        ' with "Not" right after the first Count characters causes another try, and fails the
        ' command when every try gets it.
        Do
            LoopCounter += 1
            frmMain.SerialPort1.Write(Out)
            ' The time limit restarts for each try. Each try waits for Count bytes or WaitTime
            ' seconds, whichever comes first.
            StartTime = DateAndTime.Timer
            Do
                InCount = frmMain.SerialPort1.BytesToRead
                NowTime = DateAndTime.Timer
            Loop Until InCount >= Count Or NowTime > StartTime + WaitTime
            ' As in SendCmdDump, the extra array element adds a trailing Chr(0) to Echo. With no
            ' bytes, Echo is just Chr(0).
            Dim Inbuff(InCount) As Byte
            frmMain.SerialPort1.Read(Inbuff, 0, InCount)
            Echo = Chr(Inbuff(0))
            For i = 1 To InCount
                Echo &= Chr(Inbuff(i))
            Next
            ' Example: Count = 17 and a 20-byte reply whose characters 18-20 spell "Not" count as
            ' a failed try.
            If InCount >= Count Then
                If Not (Mid(Echo, Count + 1, 3) = "Not") Then Success = True
            End If
        Loop Until LoopCounter >= LoopCount Or Success
        ' The result needs both a good try and, on the last try, at least Count bytes. Since the
        ' loop stops at the first good try, that try decides.
        If InCount >= Count Then
            ' Add in a sleep this solves the buffer overrun issue
            Thread.Sleep(50)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Happy = False
        End If
        SendCmd = Happy And Success
    End Function
    ''' <summary>
    ''' Same send, wait, retry and check logic as SendCmd, including the trailing Chr(0) in Echo,
    ''' but the cursor is not changed.
    ''' </summary>
    Public Function SendCmdKeepCursor(ByVal Out As String, _
                             Optional ByVal Count As Integer = 1, _
                             Optional ByVal WaitTime As Integer = 2, _
                             Optional ByVal LoopCount As Integer = 3) As Boolean

        Dim StartTime As Double
        Dim NowTime As Double
        Dim LoopCounter As Integer
        Dim i As Integer
        Dim InCount As Integer
        Dim Success As Boolean = False, Happy As Boolean = True
        ' Stale input is cleared before each command, so Echo holds only this command's reply.
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        LoopCounter = 0
        Do
            LoopCounter += 1
            frmMain.SerialPort1.Write(Out)
            StartTime = DateAndTime.Timer
            Do
                InCount = frmMain.SerialPort1.BytesToRead
                NowTime = DateAndTime.Timer
            Loop Until InCount >= Count Or NowTime > StartTime + WaitTime
            Dim Inbuff(InCount) As Byte
            frmMain.SerialPort1.Read(Inbuff, 0, InCount)
            Echo = Chr(Inbuff(0))
            For i = 1 To InCount
                Echo &= Chr(Inbuff(i))
            Next
            If InCount >= Count Then
                If Not (Mid(Echo, Count + 1, 3) = "Not") Then Success = True
            End If
        Loop Until LoopCounter >= LoopCount Or Success
        If InCount >= Count Then
            ' Add in a sleep this solves the buffer overrun issue
            Thread.Sleep(50)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Happy = False
        End If
        SendCmdKeepCursor = Happy And Success
    End Function
    ''' <summary>
    ''' A single write with a fixed wait and no retry or check. Echo gets whatever arrived within
    ''' waittime milliseconds, plus a trailing Chr(0) from the extra array element, and callers must
    ''' check its length themselves.
    ''' </summary>
    Public Sub SendChar(ByVal Out As String, _
                Optional ByVal waittime As Integer = 100)
        Dim i As Integer
        Dim bytes_To_read As Integer
        frmMain.Cursor = Cursors.WaitCursor
        ' Discarding first keeps replies from earlier commands out of Echo.
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write(Out)
        ' The reply is read only once, after this wait, so a slower reply is cut short.
        Thread.Sleep(waittime)
        bytes_To_read = frmMain.SerialPort1.BytesToRead
        ' The array holds bytes_To_read + 1 elements, so with no reply Echo is just Chr(0), of
        ' length 1.
        Dim Inbuff(bytes_To_read) As Byte
        frmMain.SerialPort1.Read(Inbuff, 0, bytes_To_read)
        If BootInProcess Then
            Echo = Chr(Inbuff(0))
            For i = 1 To bytes_To_read
                Echo &= Chr(Inbuff(i))
            Next
        Else
            Echo = Chr(Inbuff(0))
            For i = 1 To bytes_To_read
                Echo &= Chr(Inbuff(i))
            Next
        End If
        ' A short pause after reading, before the caller sends again.
        Thread.Sleep(50)
    End Sub
    ''' <summary>
    ''' Reopens SerialPort1 on COM port CurrComPort at 9600 baud, 8 data bits, no parity, one stop
    ''' bit, no handshake and DTR on. The result is False only when Open fails.
    ''' </summary>
    Public Function SetSerialPort() As Boolean
        ' An already open port is closed first, because these settings are applied to a closed
        ' port. A close error is only shown.
        If (frmMain.SerialPort1.IsOpen) Then
            Try
                frmMain.SerialPort1.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        SetSerialPort = True
        ' The port name has no space, for example "COM3". The combo box text set at the end has a
        ' space ("COM 3").
        frmMain.SerialPort1.PortName = "COM" & CStr(CurrComPort)
        frmMain.SerialPort1.BaudRate = 9600
        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.StopBits = IO.Ports.StopBits.One

        frmMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        ' On an open failure the port is closed again and the message is shown, so callers see
        ' only the False result.
        Try
            frmMain.SerialPort1.Open()
        Catch ex As Exception
            frmMain.SerialPort1.Close()
            MessageBox.Show(ex.Message)
            SetSerialPort = False
        Finally
            ' The combo box text is updated on both outcomes, even when the port did not open.
            frmMain.cbComPorts.Text = "COM " & CStr(CurrComPort)
        End Try
    End Function
End Module
