Module Module1

    ' Wrapper Functions Interrupt Constants Declarations
    Public Const EVENT_INTERRUPT As Short = 1
    ''' <summary>
    ''' Event, stop and error values 1, 4 and 8 each occupy a separate bit.
    ''' </summary>
    Public Const STOP_INTERRUPT As Short = 4
    Public Const ERROR_INTERRUPT As Short = 8

    '   Standard Commands for Programmable Instrument (SCPI) Interrupt Constants
    Public Const ENABLE_SRQ_INTERRUPT As Short = 1
    Public Const DISABLE_SRQ_INTERRUPT As Short = 0

    Public MyGpibAdrs As Short
    Public GpAdrsBuf As String
    Public Status As Short

End Module
