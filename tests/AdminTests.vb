''' <summary>
''' Exercises the admin setup, the log viewer, the customer search and the saved settings through
''' the main window's buttons. Each interface test runs inside Run, queues answers for the coming
''' dialogs with Expect, clicks a button, then compares Seen with the expected list. A test that
''' changes settings or the shared log path puts them back in Finally, so the tests that follow see
''' the defaults and the main log again. The settings test deletes this program's user.config files
''' before and after it runs, so it starts from the defaults and leaves nothing behind.
''' </summary>
Public Class AdminTests
    <Fact>
    Public Sub SettingsOpensTheSetupOnlyForTheAdminNameAndPassword()
        Run(Sub()
                ' The first try gives the admin name with a wrong password, so the third box is
                ' another Settings box rather than the setup dialog, and PWOK stays False.
                Expect(Enter("admin"), Enter("wrong"), Press("OK"))
                Main.SetupBtn.PerformClick()
                Assert.Equal({"Settings", "Settings", "Settings"}, Seen)
                Assert.False(Main.PWOK)
                ' Cleared so that the next assertion counts only the dialogs raised by the second
                ' click.
                Seen.Clear()
                Expect(Enter("admin"), Enter("admin"), Press("Close"))
                Main.SetupBtn.PerformClick()
                Assert.Equal({"Settings", "Settings", "Admin Setup"}, Seen)
                Assert.True(Main.PWOK)
                ' A new password is masked in the setup and kept only as a hash, which the next login checks.
                Dim masked = False
                Try
                    Expect(Enter("admin"), Enter("admin"),
                           Sub(dialog)
                               Dim setup = DirectCast(dialog, FenviRel.SetupDialog)
                               masked = setup.TextBox2.UseSystemPasswordChar
                               setup.TextBox2.Text = "Trap2026"
                               setup.SavePassword_Button.PerformClick()
                               setup.CloseBtn.PerformClick()
                           End Sub,
                           Press("OK"), Enter("admin"), Enter("Trap2026"), Press("Close"))
                    ' This click uses the first four queued answers, ending with OK on the box
                    ' shown after saving; the second click logs in with the new password, using
                    ' the remaining answers.
                    Main.SetupBtn.PerformClick()
                    Assert.True(masked)
                    ' The saved setting must not hold the plain text, yet the next login with that
                    ' text still sets PWOK.
                    Assert.DoesNotContain("Trap2026", FenviRel.My.MySettings.Default.AdminPassword)
                    Main.SetupBtn.PerformClick()
                    Assert.True(Main.PWOK)
                Finally
                    ' Reload rereads the stored settings and discards the in-memory changes made
                    ' during the test.
                    FenviRel.My.MySettings.Default.Reload()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedPriceAndMaxSellReachTheMainWindow()
        Run(Sub()
                Try
                    ' The setup dialog is given a target price and a maximum sale and saved; Yes
                    ' answers the question box that follows closing it.
                    Expect(Enter("admin"), Enter("admin"),
                           Sub(dialog)
                               Dim setup = DirectCast(dialog, FenviRel.SetupDialog)
                               setup.SPriceMTB_1.Text = "0.55"
                               setup.MaxSellComboBox.Text = "500"
                               setup.SaveTarget_Button.PerformClick()
                               setup.CloseBtn.PerformClick()
                           End Sub,
                           Press("Yes"))
                    Main.SetupBtn.PerformClick()
                    ' The main window shows the price as currency with two decimals, and the
                    ' maximum reaches MaxSell.
                    Assert.Equal("$0.55", Main.PriceTextBox.Text)
                    Assert.Equal(500, Main.MaxSell)
                Finally
                    FenviRel.My.MySettings.Default.Reload()
                    ' Main keeps its own copies of the maximum and the prices, so they are read
                    ' again from the reloaded settings.
                    Main.MaxSell = FenviRel.My.MySettings.Default.MaxPerTag
                    Main.LoadPrices()
                End Try
            End Sub)
    End Sub

    ' View Log's lines for today, as Show Log gives them when opened from the main window.
    Private Shared Function TodaysLog() As String()
        Main.ViewLogBtn.PerformClick()
        Dim log = FenviRel.My.MyProject.Forms.LogForm
        ' Both pickers are set to today so that Read covers only the current day; the lines are
        ' taken before the form closes.
        log.DateTimePicker1.Value = Date.Today
        log.DateTimePicker2.Value = Date.Today
        log.BtnRead.PerformClick()
        TodaysLog = log.TextBox1.Lines
        log.Close()
    End Function

    <Fact>
    Public Sub ViewLogTotalsTheSalesOfTheChosenDates()
        Run(Sub()
                ' The log path is shared, so it is kept here and put back in Finally.
                Dim mainLog = FenviRel.LogForm.fileNameWithPath
                FenviRel.LogForm.fileNameWithPath = Path.Combine(Folder, "Totals.txt")
                Try
                    ' One old entry from an earlier day is written first, so the totals must leave
                    ' it out.
                    File.WriteAllText(FenviRel.LogForm.fileNameWithPath, "7" & vbTab & "2.80" & vbTab & "FFFFFFFF" & vbTab & "0" & vbTab & "01/02/2020" & vbTab & "5-Stand" & vbTab & "Old" & vbTab & "(555) 000-0000" & vbCrLf)
                    Place("10A0F007")
                    Sell(100)
                    Sell(25)
                    Dim lines = TodaysLog()
                    ' Four lines: the two sales carrying the card's UID, then two more, the last
                    ' being the totals, where 100 + 25 = 125 at the default price of 0.40 gives
                    ' $50.00.
                    Assert.Equal(4, lines.Length)
                    Assert.All(lines.Take(2), Sub(line) Assert.Contains("10A0F007", line))
                    Assert.Equal("     0" & vbTab & "  $50.00" & vbTab & vbTab & vbTab & "   125", lines(3))
                Finally
                    FenviRel.LogForm.fileNameWithPath = mainLog
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchListFindsASoldCardByPartOfItsNameAndByItsUid()
        Run(Sub()
                Place("5EA4C008")
                Main.TagNameMTB.Text = "Frank"
                Sell(200)
                Main.FindCust.PerformClick()
                Dim search = FenviRel.My.MyProject.Forms.Search
                search.RecentfileWithPath = Main.RecentfileWithPath
                ' The upper-case fragment still finds the name, so the match ignores case and can
                ' fall inside the name.
                search.NameSearch.Text = "RAN"
                search.FindCust.PerformClick()
                Assert.StartsWith("5EA4C008|200|", search.FoundTextBox.Text)
                ' A lower-case part of the UID finds the same card, and the found line must equal
                ' that card's line in the recent file.
                search.UIDSerach.Text = "5ea4c0"
                search.Button1.PerformClick()
                Assert.Equal(search.FoundTextBox.Lines(0), LinesOf(Main.RecentfileWithPath, "5EA4C008").Single())
                ' A name that matches nothing raises a single OK box.
                Expect(Press("OK"))
                search.NameSearch.Text = "nobody"
                search.FindCust.PerformClick()
                Assert.Equal({"Name Not Found!"}, Seen)
                search.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BeforeAnySaleSearchFindsNoNameAndViewLogTotalsNothing()
        Run(Sub()
                Dim mainLog = FenviRel.LogForm.fileNameWithPath
                ' The empty files the build puts beside FenviRel.exe, then a folder where neither file is.
                Dim missing = Directory.CreateDirectory(Path.Combine(Folder, "missing")).FullName
                Try
                    ' The same checks run with the files beside the program and with a folder that
                    ' lacks them; both must give two not-found boxes and a zero total.
                    For Each beside In {Path.GetDirectoryName(GetType(FenviRel.CardMgr).Assembly.Location), missing}
                        Seen.Clear()
                        FenviRel.LogForm.fileNameWithPath = Path.Combine(beside, "Logfile.txt")
                        Main.FindCust.PerformClick()
                        Dim search = FenviRel.My.MyProject.Forms.Search
                        search.RecentfileWithPath = Path.Combine(beside, "RecentActive.txt")
                        Expect(Press("OK"), Press("OK"))
                        search.NameSearch.Text = "Frank"
                        search.FindCust.PerformClick()
                        search.UIDSerach.Text = "5ea4"
                        search.Button1.PerformClick()
                        Assert.Equal({"Name Not Found!", "Card Not Found!"}, Seen)
                        search.Close()
                        Assert.Equal("     0" & vbTab & "   $0.00" & vbTab & vbTab & vbTab & "     0", TodaysLog().Last())
                    Next
                Finally
                    FenviRel.LogForm.fileNameWithPath = mainLog
                End Try
            End Sub)
    End Sub

    ' The user.config files that the settings of this process are saved to.
    Private Shared Function UserConfigs() As String()
        ' Only files whose path contains the entry assembly's file name followed by an underscore
        ' are taken.
        Dim program = Path.GetFileName(Reflection.Assembly.GetEntryAssembly().Location) & "_"
        Return Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories).Where(Function(file) file.Contains(program)).ToArray()
    End Function

    <Fact>
    Public Sub SavedSettingsReadBackWithTheirDefaultsAndChanges()
        Dim settings = FenviRel.My.MySettings.Default
        ' Deleting the files and reloading makes every setting start from its default.
        Array.ForEach(UserConfigs(), AddressOf File.Delete)
        settings.Reload()
        Try
            ' Only one value is changed before saving, so the two values left at their defaults
            ' must still read back correctly after the reload.
            settings.TargetPrice_2 = 0.5
            settings.Save()
            settings.Reload()
            Assert.Equal("admin", settings.AdminName)
            Assert.Equal(0.4, settings.TargetPrice_1)
            Assert.Equal(0.5, settings.TargetPrice_2)
        Finally
            Array.ForEach(UserConfigs(), AddressOf File.Delete)
            settings.Reload()
        End Try
    End Sub
End Class
