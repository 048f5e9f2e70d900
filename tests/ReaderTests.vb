''' <summary>
''' Drives card reading from end to end: cards are written, placed and removed, and the window's
''' fields and game list are checked after each step. One pass feeds every reader reply in pieces,
''' to exercise Receiver's wait for more bytes. Another card uses a different key so that the reply
''' is an error frame, whose first three bytes appear in the box title. The last test closes the
''' port and then polls, leading to the closed-port and timeout boxes and to the window closing.
''' </summary>
Public Class ReaderTests
    Private Shared Function Row(game As Integer) As String()
        ' Gives the first four texts of a game row, in the order ShowInTargetList fills them:
        ' game, paid, shots, balance.
        Return Main.ListView1.Items(game).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(item) item.Text).Take(4).ToArray()
    End Function

    <Fact>
    Public Sub PlacedCardIsReadWithItsCustomerAndGames()
        Run(Sub()
                ' Sector 1 holds the customer and sectors 2 to 4 one game each, read into rows 0
                ' to 2; the balance is paid minus shots, e.g. 300 - 120 = 180, and shows 0 when
                ' shots exceed paid, as with 80 and 90.
                WriteCard("0A1B2C3D", New Dictionary(Of Integer, Byte()) From {
                          {1, Customer("Bob", "5550001111", 1, 2)}, {2, Game(300, 120)}, {3, Game(50, 0)}, {4, Game(80, 90)}})
                Place("0A1B2C3D")
                Assert.Equal("0A1B2C3D", Main.UID_TextBox.Text)
                ' The PIN shows on the button only while the mouse is held down.
                Raise(Main.PinBtn, "OnMouseDown")
                Assert.Equal("0123", Main.PinBtn.Text)
                Raise(Main.PinBtn, "OnMouseUp")
                Assert.Equal("Bob", Main.TagNameMTB.Text.Trim())
                Assert.Equal("(555) 000-1111", Main.PhoneMTB.Text)
                Assert.True(Main.MemberChBx.Checked)
                Assert.False(Main.YouthChBx.Checked)
                Assert.Equal("12/01/2026", Main.LastDate_TextBox.Text)
                Assert.Equal({"SportingClays", "300", "120", "180"}, Row(0))
                Assert.Equal({"5-Stand", "50", "0", "50"}, Row(1))
                Assert.Equal({"Skeet-Trap", "80", "90", "0"}, Row(2))
                ' After the read, the combo box is on the third game and the price is the member
                ' price for game 3.
                Assert.Equal("Skeet-Trap", Main.GameComboBox.Text)
                Assert.Equal(FormatCurrency(FenviRel.My.MySettings.Default.MemberPrice_3, 2), Main.PriceTextBox.Text)
                ' The same card, with each answer of the reader coming in two pieces.
                Remove()
                Split(5)
                Try
                    Place("0A1B2C3D")
                    Assert.Equal("Bob", Main.TagNameMTB.Text.Trim())
                    Assert.Equal({"SportingClays", "300", "120", "180"}, Row(0))
                    Assert.Equal({"Skeet-Trap", "80", "90", "0"}, Row(2))
                Finally
                    ' Reset in Finally so that later tests get whole replies.
                    Split(0)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub CardTakenOffClearsTheForm()
        Run(Sub()
                WriteCard("0B0B0B0B", New Dictionary(Of Integer, Byte()) From {{1, Customer("Gone", "5550002222", 2, 0)}, {2, Game(40, 10)}})
                Place("0B0B0B0B")
                Assert.Equal("Detected", Main.PollBtn.Text)
                ' Removing the card returns the button to Polling, clears the fields, hides the
                ' list, and leaves row 0 with its game name but no numbers.
                Remove()
                Assert.Equal("Polling", Main.PollBtn.Text)
                Assert.Equal("", Main.UID_TextBox.Text)
                Assert.Equal("", Main.TagNameMTB.Text.Trim())
                Assert.False(Main.YouthChBx.Checked)
                Assert.Equal("", Main.PaidTextBox.Text)
                Assert.False(Main.ListView1.Visible)
                Assert.Equal({"SportingClays", "", "", ""}, Row(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ErrorAnswerFromTheReaderTakesTheErrorPath()
        Run(Sub()
                ' A card whose customer sector has another key A: the reader answers 23 40 14.
                WriteCard("0E0E0E0E", New Dictionary(Of Integer, Byte()) From {{1, Customer("Locked", "5550003333", 0, 0)}}, "A0A1A2A3A4A5")
                Expect(Press("OK"))
                Place("0E0E0E0E")
                ' Pump waits for the error box, whose title holds the first three reply bytes; the
                ' name stays empty because ReadSector stops when authentication fails.
                Pump(Function() Seen.Count > 0)
                Assert.Equal({"Error: 23-40-14"}, Seen)
                Assert.Equal("", Main.TagNameMTB.Text.Trim())
                Assert.Equal("Detected", Main.PollBtn.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CardPlacedWhileUniPriceIsOnIsRead()
        Run(Sub()
                WriteCard("0F1F2F3F", New Dictionary(Of Integer, Byte()) From {{1, Customer("Uni", "5550004444", 0, 0)}, {2, Game(60, 20)}})
                Main.uniflag = True
                Try
                    Place("0F1F2F3F")
                    Assert.Equal("Uni", Main.TagNameMTB.Text.Trim())
                    Assert.Equal("SportingClays", Main.GameComboBox.Text)
                    Assert.Equal({"SportingClays", "60", "20", "40"}, Row(0))
                Finally
                    ' Reset in Finally so that later tests read with uniflag off.
                    Main.uniflag = False
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub PollAfterDisconnectShowsTheClosedPortAndTimeoutAndClosesTheWindow()
        Run(Sub()
                Dim window = Main
                window.disconnect_button.PerformClick()
                Assert.Equal("Paused", window.PollBtn.Text)
                Expect(Press("OK"), Press("OK"))
                ' With the port closed, Transmit shows its closed-port box and WaitRx then times
                ' out and closes the form; neither box sets a title, so both carry the program's
                ' name.
                window.PollBtn.PerformClick()
                Pump(Function() window.IsDisposed)
                Assert.Equal({"FenviRel", "FenviRel"}, Seen)
            End Sub)
    End Sub
End Class
