<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupDialog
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
        Me.CloseBtn = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SavePassword_Button = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.XClayComboBox = New System.Windows.Forms.ComboBox()
        Me.MaxSellComboBox = New System.Windows.Forms.ComboBox()
        Me.ClrRecentBtn = New System.Windows.Forms.Button()
        Me.SPriceMTB_1 = New System.Windows.Forms.MaskedTextBox()
        Me.MPriceMTB_1 = New System.Windows.Forms.MaskedTextBox()
        Me.SPriceMTB_2 = New System.Windows.Forms.MaskedTextBox()
        Me.MPriceMTB_2 = New System.Windows.Forms.MaskedTextBox()
        Me.SPriceMTB_3 = New System.Windows.Forms.MaskedTextBox()
        Me.MPriceMTB_3 = New System.Windows.Forms.MaskedTextBox()
        Me.YPriceMTB_3 = New System.Windows.Forms.MaskedTextBox()
        Me.YPriceMTB_2 = New System.Windows.Forms.MaskedTextBox()
        Me.YPriceMTB_1 = New System.Windows.Forms.MaskedTextBox()
        Me.UniChbx = New System.Windows.Forms.CheckBox()
        Me.ReadOnlyCBX = New System.Windows.Forms.CheckBox()
        Me.SKVoiceCBX = New System.Windows.Forms.CheckBox()
        Me.Erase_en = New System.Windows.Forms.CheckBox()
        Me.ShowTargetBox = New System.Windows.Forms.TextBox()
        Me.XClays_Lab = New System.Windows.Forms.Label()
        Me.SaveTarget_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.showtrglbl = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MaxSellLab = New System.Windows.Forms.Label()
        Me.ClrLogBtn = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AllowFreeChkbox = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CloseBtn
        '
        Me.CloseBtn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CloseBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseBtn.Location = New System.Drawing.Point(240, 76)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(67, 23)
        Me.CloseBtn.TabIndex = 1
        Me.CloseBtn.Text = "Close"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SavePassword_Button)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 125)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Change Password"
        '
        'SavePassword_Button
        '
        Me.SavePassword_Button.Location = New System.Drawing.Point(187, 90)
        Me.SavePassword_Button.Name = "SavePassword_Button"
        Me.SavePassword_Button.Size = New System.Drawing.Size(120, 23)
        Me.SavePassword_Button.TabIndex = 74
        Me.SavePassword_Button.TabStop = False
        Me.SavePassword_Button.Text = "Save Password"
        Me.ToolTip1.SetToolTip(Me.SavePassword_Button, "Click to save new Name/Password")
        Me.SavePassword_Button.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(128, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(146, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Name"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(187, 58)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 22)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.UseSystemPasswordChar = True
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Type a new Password")
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(187, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 22)
        Me.TextBox1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Type a new Name")
        '
        'XClayComboBox
        '
        Me.XClayComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.XClayComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.XClayComboBox.FormattingEnabled = True
        Me.XClayComboBox.Items.AddRange(New Object() {"1%", "2%", "3%", "4% ", "5%", "6%", "7%", "8%", "9%", "10%", "11%", "12%"})
        Me.XClayComboBox.Location = New System.Drawing.Point(265, 156)
        Me.XClayComboBox.Name = "XClayComboBox"
        Me.XClayComboBox.Size = New System.Drawing.Size(44, 21)
        Me.XClayComboBox.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.XClayComboBox, "Select extra clays as percent of of paid targets")
        '
        'MaxSellComboBox
        '
        Me.MaxSellComboBox.BackColor = System.Drawing.SystemColors.Window
        Me.MaxSellComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MaxSellComboBox.FormattingEnabled = True
        Me.MaxSellComboBox.Items.AddRange(New Object() {"250", "500", "1000", "2000", "4000", "8000", "16000", "32000", "64000"})
        Me.MaxSellComboBox.Location = New System.Drawing.Point(75, 191)
        Me.MaxSellComboBox.Name = "MaxSellComboBox"
        Me.MaxSellComboBox.Size = New System.Drawing.Size(56, 21)
        Me.MaxSellComboBox.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.MaxSellComboBox, "Select the maximum number of targets that can be loaded to a tag")
        '
        'ClrRecentBtn
        '
        Me.ClrRecentBtn.Location = New System.Drawing.Point(187, 3)
        Me.ClrRecentBtn.Name = "ClrRecentBtn"
        Me.ClrRecentBtn.Size = New System.Drawing.Size(120, 23)
        Me.ClrRecentBtn.TabIndex = 75
        Me.ClrRecentBtn.TabStop = False
        Me.ClrRecentBtn.Text = "Clear Recent Activity"
        Me.ToolTip1.SetToolTip(Me.ClrRecentBtn, "Click to save new Name/Password")
        Me.ClrRecentBtn.UseVisualStyleBackColor = True
        '
        'SPriceMTB_1
        '
        Me.SPriceMTB_1.BeepOnError = True
        Me.SPriceMTB_1.Location = New System.Drawing.Point(84, 29)
        Me.SPriceMTB_1.Mask = "$0.00"
        Me.SPriceMTB_1.Name = "SPriceMTB_1"
        Me.SPriceMTB_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.SPriceMTB_1.Size = New System.Drawing.Size(44, 20)
        Me.SPriceMTB_1.TabIndex = 0
        Me.SPriceMTB_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SPriceMTB_1, "Enter price per target")
        '
        'MPriceMTB_1
        '
        Me.MPriceMTB_1.BeepOnError = True
        Me.MPriceMTB_1.Location = New System.Drawing.Point(158, 29)
        Me.MPriceMTB_1.Mask = "$0.00"
        Me.MPriceMTB_1.Name = "MPriceMTB_1"
        Me.MPriceMTB_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MPriceMTB_1.Size = New System.Drawing.Size(44, 20)
        Me.MPriceMTB_1.TabIndex = 1
        Me.MPriceMTB_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.MPriceMTB_1, "Enter price per target")
        '
        'SPriceMTB_2
        '
        Me.SPriceMTB_2.BeepOnError = True
        Me.SPriceMTB_2.Location = New System.Drawing.Point(84, 55)
        Me.SPriceMTB_2.Mask = "$0.00"
        Me.SPriceMTB_2.Name = "SPriceMTB_2"
        Me.SPriceMTB_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.SPriceMTB_2.Size = New System.Drawing.Size(44, 20)
        Me.SPriceMTB_2.TabIndex = 77
        Me.SPriceMTB_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SPriceMTB_2, "Enter price per target")
        '
        'MPriceMTB_2
        '
        Me.MPriceMTB_2.BeepOnError = True
        Me.MPriceMTB_2.Location = New System.Drawing.Point(158, 55)
        Me.MPriceMTB_2.Mask = "$0.00"
        Me.MPriceMTB_2.Name = "MPriceMTB_2"
        Me.MPriceMTB_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MPriceMTB_2.Size = New System.Drawing.Size(44, 20)
        Me.MPriceMTB_2.TabIndex = 78
        Me.MPriceMTB_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.MPriceMTB_2, "Enter price per target")
        '
        'SPriceMTB_3
        '
        Me.SPriceMTB_3.BeepOnError = True
        Me.SPriceMTB_3.Location = New System.Drawing.Point(84, 81)
        Me.SPriceMTB_3.Mask = "$0.00"
        Me.SPriceMTB_3.Name = "SPriceMTB_3"
        Me.SPriceMTB_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.SPriceMTB_3.Size = New System.Drawing.Size(44, 20)
        Me.SPriceMTB_3.TabIndex = 79
        Me.SPriceMTB_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.SPriceMTB_3, "Enter price per target")
        '
        'MPriceMTB_3
        '
        Me.MPriceMTB_3.BeepOnError = True
        Me.MPriceMTB_3.Location = New System.Drawing.Point(158, 81)
        Me.MPriceMTB_3.Mask = "$0.00"
        Me.MPriceMTB_3.Name = "MPriceMTB_3"
        Me.MPriceMTB_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.MPriceMTB_3.Size = New System.Drawing.Size(44, 20)
        Me.MPriceMTB_3.TabIndex = 80
        Me.MPriceMTB_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.MPriceMTB_3, "Enter price per target")
        '
        'YPriceMTB_3
        '
        Me.YPriceMTB_3.BeepOnError = True
        Me.YPriceMTB_3.Location = New System.Drawing.Point(231, 81)
        Me.YPriceMTB_3.Mask = "$0.00"
        Me.YPriceMTB_3.Name = "YPriceMTB_3"
        Me.YPriceMTB_3.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.YPriceMTB_3.Size = New System.Drawing.Size(44, 20)
        Me.YPriceMTB_3.TabIndex = 87
        Me.YPriceMTB_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.YPriceMTB_3, "Enter price per target")
        '
        'YPriceMTB_2
        '
        Me.YPriceMTB_2.BeepOnError = True
        Me.YPriceMTB_2.Location = New System.Drawing.Point(231, 55)
        Me.YPriceMTB_2.Mask = "$0.00"
        Me.YPriceMTB_2.Name = "YPriceMTB_2"
        Me.YPriceMTB_2.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.YPriceMTB_2.Size = New System.Drawing.Size(44, 20)
        Me.YPriceMTB_2.TabIndex = 86
        Me.YPriceMTB_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.YPriceMTB_2, "Enter price per target")
        '
        'YPriceMTB_1
        '
        Me.YPriceMTB_1.BeepOnError = True
        Me.YPriceMTB_1.Location = New System.Drawing.Point(231, 29)
        Me.YPriceMTB_1.Mask = "$0.00"
        Me.YPriceMTB_1.Name = "YPriceMTB_1"
        Me.YPriceMTB_1.PromptChar = Global.Microsoft.VisualBasic.ChrW(48)
        Me.YPriceMTB_1.Size = New System.Drawing.Size(44, 20)
        Me.YPriceMTB_1.TabIndex = 84
        Me.YPriceMTB_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.YPriceMTB_1, "Enter price per target")
        '
        'UniChbx
        '
        Me.UniChbx.AutoSize = True
        Me.UniChbx.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UniChbx.Location = New System.Drawing.Point(243, 18)
        Me.UniChbx.Name = "UniChbx"
        Me.UniChbx.Size = New System.Drawing.Size(66, 17)
        Me.UniChbx.TabIndex = 85
        Me.UniChbx.Text = "UniPrice"
        Me.ToolTip1.SetToolTip(Me.UniChbx, "Check for ""flat rate"" on all games")
        Me.UniChbx.UseVisualStyleBackColor = True
        '
        'ReadOnlyCBX
        '
        Me.ReadOnlyCBX.AutoSize = True
        Me.ReadOnlyCBX.Location = New System.Drawing.Point(187, 42)
        Me.ReadOnlyCBX.Name = "ReadOnlyCBX"
        Me.ReadOnlyCBX.Size = New System.Drawing.Size(76, 17)
        Me.ReadOnlyCBX.TabIndex = 76
        Me.ReadOnlyCBX.Text = "Read Only"
        Me.ToolTip1.SetToolTip(Me.ReadOnlyCBX, "Check to use the program in Read Only mode. ")
        Me.ReadOnlyCBX.UseVisualStyleBackColor = True
        '
        'SKVoiceCBX
        '
        Me.SKVoiceCBX.AutoSize = True
        Me.SKVoiceCBX.Location = New System.Drawing.Point(22, 42)
        Me.SKVoiceCBX.Name = "SKVoiceCBX"
        Me.SKVoiceCBX.Size = New System.Drawing.Size(78, 17)
        Me.SKVoiceCBX.TabIndex = 78
        Me.SKVoiceCBX.Text = "Voice Card"
        Me.ToolTip1.SetToolTip(Me.SKVoiceCBX, "Enable VoiceCard on 5-Stand and Skeet")
        Me.SKVoiceCBX.UseVisualStyleBackColor = True
        '
        'Erase_en
        '
        Me.Erase_en.AutoSize = True
        Me.Erase_en.Location = New System.Drawing.Point(22, 76)
        Me.Erase_en.Name = "Erase_en"
        Me.Erase_en.Size = New System.Drawing.Size(80, 17)
        Me.Erase_en.TabIndex = 79
        Me.Erase_en.Text = "Allow erase"
        Me.ToolTip1.SetToolTip(Me.Erase_en, "Check to enable Erase Card button." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Warning Erasecard removes all data from the log!")
        Me.Erase_en.UseVisualStyleBackColor = True
        '
        'ShowTargetBox
        '
        Me.ShowTargetBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowTargetBox.Location = New System.Drawing.Point(163, 154)
        Me.ShowTargetBox.MaxLength = 2
        Me.ShowTargetBox.Name = "ShowTargetBox"
        Me.ShowTargetBox.Size = New System.Drawing.Size(26, 22)
        Me.ShowTargetBox.TabIndex = 75
        Me.ShowTargetBox.Text = "0"
        Me.ShowTargetBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ShowTargetBox, "Enter the number of Show Targets on the course")
        '
        'XClays_Lab
        '
        Me.XClays_Lab.AutoSize = True
        Me.XClays_Lab.Location = New System.Drawing.Point(208, 159)
        Me.XClays_Lab.Name = "XClays_Lab"
        Me.XClays_Lab.Size = New System.Drawing.Size(52, 13)
        Me.XClays_Lab.TabIndex = 71
        Me.XClays_Lab.Text = "% Broken"
        '
        'SaveTarget_Button
        '
        Me.SaveTarget_Button.Location = New System.Drawing.Point(187, 191)
        Me.SaveTarget_Button.Name = "SaveTarget_Button"
        Me.SaveTarget_Button.Size = New System.Drawing.Size(122, 23)
        Me.SaveTarget_Button.TabIndex = 72
        Me.SaveTarget_Button.TabStop = False
        Me.SaveTarget_Button.Text = "Save Targets Settings"
        Me.SaveTarget_Button.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.AllowFreeChkbox)
        Me.GroupBox2.Controls.Add(Me.ShowTargetBox)
        Me.GroupBox2.Controls.Add(Me.showtrglbl)
        Me.GroupBox2.Controls.Add(Me.UniChbx)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.MaxSellLab)
        Me.GroupBox2.Controls.Add(Me.SaveTarget_Button)
        Me.GroupBox2.Controls.Add(Me.MaxSellComboBox)
        Me.GroupBox2.Controls.Add(Me.XClays_Lab)
        Me.GroupBox2.Controls.Add(Me.XClayComboBox)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 233)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Targets"
        '
        'showtrglbl
        '
        Me.showtrglbl.AutoSize = True
        Me.showtrglbl.Location = New System.Drawing.Point(85, 159)
        Me.showtrglbl.Name = "showtrglbl"
        Me.showtrglbl.Size = New System.Drawing.Size(73, 13)
        Me.showtrglbl.TabIndex = 89
        Me.showtrglbl.Text = "Show Targets"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.YPriceMTB_3)
        Me.GroupBox3.Controls.Add(Me.YPriceMTB_2)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.YPriceMTB_1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.MPriceMTB_3)
        Me.GroupBox3.Controls.Add(Me.SPriceMTB_3)
        Me.GroupBox3.Controls.Add(Me.MPriceMTB_2)
        Me.GroupBox3.Controls.Add(Me.SPriceMTB_2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.MPriceMTB_1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.SPriceMTB_1)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 38)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(291, 110)
        Me.GroupBox3.TabIndex = 84
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Prices"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(234, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "Youth"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "5-Stand"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Trap/Skeet"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Sporting"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(155, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "Memeber"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Standard"
        '
        'MaxSellLab
        '
        Me.MaxSellLab.AutoSize = True
        Me.MaxSellLab.Location = New System.Drawing.Point(19, 196)
        Me.MaxSellLab.Name = "MaxSellLab"
        Me.MaxSellLab.Size = New System.Drawing.Size(50, 13)
        Me.MaxSellLab.TabIndex = 74
        Me.MaxSellLab.Text = "Max. Sell"
        '
        'ClrLogBtn
        '
        Me.ClrLogBtn.Location = New System.Drawing.Point(22, 3)
        Me.ClrLogBtn.Name = "ClrLogBtn"
        Me.ClrLogBtn.Size = New System.Drawing.Size(120, 23)
        Me.ClrLogBtn.TabIndex = 77
        Me.ClrLogBtn.Text = "Clear Targets Log"
        Me.ClrLogBtn.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Erase_en)
        Me.Panel1.Controls.Add(Me.ClrLogBtn)
        Me.Panel1.Controls.Add(Me.SKVoiceCBX)
        Me.Panel1.Controls.Add(Me.ReadOnlyCBX)
        Me.Panel1.Controls.Add(Me.CloseBtn)
        Me.Panel1.Controls.Add(Me.ClrRecentBtn)
        Me.Panel1.Location = New System.Drawing.Point(8, 402)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(344, 110)
        Me.Panel1.TabIndex = 79
        '
        'AllowFreeChkbox
        '
        Me.AllowFreeChkbox.AutoSize = True
        Me.AllowFreeChkbox.Checked = True
        Me.AllowFreeChkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AllowFreeChkbox.Location = New System.Drawing.Point(22, 158)
        Me.AllowFreeChkbox.Name = "AllowFreeChkbox"
        Me.AllowFreeChkbox.Size = New System.Drawing.Size(47, 17)
        Me.AllowFreeChkbox.TabIndex = 90
        Me.AllowFreeChkbox.Text = "Free"
        Me.AllowFreeChkbox.UseVisualStyleBackColor = True
        '
        'SetupDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.CancelButton = Me.CloseBtn
        Me.ClientSize = New System.Drawing.Size(364, 522)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Admin Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CloseBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents XClays_Lab As System.Windows.Forms.Label
    Friend WithEvents XClayComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SaveTarget_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MaxSellLab As System.Windows.Forms.Label
    Friend WithEvents MaxSellComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SavePassword_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ClrRecentBtn As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MPriceMTB_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SPriceMTB_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MPriceMTB_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SPriceMTB_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MPriceMTB_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SPriceMTB_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ReadOnlyCBX As System.Windows.Forms.CheckBox
    Friend WithEvents ClrLogBtn As System.Windows.Forms.Button
    Friend WithEvents SKVoiceCBX As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents YPriceMTB_3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents YPriceMTB_2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents YPriceMTB_1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents UniChbx As System.Windows.Forms.CheckBox
    Friend WithEvents Erase_en As System.Windows.Forms.CheckBox
    Friend WithEvents showtrglbl As System.Windows.Forms.Label
    Friend WithEvents ShowTargetBox As System.Windows.Forms.TextBox
    Friend WithEvents AllowFreeChkbox As System.Windows.Forms.CheckBox
End Class
