''' <summary>What the window does through the focus controller, each test against a fresh stand-in.</summary>
Public Class ControllerTests
    Public Sub New()
        RestartController()
    End Sub

    ''' <summary>
    ''' Searches nested controls too and takes the first match; a name with no match throws on the
    ''' empty array.
    ''' </summary>
    Private Function Text(ByVal window As Form, ByVal name As String) As String
        Return window.Controls.Find(name, True)(0).Text
    End Function

    <Fact>
    Public Sub ConnectReadsTheControllerAndDisconnectShowsNoData()
        Ask("SH", False) : Ask("SD20", False) : Ask("SBC8", False)
        Using window = Connect()
            Assert.Equal(200, Find(Of TrackBar)(window, "LightSliderBar").Value)
            Assert.Equal("HALF", Text(window, "StepBox"))
            Assert.Equal("15", Text(window, "SpeedBox"))
            Assert.True(Find(Of Button)(window, "goto_button").Enabled)
            Assert.True(WaitFor(Function() Text(window, "CountBox") = "0"))
            Click(window, "connect_button")
            ' Lets the timer tick after the disconnect, so a read-out that kept polling would show
            ' here.
            Pump(700)
            Assert.Equal("CONNECT", Text(window, "connect_button"))
            Assert.Equal("NO DATA", Text(window, "CountBox"))
            Assert.Equal("NO DATA", Text(window, "temperatureBox1"))
            Assert.False(Find(Of Button)(window, "goto_button").Enabled)
        End Using
        ' Asked directly once the window is gone: the light is still 0xC8, so connecting and
        ' disconnecting did not change it.
        Assert.Equal("C8", Ask("GB"))
    End Sub

    <Fact>
    Public Sub ReadOutShowsPositionTemperatureAndMoving()
        Using window = Connect()
            Assert.True(WaitFor(Function() Text(window, "temperatureBox1") = "25.5 C"))
            Ask("SN012C", False) : Ask("FG", False)
            Assert.True(WaitFor(Function() Find(Of Button)(window, "StopButton").Enabled))
            Assert.InRange(CInt(Text(window, "CountBox")), 0, 299)
            Assert.True(WaitForPosition(window, "300"))
            ' A stopped process leaves the port open but never replies, so the window's read times
            ' out. The window then disconnects and shows the timeout text as its first message
            ' box.
            PauseController(True)
            Assert.True(WaitFor(Function() Text(window, "connect_button") = "CONNECT"))
            PauseController(False)
            Assert.Equal("The operation has timed out.", Messages.First())
        End Using
    End Sub

    <Fact>
    Public Sub GotoMovesToTheTypedDecimalPositionAndRefusesOthers()
        Using window = Connect()
            ' Both a negative number and non-numbers reset the box to "0" and raise one message
            ' each.
            For Each refused In {"-5", "abc"}
                Find(Of TextBox)(window, "goto_textbox").Text = refused
                Click(window, "goto_button")
                Assert.Equal("0", Text(window, "goto_textbox"))
            Next
            Assert.True(WaitFor(Function() Messages.Where(Function(m) m = "Value Must be Greater than 0").Count() = 2))
            Find(Of TextBox)(window, "goto_textbox").Text = "300"
            Click(window, "goto_button")
            Assert.True(WaitForPosition(window, "300"))
        End Using
    End Sub

    <Fact>
    Public Sub JogMovesFromTheCurrentPositionNeverBelowZero()
        Ask("SD01", False) : Ask("SP0005", False)
        Using window = Connect()
            Assert.True(WaitFor(Function() Text(window, "CountBox") = "5"))
            ' Each pair is a button and the read-out expected afterwards, traced from 5: sn ends
            ' at 0 rather than below, then +1000, −100, +10, −1, +1, +100 and −1000 give 1000,
            ' 900, 910, 909, 910, 1010 and 10.
            For Each jog In {("button_sn", "0"), ("button_lp", "1000"), ("button_mn", "900"), ("button_sp", "910"),
                             ("Button_tn", "909"), ("Button_tp", "910"), ("button_mp", "1010"), ("button_ln", "10")}
                Click(window, jog.Item1)
                Assert.True(WaitForPosition(window, jog.Item2), jog.Item1)
            Next
            PauseController(True)
            ' The timeout box is modal, and the answering timer records and closes it inside
            ' Click, so no wait is needed before the asserts.
            Click(window, "button_lp")
            PauseController(False)
            Assert.Equal("CONNECT", Text(window, "connect_button"))
            Assert.Contains("The operation has timed out.", Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ZeroMakesThePositionZero()
        Ask("SP012C", False)
        Using window = Connect()
            Assert.True(WaitFor(Function() Text(window, "CountBox") = "300"))
            Click(window, "button_zero")
            Assert.True(WaitForPosition(window, "0"))
        End Using
    End Sub

    <Fact>
    Public Sub StopHaltsAMoveShortOfItsTarget()
        ' Delay 0x20 = 32 gives about 500 / 32 ≈ 15.6 steps a second, so a 5000-step move takes
        ' minutes and Stop always lands short.
        Ask("SD20", False)
        Using window = Connect()
            Find(Of TextBox)(window, "goto_textbox").Text = "5000"
            Click(window, "goto_button")
            ' Val reads "NO DATA" as 0 instead of throwing, and a count above 0 proves the move
            ' really started.
            Assert.True(WaitFor(Function() Find(Of Button)(window, "StopButton").Enabled AndAlso Val(Text(window, "CountBox")) > 0))
            Click(window, "StopButton")
            Assert.True(WaitFor(Function() Not Find(Of Button)(window, "StopButton").Enabled))
            Dim stoppedAt = Text(window, "CountBox")
            ' Still moving, 1.2 s would add about 18 steps, so an unchanged count shows the stop
            ' held.
            Pump(1200)
            Assert.Equal(stoppedAt, Text(window, "CountBox"))
            Assert.InRange(CInt(stoppedAt), 1, 4999)
        End Using
    End Sub

    <Fact>
    Public Sub StepSpeedAndLightSetTheController()
        Using window = Connect()
            Find(Of ComboBox)(window, "StepBox").SelectedItem = "HALF"
            Find(Of ComboBox)(window, "SpeedBox").SelectedItem = "60"
            Find(Of TrackBar)(window, "LightSliderBar").Value = 50
            Click(window, "connect_button")
        End Using
        Assert.Equal("FF", Ask("GH"))
        Assert.Equal("08", Ask("GD"))
        Assert.Equal("32", Ask("GB"))
    End Sub

    <Fact>
    Public Sub StoreKeepsThePositionAndASetPointGoesThere()
        Ask("SD01", False)
        Using window = Connect()
            For n = 1 To 5
                Dim position = CStr(n * 10)
                Ask("SP" & (n * 10).ToString("X4"), False)
                Assert.True(WaitFor(Function() Text(window, "CountBox") = position))
                Pump(600)
                ' With Store checked, the set-point click records the current position instead of
                ' moving, and the window clears the check afterwards.
                Find(Of CheckBox)(window, "StoreButton").Checked = True
                Click(window, "SetPoint" & n & "Btn")
                Assert.False(Find(Of CheckBox)(window, "StoreButton").Checked)
            Next
            ' Starting from 50, each button must now move to its stored position: 10, 20, 30, 40,
            ' 50.
            For n = 1 To 5
                Click(window, "SetPoint" & n & "Btn")
                Assert.True(WaitForPosition(window, CStr(n * 10)), "SP" & n)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SendFramesTheCommandAndLogsTheTraffic()
        Using window = Connect()
            ' The window adds the ":" and "#" framing. The log shows sent commands with spaces
            ' around the body, and the GP poll followed by its reply, 0x0100 = 256.
            Find(Of TextBox)(window, "ParamBox").Text = "SP0100"
            Click(window, "SendButton")
            Assert.True(WaitFor(Function() Text(window, "CountBox") = "256"))
            Assert.Contains(": SP0100 # ", Text(window, "SerialDataBox"))
            Assert.Contains(":GP# 0100 ", Text(window, "SerialDataBox"))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesThePort()
        Dim window = Connect()
        ' Starts True, so a Close that never raises FormClosing fails the test.
        Dim openWhenClosing As Boolean = True
        ' Added after construction, so this handler runs after any FormClosing handler the window
        ' registered itself, and sees the port as that code left it.
        AddHandler window.FormClosing, Sub() openWhenClosing = IsPortOpen(window)
        window.Close()
        Assert.False(openWhenClosing)
    End Sub

    <Fact>
    Public Sub RefreshListsAnsweringPortsOrSaysNone()
        Using window = OpenWindow()
            Click(window, "RefreshButton")
            Assert.Equal(Port, Find(Of ComboBox)(window, "SerialListBox").SelectedItem)
            Assert.True(Find(Of Button)(window, "connect_button").Enabled)
            StopController()
            Click(window, "RefreshButton")
            Assert.Empty(Find(Of ComboBox)(window, "SerialListBox").Items)
            Assert.False(Find(Of Button)(window, "connect_button").Enabled)
            Assert.True(WaitFor(Function() Messages.Any(Function(m) m.StartsWith("No Valid Focus Controllers"))))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshFindsAControllerWhoseTemperatureHoldsAHexLetter()
        ' 13.0 C is 26 half-degrees, sent as 001A, so refresh must accept a temperature reply that
        ' holds a hex letter.
        RestartController("13.0")
        Using window = OpenWindow()
            Click(window, "RefreshButton")
            Assert.Equal(Port, Find(Of ComboBox)(window, "SerialListBox").SelectedItem)
        End Using
    End Sub
End Class
