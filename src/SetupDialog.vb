Imports System.IO

''' <summary>
''' Dialog for editing values kept in My.Settings. Prices and target options are only staged in the
''' controls until the save button writes them after a confirmation. The read-only, voice and erase
''' check boxes write straight through when toggled. The dialog also reaches into CardMgr and
''' LogForm to refresh prices and the sale limit, and to clear the recent-activity and log files.
''' </summary>
Public Class SetupDialog


    ''' <summary>
    ''' Fills every control from the settings. Each assignment can raise that control's change
    ''' handler, so the order of the final steps matters.
    ''' </summary>
    Private Sub Load_Settings(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim cfgSettings = My.Settings

        ' Displays current pricing
        SPriceMTB_1.Text = cfgSettings.TargetPrice_1
        MPriceMTB_1.Text = cfgSettings.MemberPrice_1
        YPriceMTB_1.Text = cfgSettings.YouthPrice_1

        SPriceMTB_2.Text = cfgSettings.TargetPrice_2
        MPriceMTB_2.Text = cfgSettings.MemberPrice_2
        YPriceMTB_2.Text = cfgSettings.YouthPrice_2

        SPriceMTB_3.Text = cfgSettings.TargetPrice_3
        MPriceMTB_3.Text = cfgSettings.MemberPrice_3
        YPriceMTB_3.Text = cfgSettings.YouthPrice_3

        XClayComboBox.Text = cfgSettings.PercentXClay

        MaxSellComboBox.Text = cfgSettings.MaxPerTag

        TextBox1.Text = cfgSettings.AdminName
        ' The box receives the stored value itself, which for a hashed password is the whole
        ' "PBKDF2:..." string. SavePassword_Click relies on this to tell an untouched box from a
        ' newly typed password.
        TextBox2.Text = cfgSettings.AdminPassword

        ' Setting these check boxes raises their CheckedChanged handlers when the value changes.
        ' Those handlers write the same value back to My.Settings, and the voice box also sets
        ' CardMgr.voicecard.
        ReadOnlyCBX.Checked = cfgSettings.Read_Only
        SKVoiceCBX.Checked = cfgSettings.SKVoice
        ' A change here runs UniChbx_CheckedChanged, which shows or hides the second and third
        ' price rows to match the stored mode.
        UniChbx.Checked = cfgSettings.UniPrice
        Erase_en.Checked = cfgSettings.erasenable
        ' This runs ShowTargetBox_TextChanged, so a stored value below 0 or above 100 is shown as
        ' "0" after a message.
        ShowTargetBox.Text = cfgSettings.ShowTargets
        AllowFreeChkbox.Checked = cfgSettings.AllowFree

        cfgSettings = Nothing

        ' Must come after all the loading above, because the change handlers fired by it enable
        ' both save buttons; otherwise the dialog would open already showing unsaved changes.
        SaveTarget_Button.Enabled = False
        SavePassword_Button.Enabled = False
        SPriceMTB_1.Select()

    End Sub

    ''' <summary>
    ''' No is the default button, so pressing Enter cancels. On Yes, every target control is copied
    ''' into the settings and CardMgr is refreshed.
    ''' </summary>
    Private Sub SaveTarget_Click(sender As System.Object, e As System.EventArgs) Handles SaveTarget_Button.Click
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)


        Dim response As MsgBoxResult
        response = MsgBox("Are you sure you want to change Target Settings?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Change Target Settings")
        If response = MsgBoxResult.Yes Then
            Dim targetSettings = My.Settings
            targetSettings.PercentXClay = XClayComboBox.Text
            targetSettings.TargetPrice_1 = SPriceMTB_1.Text
            targetSettings.MemberPrice_1 = MPriceMTB_1.Text
            targetSettings.YouthPrice_1 = YPriceMTB_1.Text

            targetSettings.TargetPrice_2 = SPriceMTB_2.Text
            targetSettings.MemberPrice_2 = MPriceMTB_2.Text
            targetSettings.YouthPrice_2 = YPriceMTB_2.Text

            targetSettings.TargetPrice_3 = SPriceMTB_3.Text
            targetSettings.MemberPrice_3 = MPriceMTB_3.Text
            targetSettings.YouthPrice_3 = YPriceMTB_3.Text

            targetSettings.MaxPerTag = MaxSellComboBox.Text
            targetSettings.UniPrice = UniChbx.Checked
            ' Val reads only a leading numeric part of the text, so "12" gives 12.
            targetSettings.ShowTargets = Val(ShowTargetBox.Text)
            targetSettings.AllowFree = AllowFreeChkbox.Checked
            targetSettings = Nothing
            ' Clearing the flag stops CloseBtn_Button_Click from offering to save these values
            ' again.
            SaveTarget_Button.Enabled = False

            'Uncheck member Check Box to reload prices
            CardMgr.MemberChBx.Checked = False
            'Reload Prices
            CardMgr.LoadPrices()

            'Set the maximum number of targets
            CardMgr.MaxSell = CInt(MaxSellComboBox.Text)

        End If

    End Sub

    ''' <summary>
    ''' Empty name or password is refused before any prompt, and focus goes to the empty box. Cancel
    ''' is the default button.
    ''' </summary>
    Private Sub SavePassword_Click(sender As System.Object, e As System.EventArgs) Handles SavePassword_Button.Click

        If TextBox1.Text.Length = 0 Then
            MsgBox("You must enter a user name", MsgBoxStyle.Exclamation)
            TextBox1.Focus()
            Exit Sub
        ElseIf TextBox2.Text.Length = 0 Then
            MsgBox("You must enter a password", MsgBoxStyle.Exclamation)
            TextBox2.Focus()
            Exit Sub
        End If

        Dim response As MsgBoxResult
        response = MsgBox("Are you sure you want to change the Name/Password?", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Change Password")
        If response = MsgBoxResult.Ok Then
            Dim passwordSettings = My.Settings
            ' The name is always written. The password is replaced only when the box differs from
            ' the stored value, so saving just a name change does not hash the existing hash
            ' string a second time.
            passwordSettings.AdminName = TextBox1.Text
            ' The box holds the stored password until one is typed in it.
            If TextBox2.Text <> passwordSettings.AdminPassword Then passwordSettings.AdminPassword = HashPassword(TextBox2.Text)
            passwordSettings = Nothing
            SavePassword_Button.Enabled = False
        End If

    End Sub

    ' A saved password is kept as "PBKDF2:" & salt & ":" & hash, both base 64, never as typed; a new
    ' salt is drawn unless the stored one is given.
    Public Shared Function HashPassword(password As String, Optional salt() As Byte = Nothing) As String
        ' ReDim salt(15) gives indices 0 to 15, a 16-byte salt filled from the cryptographic
        ' random generator. PasswordMatches passes the stored salt instead, so the same input
        ' yields the same string.
        If salt Is Nothing Then
            ReDim salt(15)
            Security.Cryptography.RandomNumberGenerator.Create().GetBytes(salt)
        End If
        ' PBKDF2 with 10000 iterations and 32 output bytes; this constructor derives with
        ' HMAC-SHA1. The 16-byte salt encodes to 24 base 64 characters and the 32-byte hash to 44,
        ' so the result is "PBKDF2:", 24 characters, ":" and 44 characters.
        Using kdf As New Security.Cryptography.Rfc2898DeriveBytes(password, salt, 10000)
            Return "PBKDF2:" & Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(kdf.GetBytes(32))
        End Using
    End Function

    ' The default password, or one kept before passwords were hashed, is compared as it stands.
    Public Shared Function PasswordMatches(password As String) As Boolean
        ' Base 64 never contains ":", so splitting the stored value gives the prefix, salt and
        ' hash in that order. Element 1 is the salt; the candidate is rehashed with it and
        ' compared as a whole string.
        Dim stored As String = My.Settings.AdminPassword
        If Not stored.StartsWith("PBKDF2:") Then Return password = stored
        Return HashPassword(password, Convert.FromBase64String(stored.Split(":"c)(1))) = stored
    End Function

    ''' <summary>
    ''' Empties CardMgr's recent-activity box, then writes its now empty text over the file. Append
    ''' mode is False, so the file is truncated rather than added to.
    ''' </summary>
    Private Sub ClearRecent(sender As System.Object, e As System.EventArgs) Handles ClrRecentBtn.Click

        Dim response = MsgBox("Do you really want to erase all recent actitvity?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Clear Recent Activity")
        If response = MsgBoxResult.Yes Then
            ' user chose Yes.
            CardMgr.RecentTextBox.Clear()
            Dim writer As New System.IO.StreamWriter(CardMgr.RecentfileWithPath, False)
            writer.Write(CardMgr.RecentTextBox.Text)
            writer.Close()
            ClrRecentBtn.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Pending password changes are offered first, then target changes. Each uses PerformClick so
    ''' the save handler's own checks and confirmation still run; a target save therefore asks
    ''' twice.
    ''' </summary>
    Private Sub CloseBtn_Button_Click(sender As System.Object, e As System.EventArgs) Handles CloseBtn.Click

        If SavePassword_Button.Enabled = True Then
            Dim response = MsgBox("Do you want to save changes to Password Settings?", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Save Password Settings")
            If response = MsgBoxResult.Ok Then
                ' user chose Yes.
                SavePassword_Button.PerformClick()
            End If
        End If

        If SaveTarget_Button.Enabled = True Then
            Dim response = MsgBox("Do you want to save changes to Target Settings?", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Save Target Settings")
            If response = MsgBoxResult.Ok Then
                ' user chose Yes.
                SaveTarget_Button.PerformClick()
            End If
        End If

        ' The result is Cancel whichever path was taken; anything saved has already been written
        ' to My.Settings.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    ''' <summary>
    ''' Any edit to a price box, the target count, either combo box or the free check box marks
    ''' target settings as unsaved. UniChbx has its own handler that does the same.
    ''' </summary>
    Private Sub Price_changed(sender As System.Object, e As System.EventArgs) Handles SPriceMTB_1.TextChanged, MPriceMTB_1.TextChanged, YPriceMTB_1.TextChanged, SPriceMTB_2.TextChanged, MPriceMTB_2.TextChanged, YPriceMTB_2.TextChanged, SPriceMTB_3.TextChanged, MPriceMTB_3.TextChanged, YPriceMTB_3.TextChanged, ShowTargetBox.TextChanged, XClayComboBox.SelectedIndexChanged, MaxSellComboBox.SelectedIndexChanged, AllowFreeChkbox.CheckedChanged
        SaveTarget_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' Typing in either login box marks name/password settings as unsaved.
    ''' </summary>
    Private Sub Login_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        SavePassword_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' These three boxes take effect immediately without the save button, and closing the dialog
    ''' does not undo them.
    ''' </summary>
    Private Sub ReadOnlyCBX_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ReadOnlyCBX.CheckedChanged
        My.Settings.Read_Only = ReadOnlyCBX.Checked
    End Sub

    Private Sub SKVoiceCBX_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SKVoiceCBX.CheckedChanged
        My.Settings.SKVoice = SKVoiceCBX.Checked
        ' Also pushed to CardMgr so the running form uses the new voice setting at once.
        CardMgr.voicecard = SKVoiceCBX.Checked
    End Sub

    Private Sub Erase_en_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Erase_en.CheckedChanged
        My.Settings.erasenable = Erase_en.Checked
    End Sub

    ''' <summary>
    ''' The log is copied to a file named with a MMddyy-HHmmss stamp before it is emptied.
    ''' </summary>
    Private Sub ClrLogBtn_Click(sender As System.Object, e As System.EventArgs) Handles ClrLogBtn.Click

        Dim response = MsgBox("Do you want to erase the entire log file?" & vbCrLf & "You should export the log before erasing!" & vbCrLf & "if you click Yes, a copy of the log will be saved to 'C:\EZPull\Logs\'", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Erase Log File!")
        If response = MsgBoxResult.Yes Then
            ' user chose Yes.
            Dim currentdate = Format(Now(), "MMddyy") & "-" & Format(Now(), "HHmmss")

            'Create a copy of the log to "old_log_' + currentdate + '.txt
            Dim OldLogFile As String = "old_log_" & currentdate & ".txt"


            ' The copy comes before the truncation, so if CopyFile throws, WriteAllText is never
            ' reached and the log keeps its contents.
            My.Computer.FileSystem.CopyFile(LogForm.fileNameWithPath, "C:\EZPull\Logs\" + OldLogFile)

            'Clear the log file
            System.IO.File.WriteAllText(LogForm.fileNameWithPath, "")
            ' Disabled after clearing, so the already empty log is not copied and cleared again
            ' from this dialog.
            ClrLogBtn.Enabled = False

        End If
    End Sub

    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Unified pricing uses only the first row, renamed "Targets". Unchecking restores all three
    ''' rows. Either toggle counts as an unsaved target change, and the mode is saved as UniPrice.
    ''' </summary>
    Private Sub UniChbx_CheckedChanged(sender As Object, e As System.EventArgs) Handles UniChbx.CheckedChanged
        SaveTarget_Button.Enabled = True
        If UniChbx.Checked Then
            Label5.Text = "Targets"
            Label6.Visible = False
            Label7.Visible = False
            SPriceMTB_2.Visible = False
            MPriceMTB_2.Visible = False
            YPriceMTB_2.Visible = False
            SPriceMTB_3.Visible = False
            MPriceMTB_3.Visible = False
            YPriceMTB_3.Visible = False
        Else
            Label5.Text = "Sporting"
            Label6.Visible = True
            Label7.Visible = True
            SPriceMTB_2.Visible = True
            MPriceMTB_2.Visible = True
            YPriceMTB_2.Visible = True
            SPriceMTB_3.Visible = True
            MPriceMTB_3.Visible = True
            YPriceMTB_3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Numeric text below 0 or above 100, and any non-numeric text that is not empty, is reset to
    ''' "0" after a message. That assignment raises this handler again, but "0" passes, so it stops
    ''' there. Price_changed also handles this event, so the reset enables saving.
    ''' </summary>
    Private Sub ShowTargetBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles ShowTargetBox.TextChanged
        If (IsNumeric(ShowTargetBox.Text)) Then
            If Val(ShowTargetBox.Text) < 0 Or Val(ShowTargetBox.Text) > 100 Then
                MsgBox("Value must be a number between 0 to 99", MsgBoxStyle.Exclamation)
                ShowTargetBox.Text = "0"
                Exit Sub
            End If
        ElseIf ShowTargetBox.Text <> "" Then ' left empty while a new number is typed; saved as 0
            MsgBox("Value must be a number between 0 to 99", MsgBoxStyle.Exclamation)
            ShowTargetBox.Text = "0"
            Exit Sub
        End If
    End Sub
   
End Class
