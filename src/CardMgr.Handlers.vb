' Event handlers of the CardMgr form that poll a PN532 card reader, show the customer and per-game
' target counts stored on a card, and write sales, clears and erasures back to it. Timer1 ticks
' call PollForTag. A new card runs TagIn, which reads the customer sector and then steps
' GameComboBox through the games so that each SelectedIndexChanged reads that game's sector.
' Removing the card runs NoTagPoll to reset the form. SectorRa is the shared buffer: TagGameData
' decodes a game sector from it, and WriteGameSector with Load_CtrlBits and MakeValueBlock encode
' one into it using the same byte layout. Prices, limits and flags come from My.Settings through
' LoadSettings and LoadPrices, and WriteLogLine turns a sale or clear into lines of the log file
' and of the open cards list.
Option Strict Off
Option Explicit On
Imports FenviRel.RegManager
Imports System.ComponentModel


Partial Public Class CardMgr
    Inherits Form

    ''' <summary>
    ''' Works out how many targets to bill for the selected game and their money value. Balance also
    ''' takes PaidShots here; the TargetsComboBox handler adds new targets to it.
    ''' </summary>
    Private Sub CalcCharge()
        Dim intCharge, intFree As Integer
        ' Discount Extra applies only once more targets were used than the show count held in
        ' ShowTargetLable.
        If (DiscountExt_ChBx.Checked) And (UsedShots > Val(ShowTargetLable.Text)) Then
            If ShowCheckBox.Checked Then
                intFree = Val(ShowTargetLable.Text)
            Else
                intFree = Val(FreeTextBox.Text) 'user choose free value
            End If
            ' The percent is the first two characters of XClayLabel, so that text needs at least
            ' two characters. Example: 200 used, "10" and free 5 give 200 * 0.9 - 5 = 175, and the
            ' Double result is rounded into the Integer.
            intCharge = UsedShots * (1 - (Val(XClayLabel.Text.Substring(0, 2)) / 100)) - intFree
        Else
            ' Games other than index 0 subtract the free value typed in FreeTextBox, while game 0
            ' without discount bills every used target.
            If (GameComboBox.SelectedIndex <> 0) Then 'percent free option only works for targets
                intFree = Val(FreeTextBox.Text)
                intCharge = UsedShots - intFree
            Else
                intCharge = UsedShots
            End If
        End If
        Balance = PaidShots 'save last balance
        ChargeTextBox.Text = intCharge
        BalValTextBox.Text = FormatCurrency(intCharge * TargetPrice, 2) 'used at end of game
    End Sub

    ''' <summary>
    ''' Decodes the game sector held in SectorRa onto the form, the reverse of WriteGameSector and
    ''' Load_CtrlBits, and then recomputes the charge.
    ''' </summary>
    Private Sub TagGameData()

        Dim BalanceDifference As Integer
        Dim tempbyte As Byte
        BalanceDifference = 0
        ' The paid count is bytes 0-1, low byte first: &H2C, &H01 gives 300.
        PaidShots = (CInt(SectorRa(1)) << 8) + SectorRa(0)
        ' Byte 16 holds the flags: bit 0 is voice, bit 3 is Discount Extra, and the high nibble is
        ' the solo delay.
        VoiceChBx.Checked = ((SectorRa(16) And &H1) <> 0)
        If VoiceChBx.Checked Then
            ' Byte 18 holds the field in its high nibble and the station in its low nibble. A zero
            ' nibble leaves the control's value as it was.
            tempbyte = SectorRa(18) >> 4
            If (tempbyte > 0) Then
                FieldNUD.Value = tempbyte
            End If
            tempbyte = (SectorRa(18)) And &HF
            If (tempbyte > 0) Then
                StationNUD.Value = tempbyte
            End If
            ' This runs before the solo delay is read from the card below, because
            ' ShowHideVoice_Controls resets SoloDelayNUD to its minimum.
            ShowHideVoice_Controls()
        End If
        DiscountExt_ChBx.Checked = ((SectorRa(16) And &H8) >> 3) <> 0
        ' discountflag keeps the card's stored Discount Extra state, so CalcPictureBox_Click can
        ' warn when the checkbox differs from it.
        discountflag = DiscountExt_ChBx.Checked
        SoloDelayNUD.Value = (SectorRa(16) >> 4)
        ' The used count is the low two bytes of the 4-byte value at offset 32 that
        ' WriteGameSector writes.
        UsedShots = (CInt(SectorRa(33)) << 8) + SectorRa(32)
        ' The balance shown is paid minus used, clipped to 0 when more were used than paid.
        If (PaidShots > UsedShots) Then
            BalanceDifference = PaidShots - UsedShots
        Else
            BalanceDifference = 0
        End If

        BalanceTextBox.Text = BalanceDifference
        CalcCharge()
        ShotTextBox.Text = UsedShots
        ' PaidTextBox changes after PaidShots is set, so ClearBtn_Enable, which fires on this
        ' change, sees the new count.
        PaidTextBox.Text = PaidShots

        ' With nosound True, both the list row and the sound are skipped.
        If nosound = False Then
            ShowInTargetList()
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This only matters under Discount Extra. Unchecking lets the user type a free count when
    ''' AllowFree is set; checking hides the box and zeros it, so CalcCharge uses the show count.
    ''' </summary>
    Private Sub ShowCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ShowCheckBox.CheckedChanged
        If DiscountExt_ChBx.Checked Then
            If Not ShowCheckBox.Checked Then
                If freeflag Then
                    FreeTextBox.Visible = True
                    FreeTextBox.Enabled = True
                    FreeLable.Visible = True
                End If
            Else
                FreeTextBox.Text = "0"
                FreeLable.Visible = False
                FreeTextBox.Visible = False
                FreeTextBox.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the charge and warns when the Discount Extra checkbox no longer matches what was
    ''' read from the card, since only a write stores it.
    ''' </summary>
    Private Sub CalcPictureBox_Click(sender As Object, e As EventArgs) Handles CalcPictureBox.Click
        CalcCharge()
        If discountflag <> DiscountExt_ChBx.Checked Then
            MsgBox("Click Load Game to store Discount Extra status on the card", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Validates the free count against an upper limit: the show count for game 0, or for other
    ''' games UsedShots times the percent of XClayLabel. For example, 50 used and "10" allow up to
    ''' 5.
    ''' </summary>
    Private Sub FreeTextBox_TextChanged(sender As Object, e As EventArgs) Handles FreeTextBox.TextChanged
        Dim TargetsToPercent As Integer = Val(ShowTargetLable.Text)
        Dim tempString As String = ShowTargetLable.Text
        If (GameComboBox.SelectedIndex <> 0) Then
            TargetsToPercent = UsedShots * (Val(XClayLabel.Text.Substring(0, 2)) / 100)
            tempString = TargetsToPercent
        End If
        ' Non-numeric text, including an empty box, is reset to "0". That reset fires this handler
        ' again, and the second pass succeeds.
        If IsNumeric(FreeTextBox.Text) Then
            If ((Val(FreeTextBox.Text) < 0) Or (Val(FreeTextBox.Text) > TargetsToPercent)) Then
                MsgBox("Value must be a number between 0 to " & tempString, MsgBoxStyle.Exclamation)
                FreeTextBox.Text = "0"
            End If
        Else
            MsgBox("Value must be a number between 0 to " & tempString, MsgBoxStyle.Exclamation)
            FreeTextBox.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Called on each timer tick while polling or detected, and from the debug button.
    ''' </summary>
    Public Sub PollForTag()

        InListPassiveTarget_cmd()
        If PN532_errflag = False Then
            ' A card counts as present when NumArray(1) is 1. TagIn runs only on the first
            ' detection and NoTagPoll only when a card had been in, so a card resting on the
            ' reader is not re-read each tick.
            If NumArray(1) = &H1 Then
                If maifare_in = False Then TagIn()
            Else
                InRelease_cmd()
                If (maifare_in = True) Then NoTagPoll()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Shows the PIN made by TagIn only while the button is held down; MouseUp puts the label back.
    ''' </summary>
    Private Sub PinBtn_MouseDown(sender As Object, e As EventArgs) Handles PinBtn.MouseDown
        PinBtn.ForeColor = SystemColors.MenuHighlight
        PinBtn.Text = PIN

    End Sub

    Private Sub PinBtn_MouseUp(sender As Object, e As EventArgs) Handles PinBtn.MouseUp
        PinBtn.Text = "PIN"
        PinBtn.ForeColor = SystemColors.GrayText
    End Sub

    ''' <summary>
    ''' Handles a newly detected card: it builds the UID and PIN from NumArray, reads the customer
    ''' sector and then the game sectors through GameComboBox, and enables the form. Timer1 is off
    ''' during the reads and turned on again at each exit.
    ''' </summary>
    Private Sub TagIn()
        Dim tempbyte, pinbytes(8), gamesettable As Byte
        maifare_in = True
        Timer1.Interval = T1_LONG_INTERVAL
        Array.Clear(pinbytes, 0, 7) 'join 4 consective bytes from the sector data which are numbers 2-5

        UID = ""
        PIN = ""
        ' The UID is bytes 2-5 of NumArray as eight hex digits; for example, 04 A1 3C 7F gives
        ' "04A13C7F".
        For tempbyte = 2 To 5
            UID = UID & Hex(NumArray(tempbyte)).PadLeft(2, "0")
            ' Each UID byte gives one PIN character: low nibble mod 10, offset by &H30, the code of
            ' "0". Example: &H3C gives nibble 12, digit 2, character "2".
            pinbytes(tempbyte) = NumArray(tempbyte) And &HF 'remove the MSD then add hex number to locale char set which contains numbers greater than 9
            pinbytes(tempbyte) = (pinbytes(tempbyte) Mod 10) + &H30
        Next


        ' The four digits sit at indexes 2-5 of pinbytes, matching the loop index.
        PIN = System.Text.Encoding.ASCII.GetString(pinbytes, 2, 4)
        UID_TextBox.Text = UID
        CardGroupBx.ForeColor = SystemColors.MenuHighlight
        CardGroupBx.Text = "Card UID: " + UID
        PollBtn.Text = "Detected"
        LED1.BackColor = Color.Yellow
        Timer1.Enabled = False

        ' On a read error the rest is skipped, and the editing fields stay disabled.
        ReadSector(CUST_SECTOR)
        If Not PN532_errflag Then

            gamesettable = GameComboBox.Items.Count - 1
            If uniflag = False Then 'read targetnum targettype from byte 0-3 of each sector and search and set the two comboboxes with matched value
                ' If game 0 is selected, jumping to the last game first makes the loop's first
                ' step to 0 a real change. Each change fires GameComboBox_SelectedIndexChanged,
                ' which reads that game's sector because maifare_in is True, and a read error
                ' stops the loop.
                If GameComboBox.SelectedIndex = 0 Then GameComboBox.SelectedIndex = gamesettable
                For tempbyte = 0 To gamesettable
                    GameComboBox.SelectedIndex = tempbyte
                    If PN532_errflag Then Timer1.Enabled = True : Exit Sub
                Next

                ' The combo box then shows the game at index lastgameindex.
                GameComboBox.Text = GameComboBox.Items(lastgameindex)
            Else
                ' Moving to the last game and back makes index 0 fire even when it was already selected.
                GameComboBox.SelectedIndex = gamesettable
                GameComboBox.SelectedIndex = 0
                If PN532_errflag Then Timer1.Enabled = True : Exit Sub
                GameComboBox.Text = GameComboBox.Items(0)
            End If

            If PN532_errflag Then Timer1.Enabled = True : Exit Sub

            ' Editing fields stay disabled for a read-only station.
            If readonly_flag = False Then
                EnDis = True
                EnDisFields()
            End If

            PinBtn.Visible = True
            EraseTagBtn.Visible = My.Settings.erasenable
            ClearAllBtn.Visible = True
            ListView1.Visible = True
            LastDate_TextBox.Visible = True
            Label2.Visible = True

        End If
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Selecting game 0 fires SelectedIndexChanged, which loads prices; with maifare_in False, no
    ''' sector is read.
    ''' </summary>
    Private Sub CardMgr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSettings()
        select_port_box.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        ' The open cards list is restored from its file when the file exists.
        If IO.File.Exists(RecentfileWithPath) Then RecentTextBox.Text = IO.File.ReadAllText(RecentfileWithPath)
        GameComboBox.SelectedIndex = 0
        PopulateEmptyList()
    End Sub

    ''' <summary>
    ''' Copies the settings used across the form into fields. SetupBtn_Click calls it again after
    ''' the setup dialog closes.
    ''' </summary>
    Private Sub LoadSettings()
        MaxSell = My.Settings.MaxPerTag
        readonly_flag = My.Settings.Read_Only
        voicecard = My.Settings.SKVoice
        uniflag = My.Settings.UniPrice
    End Sub

    Private Sub CardMgr_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The reader is started only when LastPort reports success.
        If LastPort() Then PN532_SoftStart()
    End Sub

    ' One row per game, so that ShowInTargetList can replace row GameMode.
    Private Sub PopulateEmptyList()
        If ListView1.Columns.Count = 0 Then
            For Each title In {"Game", "Loaded", "Used", "Balance"}
                ListView1.Columns.Add(title, If(title = "Game", 140, 80))
            Next
        End If
        ' Columns are created once, but rows are appended on every call, so a caller must clear
        ' the items first, as NoTagPoll does.
        For Each game In GameComboBox.Items
            ListView1.Items.Add(New ListViewItem({game, "", "", ""}))
        Next
    End Sub

    ' Each game has its own sector after the customer sector.
    Private Sub GameComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GameComboBox.SelectedIndexChanged
        ' GameMode is both the price index for LoadPrices and the offset of the game's sector:
        ' game 2 reads sector CUST_SECTOR + 3. EnDisFields runs first so the controls match the
        ' game before the read fills them.
        GameMode = GameComboBox.SelectedIndex
        LoadPrices()
        If maifare_in Then
            EnDisFields()
            ReadSector(CUST_SECTOR + 1 + GameMode)
        End If
    End Sub

    ''' <summary>
    ''' Opens the admin setup only for the admin name and password of the settings; what it
    ''' changed is in force once it closes.
    ''' </summary>
    Private Sub SetupBtn_Click(sender As Object, e As EventArgs) Handles SetupBtn.Click
        Dim name As String = InputBox("Admin name", "Settings")
        ' Both input boxes are shown before the check, and PWOK stays False after a failure.
        PWOK = SetupDialog.PasswordMatches(InputBox("Password", "Settings")) And (name = My.Settings.AdminName)
        If Not PWOK Then
            MsgBox("Wrong name or password!", MsgBoxStyle.Exclamation, "Settings")
            Exit Sub
        End If
        SetupDialog.ShowDialog()
        ' Reloads the settings so changes made in the dialog take effect at once.
        LoadSettings()
    End Sub

    Private Sub ViewLogBtn_Click(sender As Object, e As EventArgs) Handles ViewLogBtn.Click
        LogForm.Show()
    End Sub

    Private Sub FindCust_Click(sender As Object, e As EventArgs) Handles FindCust.Click
        Search.Show()
    End Sub

    ''' <summary>
    ''' Returns the form to its no-card state and restarts fast polling. It is called when a card
    ''' leaves, after Clear All and Erase, and from the poll button.
    ''' </summary>
    Private Sub NoTagPoll()
        PollBtn.Text = "Polling"
        maifare_in = False
        PinBtn.Visible = False
        EraseTagBtn.Visible = False
        ClearAllBtn.Visible = False
        LastDate_TextBox.Visible = False
        Label2.Visible = False
        ListView1.Visible = False

        ' Rows are rebuilt empty so the next card fills a fresh list.
        ListView1.Items.Clear()
        PopulateEmptyList()
        RxDataTextBox.Clear()
        TxDataTextBox.Clear()

        LastDate_TextBox.Clear()
        TagNameMTB.Clear()
        TagNameMTB.ReadOnly = False
        PhoneMTB.Clear()
        PhoneMTB.ReadOnly = False
        PaidTextBox.Clear()
        ShotTextBox.Clear()
        BalanceTextBox.Clear()
        ChargeTextBox.Clear()
        PriceTextBox.Clear()
        BalValTextBox.Clear()
        UID_TextBox.Clear()
        TargetsComboBox.Text = "0"
        TargetsComboBox.Enabled = True
        MoneyTB.Text = "0.00"
        CardGroupBx.Text = "Place Card"
        CardGroupBx.ForeColor = SystemColors.GrayText
        MemberChBx.Checked = False
        YouthChBx.Checked = False
        DiscountExt_ChBx.Checked = False
        VoiceChBx.Checked = False
        FieldNUD.Value = FieldNUD.Minimum
        StationNUD.Value = FieldNUD.Minimum
        SoloDelayNUD.Value = 0
        FreeTextBox.Text = "0"
        FreeTextBox.Visible = False
        FreeLable.Visible = False
        ' EnDis False makes EnDisFields disable the editing fields.
        EnDis = False
        EnDisFields()
        ' A short interval is used while waiting for a card; TagIn switches to the long one.
        Timer1.Interval = T1_SHORT_INTERVAL
        Timer1.Enabled = True
        GameComboBox.Select()

    End Sub

    ''' <summary>
    ''' Pausing only stops the timer and sets the state; the card data on the form is left as it
    ''' was.
    ''' </summary>
    Private Sub Stop_Poll()
        Timer1.Enabled = False

        PollBtn.Text = "Paused"
        LED1.BackColor = Color.Red
    End Sub
    Private Sub PollButton_Click(sender As Object, e As EventArgs) Handles PollBtn.Click
        ' PollBtn.Text holds the poll state: "Polling", "Detected", "Paused" or "Poll Error".
        ' After an error, the port is reopened through LastPort first. Any state but Polling
        ' restarts polling through NoTagPoll, which also clears a shown card, while Polling
        ' pauses.
        If PollBtn.Text = "Poll Error" Then LastPort()
        If PollBtn.Text <> "Polling" Then
            NoTagPoll()
        Else
            Stop_Poll()
        End If

    End Sub

    ''' <summary>
    ''' Field and station boxes look editable only when StationNUD is enabled.
    ''' </summary>
    Private Sub FieldStationColor()
        If StationNUD.Enabled Then
            FieldNUD.BackColor = SystemColors.ControlLightLight
            StationNUD.BackColor = SystemColors.ControlLightLight
        Else
            FieldNUD.BackColor = SystemColors.Control
            StationNUD.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the editing controls according to EnDis and shows the options that fit
    ''' the selected game.
    ''' </summary>
    Private Sub EnDisFields()


        If My.Settings.erasenable Then EraseTagBtn.Enabled = EnDis
        TagNameMTB.Enabled = EnDis
        PhoneMTB.Enabled = EnDis
        TargetsComboBox.Enabled = EnDis
        MoneyTB.Enabled = EnDis
        MemberChBx.Enabled = EnDis
        YouthChBx.Enabled = EnDis
        ' Voice controls appear for game 0 or when the SKVoice setting is on. Otherwise voice is
        ' unchecked and hidden, and that unchecked state is what Load_CtrlBits writes.
        If GameComboBox.SelectedIndex = 0 Or voicecard Then
            VoiceChBx.Visible = True
            VoiceChBx.Enabled = EnDis
            Station_Lab.Visible = True
            Field_Lab.Visible = True
            StationNUD.Visible = True
            FieldNUD.Visible = True
        Else
            VoiceChBx.Checked = False
            VoiceChBx.Visible = False
            Station_Lab.Visible = False
            Field_Lab.Visible = False
            StationNUD.Visible = False
            FieldNUD.Visible = False
        End If

        ' Field and station are editable only when voice is on.
        Station_Lab.Enabled = EnDis And VoiceChBx.Checked
        Field_Lab.Enabled = EnDis And VoiceChBx.Checked
        StationNUD.Enabled = EnDis And VoiceChBx.Checked
        FieldNUD.Enabled = EnDis And VoiceChBx.Checked
        FieldStationColor()
        SoloDelayLab.Enabled = EnDis
        SoloDelayNUD.Enabled = EnDis
        ' Game 0 offers Discount Extra and, with editing on, checks ShowCheckBox, whose handler
        ' hides and zeros the free box. Other games clear Discount Extra, whose CheckedChanged
        ' handler hides its labels, and show the free box when AllowFree is set.
        If GameComboBox.SelectedIndex = 0 Then
            OnTabGroupBox.Visible = True
            DiscountExt_ChBx.Enabled = EnDis
            ShowCheckBox.Checked = EnDis
            FreeTextBox.Enabled = False
        Else
            OnTabGroupBox.Visible = False
            DiscountExt_ChBx.Checked = False
            DiscountExt_ChBx.Enabled = False
            ShowCheckBox.Checked = False
            If freeflag Then
                FreeLable.Visible = True
                FreeTextBox.Visible = True
                FreeTextBox.Enabled = EnDis
            End If
        End If
        ' Load stays disabled until the TargetsComboBox handler finds a valid new balance.
        LoadBtn.Enabled = False

        TagNameMTB.Focus()
    End Sub

    ''' <summary>
    ''' Each tick flips Poll_RadioButton as a blink. On the on phase the LED is lime while polling
    ''' and yellow with a card; on the off phase it is white. Polling continues while a card is
    ''' detected, so its removal is noticed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Poll_RadioButton.Checked = False Then
            Poll_RadioButton.Checked = True
            If PollBtn.Text = "Polling" Then LED1.BackColor = Color.Lime
            If PollBtn.Text = "Detected" Then LED1.BackColor = Color.Yellow
        Else
            Poll_RadioButton.Checked = False
            LED1.BackColor = Color.WhiteSmoke
        End If
        If PollBtn.Text = "Paused" Then LED1.BackColor = Color.Red
        If PollBtn.Text = "Polling" OrElse PollBtn.Text = "Detected" Then PollForTag()
    End Sub

    Private Sub PollDebugButton_Click(sender As Object, e As EventArgs) Handles PollDebugButton.Click
        PollForTag()
    End Sub

    ''' <summary>
    ''' Recomputes the price total and enables Load when the new balance is valid. Its own resets of
    ''' TargetsComboBox.Text fire it again with "0".
    ''' </summary>
    Private Sub TargetsComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TargetsComboBox.SelectedIndexChanged, TargetsComboBox.TextChanged, PriceTextBox.TextChanged, VoiceChBx.Click, FieldNUD.Click, StationNUD.Click, SoloDelayNUD.Click, DiscountExt_ChBx.Click

        TotalTextBox.Text = FormatCurrency(Val(TargetsComboBox.Text) * TargetPrice, 2)
        CalcExtraLabel.Visible = False
        ' Large game-0 sales without Discount Extra get a suggested free count: targets times the
        ' percent, plus the show count. For example, 150, "10" and 5 give "Add free 20".
        If GameComboBox.SelectedIndex = 0 And DiscountExt_ChBx.Checked = False Then
            Dim totalshots, freeshots As Integer
            'calculate big job free
            totalshots = Val(TargetsComboBox.Text)
            If totalshots >= 100 Then
                CalcExtraLabel.Visible = True
                freeshots = Val(ShowTargetLable.Text)
                CalcExtraLabel.Text = CInt(totalshots * (Val(XClayLabel.Text.Substring(0, 2)) / 100) + freeshots)
                CalcExtraLabel.Text = "Add free " & CalcExtraLabel.Text
            End If
        End If

        ' CalcCharge fills ChargeTextBox once a card's game sector is decoded, and NoTagPoll
        ' empties it, so without a card Load stays off.
        If ChargeTextBox.Text <> "" Then
            ' NewBalance is the paid count after the sale and is what LoadBtn_Click writes.
            ' Example: MaxSell 500, Balance 450 and 60 targets give 510, so the entry is reset to
            ' 0.
            NewBalance = Balance + Val(TargetsComboBox.Text)
            If (NewBalance) > MaxSell Then
                LoadBtn.Enabled = False
                MsgBox("Max. " & MaxSell & " targets per Card!", MsgBoxStyle.Information, "Max Targets")
                TargetsComboBox.Text = "0"
            ElseIf NewBalance > 0 Then
                ' With paid targets already on the card, Load is enabled even for 0 added targets;
                ' an empty card needs at least one.
                If Val(TargetsComboBox.Text) >= 0 Then LoadBtn.Enabled = True
            ElseIf NewBalance = 0 Then
                If Val(TargetsComboBox.Text) > 0 Then LoadBtn.Enabled = True
            Else
                MsgBox("The Tag/Card cannot have a negative balance!")
                TargetsComboBox.Text = "0"
            End If
        Else
            LoadBtn.Enabled = False
            PaidTextBox.Text = ""
            ShotTextBox.Text = ""
        End If
    End Sub

    Private Sub TargetsComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TargetsComboBox.KeyPress

        ' Only digit keys reach the box, and any other key is swallowed after a message.
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        Else
            MsgBox("Value of targets must be numeic!", MsgBoxStyle.Information, "Non Numeric Value")
            e.Handled = True
        End If

    End Sub

    Private Sub MoneyTB_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MoneyTB.KeyPress
        If Char.IsNumber(e.KeyChar) Or (e.KeyChar = ".") Then
            e.Handled = False
        Else
            MsgBox("Value must be numeic!", MsgBoxStyle.Information, "Non Numeric Value")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' With money entry on, turns the amount into a target count at the current price, rounded into
    ''' an Integer: 25.00 at 4.00 gives 6. Setting TargetsComboBox.Text then runs its handler.
    ''' </summary>
    Private Sub MoneyTB_TextChanged(sender As Object, e As EventArgs) Handles MoneyTB.TextChanged, MoneyTB.Validating, MemberChBx.Click, YouthChBx.Click
        Dim targetnum As Integer

        If MoneyTB.Text = "." Then MsgBox("You must enter a value!", MsgBoxStyle.Information, "Non Numeric Value") : MoneyTB.Select()

        If MoneyEnCHBX.Checked Then
            targetnum = Val(MoneyTB.Text) / TargetPrice
            TargetsComboBox.Text = targetnum
        End If
    End Sub

    Private Sub MoneyEnCHBX_CheckedChanged(sender As Object, e As EventArgs) Handles MoneyEnCHBX.CheckedChanged
        ' Resetting the amount fires MoneyTB_TextChanged with "0.00".
        MoneyTB.Text = "0.00"
    End Sub

    ''' <summary>
    ''' Picks TargetPrice and its display from the settings by group and GameMode: regular when
    ''' neither box is checked, youth when Youth is checked, member otherwise. A GameMode outside
    ''' 0-2 leaves both unchanged. It also refreshes the percent, show count and AllowFree values
    ''' that CalcCharge and the free-count checks read.
    ''' </summary>
    Sub LoadPrices()
        If MemberChBx.Checked = False And YouthChBx.Checked = False Then
            Select Case GameMode
                Case 0
                    TargetPrice = My.Settings.TargetPrice_1
                    PriceTextBox.Text = FormatCurrency(My.Settings.TargetPrice_1, 2)
                Case 1
                    TargetPrice = My.Settings.TargetPrice_2
                    PriceTextBox.Text = FormatCurrency(My.Settings.TargetPrice_2, 2)
                Case 2
                    TargetPrice = My.Settings.TargetPrice_3
                    PriceTextBox.Text = FormatCurrency(My.Settings.TargetPrice_3, 2)
            End Select
        ElseIf YouthChBx.Checked Then
            Select Case GameMode
                Case 0
                    TargetPrice = My.Settings.YouthPrice_1
                    PriceTextBox.Text = FormatCurrency(My.Settings.YouthPrice_1, 2)
                Case 1
                    TargetPrice = My.Settings.YouthPrice_2
                    PriceTextBox.Text = FormatCurrency(My.Settings.YouthPrice_2, 2)
                Case 2
                    TargetPrice = My.Settings.YouthPrice_3
                    PriceTextBox.Text = FormatCurrency(My.Settings.YouthPrice_3, 2)
            End Select
        Else
            Select Case GameMode
                Case 0
                    TargetPrice = My.Settings.MemberPrice_1
                    PriceTextBox.Text = FormatCurrency(My.Settings.MemberPrice_1, 2)
                Case 1
                    TargetPrice = My.Settings.MemberPrice_2
                    PriceTextBox.Text = FormatCurrency(My.Settings.MemberPrice_2, 2)
                Case 2
                    TargetPrice = My.Settings.MemberPrice_3
                    PriceTextBox.Text = FormatCurrency(My.Settings.MemberPrice_3, 2)
            End Select
        End If

        XClayLabel.Text = My.Settings.PercentXClay 'this is the max percent for $ value
        ShowTargetLable.Text = My.Settings.ShowTargets
        freeflag = My.Settings.AllowFree 'set the bool
    End Sub
    Private Sub MemberChBx_CheckedChanged(sender As Object, e As EventArgs) Handles MemberChBx.Click
        ' Member and Youth exclude each other, so the other box is unchecked here before the
        ' prices reload.
        If YouthChBx.Checked Then YouthChBx.Checked = False
        LoadPrices()
        ClearAllBtn.Enabled = True
    End Sub
    Private Sub YouthChBx_CheckedChanged(sender As Object, e As EventArgs) Handles YouthChBx.Click
        If MemberChBx.Checked Then MemberChBx.Checked = False
        LoadPrices()
        ClearAllBtn.Enabled = True
    End Sub

    Private Sub DiscountExt_ChBx_CheckedChanged(sender As Object, e As EventArgs) Handles DiscountExt_ChBx.CheckedChanged

        ' Checking Discount Extra also checks ShowCheckBox, whose handler zeros and hides the free
        ' box.
        If (DiscountExt_ChBx.Checked) Then
            XClayLabel.Visible = True
            ShowTargetLable.Visible = True
            TitleBroken.Visible = True
            ShowCheckBox.Visible = True
            ShowCheckBox.Checked = True
        Else
            XClayLabel.Visible = False
            ShowTargetLable.Visible = False
            TitleBroken.Visible = False
            ShowCheckBox.Visible = False
            If GameComboBox.SelectedIndex = 0 Then
                FreeLable.Visible = False
                FreeTextBox.Visible = False
            End If

        End If
    End Sub
    Private Sub ClearBtn_Enable(sender As Object, e As EventArgs) Handles PaidTextBox.TextChanged
        ' Clear buttons are available only for a writable station and a card with a paid count
        ' above 0.
        If PaidTextBox.Text = "" Then
            ClearBtn.Enabled = False
            ClearAllBtn.Enabled = False
        ElseIf PaidShots > 0 Then
            If readonly_flag = False Then
                ClearBtn.Enabled = True
                ClearAllBtn.Enabled = True
            End If
        Else
            ClearBtn.Enabled = False
            ClearAllBtn.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Voice and solo delay exclude each other: voice on enables field and station and disables the
    ''' delay. The delay is reset to its minimum on every call.
    ''' </summary>
    Private Sub ShowHideVoice_Controls()
        Station_Lab.Enabled = EnDis And VoiceChBx.Checked
        Field_Lab.Enabled = EnDis And VoiceChBx.Checked
        StationNUD.Enabled = EnDis And VoiceChBx.Checked
        FieldNUD.Enabled = EnDis And VoiceChBx.Checked
        FieldStationColor()
        SoloDelayNUD.Value = SoloDelayNUD.Minimum
        SoloDelayLab.Enabled = EnDis And Not (VoiceChBx.Checked)
        SoloDelayNUD.Enabled = EnDis And Not (VoiceChBx.Checked)

    End Sub

    Private Sub VoiceChBx_CheckedChanged(sender As Object, e As EventArgs) Handles VoiceChBx.Click
        If VoiceChBx.Checked Then MsgBox("Make sure the The Field and Station Values match the address of the RenreDex Transmitter", MsgBoxStyle.Exclamation, "Voice Activation")
        ShowHideVoice_Controls()
    End Sub
    ''' <summary>
    ''' After a confirmation that defaults to No, writes zeros to sectors 1 to 15; sector 0 is not
    ''' written. A write error stops the loop, and the form is then reset for the next card.
    ''' </summary>
    Private Sub EraseTagBtn_Click(sender As Object, e As EventArgs) Handles EraseTagBtn.Click

        Dim tempbyte As Byte
        Timer1.Enabled = False
        Select Case MsgBox("Erase all data from this Card?" & Chr(13) & Chr(10) & "Transactions will not be recorded on the log!", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Erase Tag Data")
            Case MsgBoxResult.No
            Case MsgBoxResult.Yes
                ' &H30 clears 48 bytes, which is three 16-byte blocks.
                Array.Clear(SectorRa, 0, &H30)
                noread_flag = True
                SellClearF = False
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True

                For tempbyte = 1 To 15
                    ' WriteLogLine clears EraseFlag, so it is set again before each sector.
                    EraseFlag = True
                    WriteSector(tempbyte, 2)
                    If PN532_errflag Then Timer1.Enabled = True : Exit For
                    ProgressBar1.PerformStep()
                Next
                ProgressBar1.Value = 0
                ProgressBar1.Visible = False
                noread_flag = False
                NoTagPoll()
        End Select
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sells the targets of the selected game: the customer sector, then the game sector with
    ''' paid = NewBalance and the used targets kept. Both are read back onto the screen.
    ''' </summary>
    Private Sub LoadBtn_Click(sender As Object, e As EventArgs) Handles LoadBtn.Click
        Dim ascii = System.Text.Encoding.ASCII
        ' Keeps only the digits of the masked phone text.
        Dim phone As String = New String(PhoneMTB.Text.Where(AddressOf Char.IsDigit).ToArray())
        Timer1.Enabled = False
        Array.Clear(SectorRa, 0, &H30)
        ' Customer sector layout: bytes 0-15 hold the name padded or cut to 16 ASCII characters,
        ' 16-25 the date, 30 GameMode, 31 the group (1 member, 2 youth), and 32-41 the phone
        ' digits padded to 10.
        ascii.GetBytes(TagNameMTB.Text.PadRight(16), 0, 16, SectorRa, 0)
        ascii.GetBytes(Format(Today, "MM/dd/yyyy"), 0, 10, SectorRa, &H10)
        SectorRa(30) = GameMode
        If MemberChBx.Checked Then SectorRa(31) = &H1
        If YouthChBx.Checked Then SectorRa(31) = &H2
        ascii.GetBytes(phone.PadRight(10), 0, 10, SectorRa, &H20)
        ' logflag is raised only around the customer sector write.
        logflag = True
        WriteSector(CUST_SECTOR, 2)
        logflag = False
        ' A failed customer write leaves the game sector unchanged.
        If PN532_errflag Then Exit Sub
        WriteGameSector(NewBalance, UsedShots, True)
        ' Resetting the entry re-runs the TargetsComboBox handler with 0.
        TargetsComboBox.Text = "0"
    End Sub

    ''' <summary>
    ''' Clears paid and used targets of the selected game; the log gets the charge of CalcCharge.
    ''' </summary>
    Private Sub ClearBtn_Click(sender As Object, e As EventArgs) Handles ClearBtn.Click
        Timer1.Enabled = False
        ' CalcCharge first puts the charge in ChargeTextBox, which WriteLogLine logs as used
        ' targets for a clear.
        CalcCharge()
        WriteGameSector(0, 0, False)
    End Sub

    ''' <summary>
    ''' Writes the selected game's sector: paid, the option bits and used as a value block; sale
    ''' tells WriteLogLine a sale from a clear.
    ''' </summary>
    Private Sub WriteGameSector(paid As Integer, used As Integer, sale As Boolean)
        ' Game sector layout: bytes 0-1 hold paid, low byte first (300 gives &H2C, &H01); 16-18
        ' hold the options; 32-35 hold used as a 4-byte integer; and 36-47 hold the value-block
        ' copies. Paid above 65535 keeps only its low 16 bits.
        Array.Clear(SectorRa, 0, &H30)
        SectorRa(0) = paid And &HFF
        SectorRa(1) = (paid >> 8) And &HFF
        Load_CtrlBits()
        Array.Copy(BitConverter.GetBytes(used), 0, SectorRa, 32, 4)
        ' The value block number is the sector times 4 plus 2, the sector's third block, which is
        ' offset 32 in SectorRa. Game sector 5 gives block 22.
        MakeValueBlock((CUST_SECTOR + 1 + GameMode) * 4 + 2)
        SellClearF = sale
        WriteSector(CUST_SECTOR + 1 + GameMode, 2)
    End Sub

    ''' <summary>
    ''' Zeros the customer sector and one sector per game, from CUST_SECTOR to CUST_SECTOR plus the
    ''' number of games, inclusive. clearallf makes WriteLogLine remove the card's open-list lines
    ''' instead of logging.
    ''' </summary>
    Private Sub ClearAllBtn_Click(sender As Object, e As EventArgs) Handles ClearAllBtn.Click
        Dim tempbyte As Byte
        Timer1.Enabled = False
        Array.Clear(SectorRa, 0, &H30)
        clearallf = True
        noread_flag = True
        For tempbyte = CUST_SECTOR To CUST_SECTOR + GameComboBox.Items.Count
            WriteSector(tempbyte, 2)
            If PN532_errflag Then Exit For
        Next
        clearallf = False
        noread_flag = False
        NoTagPoll()
    End Sub

    ''' <summary>
    ''' After each written sector: a sale or a clear gets a line in the log (Used, Amount, UID,
    ''' Added, Date, Game, Name, Phone) and a sale a line in the Open Cards List (UID|Added|Date|
    ''' Game|Name|Phone). Clear All and Erase Card log nothing and take the card's lines out.
    ''' </summary>
    Private Sub WriteLogLine()
        If clearallf Or EraseFlag Then
            EraseFlag = False
            ' Clear All and Erase drop every line of this UID, and all blank lines, from the open
            ' list.
            RecentTextBox.Text = String.Concat(RecentTextBox.Lines.Where(Function(line) line <> "" AndAlso Not line.StartsWith(UID & "|")).Select(Function(line) line & vbCrLf))
        Else
            ' A sale logs the added targets and 0 used; a clear logs the charge as used and 0
            ' added. The amount is their sum times TargetPrice: a sale of 50 at 2.50 logs 125.00.
            Dim added As Integer = If(SellClearF, Val(TargetsComboBox.Text), 0)
            Dim used As Integer = If(SellClearF, 0, Val(ChargeTextBox.Text))
            Dim day As String = Format(Today, "MM/dd/yyyy")
            LogStr = String.Join(vbTab, used, Format((added + used) * TargetPrice, "0.00"), UID, added, day, GameComboBox.Text, TagNameMTB.Text.Trim, PhoneMTB.Text)
            IO.File.AppendAllText(LogForm.fileNameWithPath, LogStr & vbCrLf)
            ' Clears end here, so the open list file is not rewritten for them.
            If Not SellClearF Then Exit Sub
            ActiveStr = String.Join("|", UID, added, day, GameComboBox.Text, TagNameMTB.Text.Trim, PhoneMTB.Text)
            RecentTextBox.AppendText(ActiveStr & vbCrLf)
        End If
        IO.File.WriteAllText(RecentfileWithPath, RecentTextBox.Text)
    End Sub

    ''' <summary>
    ''' Fills bytes 36-47 in the MIFARE Classic value block format after the value at 32-35: the
    ''' inverted value, the value again, then the block number, its inverse, the number and its
    ''' inverse. The value bytes must be written first.
    ''' </summary>
    Private Sub MakeValueBlock(ByVal blocknum As Byte)
        SectorRa(36) = Not SectorRa(32) 'create inverted value for used shots UsedShots and save
        SectorRa(37) = Not SectorRa(33)
        SectorRa(38) = Not SectorRa(34)
        SectorRa(39) = Not SectorRa(35)
        SectorRa(40) = SectorRa(32)
        SectorRa(41) = SectorRa(33)
        SectorRa(42) = SectorRa(34)
        SectorRa(43) = SectorRa(35)
        SectorRa(44) = blocknum
        SectorRa(45) = Not blocknum
        SectorRa(46) = blocknum
        SectorRa(47) = Not blocknum

    End Sub

    ''' <summary>
    ''' Encodes the option controls into bytes 16-18, matching the decode in TagGameData. Example:
    ''' delay 3, voice and Discount Extra give &amp;H39, and field 2 with station 5 gives &amp;H25
    ''' in byte 18. Without voice, byte 18 keeps what SectorRa held, which WriteGameSector clears to
    ''' 0.
    ''' </summary>
    Private Sub Load_CtrlBits()
        Dim delayBits, flagBits As Byte
        flagBits = 0
        delayBits = System.Convert.ToByte(SoloDelayNUD.Value) << 4

        If VoiceChBx.Checked Then
            flagBits = &H1
            SectorRa(18) = ((System.Convert.ToInt64(FieldNUD.Value) And &HF) << 4) + (System.Convert.ToInt64(StationNUD.Value) And &HF)
        End If
        If DiscountExt_ChBx.Checked Then flagBits = flagBits + &H8
        SectorRa(16) = delayBits + flagBits
        SectorRa(17) = 0

    End Sub


End Class
