''' <summary>
''' Drives the main window through a sale, a game clear, a full clear, a refused sale and a discount
''' recalculation, each against a card held by the reader process. After each action the test checks
''' the card's sectors, the tab-separated log and the pipe-separated open-cards file. WriteCard has
''' to come before Place so the window reads the prepared bytes when the card arrives. All tests
''' share one window and the same log and open-cards files for the whole run, so assertions pick
''' lines by the card's UID rather than counting whole files.
''' </summary>
Public Class SellingTests
    <Fact>
    Public Sub SaleWritesTheCardOneLogLineAndOneOpenCardsLine()
        Run(Sub()
                Place("5A1E0001")
                Main.TagNameMTB.Text = "Carol"
                Main.PhoneMTB.Text = "5551230001"
                Sell(100)
                Dim customer = ReadCard("5A1E0001", 1)
                ' The customer sector starts with the 16-byte padded name followed by the
                ' 10-character date of the sale, 26 bytes in all, and the phone sits at byte 32.
                Assert.Equal("Carol".PadRight(16) & TodayText(), Text.Encoding.ASCII.GetString(customer, 0, 26))
                Assert.Equal("5551230001", Text.Encoding.ASCII.GetString(customer, 32, 10))
                ' Sector 2 holds the paid count low byte first, so 100 reads as {100, 0}.
                Assert.Equal(New Byte() {100, 0}, ReadCard("5A1E0001", 2).Take(2))
                ' The log fields in order are used targets, charge, UID, paid, date, game, name
                ' and formatted phone.
                Assert.Equal({"0", "40.00", "5A1E0001", "100", TodayText(), "SportingClays", "Carol", "(555) 123-0001"},
                             LinesOf(FenviRel.LogForm.fileNameWithPath, "5A1E0001").Single().Split(ControlChars.Tab))
                Assert.Equal("5A1E0001|100|" & TodayText() & "|SportingClays|Carol|(555) 123-0001", LinesOf(Main.RecentfileWithPath, "5A1E0001").Single())
                Assert.Equal("100", Main.PaidTextBox.Text)
                Assert.Equal("0", Main.TargetsComboBox.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearGameWritesZerosAndLogsTheChargeOfItsUsedTargets()
        Run(Sub()
                ' The customer's lastGame byte is 1 and the game is written into sector 3, which
                ' the window opens as 5-Stand.
                WriteCard("C1EA0002", New Dictionary(Of Integer, Byte()) From {{1, Customer("Dave", "5550005555", 0, 1)}, {3, Game(100, 30, &H10)}})
                Place("C1EA0002")
                Assert.Equal("5-Stand", Main.GameComboBox.Text)
                Main.ClearBtn.PerformClick()
                Dim cleared = ReadCard("C1EA0002", 3)
                ' Clearing zeroes the paid count in bytes 0-1 but keeps the options byte at 16.
                Assert.Equal(New Byte() {0, 0, &H10, 0}, {cleared(0), cleared(1), cleared(16), cleared(17)})
                Assert.Equal(New Byte() {0, 0, 0, 0, 255, 255, 255, 255, 0, 0, 0, 0, 14, 241, 14, 241}, cleared.Skip(32))
                Assert.Equal({"30", "13.50", "C1EA0002", "0", TodayText(), "5-Stand", "Dave", "(555) 000-5555"},
                             LinesOf(FenviRel.LogForm.fileNameWithPath, "C1EA0002").Single().Split(ControlChars.Tab))
                Assert.Empty(LinesOf(Main.RecentfileWithPath, "C1EA0002"))
                Assert.Equal("0", Main.PaidTextBox.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheCardAndTakesItsOpenCardsLineOut()
        Run(Sub()
                WriteCard("C1EA11A3", New Dictionary(Of Integer, Byte()) From {{1, Customer("Eve", "5550006666", 2, 0)}, {4, Game(20, 5)}})
                Place("C1EA11A3")
                Sell(50)
                ' Lines of other cards, left by earlier tests in the shared file, must survive the
                ' clear in the same order.
                Dim others = IO.File.ReadAllLines(Main.RecentfileWithPath).Where(Function(line) Not line.StartsWith("C1EA11A3")).ToArray()
                Assert.Single(LinesOf(Main.RecentfileWithPath, "C1EA11A3"))
                Main.ClearAllBtn.PerformClick()
                ' Lets the window settle on this card again before its file is checked.
                Pump(Function() Main.CardGroupBx.Text = "Card UID: C1EA11A3")
                For sector = 1 To 4
                    Assert.All(ReadCard("C1EA11A3", sector), Sub(value) Assert.Equal(CByte(0), value))
                Next
                Assert.Equal(others, IO.File.ReadAllLines(Main.RecentfileWithPath))
                Assert.Equal("", Main.TagNameMTB.Text.Trim())
                ' The only log line is the one from the sale, so clearing everything adds none for
                ' this card.
                Assert.Single(LinesOf(FenviRel.LogForm.fileNameWithPath, "C1EA11A3"))
            End Sub)
    End Sub

    <Fact>
    Public Sub MaxSellRefusesASaleOverIt()
        Run(Sub()
                WriteCard("3A5E0004", New Dictionary(Of Integer, Byte()) From {{1, Customer("Max", "5550007777", 0, 0)}, {2, Game(950, 0)}})
                Place("3A5E0004")
                Expect(Press("OK"))
                ' Only the selection is made, with no load, and the refusal comes from it; the
                ' queued OK press answers the dialog.
                Choose(75)
                Assert.Equal({"Max Targets"}, Seen)
                Assert.Equal("0", Main.TargetsComboBox.Text)
                ' 950 is stored low byte first: 950 And 255 = 182 and 950 >> 8 = 3, unchanged by
                ' the refused sale.
                Assert.Equal({950 And 255, 950 >> 8}, ReadCard("3A5E0004", 2).Take(2).Select(Function(b) CInt(b)))
            End Sub)
    End Sub

    <Fact>
    Public Sub DiscountTakesTheBrokenPercentAndShowOrFreeTargetsOffTheCharge()
        Run(Sub()
                WriteCard("D15C0005", New Dictionary(Of Integer, Byte()) From {{1, Customer("Fay", "5550008888", 0, 0)}, {2, Game(300, 200, &H8)}})
                Place("D15C0005")
                ' The options byte on the card makes the window check the extended discount box
                ' when it reads the card.
                Assert.True(Main.DiscountExt_ChBx.Checked)
                Assert.Equal("175", Main.ChargeTextBox.Text)
                Assert.Equal("$70.00", Main.BalValTextBox.Text)
                Main.ShowCheckBox.Checked = False
                Main.FreeTextBox.Text = "3"
                ' The calculator is a picture box with no PerformClick, so its click is raised
                ' through OnClick.
                Raise(Main.CalcPictureBox, "OnClick")
                Assert.Equal("177", Main.ChargeTextBox.Text)
            End Sub)
    End Sub
End Class
