''' <summary>What the window does with no focus controller.</summary>
Public Class WindowTests
    <Fact>
    Public Sub StartOpensTheWindowReady()
        Using window = OpenWindow()
            Assert.True(window.Visible)
            ' Connect is enabled exactly when the system lists at least one serial port, whether
            ' or not it answers.
            Assert.Equal(SerialPort.GetPortNames().Length > 0, Find(Of Button)(window, "connect_button").Enabled)
            Assert.Equal("CONNECT", Find(Of Button)(window, "connect_button").Text)
            Assert.Equal({"SP1", "SP2", "SP3", "SP4", "SP5"},
                         {1, 2, 3, 4, 5}.Select(Function(n) Find(Of Button)(window, "SetPoint" & n & "Btn").Text))
            ' The step box defaults to FULL and the speed box to 250.
            Assert.Equal("FULL", Find(Of ComboBox)(window, "StepBox").Text)
            Assert.Equal("250", Find(Of ComboBox)(window, "SpeedBox").Text)
        End Using
    End Sub

    <Fact>
    Public Sub OnTopAndGhost()
        Using window = OpenWindow()
            Find(Of CheckBox)(window, "topBox1").Checked = True
            Find(Of CheckBox)(window, "ghostBox1").Checked = True
            Assert.True(window.TopMost)
            ' Compared to two decimal places, since the stored opacity need not be exactly 0.6.
            Assert.Equal(0.6, window.Opacity, 2)
            Find(Of CheckBox)(window, "topBox1").Checked = False
            Find(Of CheckBox)(window, "ghostBox1").Checked = False
            Assert.False(window.TopMost)
            Assert.Equal(1.0, window.Opacity, 2)
        End Using
    End Sub

    Private Sub LoadSetPoints(ByVal window As Form)
        ' The answering timer types DialogFileName into the open dialog, so the file must exist
        ' before the click.
        DialogFileName = IO.Path.GetTempFileName()
        ' Ten lines joined with LF: valid "name value" lines mixed with a quoted name, a line with
        ' no value and a non-numeric value.
        IO.File.WriteAllText(DialogFileName, String.Join(vbLf, "Near 120", """Broken""x 5", "Lonely", "Mid abc", "Far 4500",
                                                         "A 1", "B 2", "C 3", "D 4", "E 5"))
        Click(window, "FileLoadButton")
    End Sub

    <Fact>
    Public Sub LoadSetsLabelsAndSkipsMalformedLines()
        Using window = OpenWindow()
            LoadSetPoints(window)
            ' Valid lines fill the five buttons in file order, so lines after the fifth valid one
            ' ("D 4", "E 5") get no button.
            Assert.Equal({"Near", "Far", "A", "B", "C"},
                         {1, 2, 3, 4, 5}.Select(Function(n) Find(Of Button)(window, "SetPoint" & n & "Btn").Text))
            Assert.Equal(4, Messages.Where(Function(m) m.StartsWith("Line ") AndAlso m.EndsWith("is not valid and will be skipped.")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesEverySetPoint()
        Using window = OpenWindow()
            LoadSetPoints(window)
            DialogFileName = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
            Click(window, "FileSaveButton")
            ' Save writes the slot names SP1 to SP5 with the loaded values, not the button labels.
            Assert.Equal({"SP1 120", "SP2 4500", "SP3 1", "SP4 2", "SP5 3"}, IO.File.ReadAllLines(DialogFileName))
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonOpensHelp()
        Using window = OpenWindow()
            ' OnHelpButtonClicked is a protected Form method, so reflection raises the title-bar
            ' help event directly.
            window.GetType().GetMethod("OnHelpButtonClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(window, {New ComponentModel.CancelEventArgs()})
            ' Single also checks that exactly one help window opened.
            Dim help = Application.OpenForms.OfType(Of Global.Focuser.HelpForm)().Single()
            Assert.Contains("GOTO", Find(Of TextBox)(help, "HelpTextBox").Text)
            ' The help window is not covered by the Using, so it is closed here.
            help.Close()
        End Using
    End Sub
End Class
