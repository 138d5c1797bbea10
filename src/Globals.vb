''' <summary>
''' Holds the program-wide state and fixed values used by the radio programming code. These include
''' record layouts for radio data, model type codes, serial command codes and strings, byte offsets
''' into the radio's EEPROM and RAM images, flag bit positions, and the transfer buffers. Because it
''' is a Module, every field is Shared, so there is one copy that any form or routine can read or
''' overwrite, and nothing here controls the order of access. The module contains only declarations
''' and initializers, which run once when the module is first used; after that, values change only
''' when other code assigns them.
''' </summary>
Module Globals

    ''' <summary>
    ''' Groups a port number, a code string and a model name into one value. The module also
    ''' declares separate CurrComPort, CurrFingerCode and ModelName fields, which are distinct
    ''' storage and do not change when IniData is assigned.
    ''' </summary>
    Public Structure IniDataStructure
        Public CurrComPort As Integer
        Public CurrFingerCode As String
        Public ModelName As String
    End Structure
    ''' <summary>
    ''' Future and Buf are array references, so copying a value of this structure shares the same
    ''' arrays rather than duplicating their bytes; both are Nothing until assigned.
    ''' </summary>
    Public Structure RadioDataStructure
        Public FileID As String
        Public RadioType As Byte
        Public ModelName As String
        Public fwrev As Single
        Public Future As Byte()
        Public BufLen As Integer
        Public Buf() As Byte
    End Structure
    ''' <summary>
    ''' Has the same fields as RadioDataStructure but is a separate type, so a value cannot be
    ''' assigned between the two without copying field by field; DestRadio and SourceRadio2 use this
    ''' type, while SourceRadio uses the other.
    ''' </summary>
    Public Structure Radio2DataStructure
        Public FileID As String
        Public RadioType As Byte
        Public ModelName As String
        Public fwrev As Single
        Public Future As Byte()
        Public BufLen As Integer
        Public Buf() As Byte
    End Structure
    ''' <summary>
    ''' Describes one entry of RadioList; the module also has standalone fields of the same kinds
    ''' (MaxChans, EepromBytes, MemMapId, FamilyType and others), and these are not linked to any
    ''' entry.
    ''' </summary>
    Public Structure RadioListItemType
        Public DefNamePref As String
        Public ModelDescription As String
        Public Name As String
        Public fwrev As Single
        Public ID_Num As Integer
        Public RadioType As Byte
        Public ModelInfo As Integer
        Public Band As Integer
        Public MaxChan As Integer
        Public NFreqTable As Integer
        Public EepromBytes As Integer
        Public MemMapId As Integer
        Public FamilyType As Byte
        Public Compand As Byte
        Public ProcType As Byte
        Public DTMF_Enc As Boolean
        Public TwoTone_Enc As Boolean
        Public HiPWR As Boolean
    End Structure

    ''' <summary>
    ''' These switches start False; since module fields are Shared, changing one affects every
    ''' caller for the rest of the run.
    ''' </summary>
    Public debugEn As Boolean = False
    Public AlignExtrasEn As Boolean = False
    Public UsageEn As Boolean = False
    Public ReadFileOnly As Boolean = False
    ''' <summary>
    ''' Upper bound 6 gives seven bytes, indexes 0 through 6.
    ''' </summary>
    Public EEModelNum(6) As Byte
    ''' <summary>
    ''' Upper bounds 8 and 2 make a 9 by 3 table of Long values.
    ''' </summary>
    Public FreqCh(8, 2) As Long
    Public Preload As Boolean = False
    Public HighPower As Boolean = False
    Public _965_Model As Boolean = False

    ''' <summary>
    ''' Each dialog is a single shared instance created when the module initializes, so settings
    ''' left by one caller, such as FileName or Filter, are still present for the next.
    ''' </summary>
    Public open_RDF_FileDialog As New OpenFileDialog
    Public open_HEXFileDialog As New OpenFileDialog
    Public Save_RDF_FileDialog As New SaveFileDialog

    'Media path
    Public MyPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTXP2_PCPS"

    Public Const BD_PW As String = "BD_PASSWORD_PLACEHOLDER"
    Public LastPW As String
    Public StoredPW As String
    Public fwrev As Single
    Public fwBuild As Single
    Public RadioType As Byte
    ''' <summary>
    ''' Type codes declared without As take Integer from their literals; the list mixes hex and
    ''' decimal, so PBS446X is &amp;H10, which is 16, after SST444X at 15 and before RQX456 at 18.
    ''' </summary>
    Public Const SST454 = &H1
    Public Const RTX454 = &H2
    Public Const JMX444 = &H3
    Public Const JMX141 = &H4
    Public Const SST444 = &H5
    Public Const SST444D = &H6
    Public Const JMX141D = &H7
    Public Const PBS446D = &H9
    Public Const JMX141X = 14
    Public Const SST444X = 15
    Public Const PBS446X = &H10
    Public Const RQX456 = 18
    Public Const RQX457 = 20
    Public Const RQT151_451 = 32
    Public MemMapId As Integer
    ''' <summary>
    ''' Wide is 0, so an Integer left at its default value compares equal to Wide.
    ''' </summary>
    Public Const Narrow = 1
    Public Const Wide = 0
    ''' <summary>
    ''' START_OF_DATA and END_OF_DATA bound the transfer buffers: inBuf, inBuf2 and outBuf use
    ''' END_OF_DATA as their upper bound, so each holds 6145 bytes, offsets 0 through 6144
    ''' inclusive.
    ''' </summary>
    Public Const START_OF_DATA = 0
    Public Const END_OF_DATA = 6144
    Public Const RQTV3201 = 50
    Public ModelName As String
    Public VHFmodel As Boolean
    Public HiPwr As Boolean
    Public TwoToneEncode As Boolean
    Public DTMFEncode As Boolean
    Public SelCallEncode As Boolean
    Public NChanfixed As Boolean
    Public MessagesEN As Boolean
    Public Compand As Byte
    Public PWR_adj As Byte
    Public ProcStructure As Byte
    Public FamilyStructure As Byte
    Public N_Table_Freqs As Integer
    Public EepromBytes As Integer
    Public MaxChans As Integer
    Public ModelDescription As String
    Public Model As Byte
    Public ProcType As Byte
    Public FamilyType As Byte
    Public FileName As String
    Public ChanIndex As Integer
    Public OldValue As String
    Public TempRamChan As Byte
    Public AdjRXFreq As Boolean
    Public FreqToolTipText As String
    Public CustModBAL As Byte
    Public CustDev As Byte
    Public LastChannel As Integer
    Public IniData As IniDataStructure
    Public SourceRadio As RadioDataStructure
    Public DestRadio As Radio2DataStructure
    Public SourceRadio2 As Radio2DataStructure
    Public SearchResult As Integer
    Public outBufCtr As Integer
    Public MyFileName As String
    Public Cmd As String
    Public TermCmd As String
    Public EEString As String
    Public address As Integer
    Public EndofSRecord As Integer
    Public EndofPLRecord As Integer

    ''' <summary>
    ''' Numeric command codes run from 0 to 9 with 4 to 6 unassigned; Nack is 0, so a zeroed byte
    ''' compares equal to Command_Nack.
    ''' </summary>
    Public Const Command_Nack As Integer = &H0
    Public Const Command_Ack As Integer = &H1
    Public Const Command_Read_PM As Integer = &H2
    Public Const Command_Write_PM As Integer = &H3
    Public Const Command_Write_CM As Integer = &H7
    Public Const Command_Reset As Integer = &H8
    Public Const Command_Read_ID As Integer = &H9

    'Read/Write Command Strings
    Public Const cmd_Reset As Integer = 0
    ''' <summary>
    ''' Unlike the read commands below, these two strings carry no trailing carriage return, so a
    ''' terminator is not part of these constants.
    ''' </summary>
    Public Const cmd_Wrt_RAM_wRst As String = "*02"
    Public Const cmd_Wrt_RAM_w47 As String = "*47"
    ''' <summary>
    ''' cmd_Rd_EE and cmd_Reset are Integer values, unlike the surrounding string commands.
    ''' </summary>
    Public Const cmd_Rd_EE As Integer = 3
    Public Const cmd_Rd_RAM As String = "*05"
    ''' <summary>
    ''' Each of these ends in vbCr, so the constant is already a terminated command.
    ''' </summary>
    Public Const cmd_Rd_Firm As String = "*06" & vbCr
    Public Const cmd_Rd_Build As String = "*91" & vbCr
    Public Const cmd_Rd_Model As String = "*07" & vbCr
    Public Const cmd_Dmp_EE_Term As String = "*08" & vbCr
    Public Const cmd_Dmp_RadioUsage As String = "*89" & vbCr
    ''' <summary>
    ''' These alignment codes are adjacent: &amp;HEA is 234 and &amp;HEB is 235.
    ''' </summary>
    Public Const cmd_Save_Align As Integer = &HEA
    Public Const cmd_Cancel_Align As Integer = &HEB
    'EEPROM Emulation
    Public Const StROMFlags As Integer = 0
    Public Const StROMFlags1 As Integer = 2
    Public Const ROMRedLedCntl As Integer = 4
    Public Const ROMGreenLedCntl As Integer = 6
    Public Const EETXTOUT As Integer = 22
    ''' <summary>
    ''' EEFREQLOW and EEFREQHI are 4 apart, while AFREQ1 to AFREQ3 step by 3 (44, 47, 50); EE_ABAL
    ''' follows AFREQ3 by 4.
    ''' </summary>
    Public Const EEFREQLOW As Integer = 24
    Public Const EEFREQHI As Integer = 28
    Public Const AFREQ1 As Integer = 44
    Public Const AFREQ2 As Integer = 47
    Public Const AFREQ3 As Integer = 50
    Public Const EE_ABAL As Integer = 54
    Public Const EE_ADEV As Integer = 60
    Public Const EE_PwrTblPwrLvl As Integer = 1018
    Public Const EE_PwrTblPot As Integer = 1044

    Public Const EE_PwrTblFreq As Integer = 1110

    Public Const Ram_COMNLOPWR As Integer = 1130
    Public Const Ram_COMNHIPWR As Integer = 1132

    ''' <summary>
    ''' The two RAM offsets are 4 bytes apart; the module's CD_CAL_LOW and CD_CAL_HI copies are
    ''' Single values.
    ''' </summary>
    Public Const Ram_CD_CAL_LOW As Integer = 1166
    Public Const Ram_CD_CAL_HI As Integer = 1170
    Public Const ROMRX_Offset As Integer = 10
    Public Const ROMTX_Offset As Integer = 1176
    Public Const EE_SQwPwrSvr_En As Integer = 1184


    Public Const EEChanStart As Integer = 136
    Public Const EE_TXFreqTrimOffset As Integer = 48
    Public Const EE_RXFreqTrimOffset As Integer = 50
    Public Const EE_ModBalOffset As Integer = 52
    Public Const EE_DeviationOffset As Integer = 54
    Public Const EE_AuxInGainOffset As Integer = 56
    Public Const EE_AuxOutGainOffset As Integer = 60
    Public Const EE_AfPaGainOffset As Integer = 64
    Public Const EE_PowLowOffset As Integer = 66
    Public Const EE_PowHiOffset As Integer = 68
    Public Const EE_PowILowOffset As Integer = 70
    Public Const EE_PowIHiOffset As Integer = 72
    ''' <summary>
    ''' EE_CarDetOffOffset is declared first but sits above EE_CarDetOnOffset (76 versus 74), so go
    ''' by the names, not the declaration order, when walking this block.
    ''' </summary>
    Public Const EE_CarDetOffOffset As Integer = 76
    Public Const EE_CarDetOnOffset As Integer = 74
    Public Const EE_ChanBandWidthOffset As Integer = 78
    Public Const EEFLAG1 As Integer = 0
    Public Const EEFLAG2 As Integer = 1
    Public Const EEFLAG3 As Integer = 2
    Public Const EEFLAG5 As Integer = 17
    ''' <summary>
    ''' AFREQ1_ through EE_ADEV_ step by 3 (19, 22, 25, 28, 31); they are a separate set of offsets
    ''' from the unsuffixed AFREQ and EE_ABAL names above.
    ''' </summary>
    Public Const AFREQ1_ As Integer = 19
    Public Const AFREQ2_ As Integer = 22
    Public Const AFREQ3_ As Integer = 25
    Public Const EE_ABAL_ As Integer = 28
    Public Const EE_ADEV_ As Integer = 31
    Public Const SNUM As Integer = 39
    ''' <summary>
    ''' TxFreqArray and RxFreqArray are 72 bytes apart, and RxFreqArray is also 72 below
    ''' EE_TXFrequencyTrim_.
    ''' </summary>
    Public Const TxFreqArray As Integer = 86 'each chan holds 1 freq long
    Public Const RxFreqArray As Integer = 158 'each chan holds 1 freq long
    ''' <summary>
    ''' From here the offsets step by 8 (230, 238, 246, 254), jump 16 to EE_TXGain at 270, then step
    ''' by 8 again through EETXTOUTArray at 326.
    ''' </summary>
    Public Const EE_TXFrequencyTrim_ As Integer = 230
    Public Const EE_RXFrequencyTrim_ As Integer = 238
    Public Const EE_ModBalTrim_ As Integer = 246
    Public Const EE_Deviation_ As Integer = 254
    Public Const EE_TXGain As Integer = 270
    Public Const EE_RXGain As Integer = 278
    Public Const EE_AudioPAGain As Integer = 286
    Public Const EE_HiPower As Integer = 294

    Public Const EE_LowPower As Integer = 302
    Public Const EE_LowSqSet As Integer = 310
    Public Const EE_UpSqSet As Integer = 318
    Public Const EETXTOUTArray As Integer = 326

    Public Const Ram_Password As Integer = 296

    ''' <summary>
    ''' Flash commands count down from &amp;HFF to &amp;HFB (255 to 251), above the alignment codes.
    ''' </summary>
    Public Const cmd_Rd_Flash As Integer = &HFF
    Public Const cmd_Wrt_Flash As Integer = &HFE  'erase and write at the same time
    Public Const cmd_Set_Addr_Flash As Integer = &HFD
    Public Const cmd_Calc_Checksum As Integer = &HFC
    Public Const cmd_Bulk_Erase As Integer = &HFB


    ''' <summary>
    ''' These are character sets for checking typed text. IDstr2 adds a period to the digits, IDstr3
    ''' a hyphen and IDstr4 both; DTMFstr holds the sixteen DTMF keypad symbols, and Tonestr omits
    ''' 0.
    ''' </summary>
    Public Const Tonestr As String = "123456789"
    Public Const IDstr As String = "0123456789"
    Public Const IDstr2 As String = "0123456789."
    Public Const IDstr3 As String = "0123456789-"
    Public Const IDstr4 As String = "0123456789.-"
    Public Const DTMFstr As String = "0123456789*#ABCD"
    ''' <summary>
    ''' WIDNCNT to WIDRDFLAG are four consecutive values, 99 through 102.
    ''' </summary>
    Public Const WIDNCNT As Integer = 99
    Public Const WIDADDHI As Integer = 100
    Public Const WIDADDLO As Integer = 101
    Public Const WIDRDFLAG As Integer = 102

    ''' <summary>
    ''' RadioListSize is an upper bound, so RadioList holds three entries, indexes 0 to 2.
    ''' </summary>
    Public Const RadioListSize As Integer = 2
    Public RadioList(RadioListSize) As RadioListItemType

    ''' <summary>
    ''' Upper bound 256 gives 257 slots.
    ''' </summary>
    Public AvComPorts(256) As String
    Public inBuf(END_OF_DATA) As Byte
    Public inBuf2(END_OF_DATA) As Byte
    Public outBuf(END_OF_DATA) As Byte
    Public OutMessage As String
    Public InMessage As String
    Public MessageRecd As Boolean
    Public MessageSent As Boolean
    Public SerialError As Boolean
    Public LowControl As Boolean
    Public AFreqHigh As Long
    Public AFreqLow As Long
    Public Hold As Boolean
    Public Echo As String
    Public Echo2 As String
    Public Echo3 As String
    Public comavail As Boolean
    Public CurrComPort As Integer
    Public CurrFingerCode As String

    ''' <summary>
    ''' TX is -1, the Integer value of True in Visual Basic, and RX is 0, the value of False, so
    ''' CInt of a Boolean transmit flag yields TX or RX directly.
    ''' </summary>
    Public Const RX As Integer = 0
    Public Const TX As Integer = -1
    Public Const REF6_25 As String = "860242"
    Public Const REF5_0 As String = "8602D2"
    Public Const REF2_5 As String = "8605A2"
    Public Const UHF_BAND As Integer = 1
    Public Const VHF_BAND As Integer = 0
    Public Const JM32 As Integer = 3
    Public Const NTABS As Integer = 14
    Public Const NTABS2 As Integer = 28
    Public Const NTABS3 As Integer = 25
    Public Const NTABS4 As Integer = 55
    Public BootInProcess As Boolean = False
    Public strarg As String = ""

    ''' <summary>
    ''' SrecPreLoad and Srec_image share the shape 45001 by 4, so a row index in one addresses the
    ''' matching row in the other.
    ''' </summary>
    Public SrecPreLoad(45000, 3) As Byte
    Public Srec_image(45000, 3) As Byte
    Public Reading As Boolean
    Public ChangesMade As Integer
    Public ProgBar1Num As Integer
    Public CompLocation As String
    Public PwrTblFreqIndex As Short
    Public PwrTblPwrLvlIndex As Short
    ''' <summary>
    ''' PwrTblFreq has 6 entries and PwrTblPwrLvl has 14, matching the 6 by 14 shape of PwrTblPot,
    ''' so PwrTblPot(f, p) lines up with PwrTblFreq(f) and PwrTblPwrLvl(p).
    ''' </summary>
    Public PwrTblFreq(5) As String
    Public PwrTblPwrLvl(13) As Double
    Public PwrTblPot(5, 13) As Integer
    Public EEPROM As String
    Public EECFG As String
    Public LastFreq As Short
    Public LastPower As Short
    Public tcAlignIndex As Short

    Public EEFLAG1M As Integer
    Public EEFLAG2M As Integer
    Public EEFLAG3M As Integer
    Public EEFLAG5M As Integer
    ''' <summary>
    ''' Splash starts True, unlike the other switches in this module.
    ''' </summary>
    Public Splash As Boolean = True

    Public Password As String
    Public RangeHigh As Integer
    Public RangeLow As Integer


    Public CD_CAL_LOW As Single
    Public CD_CAL_HI As Single
    Public EEFlag1_0 As Byte
    'EEFLAG1
    Public Const RFLAG1 As Integer = 149 'ram location
    ''' <summary>
    ''' Each flag is a pair: the FB constant is a bit position from 0 to 7, and the FW constant is
    ''' the RAM byte holding it, always one of RFLAG1 to RFLAG6. As a shift-based mask, bit 2 gives
    ''' 1 &lt;&lt; 2 = 4.
    ''' </summary>
    Public Const TXACTFB As Integer = 0  'binary location
    Public Const TXACTFW As Integer = RFLAG1  'word location
    'EEFLAG2
    Public Const RFLAG2 As Integer = 150 'ram location
    Public Const RXACTFB As Integer = 7  'binary location
    Public Const RXACTFW As Integer = RFLAG2  'word location
    'EEFLAG3

    Public Const RFLAG3 As Integer = 151 'ram location
    Public Const SPTTFB As Integer = 6  'binary location
    Public Const SPTTFW As Integer = RFLAG3  'word location
    'EEFLAG4
    Public Const RFLAG4 As Integer = 152 'ram location
    Public Const PLLFB As Integer = 3  'binary location
    Public Const PLLFW As Integer = RFLAG4  'word location
    Public Const SUFB As Integer = 2  'binary location
    Public Const SUFW As Integer = RFLAG4  'word location
    Public Const CSNFB As Integer = 1  'binary location
    Public Const CSNFW As Integer = RFLAG4  'word location
    Public Const EEFB As Integer = 0  'binary location
    Public Const EEFW As Integer = RFLAG4  'word location
    'EEFLAG5
    Public Const RFLAG5 As Integer = 153 'ram location
    ''' <summary>
    ''' RFLAG5 carries six flags at bits 7, 6, 5, 4, 2 and 1; bits 3 and 0 have no constant here.
    ''' </summary>
    Public Const PUTCHANFB As Integer = 7  'binary location
    Public Const PUTCHANFW As Integer = RFLAG5  'word location
    Public Const PUTTXDAFB As Integer = 6  'binary location
    Public Const PUTTXDAFW As Integer = RFLAG5  'word location
    Public Const GETCHANFB As Integer = 5  'binary location
    Public Const GETCHANFW As Integer = RFLAG5  'word location
    Public Const RXFRADJFB As Integer = 4  'binary location
    Public Const RXFRADJFW As Integer = RFLAG5  'word location
    Public Const PLL2FB As Integer = 2  'binary location
    Public Const PLL2FW As Integer = RFLAG5  'word location
    Public Const RXFRQFB As Integer = 1  'binary location
    Public Const RXFRQFW As Integer = RFLAG5  'word location
    ''' <summary>
    ''' BAL through DEV are consecutive addresses 155 to 161, directly after RFLAG5 at 153, with 154
    ''' unnamed.
    ''' </summary>
    Public Const BAL As Integer = 155
    Public Const TXFR As Integer = 156
    Public Const RXFR As Integer = 157
    Public Const RXGN As Integer = 158
    Public Const ARXGN As Integer = 159
    Public Const ATXGN As Integer = 160
    Public Const DEV As Integer = 161
    Public Const ATECHNL As Integer = 201

    ''' <summary>
    ''' RFLAG6 at 208 is not contiguous with RFLAG1 to RFLAG5 (149 to 153).
    ''' </summary>
    Public Const RFLAG6 As Integer = 208
    Public Const DIGPOTFB As Integer = 7  'bit location
    Public Const DIGPOTFW As Integer = RFLAG6  'word location

    Public EEFlag1_1 As Byte
    'EEFLAG3
    Public RNET_Enabled As Boolean
    Public Mic_Muted As Boolean
    Public MicGain As Boolean
    Public CTSPol As Boolean
    Public RXDef_En As Boolean
    Public Audio_PA_En As Boolean
    Public RX_Desc_Coup As Boolean
    Public TX_PreEmph_En As Boolean
    Public RX_SQ_En As Boolean
    Public SQwPwrSvr_En As Boolean
    Public BCLO_En As Boolean
    Public CarDetPolOut As Boolean
    Public PTT_Pol As Boolean
    Public MonInputPol As Boolean
    Public TX_Aud_In_Mute_En As Boolean
    Public RX_Aud_Out_Mute_En As Boolean

    Public EEFlag2_0 As Byte
    'EEFLAG4
    Public HPF_250 As Boolean
    Public TX_DC_Coup As Boolean
    Public TempShutDnDis As Boolean
    Public EEFlag2_1 As Byte

    Public EEFlag3W As Byte
    'EEFLAG5

    Public CSN_HiLo_Power As Boolean
    Public RSSI_En As Boolean
    Public TX_ClipFilt_EN As Boolean
    Public RX_Audio_En As Boolean
    Public full_restore As Boolean
    Public Restore As Boolean
    Public EEFlag5W As Byte

    Public TX_TimeOut As Byte
    Public RedLedCntl As Byte
    Public GreenLedCntl As Byte
    Public RX_Offset As Integer
    Public TX_Offset As Integer
    ''' <summary>
    ''' These usage counters are held as String, not numbers, so arithmetic on them needs an
    ''' explicit conversion.
    ''' </summary>
    Public RadioOnTime As String
    Public Total_TX_Time As String
    Public NumofPTTs As String
    Public MaxTemp As String
    Public MinTemp As String
    Public TimeOver75 As String
    Public TimeOverFBTemp As String
    Public TOT_Act As String
    Public RXSynthOOL As String
    Public TXSynthOOL As String
    Public TimesTurnOn As String
    Public TimesTurnOff As String
    ''' <summary>
    ''' Upper bound 52 gives 53 bytes.
    ''' </summary>
    Public JMX141QcTbl(52) As Byte
End Module
