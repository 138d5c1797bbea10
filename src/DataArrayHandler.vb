Public Class DataArrayHandler

    ''' <summary>
    ''' The column of FreqCh that holds a channel's TX or RX frequency.
    ''' </summary>
    Public Enum TX_Rx
        TX = 0
        RX = 1
    End Enum

End Class
