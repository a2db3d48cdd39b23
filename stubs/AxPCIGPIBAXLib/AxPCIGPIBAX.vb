' Stand-in for the PCI-GPIB board's ActiveX control and the SC-7206 counter on its bus.
' Not the real driver: there is no board, no counter and no COM here. One simulated counter
' answers at GPIB address 7 from its own state. Settings (environment variables, read when used):
'   SC7206_INPUT     readings of the input signal, separated by spaces, taken in turn by MEAS? XNOW
'   SC7206_SELFTEST  1 makes *TST? answer 1 (failed); otherwise it answers 0
' Every call returns 0 when it worked and non-zero when it did not.

Public Class AxPCIGPIBAX
    Inherits Control
    Implements ISupportInitialize

    Private Const CounterAddress As String = "7"
    Private Const TimeoutStatus As Integer = 1

    Private func As String = "FINA"
    Private gateTime As Double = 0.1
    Private reply As String
    Private inputIndex As Integer

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Function gpinit(ByVal myAddress As Integer, ByVal option1 As Integer, ByVal option2 As Integer) As Integer
        reply = Nothing
        Return 0
    End Function

    Public Function gpcli() As Integer
        Return 0
    End Function

    Public Function gpren() As Integer
        Return 0
    End Function

    Public Function gptmout(ByVal time As Integer) As Integer
        Return 0
    End Function

    Public Function gpwait(ByVal time As Integer) As Integer
        Return 0
    End Function

    Public Function gpllo() As Integer
        Return 0
    End Function

    Public Function gplcl(ByVal address As String) As Integer
        Return 0
    End Function

    Public Function gpclr(ByVal address As String) As Integer
        If Not Answers(address) Then Return TimeoutStatus
        reply = Nothing
        Return 0
    End Function

    Public Function gpwrt(ByVal address As String, ByVal text As String) As Integer
        If Not Answers(address) Then Return TimeoutStatus
        Dim parts As String() = text.Split(New Char() {" "c}, 2)
        Dim argument As String = If(parts.Length > 1, parts(1), "")
        reply = Nothing
        Select Case parts(0)
            Case ":FUNC"
                func = argument
            Case ":FUNC?"
                reply = func
            Case ":GATE:TIME"
                gateTime = Double.Parse(argument, CultureInfo.InvariantCulture)
            Case ":GATE:TIME?"
                reply = ExponentForm(gateTime)
            Case "*TST?"
                reply = If(Environment.GetEnvironmentVariable("SC7206_SELFTEST") = "1", "1", "0")
            Case "MEAS?"
                reply = NextReading()
        End Select
        Return 0
    End Function

    Public Function gpred(ByVal address As String, ByRef text As String, ByVal length As Integer) As Integer
        If Not Answers(address) OrElse reply Is Nothing Then Return TimeoutStatus
        text = If(reply.Length > length, reply.Substring(0, length), reply)
        reply = Nothing
        Return 0
    End Function

    Private Shared Function Answers(ByVal address As String) As Boolean
        Return Trim(address) = CounterAddress
    End Function

    ' +1E-1 for 0.1, +1E+0 for 1, +1E+1 for 10.
    Private Shared Function ExponentForm(ByVal value As Double) As String
        Dim exponent As Integer = CInt(Math.Floor(Math.Log10(value)))
        Dim mantissa As Double = value / Math.Pow(10, exponent)
        Return "+" & mantissa.ToString("0.######", CultureInfo.InvariantCulture) & "E" & exponent.ToString("+0;-0", CultureInfo.InvariantCulture)
    End Function

    Private Function NextReading() As String
        Dim readings As String() = (If(Environment.GetEnvironmentVariable("SC7206_INPUT"), "")).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If readings.Length = 0 Then Return Nothing
        Dim reading As String = readings(inputIndex Mod readings.Length)
        inputIndex += 1
        Return reading
    End Function
End Class
