Imports Xunit

Public Class AIPacerContCallTests

    <Fact>
    Sub ActiveSamplesAndCountsCallbacksUntilStop()
        Using frm = Open(New AIPacerContCall.Form1())
            Assert.Equal(16, Ctl(Of ComboBox)(frm, "cbxChannel").Items.Count)
            Assert.Equal("5", Ctl(Of TextBox)(frm, "tbxYup").Text)
            Ctl(Of ComboBox)(frm, "cbxChannel").SelectedIndex = 2
            Dim sw = Lines()
            Dim bExitEnabled As Boolean = True
            After(1500, Sub()
                            bExitEnabled = Ctl(Of Button)(frm, "btnExit").Enabled
                            Click(frm, "btnActive")
                        End Sub)
            Click(frm, "btnActive")
            Assert.False(bExitEnabled)
            Assert.Equal("&ACTIVE", Ctl(Of Button)(frm, "btnActive").Text)
            Assert.True(Ctl(Of Button)(frm, "btnExit").Enabled)
            Assert.Contains("board 0 AI started, channel 2, config 1, 10000 Hz, continuous", sw.ToString())
            ' One callback per 4096 samples; the last may come after the final redraw.
            Dim iSamples = CInt(Text.RegularExpressions.Regex.Match(sw.ToString(), "AI stopped, (\d+) samples").Groups(1).Value)
            Assert.InRange(CInt(Ctl(Of TextBox)(frm, "tbxAPC").Text), Math.Max(2, iSamples \ 4096 - 1), iSamples \ 4096)
            Click(frm, "btnExit")
            Assert.True(frm.IsDisposed)
            Assert.Contains("driver closed", sw.ToString())
        End Using
    End Sub

    <Fact>
    Sub RefusedRateShowsOneMessageAndStaysIdle()
        Using frm = Open(New AIPacerContCall.Form1()), msg As New MsgBoxCloser(frm)
            Ctl(Of TextBox)(frm, "tbxSRate").Text = "500000"
            Dim sw = Lines()
            Click(frm, "btnActive")
            Assert.Equal(1, msg.iClosed)
            Assert.Equal("&ACTIVE", Ctl(Of Button)(frm, "btnActive").Text)
            Assert.Contains("board 0 refused AI start", sw.ToString())
        End Using
    End Sub

End Class
