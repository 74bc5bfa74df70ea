Imports Xunit

Public Class DOContTests

    <Fact>
    Sub ActiveSendsTheRampUntilStop()
        Using frm = Open(New DOCont.frm_AO())
            ' The port list holds three entries, and index 1 is the port that the "board 0 port 1"
            ' log lines below refer to.
            Assert.Equal({"Port  0", "Port  1", "Port  2"}, Ctl(Of ComboBox)(frm, "cbxPort").Items.Cast(Of String))
            Ctl(Of ComboBox)(frm, "cbxPort").SelectedIndex = 1
            Dim sw = Lines()
            ' Timing starts before the first click, so the elapsed time covers the whole run and
            ' gives an upper bound for the word count.
            Dim swTime = Stopwatch.StartNew()
            Click(frm, "cmdActive")
            Assert.Equal("&STOP", Ctl(Of Button)(frm, "cmdActive").Text)
            Wait(1000)
            Click(frm, "cmdActive")
            Assert.Equal("&ACTIVE", Ctl(Of Button)(frm, "cmdActive").Text)
            Assert.Contains("board 0 port 1 DO started, 512 words at 100000 Hz", sw.ToString())
            Dim iWords = CInt(Text.RegularExpressions.Regex.Match(sw.ToString(), "board 0 port 1 DO stopped, (\d+) words sent").Groups(1).Value)
            ' At 100000 Hz, the one-second Wait alone should send 100000 words. For example, if
            ' 1.2 s have elapsed, up to 120000 words are accepted.
            Assert.InRange(iWords, 100000, CInt(100000 * swTime.Elapsed.TotalSeconds))
        End Using
    End Sub

End Class
