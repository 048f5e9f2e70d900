Partial Class CardMgr
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CardMgr))
        Me.TagData_Lab = New System.Windows.Forms.Label()
        Me.select_port_box = New System.Windows.Forms.ComboBox()
        Me.disconnect_button = New System.Windows.Forms.Button()
        Me.SendButton = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RxDataTextBox = New System.Windows.Forms.TextBox()
        Me.Poll_RadioButton = New System.Windows.Forms.RadioButton()
        Me.UID_TextBox = New System.Windows.Forms.TextBox()
        Me.TargetsComboBox = New System.Windows.Forms.ComboBox()
        Me.TargetsLab = New System.Windows.Forms.Label()
        Me.LoadBtn = New System.Windows.Forms.Button()
        Me.ChargeTextBox = New System.Windows.Forms.TextBox()
        Me.TxDataTextBox = New System.Windows.Forms.TextBox()
        Me.TxDataLab = New System.Windows.Forms.Label()
        Me.BalanceLab = New System.Windows.Forms.Label()
        Me.XClayLabel = New System.Windows.Forms.Label()
        Me.BalanceTextBox = New System.Windows.Forms.TextBox()
        Me.GameComboBox = New System.Windows.Forms.ComboBox()
        Me.PaidTextBox = New System.Windows.Forms.TextBox()
        Me.Loaded_Lab = New System.Windows.Forms.Label()
        Me.ShotTextBox = New System.Windows.Forms.TextBox()
        Me.UsedSots_Lab = New System.Windows.Forms.Label()
        Me.TargetGroupBox = New System.Windows.Forms.GroupBox()
        Me.FreeLable = New System.Windows.Forms.Label()
        Me.OnTabGroupBox = New System.Windows.Forms.GroupBox()
        Me.ShowCheckBox = New System.Windows.Forms.CheckBox()
        Me.TitleBroken = New System.Windows.Forms.Label()
        Me.ShowTargetLable = New System.Windows.Forms.Label()
        Me.DiscountExt_ChBx = New System.Windows.Forms.CheckBox()
        Me.CalcPictureBox = New System.Windows.Forms.PictureBox()
        Me.FreeTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BalValTextBox = New System.Windows.Forms.TextBox()
        Me.PriceTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClearBtn = New System.Windows.Forms.Button()
        Me.Station_Lab = New System.Windows.Forms.Label()
        Me.Field_Lab = New System.Windows.Forms.Label()
        Me.FieldNUD = New System.Windows.Forms.NumericUpDown()
        Me.StationNUD = New System.Windows.Forms.NumericUpDown()
        Me.ExtraLabel = New System.Windows.Forms.Label()
        Me.VoiceChBx = New System.Windows.Forms.CheckBox()
        Me.EraseTagBtn = New System.Windows.Forms.Button()
        Me.SoloDelayNUD = New System.Windows.Forms.NumericUpDown()
        Me.SoloDelayLab = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TotalLab = New System.Windows.Forms.Label()
        Me.TotalTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TagNameMTB = New System.Windows.Forms.MaskedTextBox()
        Me.MemberChBx = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.SetupBtn = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ViewLogBtn = New System.Windows.Forms.Button()
        Me.RecentTextBox = New System.Windows.Forms.TextBox()
        Me.PollBtn = New System.Windows.Forms.Button()
        Me.LastDate_TextBox = New System.Windows.Forms.TextBox()
        Me.ClearAllBtn = New System.Windows.Forms.Button()
        Me.YouthChBx = New System.Windows.Forms.CheckBox()
        Me.PhoneMTB = New System.Windows.Forms.MaskedTextBox()
        Me.FindCust = New System.Windows.Forms.Button()
        Me.MoneyEnCHBX = New System.Windows.Forms.CheckBox()
        Me.MoneyTB = New System.Windows.Forms.TextBox()
        Me.PinBtn = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Invisibles = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PollDebugButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LED1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DollarLabel = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.CardGroupBx = New System.Windows.Forms.GroupBox()
        Me.CalcExtraLabel = New System.Windows.Forms.Label()
        Me.TargetGroupBox.SuspendLayout()
        Me.OnTabGroupBox.SuspendLayout()
        CType(Me.CalcPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FieldNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StationNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoloDelayNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Invisibles.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.CardGroupBx.SuspendLayout()
        Me.SuspendLayout()
        '
        'TagData_Lab
        '
        Me.TagData_Lab.AutoSize = True
        Me.TagData_Lab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TagData_Lab.Location = New System.Drawing.Point(302, 21)
        Me.TagData_Lab.Name = "TagData_Lab"
        Me.TagData_Lab.Size = New System.Drawing.Size(43, 13)
        Me.TagData_Lab.TabIndex = 1
        Me.TagData_Lab.Text = "RxData"
        '
        'select_port_box
        '
        Me.select_port_box.BackColor = System.Drawing.SystemColors.Control
        Me.select_port_box.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.select_port_box.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.select_port_box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.select_port_box.Location = New System.Drawing.Point(110, 23)
        Me.select_port_box.MaxDropDownItems = 10
        Me.select_port_box.Name = "select_port_box"
        Me.select_port_box.Size = New System.Drawing.Size(74, 24)
        Me.select_port_box.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.select_port_box, "Select a COM port")
        '
        'disconnect_button
        '
        Me.disconnect_button.BackColor = System.Drawing.SystemColors.Control
        Me.disconnect_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.disconnect_button.Location = New System.Drawing.Point(6, 23)
        Me.disconnect_button.Name = "disconnect_button"
        Me.disconnect_button.Size = New System.Drawing.Size(85, 26)
        Me.disconnect_button.TabIndex = 35
        Me.disconnect_button.Text = "Disconnect"
        Me.disconnect_button.UseVisualStyleBackColor = True
        '
        'SendButton
        '
        Me.SendButton.BackColor = System.Drawing.SystemColors.Control
        Me.SendButton.Location = New System.Drawing.Point(809, 58)
        Me.SendButton.Name = "SendButton"
        Me.SendButton.Size = New System.Drawing.Size(75, 23)
        Me.SendButton.TabIndex = 36
        Me.SendButton.Text = "Send"
        Me.SendButton.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 99
        '
        'RxDataTextBox
        '
        Me.RxDataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.RxDataTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RxDataTextBox.Location = New System.Drawing.Point(351, 17)
        Me.RxDataTextBox.Name = "RxDataTextBox"
        Me.RxDataTextBox.Size = New System.Drawing.Size(250, 20)
        Me.RxDataTextBox.TabIndex = 38
        '
        'Poll_RadioButton
        '
        Me.Poll_RadioButton.AutoSize = True
        Me.Poll_RadioButton.BackColor = System.Drawing.SystemColors.Control
        Me.Poll_RadioButton.Location = New System.Drawing.Point(607, 36)
        Me.Poll_RadioButton.Name = "Poll_RadioButton"
        Me.Poll_RadioButton.Size = New System.Drawing.Size(107, 17)
        Me.Poll_RadioButton.TabIndex = 47
        Me.Poll_RadioButton.Text = "Poll_RadioButton"
        Me.Poll_RadioButton.UseVisualStyleBackColor = False
        '
        'UID_TextBox
        '
        Me.UID_TextBox.BackColor = System.Drawing.SystemColors.Control
        Me.UID_TextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UID_TextBox.Location = New System.Drawing.Point(513, 38)
        Me.UID_TextBox.Name = "UID_TextBox"
        Me.UID_TextBox.ReadOnly = True
        Me.UID_TextBox.Size = New System.Drawing.Size(88, 20)
        Me.UID_TextBox.TabIndex = 48
        Me.UID_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.UID_TextBox, "The Tag's Unique I.D")
        '
        'TargetsComboBox
        '
        Me.TargetsComboBox.DropDownHeight = 200
        Me.TargetsComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetsComboBox.FormattingEnabled = True
        Me.TargetsComboBox.IntegralHeight = False
        Me.TargetsComboBox.ItemHeight = 20
        Me.TargetsComboBox.Items.AddRange(New Object() {"     0", "    25", "    50", "    75", "  100", "  200", "  300", "  400", "  500", "  600", "  700", "  800", "  900", "1000"})
        Me.TargetsComboBox.Location = New System.Drawing.Point(67, 24)
        Me.TargetsComboBox.MaxDropDownItems = 6
        Me.TargetsComboBox.Name = "TargetsComboBox"
        Me.TargetsComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TargetsComboBox.Size = New System.Drawing.Size(74, 28)
        Me.TargetsComboBox.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.TargetsComboBox, "The number of targets to add")
        '
        'TargetsLab
        '
        Me.TargetsLab.AutoSize = True
        Me.TargetsLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetsLab.Location = New System.Drawing.Point(10, 30)
        Me.TargetsLab.Name = "TargetsLab"
        Me.TargetsLab.Size = New System.Drawing.Size(55, 16)
        Me.TargetsLab.TabIndex = 51
        Me.TargetsLab.Text = "Targets"
        '
        'LoadBtn
        '
        Me.LoadBtn.Enabled = False
        Me.LoadBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoadBtn.Location = New System.Drawing.Point(10, 169)
        Me.LoadBtn.Name = "LoadBtn"
        Me.LoadBtn.Size = New System.Drawing.Size(120, 28)
        Me.LoadBtn.TabIndex = 52
        Me.LoadBtn.Text = "Load Game"
        Me.ToolTip1.SetToolTip(Me.LoadBtn, "Load targets for the selected Game on the Card")
        Me.LoadBtn.UseVisualStyleBackColor = True
        '
        'ChargeTextBox
        '
        Me.ChargeTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.ChargeTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChargeTextBox.Location = New System.Drawing.Point(67, 127)
        Me.ChargeTextBox.Name = "ChargeTextBox"
        Me.ChargeTextBox.ReadOnly = True
        Me.ChargeTextBox.Size = New System.Drawing.Size(60, 27)
        Me.ChargeTextBox.TabIndex = 53
        Me.ChargeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ChargeTextBox, "The number of targets that will be used to calculate the charges for the selected" & _
        " Game" & ChrW(13) & ChrW(10))
        '
        'TxDataTextBox
        '
        Me.TxDataTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.TxDataTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxDataTextBox.Location = New System.Drawing.Point(652, 14)
        Me.TxDataTextBox.Name = "TxDataTextBox"
        Me.TxDataTextBox.Size = New System.Drawing.Size(250, 20)
        Me.TxDataTextBox.TabIndex = 55
        '
        'TxDataLab
        '
        Me.TxDataLab.AutoSize = True
        Me.TxDataLab.BackColor = System.Drawing.SystemColors.Control
        Me.TxDataLab.Location = New System.Drawing.Point(604, 17)
        Me.TxDataLab.Name = "TxDataLab"
        Me.TxDataLab.Size = New System.Drawing.Size(42, 13)
        Me.TxDataLab.TabIndex = 56
        Me.TxDataLab.Text = "TxData"
        '
        'BalanceLab
        '
        Me.BalanceLab.AutoSize = True
        Me.BalanceLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceLab.Location = New System.Drawing.Point(9, 59)
        Me.BalanceLab.Name = "BalanceLab"
        Me.BalanceLab.Size = New System.Drawing.Size(58, 16)
        Me.BalanceLab.TabIndex = 88
        Me.BalanceLab.Text = "Balance"
        '
        'XClayLabel
        '
        Me.XClayLabel.AutoSize = True
        Me.XClayLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XClayLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.XClayLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.XClayLabel.Location = New System.Drawing.Point(89, 42)
        Me.XClayLabel.Name = "XClayLabel"
        Me.XClayLabel.Size = New System.Drawing.Size(27, 13)
        Me.XClayLabel.TabIndex = 81
        Me.XClayLabel.Text = "%00"
        Me.ToolTip1.SetToolTip(Me.XClayLabel, "Percent of total used for broken targets")
        Me.XClayLabel.Visible = False
        '
        'BalanceTextBox
        '
        Me.BalanceTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.BalanceTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceTextBox.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BalanceTextBox.Location = New System.Drawing.Point(67, 53)
        Me.BalanceTextBox.Name = "BalanceTextBox"
        Me.BalanceTextBox.ReadOnly = True
        Me.BalanceTextBox.Size = New System.Drawing.Size(60, 27)
        Me.BalanceTextBox.TabIndex = 87
        Me.BalanceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.BalanceTextBox, "The number of Targets left for the selected Game")
        '
        'GameComboBox
        '
        Me.GameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GameComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameComboBox.FormattingEnabled = True
        Me.GameComboBox.Items.AddRange(New Object() {"SportingClays", "5-Stand", "Skeet-Trap"})
        Me.GameComboBox.Location = New System.Drawing.Point(19, 25)
        Me.GameComboBox.Name = "GameComboBox"
        Me.GameComboBox.Size = New System.Drawing.Size(140, 28)
        Me.GameComboBox.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.GameComboBox, "Select the Clay Target Game for which you are loading or clearing targets")
        '
        'PaidTextBox
        '
        Me.PaidTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.PaidTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaidTextBox.ForeColor = System.Drawing.Color.Green
        Me.PaidTextBox.Location = New System.Drawing.Point(68, 20)
        Me.PaidTextBox.Name = "PaidTextBox"
        Me.PaidTextBox.ReadOnly = True
        Me.PaidTextBox.Size = New System.Drawing.Size(60, 27)
        Me.PaidTextBox.TabIndex = 69
        Me.PaidTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.PaidTextBox, "The number of targets loaded on the card for the selected Game")
        '
        'Loaded_Lab
        '
        Me.Loaded_Lab.AutoSize = True
        Me.Loaded_Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Loaded_Lab.Location = New System.Drawing.Point(13, 26)
        Me.Loaded_Lab.Name = "Loaded_Lab"
        Me.Loaded_Lab.Size = New System.Drawing.Size(55, 16)
        Me.Loaded_Lab.TabIndex = 70
        Me.Loaded_Lab.Text = "Loaded"
        '
        'ShotTextBox
        '
        Me.ShotTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.ShotTextBox.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShotTextBox.ForeColor = System.Drawing.Color.Red
        Me.ShotTextBox.Location = New System.Drawing.Point(68, 85)
        Me.ShotTextBox.Name = "ShotTextBox"
        Me.ShotTextBox.ReadOnly = True
        Me.ShotTextBox.Size = New System.Drawing.Size(60, 27)
        Me.ShotTextBox.TabIndex = 71
        Me.ShotTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ShotTextBox, "The number of targets released for the selected Game")
        '
        'UsedSots_Lab
        '
        Me.UsedSots_Lab.AutoSize = True
        Me.UsedSots_Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsedSots_Lab.Location = New System.Drawing.Point(27, 91)
        Me.UsedSots_Lab.Name = "UsedSots_Lab"
        Me.UsedSots_Lab.Size = New System.Drawing.Size(41, 16)
        Me.UsedSots_Lab.TabIndex = 72
        Me.UsedSots_Lab.Text = "Used"
        '
        'TargetGroupBox
        '
        Me.TargetGroupBox.Controls.Add(Me.FreeLable)
        Me.TargetGroupBox.Controls.Add(Me.OnTabGroupBox)
        Me.TargetGroupBox.Controls.Add(Me.CalcPictureBox)
        Me.TargetGroupBox.Controls.Add(Me.FreeTextBox)
        Me.TargetGroupBox.Controls.Add(Me.Label7)
        Me.TargetGroupBox.Controls.Add(Me.BalanceLab)
        Me.TargetGroupBox.Controls.Add(Me.BalValTextBox)
        Me.TargetGroupBox.Controls.Add(Me.BalanceTextBox)
        Me.TargetGroupBox.Controls.Add(Me.PriceTextBox)
        Me.TargetGroupBox.Controls.Add(Me.ChargeTextBox)
        Me.TargetGroupBox.Controls.Add(Me.Label1)
        Me.TargetGroupBox.Controls.Add(Me.Loaded_Lab)
        Me.TargetGroupBox.Controls.Add(Me.ShotTextBox)
        Me.TargetGroupBox.Controls.Add(Me.UsedSots_Lab)
        Me.TargetGroupBox.Controls.Add(Me.PaidTextBox)
        Me.TargetGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetGroupBox.Location = New System.Drawing.Point(9, 279)
        Me.TargetGroupBox.Name = "TargetGroupBox"
        Me.TargetGroupBox.Size = New System.Drawing.Size(267, 170)
        Me.TargetGroupBox.TabIndex = 76
        Me.TargetGroupBox.TabStop = False
        Me.TargetGroupBox.Text = "Targets"
        '
        'FreeLable
        '
        Me.FreeLable.AutoSize = True
        Me.FreeLable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreeLable.ForeColor = System.Drawing.SystemColors.GrayText
        Me.FreeLable.Location = New System.Drawing.Point(180, 106)
        Me.FreeLable.Name = "FreeLable"
        Me.FreeLable.Size = New System.Drawing.Size(28, 13)
        Me.FreeLable.TabIndex = 108
        Me.FreeLable.Text = "Free"
        Me.FreeLable.Visible = False
        '
        'OnTabGroupBox
        '
        Me.OnTabGroupBox.Controls.Add(Me.ShowCheckBox)
        Me.OnTabGroupBox.Controls.Add(Me.TitleBroken)
        Me.OnTabGroupBox.Controls.Add(Me.ShowTargetLable)
        Me.OnTabGroupBox.Controls.Add(Me.DiscountExt_ChBx)
        Me.OnTabGroupBox.Controls.Add(Me.XClayLabel)
        Me.OnTabGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnTabGroupBox.Location = New System.Drawing.Point(140, 12)
        Me.OnTabGroupBox.Name = "OnTabGroupBox"
        Me.OnTabGroupBox.Size = New System.Drawing.Size(117, 83)
        Me.OnTabGroupBox.TabIndex = 115
        Me.OnTabGroupBox.TabStop = False
        Me.OnTabGroupBox.Text = "PayOnTab"
        '
        'ShowCheckBox
        '
        Me.ShowCheckBox.AutoSize = True
        Me.ShowCheckBox.Checked = True
        Me.ShowCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowCheckBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ShowCheckBox.Location = New System.Drawing.Point(35, 58)
        Me.ShowCheckBox.Name = "ShowCheckBox"
        Me.ShowCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.ShowCheckBox.TabIndex = 105
        Me.ShowCheckBox.Text = "Show"
        Me.ShowCheckBox.UseVisualStyleBackColor = True
        Me.ShowCheckBox.Visible = False
        '
        'TitleBroken
        '
        Me.TitleBroken.AutoSize = True
        Me.TitleBroken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleBroken.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TitleBroken.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TitleBroken.Location = New System.Drawing.Point(48, 42)
        Me.TitleBroken.Name = "TitleBroken"
        Me.TitleBroken.Size = New System.Drawing.Size(41, 13)
        Me.TitleBroken.TabIndex = 102
        Me.TitleBroken.Text = "Broken"
        Me.ToolTip1.SetToolTip(Me.TitleBroken, "Percent of total Used for view and broken targets")
        Me.TitleBroken.Visible = False
        '
        'ShowTargetLable
        '
        Me.ShowTargetLable.AutoSize = True
        Me.ShowTargetLable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowTargetLable.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ShowTargetLable.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ShowTargetLable.Location = New System.Drawing.Point(86, 59)
        Me.ShowTargetLable.Name = "ShowTargetLable"
        Me.ShowTargetLable.Size = New System.Drawing.Size(19, 13)
        Me.ShowTargetLable.TabIndex = 100
        Me.ShowTargetLable.Text = "00"
        Me.ShowTargetLable.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.ShowTargetLable, "The number of show targets")
        Me.ShowTargetLable.Visible = False
        '
        'DiscountExt_ChBx
        '
        Me.DiscountExt_ChBx.AutoSize = True
        Me.DiscountExt_ChBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscountExt_ChBx.Location = New System.Drawing.Point(35, 19)
        Me.DiscountExt_ChBx.Name = "DiscountExt_ChBx"
        Me.DiscountExt_ChBx.Size = New System.Drawing.Size(79, 20)
        Me.DiscountExt_ChBx.TabIndex = 99
        Me.DiscountExt_ChBx.Text = "Discount"
        Me.ToolTip1.SetToolTip(Me.DiscountExt_ChBx, "Check to automatically take off % broken and show targets from the total used")
        Me.DiscountExt_ChBx.UseVisualStyleBackColor = True
        '
        'CalcPictureBox
        '
        Me.CalcPictureBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CalcPictureBox.Image = CType(resources.GetObject("CalcPictureBox.Image"), System.Drawing.Image)
        Me.CalcPictureBox.Location = New System.Drawing.Point(10, 129)
        Me.CalcPictureBox.Name = "CalcPictureBox"
        Me.CalcPictureBox.Size = New System.Drawing.Size(24, 24)
        Me.CalcPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CalcPictureBox.TabIndex = 114
        Me.CalcPictureBox.TabStop = False
        '
        'FreeTextBox
        '
        Me.FreeTextBox.Enabled = False
        Me.FreeTextBox.Location = New System.Drawing.Point(208, 101)
        Me.FreeTextBox.Name = "FreeTextBox"
        Me.FreeTextBox.Size = New System.Drawing.Size(41, 22)
        Me.FreeTextBox.TabIndex = 107
        Me.FreeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FreeTextBox.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 16)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Pay"
        '
        'BalValTextBox
        '
        Me.BalValTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalValTextBox.Location = New System.Drawing.Point(194, 128)
        Me.BalValTextBox.Name = "BalValTextBox"
        Me.BalValTextBox.ReadOnly = True
        Me.BalValTextBox.Size = New System.Drawing.Size(64, 26)
        Me.BalValTextBox.TabIndex = 85
        Me.BalValTextBox.Text = "$0.00"
        Me.BalValTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.BalValTextBox, " Amount to pay = Charge * Target Price")
        '
        'PriceTextBox
        '
        Me.PriceTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.PriceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PriceTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.PriceTextBox.Location = New System.Drawing.Point(149, 131)
        Me.PriceTextBox.Name = "PriceTextBox"
        Me.PriceTextBox.ReadOnly = True
        Me.PriceTextBox.Size = New System.Drawing.Size(39, 22)
        Me.PriceTextBox.TabIndex = 81
        Me.PriceTextBox.Text = "$0.00"
        Me.PriceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.PriceTextBox, "Target Price")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label1.Location = New System.Drawing.Point(132, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "X"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ClearBtn
        '
        Me.ClearBtn.Enabled = False
        Me.ClearBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearBtn.Location = New System.Drawing.Point(135, 169)
        Me.ClearBtn.Name = "ClearBtn"
        Me.ClearBtn.Size = New System.Drawing.Size(110, 28)
        Me.ClearBtn.TabIndex = 81
        Me.ClearBtn.Text = "Clear Game"
        Me.ToolTip1.SetToolTip(Me.ClearBtn, "Clear targets for the selected Game from the Card")
        Me.ClearBtn.UseVisualStyleBackColor = True
        '
        'Station_Lab
        '
        Me.Station_Lab.AutoSize = True
        Me.Station_Lab.Enabled = False
        Me.Station_Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station_Lab.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Station_Lab.Location = New System.Drawing.Point(139, 54)
        Me.Station_Lab.Name = "Station_Lab"
        Me.Station_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Station_Lab.Size = New System.Drawing.Size(46, 16)
        Me.Station_Lab.TabIndex = 108
        Me.Station_Lab.Text = "RCCH"
        Me.Station_Lab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Field_Lab
        '
        Me.Field_Lab.AutoSize = True
        Me.Field_Lab.Enabled = False
        Me.Field_Lab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Field_Lab.Location = New System.Drawing.Point(39, 54)
        Me.Field_Lab.Name = "Field_Lab"
        Me.Field_Lab.Size = New System.Drawing.Size(46, 16)
        Me.Field_Lab.TabIndex = 107
        Me.Field_Lab.Text = "RCAD"
        Me.Field_Lab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FieldNUD
        '
        Me.FieldNUD.Enabled = False
        Me.FieldNUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldNUD.Location = New System.Drawing.Point(88, 49)
        Me.FieldNUD.Maximum = New Decimal(New Integer() {14, 0, 0, 0})
        Me.FieldNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FieldNUD.Name = "FieldNUD"
        Me.FieldNUD.ReadOnly = True
        Me.FieldNUD.Size = New System.Drawing.Size(42, 26)
        Me.FieldNUD.TabIndex = 106
        Me.FieldNUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.FieldNUD, "Enter the first radio address - must be different than any address on the course" & _
        "!")
        Me.FieldNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StationNUD
        '
        Me.StationNUD.BackColor = System.Drawing.SystemColors.Control
        Me.StationNUD.Enabled = False
        Me.StationNUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StationNUD.Location = New System.Drawing.Point(193, 49)
        Me.StationNUD.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.StationNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StationNUD.Name = "StationNUD"
        Me.StationNUD.ReadOnly = True
        Me.StationNUD.Size = New System.Drawing.Size(42, 26)
        Me.StationNUD.TabIndex = 105
        Me.StationNUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.StationNUD, "Enter the second radio address")
        Me.StationNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ExtraLabel
        '
        Me.ExtraLabel.AutoSize = True
        Me.ExtraLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.ExtraLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExtraLabel.Location = New System.Drawing.Point(893, 37)
        Me.ExtraLabel.Name = "ExtraLabel"
        Me.ExtraLabel.Size = New System.Drawing.Size(42, 13)
        Me.ExtraLabel.TabIndex = 104
        Me.ExtraLabel.Text = "%Extra:"
        '
        'VoiceChBx
        '
        Me.VoiceChBx.AutoSize = True
        Me.VoiceChBx.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VoiceChBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VoiceChBx.Location = New System.Drawing.Point(173, 17)
        Me.VoiceChBx.Name = "VoiceChBx"
        Me.VoiceChBx.Size = New System.Drawing.Size(62, 20)
        Me.VoiceChBx.TabIndex = 99
        Me.VoiceChBx.Text = "Voice"
        Me.ToolTip1.SetToolTip(Me.VoiceChBx, "Check only for voice release using a personal voice  remote")
        Me.VoiceChBx.UseVisualStyleBackColor = True
        '
        'EraseTagBtn
        '
        Me.EraseTagBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EraseTagBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EraseTagBtn.Location = New System.Drawing.Point(430, 137)
        Me.EraseTagBtn.Name = "EraseTagBtn"
        Me.EraseTagBtn.Size = New System.Drawing.Size(110, 26)
        Me.EraseTagBtn.TabIndex = 103
        Me.EraseTagBtn.Text = "Erase Card"
        Me.ToolTip1.SetToolTip(Me.EraseTagBtn, "Only Erase if card cannot be Cleared!")
        Me.EraseTagBtn.UseVisualStyleBackColor = True
        Me.EraseTagBtn.Visible = False
        '
        'SoloDelayNUD
        '
        Me.SoloDelayNUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDelayNUD.Location = New System.Drawing.Point(89, 10)
        Me.SoloDelayNUD.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.SoloDelayNUD.Name = "SoloDelayNUD"
        Me.SoloDelayNUD.Size = New System.Drawing.Size(42, 26)
        Me.SoloDelayNUD.TabIndex = 100
        Me.SoloDelayNUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SoloDelayNUD, "Solo Delay, in Seconds, applies only to manual sequence release")
        '
        'SoloDelayLab
        '
        Me.SoloDelayLab.AutoSize = True
        Me.SoloDelayLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDelayLab.Location = New System.Drawing.Point(39, 15)
        Me.SoloDelayLab.Name = "SoloDelayLab"
        Me.SoloDelayLab.Size = New System.Drawing.Size(44, 16)
        Me.SoloDelayLab.TabIndex = 101
        Me.SoloDelayLab.Text = "Delay"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CalcExtraLabel)
        Me.GroupBox4.Controls.Add(Me.TotalLab)
        Me.GroupBox4.Controls.Add(Me.TargetsComboBox)
        Me.GroupBox4.Controls.Add(Me.TargetsLab)
        Me.GroupBox4.Controls.Add(Me.LoadBtn)
        Me.GroupBox4.Controls.Add(Me.ClearBtn)
        Me.GroupBox4.Controls.Add(Me.TotalTextBox)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(267, 212)
        Me.GroupBox4.TabIndex = 77
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Load Card"
        '
        'TotalLab
        '
        Me.TotalLab.AutoSize = True
        Me.TotalLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalLab.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TotalLab.Location = New System.Drawing.Point(156, 30)
        Me.TotalLab.Name = "TotalLab"
        Me.TotalLab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalLab.Size = New System.Drawing.Size(39, 16)
        Me.TotalLab.TabIndex = 84
        Me.TotalLab.Text = "Total"
        Me.TotalLab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TotalTextBox
        '
        Me.TotalTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.TotalTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TotalTextBox.Location = New System.Drawing.Point(197, 28)
        Me.TotalTextBox.Name = "TotalTextBox"
        Me.TotalTextBox.ReadOnly = True
        Me.TotalTextBox.Size = New System.Drawing.Size(52, 22)
        Me.TotalTextBox.TabIndex = 82
        Me.TotalTextBox.Text = "$0.00"
        Me.TotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TotalTextBox, "Cost of targets")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Station_Lab)
        Me.GroupBox2.Controls.Add(Me.SoloDelayLab)
        Me.GroupBox2.Controls.Add(Me.StationNUD)
        Me.GroupBox2.Controls.Add(Me.Field_Lab)
        Me.GroupBox2.Controls.Add(Me.SoloDelayNUD)
        Me.GroupBox2.Controls.Add(Me.FieldNUD)
        Me.GroupBox2.Controls.Add(Me.VoiceChBx)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 70)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 88)
        Me.GroupBox2.TabIndex = 104
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Solo"
        '
        'TagNameMTB
        '
        Me.TagNameMTB.BackColor = System.Drawing.SystemColors.Window
        Me.TagNameMTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TagNameMTB.HidePromptOnLeave = True
        Me.TagNameMTB.Location = New System.Drawing.Point(63, 21)
        Me.TagNameMTB.Mask = "aaaaaaaaaaaaaaaa"
        Me.TagNameMTB.Name = "TagNameMTB"
        Me.TagNameMTB.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.TagNameMTB.Size = New System.Drawing.Size(200, 26)
        Me.TagNameMTB.TabIndex = 96
        Me.TagNameMTB.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.TagNameMTB, "Customer name")
        '
        'MemberChBx
        '
        Me.MemberChBx.AutoSize = True
        Me.MemberChBx.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.MemberChBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemberChBx.Location = New System.Drawing.Point(308, 23)
        Me.MemberChBx.Name = "MemberChBx"
        Me.MemberChBx.Size = New System.Drawing.Size(77, 20)
        Me.MemberChBx.TabIndex = 98
        Me.MemberChBx.Text = "Member"
        Me.ToolTip1.SetToolTip(Me.MemberChBx, "Check for memeber pricing")
        Me.MemberChBx.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 16)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "Name"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaskedTextBox1.HidePromptOnLeave = True
        Me.MaskedTextBox1.Location = New System.Drawing.Point(349, 38)
        Me.MaskedTextBox1.Mask = "aaaaaaaaaaaaaaaa"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.MaskedTextBox1.Size = New System.Drawing.Size(127, 20)
        Me.MaskedTextBox1.TabIndex = 97
        Me.MaskedTextBox1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.MaskedTextBox1, "Name max. 16 char")
        '
        'SetupBtn
        '
        Me.SetupBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetupBtn.Location = New System.Drawing.Point(99, 23)
        Me.SetupBtn.Name = "SetupBtn"
        Me.SetupBtn.Size = New System.Drawing.Size(75, 26)
        Me.SetupBtn.TabIndex = 78
        Me.SetupBtn.Text = "Settings"
        Me.ToolTip1.SetToolTip(Me.SetupBtn, "Clcik to enter the Admin Setup window")
        Me.SetupBtn.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'ViewLogBtn
        '
        Me.ViewLogBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewLogBtn.Location = New System.Drawing.Point(16, 23)
        Me.ViewLogBtn.Name = "ViewLogBtn"
        Me.ViewLogBtn.Size = New System.Drawing.Size(75, 26)
        Me.ViewLogBtn.TabIndex = 79
        Me.ViewLogBtn.Text = "View Log"
        Me.ToolTip1.SetToolTip(Me.ViewLogBtn, "Click to see a periodic activity log")
        Me.ViewLogBtn.UseVisualStyleBackColor = True
        '
        'RecentTextBox
        '
        Me.RecentTextBox.BackColor = System.Drawing.SystemColors.Control
        Me.RecentTextBox.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecentTextBox.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.RecentTextBox.Location = New System.Drawing.Point(9, 30)
        Me.RecentTextBox.Multiline = True
        Me.RecentTextBox.Name = "RecentTextBox"
        Me.RecentTextBox.ReadOnly = True
        Me.RecentTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RecentTextBox.Size = New System.Drawing.Size(673, 281)
        Me.RecentTextBox.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.RecentTextBox, "Recent transactions log")
        '
        'PollBtn
        '
        Me.PollBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PollBtn.Location = New System.Drawing.Point(18, 23)
        Me.PollBtn.Name = "PollBtn"
        Me.PollBtn.Size = New System.Drawing.Size(75, 26)
        Me.PollBtn.TabIndex = 100
        Me.PollBtn.Text = "Poll Error"
        Me.ToolTip1.SetToolTip(Me.PollBtn, "Click to Pause/Poll")
        Me.PollBtn.UseVisualStyleBackColor = True
        '
        'LastDate_TextBox
        '
        Me.LastDate_TextBox.BackColor = System.Drawing.SystemColors.Control
        Me.LastDate_TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastDate_TextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LastDate_TextBox.Location = New System.Drawing.Point(331, 14)
        Me.LastDate_TextBox.Name = "LastDate_TextBox"
        Me.LastDate_TextBox.ReadOnly = True
        Me.LastDate_TextBox.Size = New System.Drawing.Size(85, 22)
        Me.LastDate_TextBox.TabIndex = 99
        Me.LastDate_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.LastDate_TextBox, "The last date the card was loaded")
        Me.LastDate_TextBox.Visible = False
        '
        'ClearAllBtn
        '
        Me.ClearAllBtn.Enabled = False
        Me.ClearAllBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearAllBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClearAllBtn.Location = New System.Drawing.Point(430, 43)
        Me.ClearAllBtn.Name = "ClearAllBtn"
        Me.ClearAllBtn.Size = New System.Drawing.Size(110, 26)
        Me.ClearAllBtn.TabIndex = 101
        Me.ClearAllBtn.Text = "Clear All"
        Me.ToolTip1.SetToolTip(Me.ClearAllBtn, "Clear customer info and targets from the entire card")
        Me.ClearAllBtn.UseVisualStyleBackColor = True
        Me.ClearAllBtn.Visible = False
        '
        'YouthChBx
        '
        Me.YouthChBx.AutoSize = True
        Me.YouthChBx.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.YouthChBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YouthChBx.Location = New System.Drawing.Point(324, 60)
        Me.YouthChBx.Name = "YouthChBx"
        Me.YouthChBx.Size = New System.Drawing.Size(61, 20)
        Me.YouthChBx.TabIndex = 102
        Me.YouthChBx.Text = "Youth"
        Me.ToolTip1.SetToolTip(Me.YouthChBx, "Check for youth pricing")
        Me.YouthChBx.UseVisualStyleBackColor = True
        '
        'PhoneMTB
        '
        Me.PhoneMTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhoneMTB.Location = New System.Drawing.Point(63, 58)
        Me.PhoneMTB.Mask = "(999) 000-0000"
        Me.PhoneMTB.Name = "PhoneMTB"
        Me.PhoneMTB.Size = New System.Drawing.Size(125, 26)
        Me.PhoneMTB.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.PhoneMTB, "Customer 10 digit phone number")
        '
        'FindCust
        '
        Me.FindCust.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindCust.Location = New System.Drawing.Point(314, 227)
        Me.FindCust.Name = "FindCust"
        Me.FindCust.Size = New System.Drawing.Size(99, 26)
        Me.FindCust.TabIndex = 113
        Me.FindCust.Text = "Search List"
        Me.ToolTip1.SetToolTip(Me.FindCust, "Click to see a periodic activity log")
        Me.FindCust.UseVisualStyleBackColor = True
        '
        'MoneyEnCHBX
        '
        Me.MoneyEnCHBX.AutoSize = True
        Me.MoneyEnCHBX.Location = New System.Drawing.Point(19, 30)
        Me.MoneyEnCHBX.Name = "MoneyEnCHBX"
        Me.MoneyEnCHBX.Size = New System.Drawing.Size(102, 20)
        Me.MoneyEnCHBX.TabIndex = 115
        Me.MoneyEnCHBX.Text = "Load Money"
        Me.ToolTip1.SetToolTip(Me.MoneyEnCHBX, "Check to calculated how many targets to load for the money")
        Me.MoneyEnCHBX.UseVisualStyleBackColor = True
        Me.MoneyEnCHBX.Visible = False
        '
        'MoneyTB
        '
        Me.MoneyTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoneyTB.Location = New System.Drawing.Point(192, 27)
        Me.MoneyTB.Name = "MoneyTB"
        Me.MoneyTB.Size = New System.Drawing.Size(66, 26)
        Me.MoneyTB.TabIndex = 114
        Me.MoneyTB.Text = "0.00"
        Me.MoneyTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.MoneyTB, "Enter an amount to purchase targets")
        Me.MoneyTB.Visible = False
        '
        'PinBtn
        '
        Me.PinBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PinBtn.Location = New System.Drawing.Point(195, 58)
        Me.PinBtn.Name = "PinBtn"
        Me.PinBtn.Size = New System.Drawing.Size(69, 26)
        Me.PinBtn.TabIndex = 103
        Me.PinBtn.Text = "PIN"
        Me.ToolTip1.SetToolTip(Me.PinBtn, "Click to Pause/Poll")
        Me.PinBtn.UseVisualStyleBackColor = True
        Me.PinBtn.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(430, 111)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(110, 12)
        Me.ProgressBar1.Step = 20
        Me.ProgressBar1.TabIndex = 84
        Me.ProgressBar1.Visible = False
        '
        'Invisibles
        '
        Me.Invisibles.Controls.Add(Me.TextBox1)
        Me.Invisibles.Controls.Add(Me.ExtraLabel)
        Me.Invisibles.Controls.Add(Me.UID_TextBox)
        Me.Invisibles.Controls.Add(Me.PollDebugButton)
        Me.Invisibles.Controls.Add(Me.MaskedTextBox1)
        Me.Invisibles.Controls.Add(Me.ClearButton)
        Me.Invisibles.Controls.Add(Me.Label6)
        Me.Invisibles.Controls.Add(Me.TagData_Lab)
        Me.Invisibles.Controls.Add(Me.Poll_RadioButton)
        Me.Invisibles.Controls.Add(Me.Label13)
        Me.Invisibles.Controls.Add(Me.ComboBox1)
        Me.Invisibles.Controls.Add(Me.ComboBox5)
        Me.Invisibles.Controls.Add(Me.TxDataTextBox)
        Me.Invisibles.Controls.Add(Me.ComboBox2)
        Me.Invisibles.Controls.Add(Me.TxDataLab)
        Me.Invisibles.Controls.Add(Me.Label14)
        Me.Invisibles.Controls.Add(Me.RxDataTextBox)
        Me.Invisibles.Controls.Add(Me.SendButton)
        Me.Invisibles.Controls.Add(Me.ComboBox4)
        Me.Invisibles.Controls.Add(Me.ComboBox3)
        Me.Invisibles.Controls.Add(Me.Label15)
        Me.Invisibles.Controls.Add(Me.Label17)
        Me.Invisibles.Controls.Add(Me.Label16)
        Me.Invisibles.Location = New System.Drawing.Point(12, 616)
        Me.Invisibles.Name = "Invisibles"
        Me.Invisibles.Size = New System.Drawing.Size(942, 86)
        Me.Invisibles.TabIndex = 85
        Me.Invisibles.TabStop = False
        Me.Invisibles.Text = "invisibles"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(9, 14)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(287, 63)
        Me.TextBox1.TabIndex = 113
        '
        'PollDebugButton
        '
        Me.PollDebugButton.Location = New System.Drawing.Point(720, 36)
        Me.PollDebugButton.Name = "PollDebugButton"
        Me.PollDebugButton.Size = New System.Drawing.Size(75, 23)
        Me.PollDebugButton.TabIndex = 114
        Me.PollDebugButton.Text = "PollDebug"
        Me.PollDebugButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(809, 36)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.ClearButton.TabIndex = 112
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(626, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "0x00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(715, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = "Key"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"i - Initiator", "m -Mifare", "o - Other"})
        Me.ComboBox1.Location = New System.Drawing.Point(362, 60)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(74, 21)
        Me.ComboBox1.TabIndex = 101
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"0", "1"})
        Me.ComboBox5.Location = New System.Drawing.Point(746, 60)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(49, 21)
        Me.ComboBox5.TabIndex = 109
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox2.Location = New System.Drawing.Point(478, 60)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(51, 21)
        Me.ComboBox2.TabIndex = 102
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(626, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 108
        Me.Label14.Text = "Block"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBox4.Location = New System.Drawing.Point(660, 60)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(49, 21)
        Me.ComboBox4.TabIndex = 107
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.ComboBox3.Location = New System.Drawing.Point(571, 60)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(49, 21)
        Me.ComboBox3.TabIndex = 103
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(535, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "Sector"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(325, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Group"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(437, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 105
        Me.Label16.Text = "SubIdx"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.RecentTextBox)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(305, 265)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(691, 325)
        Me.GroupBox6.TabIndex = 95
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Open Cards List"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label5.Location = New System.Drawing.Point(513, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 16)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Phone"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label3.Location = New System.Drawing.Point(278, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Game"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label12.Location = New System.Drawing.Point(366, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 16)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label10.Location = New System.Drawing.Point(211, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 16)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label9.Location = New System.Drawing.Point(123, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 16)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Added"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label8.Location = New System.Drawing.Point(46, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 16)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "UID"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.disconnect_button)
        Me.GroupBox7.Controls.Add(Me.select_port_box)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(787, 15)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(203, 58)
        Me.GroupBox7.TabIndex = 96
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Connection"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.SetupBtn)
        Me.GroupBox8.Controls.Add(Me.ViewLogBtn)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(588, 14)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(187, 59)
        Me.GroupBox8.TabIndex = 97
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Utilities"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LED1)
        Me.GroupBox1.Controls.Add(Me.PollBtn)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(444, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 59)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status"
        '
        'LED1
        '
        Me.LED1.AutoEllipsis = True
        Me.LED1.BackColor = System.Drawing.Color.Red
        Me.LED1.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.LED1.Location = New System.Drawing.Point(108, 28)
        Me.LED1.Name = "LED1"
        Me.LED1.Size = New System.Drawing.Size(18, 18)
        Me.LED1.TabIndex = 110
        Me.LED1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DollarLabel)
        Me.GroupBox3.Controls.Add(Me.MoneyEnCHBX)
        Me.GroupBox3.Controls.Add(Me.MoneyTB)
        Me.GroupBox3.Controls.Add(Me.TargetGroupBox)
        Me.GroupBox3.Controls.Add(Me.GameComboBox)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(285, 459)
        Me.GroupBox3.TabIndex = 105
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Game"
        '
        'DollarLabel
        '
        Me.DollarLabel.AutoSize = True
        Me.DollarLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DollarLabel.Location = New System.Drawing.Point(175, 33)
        Me.DollarLabel.Name = "DollarLabel"
        Me.DollarLabel.Size = New System.Drawing.Size(15, 16)
        Me.DollarLabel.TabIndex = 114
        Me.DollarLabel.Text = "$"
        Me.DollarLabel.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PinBtn)
        Me.GroupBox5.Controls.Add(Me.YouthChBx)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.PhoneMTB)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.TagNameMTB)
        Me.GroupBox5.Controls.Add(Me.MemberChBx)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(415, 108)
        Me.GroupBox5.TabIndex = 106
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Customer"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Phone"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label2.Location = New System.Drawing.Point(260, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Last Date"
        Me.Label2.Visible = False
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.CausesValidation = False
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(6, 42)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView1.Size = New System.Drawing.Size(410, 120)
        Me.ListView1.TabIndex = 107
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'CardGroupBx
        '
        Me.CardGroupBx.Controls.Add(Me.ProgressBar1)
        Me.CardGroupBx.Controls.Add(Me.Label2)
        Me.CardGroupBx.Controls.Add(Me.ListView1)
        Me.CardGroupBx.Controls.Add(Me.EraseTagBtn)
        Me.CardGroupBx.Controls.Add(Me.LastDate_TextBox)
        Me.CardGroupBx.Controls.Add(Me.ClearAllBtn)
        Me.CardGroupBx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardGroupBx.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CardGroupBx.Location = New System.Drawing.Point(444, 89)
        Me.CardGroupBx.Name = "CardGroupBx"
        Me.CardGroupBx.Size = New System.Drawing.Size(552, 170)
        Me.CardGroupBx.TabIndex = 108
        Me.CardGroupBx.TabStop = False
        Me.CardGroupBx.Text = "Place Card"
        '
        'CalcExtraLabel
        '
        Me.CalcExtraLabel.AutoSize = True
        Me.CalcExtraLabel.Enabled = False
        Me.CalcExtraLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcExtraLabel.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CalcExtraLabel.Location = New System.Drawing.Point(70, 57)
        Me.CalcExtraLabel.Name = "CalcExtraLabel"
        Me.CalcExtraLabel.Size = New System.Drawing.Size(68, 15)
        Me.CalcExtraLabel.TabIndex = 105
        Me.CalcExtraLabel.Text = "Recomend"
        Me.ToolTip1.SetToolTip(Me.CalcExtraLabel, "Calculate extra broken and show targets")
        Me.CalcExtraLabel.Visible = False
        '
        'CardMgr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 602)
        Me.Controls.Add(Me.FindCust)
        Me.Controls.Add(Me.CardGroupBx)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Invisibles)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CardMgr"
        Me.Text = "EZPull Target Manager 2.0.0"
        Me.TargetGroupBox.ResumeLayout(False)
        Me.TargetGroupBox.PerformLayout()
        Me.OnTabGroupBox.ResumeLayout(False)
        Me.OnTabGroupBox.PerformLayout()
        CType(Me.CalcPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FieldNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StationNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoloDelayNUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Invisibles.ResumeLayout(False)
        Me.Invisibles.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.CardGroupBx.ResumeLayout(False)
        Me.CardGroupBx.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
