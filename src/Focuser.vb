' Drives a serial-connected focus controller from a Windows form by exchanging short ASCII
' commands that begin with ":" and end with "#". Replies are read up to the next "#" and parsed as
' hexadecimal. Port discovery fills SerialListBox, the selection sets SelectedSerial.PortName, and
' connect_button opens the port, reads brightness, step mode and speed into the controls, then
' starts timer1. Each tick polls temperature, position and moving state, and the polled Position
' is what the set point buttons store; set points can be saved to and loaded from a text file.
' Writes go through TransmitString and reads through ReceiveString, which closes the port and
' disables the controls when a read fails, so code after a read cannot assume the port is still
' open.
Imports System.IO.Ports
Imports System.Threading
Public Class Focuser
    ''' <summary>
    ''' Holds the most recent reply text, without its trailing "#", for the hex parses in JogButton
    ''' and timer1_Tick.
    ''' </summary>
    Private SerialRxString As String
    Private SerialTxString As String
    ''' <summary>
    ''' Signed reading from the last ":GT#" reply; Temperature is this value halved.
    ''' </summary>
    Private TemperatureRaw As Integer
    Private Temperature As Single
    ''' <summary>
    ''' Last position polled by timer1_Tick; the set point buttons store this value, so it can lag
    ''' the motor by up to one tick.
    ''' </summary>
    Private Position As UInt32
    Private Speed As Integer
    Private IsHalf As Boolean
    Private IsMoving As Boolean
    ''' <summary>
    ''' True when no port is listed or none answered the probe; ConnectButtonStatus enables or
    ''' disables connect_button from it.
    ''' </summary>
    Private NoValidFocusers As Boolean
    ''' <summary>
    ''' Six slots, indexes 0 to 5, of which the five set point buttons use 0 to 4; a zero entry
    ''' counts as unset when the buttons are labelled.
    ''' </summary>
    Private SetPoint(5) As UInt32 'Array of Set Points
    ''' <summary>
    ''' Labels read from a loaded file, one per set point index, shown in place of the default SPn
    ''' text.
    ''' </summary>
    Private spButtonText(5) As String

    ''' <summary>
    ''' Probes every port name by opening it, sending a stop and a temperature query, and keeping
    ''' only ports that answer with text before a "#". A port that answers is closed again so
    ''' connect_button can reopen it, and a read failure such as a timeout also closes it before
    ''' moving on. If Open fails, the queries are still written but TransmitString drops the errors,
    ''' and the read then fails as well.
    ''' </summary>
    Private Sub FindSerialPorts()
        Dim ports() As String
        Dim port As String
        SerialListBox.Items.Clear()
        ports = SerialPort.GetPortNames()
        Dim portFound As Boolean
        Dim portCount As Integer = 0
        For Each port In ports
            portFound = False
            SelectedSerial.Close()
            SelectedSerial.PortName = port
            Try
                SelectedSerial.Open()
            Catch ex As Exception
                MsgBox("Port is already open")
            End Try

            TransmitString(":C#") 'stop any previous command
            Thread.Sleep(10)
            TransmitString(":GT#")
            Try
                If SelectedSerial.ReadTo("#") <> "" Then 'if we get a response to the serial
                    SerialListBox.Items.Add(port)  'add it to the list.
                    portCount += 1
                    NoValidFocusers = False
                    SelectedSerial.Close()
                End If
            Catch ex As Exception
                SelectedSerial.Close()   'If we got a timeout, close this port and try next.
            End Try
        Next
        If portCount = 0 Then
            MsgBox("No Valid Focus Controllers" & vbCrLf & "Make sure you have power applied to the Controller.")
            NoValidFocusers = True
        Else
            ' Selecting the first entry fires SerialListBox_SelectedIndexChanged when the index
            ' changes, which points SelectedSerial at that port after the loop left it on the last
            ' one probed.
            SerialListBox.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lists every port name without opening any, so NoValidFocusers only reflects whether the
    ''' system reports ports at all, not whether a controller answers.
    ''' </summary>
    Private Sub ListSerialPorts()
        Dim ports() As String
        Dim port As String
        Dim portCount As Integer = 0
        SerialListBox.Items.Clear()
        ports = SerialPort.GetPortNames()
        NoValidFocusers = True
        For Each port In ports
            SerialListBox.Items.Add(port)
            portCount += 1
        Next
        If portCount = 0 Then
            MsgBox("No Valid Focus Controllers" & vbCrLf & "Make sure you have power applied to the Controller.")
        Else
            NoValidFocusers = False
        End If

    End Sub

    ''' <summary>
    ''' Reads the current position with ":GP#", adds JogValue and sends the result as a move target.
    ''' The hex parse returns a UInteger, and adding the Integer widens the sum to Long, so a jog
    ''' below zero yields a negative number that is then clamped. Example: a reply of "0005" with
    ''' JogValue -10 gives -5, clamped to 0, and sends ":SN0000#" followed by ":FG#".
    ''' </summary>
    Private Sub JogButton(ByVal JogValue As Integer)  'Increase Position count by this value

        If SelectedSerial.IsOpen = True Then
            TransmitString(":GP#")
            SerialRxString = ReceiveString()
            Dim CurrentPosition As Integer = CInt(UInteger.Parse(SerialRxString, System.Globalization.NumberStyles.HexNumber) + JogValue)
            If CurrentPosition < 0 Then
                CurrentPosition = 0
            End If
            ' The target goes out as ":SN", at least four uppercase hex digits and "#", then
            ' ":FG#" starts the move; GotoPosition and goto_button_Click send the same sequence.
            TransmitString(":SN")
            TransmitString(CurrentPosition.ToString("X4"))
            TransmitString("#")
            TransmitString(":FG#")

        End If
    End Sub

    ''' <summary>
    ''' Labels each of the five set point buttons: a zero set point shows the default name SP1 to
    ''' SP5, any other value shows the matching label from spButtonText.
    ''' </summary>
    Private Sub UpdateButtonText()
        If SetPoint(0) = 0 Then
            SetPoint1Btn.Text = "SP1"
        Else
            SetPoint1Btn.Text = spButtonText(0)
        End If
        If SetPoint(1) = 0 Then
           SetPoint2Btn.Text = "SP2"
        Else
            SetPoint2Btn.Text = spButtonText(1)
        End If
        If SetPoint(2) = 0 Then
          SetPoint3Btn.Text = "SP3"
        Else
            SetPoint3Btn.Text = spButtonText(2)
        End If
        If SetPoint(3) = 0 Then
         SetPoint4Btn.Text = "SP4"
        Else
            SetPoint4Btn.Text = spButtonText(3)
        End If
        If SetPoint(4) = 0 Then
           SetPoint5Btn.Text = "SP5"
        Else
            SetPoint5Btn.Text = spButtonText(4)
        End If
    End Sub

    ''' <summary>
    ''' Enables connect_button from NoValidFocusers and names it after the port state, so it has to
    ''' run after any call that opens or closes SelectedSerial.
    ''' </summary>
    Private Sub ConnectButtonStatus()
        ' Check for Errors with setting button.
        If NoValidFocusers = True Then
            connect_button.Enabled = False
        Else
            connect_button.Enabled = True
        End If
        If SelectedSerial.IsOpen = True Then
            connect_button.Text = "DISCONNECT"
        Else
            connect_button.Text = "CONNECT"
        End If
    End Sub

    ''' <summary>
    ''' Switches the motion and settings controls together; connect_button, SerialListBox and the
    ''' set point buttons are not included and stay usable while disconnected.
    ''' </summary>
    Private Sub EnableButtons(ByVal Enabled As Boolean)
        button_lp.Enabled = Enabled
        button_mp.Enabled = Enabled
        button_sp.Enabled = Enabled
        Button_tp.Enabled = Enabled
        button_zero.Enabled = Enabled
        Button_tn.Enabled = Enabled
        button_sn.Enabled = Enabled
        button_mn.Enabled = Enabled
        button_ln.Enabled = Enabled
        goto_button.Enabled = Enabled
        LightSliderBar.Enabled = Enabled
        StepBox.Enabled = Enabled
        SpeedBox.Enabled = Enabled
        StopButton.Enabled = Enabled
    End Sub

    ''' <summary>
    ''' Writes the text as given, with no terminator added, and echoes it to SerialDataBox. Any
    ''' exception, including a write on a closed port, is caught and ignored, which lets the
    ''' settings handlers fire before a connection exists without raising an error.
    ''' </summary>
    Public Sub TransmitString(ByVal StringData As String)
        Try
            SelectedSerial.Write(StringData)
            SerialDataBox.AppendText(StringData & " ")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads up to the next "#", which ReadTo consumes and leaves out of the result. On any
    ''' failure, for example a read timeout, it stops polling, closes the port, disables the
    ''' controls, shows the message and returns "0", so the caller's hex parse yields zero instead
    ''' of throwing.
    ''' </summary>
    Private Function ReceiveString() As String
        Try
            ReceiveString = SelectedSerial.ReadTo("#")
            SerialDataBox.AppendText(ReceiveString & " ")
        Catch ex As Exception
                timer1.Enabled = False
                ReceiveString = "0"
                Try
                    SelectedSerial.Close()
                Catch
                End Try
                EnableButtons(False)
                ConnectButtonStatus()
                MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Starts disconnected with the controls disabled and the port list filled without probing.
    ''' With no ports, setting SerialListBox.SelectedIndex to 0 throws and the step and speed
    ''' defaults are skipped; the empty Catch keeps the load going so UpdateButtonText still runs.
    ''' </summary>
    Private Sub Focuser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NoValidFocusers = True
        Try
            EnableButtons(False)
            ListSerialPorts()
            ConnectButtonStatus()
            SerialListBox.SelectedIndex = 0
            ' Setting these defaults fires their SelectedIndexChanged handlers when the index
            ' changes, and their writes are dropped by TransmitString because the port is still
            ' closed.
            StepBox.SelectedIndex = 0
            SpeedBox.SelectedIndex = 0
        Catch ex As Exception
        Finally
        End Try
        UpdateButtonText()
    End Sub

    ''' <summary>
    ''' Sends a stored set point as a move, only while the port is open. Example: a set point of 500
    ''' is sent as ":SN01F4#" then ":FG#".
    ''' </summary>
    Private Sub GotoPosition(ByVal NewPosition As UInt32)
        'Moves the Focuser to new position based on variable passed.
        If SelectedSerial.IsOpen = True Then
            If NewPosition < 0 Then
                NewPosition = 0
            End If
            TransmitString(":SN")
            TransmitString(NewPosition.ToString("X4"))
            TransmitString("#")
            TransmitString(":FG#")
        End If
    End Sub

    Private Sub Focuser_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
        'Check for serial port open on exit.
        If SelectedSerial.IsOpen = True Then
            SelectedSerial.Close()
        End If
    End Sub

    ''' <summary>
    ''' Points SelectedSerial at the chosen name. Setting PortName throws while the port is open or
    ''' when nothing is selected, and the error is only shown, leaving the previous name in place.
    ''' </summary>
    Private Sub SerialListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SerialListBox.SelectedIndexChanged

        'Try to get the selecte port
        Try
            SelectedSerial.PortName = CType(SerialListBox.SelectedItem, String)
        Catch ex As Exception 'Catch all errors, try to set the port
            MsgBox("No Serial Ports Found" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the port, enables the controls, then reads the controller's settings into them in a
    ''' fixed order: brightness, step mode, speed. Each reply is read right after its query, so
    ''' queries and reads must stay paired one to one.
    ''' </summary>
    Private Sub connect_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connect_button.Click
        'Connnects to selected serial port, close if already open
        If SelectedSerial.IsOpen = False Then
            Try
                SelectedSerial.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            EnableButtons(True)
            ConnectButtonStatus()  ' Set connect/disconnect button

            TransmitString(":C#") 'stop any previous command
            Thread.Sleep(10)
            TransmitString(":GB#") ' Get brightness value
            ' Assigning the slider value fires LightSliderBar_ValueChanged when it differs, which
            ' writes the value back as an ":SB" command.
            LightSliderBar.Value = Int16.Parse(ReceiveString, System.Globalization.NumberStyles.HexNumber)
            'check for half mode
            TransmitString(":GH#")
            ' A reply of 255, "FF", selects half-step mode; any other value is taken as full step.
            If Integer.Parse(ReceiveString, System.Globalization.NumberStyles.HexNumber) = 255 Then
                IsHalf = True
                StepBox.Text = "HALF"
            Else
                IsHalf = False
                StepBox.Text = "FULL"
            End If
            'check speed
            TransmitString(":GD#")
            ' The speed values 2, 4, 8, 16 and 32 map to SpeedBox indexes 0 to 4, and any other
            ' value leaves the selection unchanged. Example: a reply of "10" parses to 16 and
            ' selects index 3. Changing SelectedIndex fires SpeedBox_SelectedIndexChanged, which
            ' sends an ":SD" command for the selected item.
            Speed = Integer.Parse(ReceiveString(), System.Globalization.NumberStyles.HexNumber)
            If Speed = 2 Then
                SpeedBox.SelectedIndex = 0
            ElseIf Speed = 4 Then
                SpeedBox.SelectedIndex = 1
            ElseIf Speed = 8 Then
                SpeedBox.SelectedIndex = 2
            ElseIf Speed = 16 Then
                SpeedBox.SelectedIndex = 3
            ElseIf Speed = 32 Then
                SpeedBox.SelectedIndex = 4
            End If
            timer1.Enabled = True
        Else ' the port is open do the disconnect
            ' After disconnecting, the position and temperature boxes show "NO DATA" until the
            ' next connect.
            SelectedSerial.Close()
            CountBox.Text = "NO DATA"
            temperatureBox1.Text = "NO DATA"
            EnableButtons(False)
            ConnectButtonStatus()
            timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Takes a decimal step count from goto_textbox. Text that is not an integer, or is negative,
    ''' resets the box to "0" and sends nothing. Example: "1000" is sent as ":SN03E8#" then ":FG#".
    ''' </summary>
    Private Sub goto_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goto_button.Click
        'Moves the Focuser to new position based on GO to text box
        If SelectedSerial.IsOpen = True Then
            Dim goto_step As Integer
            If Not Integer.TryParse(goto_textbox.Text, goto_step) OrElse goto_step < 0 Then
                MessageBox.Show("Value Must be Greater than 0")
                goto_textbox.Text = "0"
                goto_step = 0
            Else  'If appropriate move to the step
                TransmitString(":SN")
                TransmitString(goto_step.ToString("X4"))
                TransmitString("#")
                TransmitString(":FG#")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Polls three values in turn, each as a query followed by a read up to "#": temperature, then
    ''' position, then moving state. DiscardInBuffer between them drops leftover bytes so each read
    ''' sees only its own reply. The temperature reply is a signed 16-bit hex count of half degrees:
    ''' "0031" gives 49 and shows "24.5 C", while "FFF6" gives -10 and shows "-5.0 C".
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        'Updates the Temp, Position and Moving Status every time this is triggered
        If SelectedSerial.IsOpen = True Then
            TransmitString(":C#") 'stop any previous command
            TransmitString(":GT#")
            SerialRxString = ReceiveString()
            TemperatureRaw = Int16.Parse(SerialRxString, System.Globalization.NumberStyles.HexNumber)
            Temperature = TemperatureRaw / 2
            temperatureBox1.Text = Temperature.ToString("N1") + " C"
            Try
                SelectedSerial.DiscardInBuffer()
            Catch ex As Exception
            End Try
            TransmitString(":GP#")
            SerialRxString = ReceiveString()
            ' The position is shown in decimal and kept as a UInt32 for the set point buttons.
            CountBox.Text = CType(UInt32.Parse(SerialRxString, System.Globalization.NumberStyles.HexNumber), String)
            Position = UInt32.Parse(SerialRxString, System.Globalization.NumberStyles.HexNumber)
            ' The IsOpen check is needed because ReceiveString closes the port when a read fails.
            If SelectedSerial.IsOpen = True Then SelectedSerial.DiscardInBuffer()
            TransmitString(":GI#")

            SerialRxString = ReceiveString()
            ' Any nonzero reply counts as moving and enables StopButton; zero disables it.
            If UInt32.Parse(SerialRxString, System.Globalization.NumberStyles.HexNumber) = 0 Then
                IsMoving = False
                StopButton.Enabled = False
            Else
                IsMoving = True
                StopButton.Enabled = True
            End If
            If SelectedSerial.IsOpen = True Then SelectedSerial.DiscardInBuffer()
        End If
    End Sub

    Private Sub goto_textbox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles goto_textbox.TextChanged

    End Sub

    Private Sub button_lp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_lp.Click
        JogButton(1000)
    End Sub

    Private Sub button_mp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_mp.Click
        JogButton(100)
    End Sub

    Private Sub button_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_sp.Click
        JogButton(10)
    End Sub

    Private Sub Button_tp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_tp.Click
        JogButton(1)
    End Sub

    ''' <summary>
    ''' Sent without checking IsOpen; on a closed port TransmitString drops it.
    ''' </summary>
    Private Sub button_zero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_zero.Click
        'Sets the focuser position to ZERO, this will cause the motor to back off and re-zero
        TransmitString(":SP0000#")
    End Sub

    Private Sub Button_tn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_tn.Click
        JogButton(-1)
    End Sub

    Private Sub button_sn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_sn.Click
        JogButton(-10)
    End Sub

    Private Sub button_mn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_mn.Click
        JogButton(-100)
    End Sub

    Private Sub button_ln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button_ln.Click
        JogButton(-1000)
    End Sub

    ''' <summary>
    ''' Sends the slider value as two hex digits, for example 200 as ":SBC8#"; this also runs when
    ''' connect_button_Click loads the brightness.
    ''' </summary>
    Private Sub LightSliderBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LightSliderBar.ValueChanged
        TransmitString(":SB") ' Set brightness value
        TransmitString(LightSliderBar.Value.ToString("X2"))
        TransmitString("#")
    End Sub

    Private Sub ghostBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ghostBox1.CheckedChanged
        If ghostBox1.Checked = True Then
            Me.Opacity = 0.6
        Else
            Me.Opacity = 1.0
        End If

    End Sub

    Private Sub topBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles topBox1.CheckedChanged
        If topBox1.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If

    End Sub

    ''' <summary>
    ''' Each click opens a new, separate help window that does not block the form.
    ''' </summary>
    Private Sub Help_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HelpButtonClicked
        Dim helpWindow As New HelpForm
        helpWindow.Show()
    End Sub

    ''' <summary>
    ''' Only the texts "FULL" and "HALF" send a command; any other text sends nothing.
    ''' </summary>
    Private Sub StepBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StepBox.SelectedIndexChanged
        'Control stepper half/full step modes
        If StepBox.Text = "FULL" Then
            TransmitString(":SF#")

        ElseIf StepBox.Text = "HALF" Then
            TransmitString(":SH#")

        End If
    End Sub

    ''' <summary>
    ''' Uses the same hex codes that connect_button_Click decodes: "250" sends 02, "120" 04, "60"
    ''' 08, "30" 10 (16) and "15" 20 (32).
    ''' </summary>
    Private Sub SpeedBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedBox.SelectedIndexChanged
        'Chnage the motor speed
        If SpeedBox.SelectedItem = "250" Then
            TransmitString(":SD02#")
        ElseIf SpeedBox.SelectedItem = "120" Then
            TransmitString(":SD04#")
        ElseIf SpeedBox.SelectedItem = "60" Then
            TransmitString(":SD08#")
        ElseIf SpeedBox.SelectedItem = "30" Then
            TransmitString(":SD10#")
        ElseIf SpeedBox.SelectedItem = "15" Then
            TransmitString(":SD20#")
        End If
    End Sub

    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopButton.Click
        'Stops any Focuser movement
        TransmitString(":FQ#")

    End Sub

    ''' <summary>
    ''' Reads a space-delimited file in which each line gives a label and then a position, filling
    ''' set point slots in file order. currentRow advances only after both fields are stored, so a
    ''' skipped line does not use up a slot, and slots the file does not reach keep their previous
    ''' values. A file written by FileSaveButton_Click loads back with the labels SP1 to SP5. A
    ''' sixth valid line fills SetPoint(5), which no button shows.
    ''' </summary>
    Protected Sub FileLoadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileLoadButton.Click
        Dim currentRow As Integer
        Dim currentField() As String
        Dim malformedLine As Microsoft.VisualBasic.FileIO.MalformedLineException
        currentRow = 0

        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = _
            My.Computer.FileSystem.OpenTextFieldParser(OpenFileDialog.FileName)

            MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            MyReader.Delimiters = New String() {" "}
            While Not MyReader.EndOfData
                Try
                    ' process all the data into strings  then set parameter value for each variable.
                    currentField = MyReader.ReadFields()
                    spButtonText(currentRow) = currentField(0)
                    SetPoint(currentRow) = currentField(1)
                    currentRow = currentRow + 1
                Catch malformedLine
                    MsgBox("Line " & malformedLine.Message & "is not valid and will be skipped.")
                Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse
                        TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                    ' One field, a position that is not a number from 0 up, or a seventh set point.
                    MsgBox("Line """ & String.Join(" ", currentField) & """ is not valid and will be skipped.")
                End Try
            End While
            MyReader.Close()
            ' Relabels the buttons from the loaded labels and positions.
            UpdateButtonText()
        End If
    End Sub

    ''' <summary>
    ''' Writes one "SPn value" line per button; the first write passes False to replace any existing
    ''' file and the rest pass True to append, which gives the format FileLoadButton_Click reads.
    ''' </summary>
    Private Sub FileSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileSaveButton.Click
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.WriteAllText( _
                            SaveFileDialog.FileName, _
                            "SP1 " & SetPoint(0).ToString & vbCrLf, False)
            My.Computer.FileSystem.WriteAllText( _
                SaveFileDialog.FileName, _
                "SP2 " & SetPoint(1).ToString & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText( _
                 SaveFileDialog.FileName, _
                 "SP3 " & SetPoint(2).ToString & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText( _
                SaveFileDialog.FileName, _
                "SP4 " & SetPoint(3).ToString & vbCrLf, True)
            My.Computer.FileSystem.WriteAllText( _
                 SaveFileDialog.FileName, _
                 "SP5 " & SetPoint(4).ToString & vbCrLf, True)
        End If
    End Sub

    ''' <summary>
    ''' With StoreButton checked, a click captures the last polled Position and unchecks StoreButton
    ''' so the next click moves; otherwise it moves to the stored value. A slot that was never
    ''' stored holds 0, so an unchecked click on it sends a move to 0.
    ''' </summary>
    Private Sub SetPoint1Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint1Btn.Click
        If StoreButton.CheckState = CheckState.Checked Then
            SetPoint(0) = Position
            StoreButton.CheckState = CheckState.Unchecked
        Else
            GotoPosition(SetPoint(0))
        End If
        UpdateButtonText()
    End Sub

    Private Sub SetPoint2Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint2Btn.Click
        If StoreButton.CheckState = CheckState.Checked Then
            SetPoint(1) = Position
            StoreButton.CheckState = CheckState.Unchecked
        Else
            GotoPosition(SetPoint(1))
        End If
        UpdateButtonText()
    End Sub

    Private Sub SetPoint3Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint3Btn.Click
        If StoreButton.CheckState = CheckState.Checked Then
            SetPoint(2) = Position
            StoreButton.CheckState = CheckState.Unchecked
        Else
            GotoPosition(SetPoint(2))
        End If
        UpdateButtonText()
    End Sub

    Private Sub SetPoint4Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint4Btn.Click
        If StoreButton.CheckState = CheckState.Checked Then
            SetPoint(3) = Position
            StoreButton.CheckState = CheckState.Unchecked
        Else
            GotoPosition(SetPoint(3))
        End If
        UpdateButtonText()
    End Sub

    Private Sub SetPoint5Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPoint5Btn.Click
        If StoreButton.CheckState = CheckState.Checked Then
            SetPoint(4) = Position
            StoreButton.CheckState = CheckState.Unchecked
        Else
            GotoPosition(SetPoint(4))
        End If
        UpdateButtonText()
    End Sub

    ''' <summary>
    ''' Unlike the list built at load, this refresh opens each port and keeps only those that answer
    ''' the probe.
    ''' </summary>
    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        FindSerialPorts()
        ConnectButtonStatus()
    End Sub

    ''' <summary>
    ''' Wraps the typed text as ":text#" and reads no reply, so any answer stays in the input buffer
    ''' until a later read or discard.
    ''' </summary>
    Private Sub SendButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendButton.Click
        TransmitString(":")
        TransmitString(ParamBox.Text)
        TransmitString("#")
    End Sub

End Class
