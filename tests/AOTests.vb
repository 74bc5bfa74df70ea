Imports Xunit

Public Class AOTests

    <Fact>
    Sub ListsBoardsAndChannels()
        Using frm = Open(New AO.frm_AO())
            Dim cbxBoardNo = Ctl(Of ComboBox)(frm, "cbxBoardNo")
            Assert.Equal({" 0 SIM-MULTI", " 1 SIM-AI8"}, cbxBoardNo.Items.Cast(Of String))
            Assert.Equal({"Channel  0", "Channel  1"}, Ctl(Of ComboBox)(frm, "cbxAOCh").Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Sub OutputsCurrentInMAAndAsCode()
        Using frm = Open(New AO.frm_AO())
            Ctl(Of ComboBox)(frm, "cbxAOCh").SelectedIndex = 1
            ' Index 1 selects range code 17, 4 to 20 mA, as the first expected line shows.
            Ctl(Of ComboBox)(frm, "cbxAOCfg").SelectedIndex = 1
            Ctl(Of TextBox)(frm, "tbxAOVal").Text = "12.5"
            Dim sw = Lines()
            Click(frm, "cmdActive")
            Ctl(Of TextBox)(frm, "tbxAOValH").Text = "FFF"
            Click(frm, "OutputHex")
            Ctl(Of TextBox)(frm, "tbxAOValH").Text = "800"
            Click(frm, "OutputHex")
            ' Setting range 17 prints the current still at its initial 0 mA. Code 800 hex is 2048,
            ' so 4 + 16 × 2048 / 4095 = 12.00195 mA, which Num prints as 12.002.
            Assert.Equal({"board 0 AO channel 1 range 17 (4 to 20 mA), 0 mA",
                          "board 0 AO channel 1 range 17 (4 to 20 mA), 12.5 mA",
                          "board 0 AO channel 1 range 17 (4 to 20 mA), 20 mA",
                          "board 0 AO channel 1 range 17 (4 to 20 mA), 12.002 mA"},
                         sw.ToString().Replace("UniDAQ stand-in: ", "").Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
        End Using
    End Sub

End Class
