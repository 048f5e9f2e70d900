''' <summary>
''' Checks that LoadPrices shows the standard, member or youth price from the settings for GameMode
''' 1, formatted as currency, by switching on one checkbox at a time. The last steps clear both
''' boxes, select the first game and reload, because later tests share this window.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowShowsTheStandardMemberAndYouthPriceOfAGame()
        Run(Sub()
                Dim settings = FenviRel.My.MySettings.Default
                Main.GameMode = 1
                Main.LoadPrices()
                Assert.Equal(FormatCurrency(settings.TargetPrice_2, 2), Main.PriceTextBox.Text)
                Main.MemberChBx.Checked = True
                Main.LoadPrices()
                Assert.Equal(FormatCurrency(settings.MemberPrice_2, 2), Main.PriceTextBox.Text)
                Main.MemberChBx.Checked = False
                Main.YouthChBx.Checked = True
                Main.LoadPrices()
                Assert.Equal(FormatCurrency(settings.YouthPrice_2, 2), Main.PriceTextBox.Text)
                Main.YouthChBx.Checked = False
                Main.GameComboBox.SelectedIndex = 0
                Main.LoadPrices()
            End Sub)
    End Sub
End Class
