<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Focuser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Focuser))
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SelectedSerial = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SetPoint5Btn = New System.Windows.Forms.Button()
        Me.SetPoint4Btn = New System.Windows.Forms.Button()
        Me.SetPoint3Btn = New System.Windows.Forms.Button()
        Me.SetPoint2Btn = New System.Windows.Forms.Button()
        Me.SetPoint1Btn = New System.Windows.Forms.Button()
        Me.StoreButton = New System.Windows.Forms.CheckBox()
        Me.FileLoadButton = New System.Windows.Forms.Button()
        Me.StepLabel1 = New System.Windows.Forms.Label()
        Me.topBox1 = New System.Windows.Forms.CheckBox()
        Me.StepBox = New System.Windows.Forms.ComboBox()
        Me.ghostBox1 = New System.Windows.Forms.CheckBox()
        Me.LightSliderBar = New System.Windows.Forms.TrackBar()
        Me.SerialListBox = New System.Windows.Forms.ComboBox()
        Me.connect_button = New System.Windows.Forms.Button()
        Me.button_ln = New System.Windows.Forms.Button()
        Me.button_mn = New System.Windows.Forms.Button()
        Me.button_sn = New System.Windows.Forms.Button()
        Me.button_zero = New System.Windows.Forms.Button()
        Me.button_sp = New System.Windows.Forms.Button()
        Me.button_mp = New System.Windows.Forms.Button()
        Me.button_lp = New System.Windows.Forms.Button()
        Me.goto_button = New System.Windows.Forms.Button()
        Me.goto_textbox = New System.Windows.Forms.TextBox()
        Me.temperatureBox1 = New System.Windows.Forms.TextBox()
        Me.CountBox = New System.Windows.Forms.TextBox()
        Me.SpeedBox = New System.Windows.Forms.ComboBox()
        Me.SpeedLabel1 = New System.Windows.Forms.Label()
        Me.Button_tp = New System.Windows.Forms.Button()
        Me.Button_tn = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FileSaveButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.SerialDataBox = New System.Windows.Forms.TextBox()
        Me.ParamBox = New System.Windows.Forms.TextBox()
        CType(Me.LightSliderBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'timer1
        '
        Me.timer1.Interval = 500
        '
        'SelectedSerial
        '
        Me.SelectedSerial.PortName = "COM12"
        Me.SelectedSerial.ReadTimeout = 2000
        Me.SelectedSerial.WriteTimeout = 2000
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.txt"
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'SetPoint5Btn
        '
        Me.SetPoint5Btn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetPoint5Btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SetPoint5Btn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint5Btn.Location = New System.Drawing.Point(196, 273)
        Me.SetPoint5Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.SetPoint5Btn.Name = "SetPoint5Btn"
        Me.SetPoint5Btn.Size = New System.Drawing.Size(44, 23)
        Me.SetPoint5Btn.TabIndex = 38
        Me.SetPoint5Btn.Text = "SP 5"
        Me.SetPoint5Btn.UseVisualStyleBackColor = True
        '
        'SetPoint4Btn
        '
        Me.SetPoint4Btn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetPoint4Btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SetPoint4Btn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint4Btn.Location = New System.Drawing.Point(196, 243)
        Me.SetPoint4Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.SetPoint4Btn.Name = "SetPoint4Btn"
        Me.SetPoint4Btn.Size = New System.Drawing.Size(44, 23)
        Me.SetPoint4Btn.TabIndex = 37
        Me.SetPoint4Btn.Text = "SP 4"
        Me.SetPoint4Btn.UseVisualStyleBackColor = True
        '
        'SetPoint3Btn
        '
        Me.SetPoint3Btn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetPoint3Btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SetPoint3Btn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint3Btn.Location = New System.Drawing.Point(196, 213)
        Me.SetPoint3Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.SetPoint3Btn.Name = "SetPoint3Btn"
        Me.SetPoint3Btn.Size = New System.Drawing.Size(44, 23)
        Me.SetPoint3Btn.TabIndex = 36
        Me.SetPoint3Btn.Text = "SP 3"
        Me.SetPoint3Btn.UseVisualStyleBackColor = True
        '
        'SetPoint2Btn
        '
        Me.SetPoint2Btn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetPoint2Btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SetPoint2Btn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint2Btn.Location = New System.Drawing.Point(196, 183)
        Me.SetPoint2Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.SetPoint2Btn.Name = "SetPoint2Btn"
        Me.SetPoint2Btn.Size = New System.Drawing.Size(44, 23)
        Me.SetPoint2Btn.TabIndex = 35
        Me.SetPoint2Btn.Text = "SP 2"
        Me.SetPoint2Btn.UseVisualStyleBackColor = True
        '
        'SetPoint1Btn
        '
        Me.SetPoint1Btn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SetPoint1Btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SetPoint1Btn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPoint1Btn.Location = New System.Drawing.Point(196, 153)
        Me.SetPoint1Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.SetPoint1Btn.Name = "SetPoint1Btn"
        Me.SetPoint1Btn.Size = New System.Drawing.Size(44, 23)
        Me.SetPoint1Btn.TabIndex = 34
        Me.SetPoint1Btn.Text = "SP 1"
        Me.SetPoint1Btn.UseVisualStyleBackColor = True
        '
        'StoreButton
        '
        Me.StoreButton.Appearance = System.Windows.Forms.Appearance.Button
        Me.StoreButton.AutoSize = True
        Me.StoreButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StoreButton.Location = New System.Drawing.Point(195, 63)
        Me.StoreButton.Name = "StoreButton"
        Me.StoreButton.Size = New System.Drawing.Size(46, 24)
        Me.StoreButton.TabIndex = 33
        Me.StoreButton.Text = "Store"
        Me.StoreButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StoreButton.UseVisualStyleBackColor = True
        '
        'FileLoadButton
        '
        Me.FileLoadButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileLoadButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FileLoadButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileLoadButton.Location = New System.Drawing.Point(194, 2)
        Me.FileLoadButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FileLoadButton.Name = "FileLoadButton"
        Me.FileLoadButton.Size = New System.Drawing.Size(48, 26)
        Me.FileLoadButton.TabIndex = 31
        Me.FileLoadButton.Text = "Load"
        Me.FileLoadButton.UseVisualStyleBackColor = True
        '
        'StepLabel1
        '
        Me.StepLabel1.AutoSize = True
        Me.tableLayoutPanel1.SetColumnSpan(Me.StepLabel1, 2)
        Me.StepLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StepLabel1.Location = New System.Drawing.Point(3, 90)
        Me.StepLabel1.Name = "StepLabel1"
        Me.StepLabel1.Size = New System.Drawing.Size(90, 30)
        Me.StepLabel1.TabIndex = 25
        Me.StepLabel1.Text = "Steps"
        Me.StepLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'topBox1
        '
        Me.topBox1.AutoSize = True
        Me.tableLayoutPanel1.SetColumnSpan(Me.topBox1, 2)
        Me.topBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.topBox1.Location = New System.Drawing.Point(3, 213)
        Me.topBox1.Name = "topBox1"
        Me.topBox1.Size = New System.Drawing.Size(62, 24)
        Me.topBox1.TabIndex = 4
        Me.topBox1.Text = "On Top"
        Me.topBox1.UseVisualStyleBackColor = True
        '
        'StepBox
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.StepBox, 2)
        Me.StepBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StepBox.FormattingEnabled = True
        Me.StepBox.Items.AddRange(New Object() {"FULL", "HALF"})
        Me.StepBox.Location = New System.Drawing.Point(3, 123)
        Me.StepBox.Name = "StepBox"
        Me.StepBox.Size = New System.Drawing.Size(90, 21)
        Me.StepBox.TabIndex = 6
        Me.StepBox.Text = "STEP"
        '
        'ghostBox1
        '
        Me.ghostBox1.AutoSize = True
        Me.tableLayoutPanel1.SetColumnSpan(Me.ghostBox1, 2)
        Me.ghostBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ghostBox1.Location = New System.Drawing.Point(3, 243)
        Me.ghostBox1.Name = "ghostBox1"
        Me.ghostBox1.Size = New System.Drawing.Size(54, 24)
        Me.ghostBox1.TabIndex = 5
        Me.ghostBox1.Text = "Ghost"
        Me.ghostBox1.UseVisualStyleBackColor = True
        '
        'LightSliderBar
        '
        Me.LightSliderBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LightSliderBar.Location = New System.Drawing.Point(99, 183)
        Me.LightSliderBar.Maximum = 255
        Me.LightSliderBar.Name = "LightSliderBar"
        Me.LightSliderBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tableLayoutPanel1.SetRowSpan(Me.LightSliderBar, 6)
        Me.LightSliderBar.Size = New System.Drawing.Size(42, 174)
        Me.LightSliderBar.TabIndex = 9
        Me.LightSliderBar.TickFrequency = 16
        Me.LightSliderBar.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'SerialListBox
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.SerialListBox, 2)
        Me.SerialListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SerialListBox.FormattingEnabled = True
        Me.SerialListBox.Location = New System.Drawing.Point(3, 303)
        Me.SerialListBox.Name = "SerialListBox"
        Me.SerialListBox.Size = New System.Drawing.Size(90, 21)
        Me.SerialListBox.Sorted = True
        Me.SerialListBox.TabIndex = 7
        '
        'connect_button
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.connect_button, 2)
        Me.connect_button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.connect_button.Location = New System.Drawing.Point(3, 333)
        Me.connect_button.Name = "connect_button"
        Me.connect_button.Size = New System.Drawing.Size(90, 24)
        Me.connect_button.TabIndex = 8
        Me.connect_button.Text = "CONNECT"
        Me.connect_button.UseVisualStyleBackColor = True
        '
        'button_ln
        '
        Me.button_ln.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_ln.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_ln.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_ln.Location = New System.Drawing.Point(146, 333)
        Me.button_ln.Margin = New System.Windows.Forms.Padding(2)
        Me.button_ln.Name = "button_ln"
        Me.button_ln.Size = New System.Drawing.Size(44, 24)
        Me.button_ln.TabIndex = 16
        Me.button_ln.Text = "-  1000"
        Me.button_ln.UseVisualStyleBackColor = True
        '
        'button_mn
        '
        Me.button_mn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_mn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_mn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_mn.Location = New System.Drawing.Point(146, 303)
        Me.button_mn.Margin = New System.Windows.Forms.Padding(2)
        Me.button_mn.Name = "button_mn"
        Me.button_mn.Size = New System.Drawing.Size(44, 23)
        Me.button_mn.TabIndex = 15
        Me.button_mn.Text = "-  100"
        Me.button_mn.UseVisualStyleBackColor = True
        '
        'button_sn
        '
        Me.button_sn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_sn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_sn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_sn.Location = New System.Drawing.Point(146, 273)
        Me.button_sn.Margin = New System.Windows.Forms.Padding(2)
        Me.button_sn.Name = "button_sn"
        Me.button_sn.Size = New System.Drawing.Size(44, 23)
        Me.button_sn.TabIndex = 14
        Me.button_sn.Text = "-  10"
        Me.button_sn.UseVisualStyleBackColor = True
        '
        'button_zero
        '
        Me.button_zero.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_zero.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_zero.Location = New System.Drawing.Point(146, 213)
        Me.button_zero.Margin = New System.Windows.Forms.Padding(2)
        Me.button_zero.Name = "button_zero"
        Me.button_zero.Size = New System.Drawing.Size(44, 23)
        Me.button_zero.TabIndex = 13
        Me.button_zero.Text = "ZERO"
        Me.button_zero.UseVisualStyleBackColor = True
        '
        'button_sp
        '
        Me.button_sp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_sp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_sp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_sp.Location = New System.Drawing.Point(146, 153)
        Me.button_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.button_sp.Name = "button_sp"
        Me.button_sp.Size = New System.Drawing.Size(44, 23)
        Me.button_sp.TabIndex = 12
        Me.button_sp.Text = "+ 10"
        Me.button_sp.UseVisualStyleBackColor = True
        '
        'button_mp
        '
        Me.button_mp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_mp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_mp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_mp.Location = New System.Drawing.Point(146, 123)
        Me.button_mp.Margin = New System.Windows.Forms.Padding(2)
        Me.button_mp.Name = "button_mp"
        Me.button_mp.Size = New System.Drawing.Size(44, 23)
        Me.button_mp.TabIndex = 11
        Me.button_mp.Text = "+ 100"
        Me.button_mp.UseVisualStyleBackColor = True
        '
        'button_lp
        '
        Me.button_lp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.button_lp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button_lp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button_lp.Location = New System.Drawing.Point(146, 93)
        Me.button_lp.Margin = New System.Windows.Forms.Padding(2)
        Me.button_lp.Name = "button_lp"
        Me.button_lp.Size = New System.Drawing.Size(44, 23)
        Me.button_lp.TabIndex = 10
        Me.button_lp.Text = "+ 1000"
        Me.button_lp.UseVisualStyleBackColor = True
        '
        'goto_button
        '
        Me.goto_button.BackColor = System.Drawing.SystemColors.Control
        Me.tableLayoutPanel1.SetColumnSpan(Me.goto_button, 2)
        Me.goto_button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.goto_button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.goto_button.Location = New System.Drawing.Point(98, 62)
        Me.goto_button.Margin = New System.Windows.Forms.Padding(2)
        Me.goto_button.Name = "goto_button"
        Me.goto_button.Size = New System.Drawing.Size(92, 26)
        Me.goto_button.TabIndex = 3
        Me.goto_button.Text = "GOTO"
        Me.goto_button.UseVisualStyleBackColor = False
        '
        'goto_textbox
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.goto_textbox, 2)
        Me.goto_textbox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.goto_textbox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.goto_textbox.Location = New System.Drawing.Point(3, 63)
        Me.goto_textbox.Name = "goto_textbox"
        Me.goto_textbox.Size = New System.Drawing.Size(90, 22)
        Me.goto_textbox.TabIndex = 1
        Me.goto_textbox.Text = "0"
        Me.goto_textbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'temperatureBox1
        '
        Me.temperatureBox1.BackColor = System.Drawing.Color.Black
        Me.tableLayoutPanel1.SetColumnSpan(Me.temperatureBox1, 4)
        Me.temperatureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.temperatureBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.temperatureBox1.ForeColor = System.Drawing.Color.Cyan
        Me.temperatureBox1.Location = New System.Drawing.Point(3, 33)
        Me.temperatureBox1.Name = "temperatureBox1"
        Me.temperatureBox1.ReadOnly = True
        Me.temperatureBox1.Size = New System.Drawing.Size(186, 26)
        Me.temperatureBox1.TabIndex = 9
        Me.temperatureBox1.TabStop = False
        Me.temperatureBox1.Text = "NO DATA"
        Me.temperatureBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CountBox
        '
        Me.CountBox.BackColor = System.Drawing.Color.Black
        Me.tableLayoutPanel1.SetColumnSpan(Me.CountBox, 4)
        Me.CountBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CountBox.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CountBox.ForeColor = System.Drawing.Color.Red
        Me.CountBox.Location = New System.Drawing.Point(3, 3)
        Me.CountBox.Name = "CountBox"
        Me.CountBox.ReadOnly = True
        Me.CountBox.Size = New System.Drawing.Size(186, 26)
        Me.CountBox.TabIndex = 8
        Me.CountBox.TabStop = False
        Me.CountBox.Text = "NO DATA"
        Me.CountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SpeedBox
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.SpeedBox, 2)
        Me.SpeedBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpeedBox.FormattingEnabled = True
        Me.SpeedBox.Items.AddRange(New Object() {"250", "120", "60", "30", "15"})
        Me.SpeedBox.Location = New System.Drawing.Point(3, 183)
        Me.SpeedBox.Name = "SpeedBox"
        Me.SpeedBox.Size = New System.Drawing.Size(90, 21)
        Me.SpeedBox.TabIndex = 24
        Me.SpeedBox.Text = "SPEED"
        '
        'SpeedLabel1
        '
        Me.SpeedLabel1.AutoSize = True
        Me.tableLayoutPanel1.SetColumnSpan(Me.SpeedLabel1, 2)
        Me.SpeedLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpeedLabel1.Location = New System.Drawing.Point(3, 150)
        Me.SpeedLabel1.Name = "SpeedLabel1"
        Me.SpeedLabel1.Size = New System.Drawing.Size(90, 30)
        Me.SpeedLabel1.TabIndex = 26
        Me.SpeedLabel1.Text = "Speed"
        Me.SpeedLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_tp
        '
        Me.Button_tp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_tp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_tp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_tp.Location = New System.Drawing.Point(146, 183)
        Me.Button_tp.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_tp.Name = "Button_tp"
        Me.Button_tp.Size = New System.Drawing.Size(44, 23)
        Me.Button_tp.TabIndex = 27
        Me.Button_tp.Text = "+ 1"
        Me.Button_tp.UseVisualStyleBackColor = True
        '
        'Button_tn
        '
        Me.Button_tn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_tn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_tn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_tn.Location = New System.Drawing.Point(146, 243)
        Me.Button_tn.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_tn.Name = "Button_tn"
        Me.Button_tn.Size = New System.Drawing.Size(44, 23)
        Me.Button_tn.TabIndex = 28
        Me.Button_tn.Text = "-  1"
        Me.Button_tn.UseVisualStyleBackColor = True
        '
        'StopButton
        '
        Me.StopButton.BackColor = System.Drawing.Color.Red
        Me.StopButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.Location = New System.Drawing.Point(97, 91)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(1)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(46, 28)
        Me.StopButton.TabIndex = 29
        Me.StopButton.Text = "STOP"
        Me.StopButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(99, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 30)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Light"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FileSaveButton
        '
        Me.FileSaveButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileSaveButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FileSaveButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileSaveButton.Location = New System.Drawing.Point(194, 32)
        Me.FileSaveButton.Margin = New System.Windows.Forms.Padding(2)
        Me.FileSaveButton.Name = "FileSaveButton"
        Me.FileSaveButton.Size = New System.Drawing.Size(48, 26)
        Me.FileSaveButton.TabIndex = 32
        Me.FileSaveButton.Text = "Save"
        Me.FileSaveButton.UseVisualStyleBackColor = True
        '
        'RefreshButton
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.RefreshButton, 2)
        Me.RefreshButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RefreshButton.Location = New System.Drawing.Point(3, 273)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(90, 24)
        Me.RefreshButton.TabIndex = 39
        Me.RefreshButton.Text = "REFRESH"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.ColumnCount = 5
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableLayoutPanel1.Controls.Add(Me.SendButton, 4, 12)
        Me.tableLayoutPanel1.Controls.Add(Me.RefreshButton, 0, 9)
        Me.tableLayoutPanel1.Controls.Add(Me.FileSaveButton, 4, 1)
        Me.tableLayoutPanel1.Controls.Add(Me.Label1, 2, 5)
        Me.tableLayoutPanel1.Controls.Add(Me.StopButton, 2, 3)
        Me.tableLayoutPanel1.Controls.Add(Me.Button_tn, 3, 8)
        Me.tableLayoutPanel1.Controls.Add(Me.Button_tp, 3, 6)
        Me.tableLayoutPanel1.Controls.Add(Me.SpeedLabel1, 0, 5)
        Me.tableLayoutPanel1.Controls.Add(Me.SpeedBox, 0, 6)
        Me.tableLayoutPanel1.Controls.Add(Me.CountBox, 0, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.temperatureBox1, 0, 1)
        Me.tableLayoutPanel1.Controls.Add(Me.goto_textbox, 0, 2)
        Me.tableLayoutPanel1.Controls.Add(Me.goto_button, 2, 2)
        Me.tableLayoutPanel1.Controls.Add(Me.button_lp, 3, 3)
        Me.tableLayoutPanel1.Controls.Add(Me.button_mp, 3, 4)
        Me.tableLayoutPanel1.Controls.Add(Me.button_sp, 3, 5)
        Me.tableLayoutPanel1.Controls.Add(Me.button_zero, 3, 7)
        Me.tableLayoutPanel1.Controls.Add(Me.button_sn, 3, 9)
        Me.tableLayoutPanel1.Controls.Add(Me.button_mn, 3, 10)
        Me.tableLayoutPanel1.Controls.Add(Me.button_ln, 3, 11)
        Me.tableLayoutPanel1.Controls.Add(Me.connect_button, 0, 11)
        Me.tableLayoutPanel1.Controls.Add(Me.SerialListBox, 0, 10)
        Me.tableLayoutPanel1.Controls.Add(Me.LightSliderBar, 2, 6)
        Me.tableLayoutPanel1.Controls.Add(Me.ghostBox1, 0, 8)
        Me.tableLayoutPanel1.Controls.Add(Me.StepBox, 0, 4)
        Me.tableLayoutPanel1.Controls.Add(Me.topBox1, 0, 7)
        Me.tableLayoutPanel1.Controls.Add(Me.StepLabel1, 0, 3)
        Me.tableLayoutPanel1.Controls.Add(Me.FileLoadButton, 4, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.StoreButton, 4, 2)
        Me.tableLayoutPanel1.Controls.Add(Me.SetPoint1Btn, 4, 5)
        Me.tableLayoutPanel1.Controls.Add(Me.SetPoint2Btn, 4, 6)
        Me.tableLayoutPanel1.Controls.Add(Me.SetPoint3Btn, 4, 7)
        Me.tableLayoutPanel1.Controls.Add(Me.SetPoint4Btn, 4, 8)
        Me.tableLayoutPanel1.Controls.Add(Me.SetPoint5Btn, 4, 9)
        Me.tableLayoutPanel1.Controls.Add(Me.SerialDataBox, 0, 13)
        Me.tableLayoutPanel1.Controls.Add(Me.ParamBox, 0, 12)
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.RowCount = 14
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableLayoutPanel1.Size = New System.Drawing.Size(244, 472)
        Me.tableLayoutPanel1.TabIndex = 11
        '
        'SendButton
        '
        Me.SendButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SendButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SendButton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendButton.Location = New System.Drawing.Point(196, 363)
        Me.SendButton.Margin = New System.Windows.Forms.Padding(2)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(44, 24)
        Me.SendButton.TabIndex = 41
        Me.SendButton.Text = "Send"
        Me.SendButton.UseVisualStyleBackColor = True
        '
        'SerialDataBox
        '
        Me.SerialDataBox.BackColor = System.Drawing.SystemColors.Control
        Me.tableLayoutPanel1.SetColumnSpan(Me.SerialDataBox, 5)
        Me.SerialDataBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SerialDataBox.Location = New System.Drawing.Point(3, 393)
        Me.SerialDataBox.Multiline = True
        Me.SerialDataBox.Name = "SerialDataBox"
        Me.SerialDataBox.Size = New System.Drawing.Size(238, 76)
        Me.SerialDataBox.TabIndex = 40
        '
        'ParamBox
        '
        Me.tableLayoutPanel1.SetColumnSpan(Me.ParamBox, 4)
        Me.ParamBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ParamBox.Location = New System.Drawing.Point(3, 363)
        Me.ParamBox.Name = "ParamBox"
        Me.ParamBox.Size = New System.Drawing.Size(186, 20)
        Me.ParamBox.TabIndex = 42
        '
        'Focuser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 472)
        Me.Controls.Add(Me.tableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(250, 500)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(250, 500)
        Me.Name = "Focuser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Focuser"
        CType(Me.LightSliderBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tableLayoutPanel1.ResumeLayout(False)
        Me.tableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents SelectedSerial As System.IO.Ports.SerialPort
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents SetPoint5Btn As System.Windows.Forms.Button
    Private WithEvents SetPoint4Btn As System.Windows.Forms.Button
    Private WithEvents SetPoint3Btn As System.Windows.Forms.Button
    Private WithEvents SetPoint2Btn As System.Windows.Forms.Button
    Private WithEvents SetPoint1Btn As System.Windows.Forms.Button
    Friend WithEvents StoreButton As System.Windows.Forms.CheckBox
    Private WithEvents FileLoadButton As System.Windows.Forms.Button
    Friend WithEvents StepLabel1 As System.Windows.Forms.Label
    Private WithEvents tableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents RefreshButton As System.Windows.Forms.Button
    Private WithEvents FileSaveButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents StopButton As System.Windows.Forms.Button
    Private WithEvents Button_tn As System.Windows.Forms.Button
    Private WithEvents Button_tp As System.Windows.Forms.Button
    Friend WithEvents SpeedLabel1 As System.Windows.Forms.Label
    Private WithEvents SpeedBox As System.Windows.Forms.ComboBox
    Private WithEvents CountBox As System.Windows.Forms.TextBox
    Private WithEvents temperatureBox1 As System.Windows.Forms.TextBox
    Private WithEvents goto_textbox As System.Windows.Forms.TextBox
    Private WithEvents goto_button As System.Windows.Forms.Button
    Private WithEvents button_lp As System.Windows.Forms.Button
    Private WithEvents button_mp As System.Windows.Forms.Button
    Private WithEvents button_sp As System.Windows.Forms.Button
    Private WithEvents button_zero As System.Windows.Forms.Button
    Private WithEvents button_sn As System.Windows.Forms.Button
    Private WithEvents button_mn As System.Windows.Forms.Button
    Private WithEvents button_ln As System.Windows.Forms.Button
    Private WithEvents connect_button As System.Windows.Forms.Button
    Private WithEvents SerialListBox As System.Windows.Forms.ComboBox
    Private WithEvents LightSliderBar As System.Windows.Forms.TrackBar
    Private WithEvents ghostBox1 As System.Windows.Forms.CheckBox
    Private WithEvents StepBox As System.Windows.Forms.ComboBox
    Private WithEvents topBox1 As System.Windows.Forms.CheckBox
    Private WithEvents SendButton As System.Windows.Forms.Button
    Friend WithEvents SerialDataBox As System.Windows.Forms.TextBox
    Friend WithEvents ParamBox As System.Windows.Forms.TextBox

End Class
