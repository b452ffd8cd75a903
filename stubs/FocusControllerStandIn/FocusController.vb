' Stand-in for the focus controller, a device that is not on these machines. It is not the
' device's firmware: it answers the commands that Focuser.vb sends, worked out from that file.
' It reads commands (":" + body + "#") on standard input and writes replies (hex digits + "#")
' on standard output; stubs/focus-controller.sh puts it behind a pseudo-terminal with socat.
' Its one argument is the temperature in degrees C (default 25.5).

Module FocusController
    Private Position As Double
    Private Target As Integer
    Private Moving As Boolean
    Private Light As Integer = &H80
    Private HalfStep As Boolean
    Private StepDelay As Integer = 2
    Private TemperatureHalfDegrees As Short
    Private ReadOnly Clock As Stopwatch = Stopwatch.StartNew()
    Private LastUpdate As Double

    Sub Main(ByVal args() As String)
        Dim celsius As Double = 25.5
        If args.Length > 0 Then celsius = Double.Parse(args(0), CultureInfo.InvariantCulture)
        TemperatureHalfDegrees = CShort(Math.Round(celsius * 2))
        Dim input = Console.OpenStandardInput()
        Dim output = Console.OpenStandardOutput()
        Dim body As System.Text.StringBuilder = Nothing
        Dim b As Integer = input.ReadByte()
        While b >= 0
            Dim c As Char = ChrW(b)
            If c = ":"c Then
                body = New System.Text.StringBuilder()
            ElseIf c = "#"c AndAlso body IsNot Nothing Then
                Dim reply As String = Answer(body.ToString())
                body = Nothing
                If reply IsNot Nothing Then
                    Dim bytes = System.Text.Encoding.ASCII.GetBytes(reply & "#")
                    output.Write(bytes, 0, bytes.Length)
                    output.Flush()
                End If
            ElseIf body IsNot Nothing Then
                body.Append(c)
            End If
            b = input.ReadByte()
        End While
    End Sub

    ''' <summary>Moves the position toward the target by the steps due since the last call.</summary>
    Private Sub Advance()
        Dim now As Double = Clock.Elapsed.TotalSeconds
        If Moving Then
            Dim stepsDue As Double = (now - LastUpdate) * 500 / Math.Max(StepDelay, 1)
            If Math.Abs(Target - Position) <= stepsDue Then
                Position = Target
                Moving = False
            Else
                Position += Math.Sign(Target - Position) * stepsDue
            End If
        End If
        LastUpdate = now
    End Sub

    Private Function Hex(ByVal body As String) As Integer
        Return Integer.Parse(body, NumberStyles.HexNumber)
    End Function

    ''' <summary>The reply to one command body, or Nothing for a command that gets none.</summary>
    Private Function Answer(ByVal body As String) As String
        Advance()
        Dim command As String = body.Substring(0, Math.Min(2, body.Length))
        Dim argument As String = body.Substring(command.Length)
        Try
            Select Case command
                Case "GT" : Return TemperatureHalfDegrees.ToString("X4")
                Case "GP" : Return CInt(Math.Floor(Position)).ToString("X4")
                Case "GI" : Return If(Moving, "01", "00")
                Case "GB" : Return Light.ToString("X2")
                Case "GH" : Return If(HalfStep, "FF", "00")
                Case "GD" : Return StepDelay.ToString("X2")
                Case "SB" : Light = Hex(argument)
                Case "SH" : HalfStep = True
                Case "SF" : HalfStep = False
                Case "SD" : StepDelay = Hex(argument)
                Case "SN" : Target = Hex(argument)
                Case "FG" : Moving = (Target <> CInt(Math.Floor(Position)))
                Case "FQ" : Moving = False : Position = Math.Floor(Position)
                Case "SP" : Position = Hex(argument)
            End Select
        Catch ex As FormatException
        End Try
        Return Nothing
    End Function
End Module
