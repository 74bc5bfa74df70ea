Imports Xunit

Public Class DIOTests

    <Fact>
    Sub ActiveCountsCounterInterruptsUntilStop()
        Using frm = Open(New DIO.Form1())
            Dim sw = Lines()
            Dim swTime = Stopwatch.StartNew()
            After(1600, Sub() Click(frm, "cmdActive"))
            Click(frm, "cmdActive")
            ' Counter 2 at 40000 counts of 80 kHz: two low edges a second
            Dim iCount = CInt(Ctl(Of TextBox)(frm, "tbxAPCCount").Text)
            Assert.InRange(iCount, CInt(2 * swTime.Elapsed.TotalSeconds) - 2, CInt(2 * swTime.Elapsed.TotalSeconds))
            Assert.Equal({" Register APC OK!!!", "Install IRQ Success!!!", " Stop Counter Trigger", "Stop Interrupt!!", "Remove APC!!"}, Messages(frm, 7).Take(5))
            Assert.Matches("^Event Count \d+$", Messages(frm, 7).Last())
            Assert.Contains("board 0 counter 2 mode 3 count 40000, 2 Hz out", sw.ToString())
            Click(frm, "btnExit")
            Assert.True(frm.IsDisposed)
            Assert.Contains("driver closed", sw.ToString())
        End Using
    End Sub

    <Fact>
    Sub BoardWithoutCountersListsBothErrors()
        Using frm = Open(New DIO.Form1())
            ' Board 1 has no counters and no DIO ports, so Ixud_SetEventCallback and
            ' Ixud_InstallIrq both find item 0 missing and refuse with IXUD_NO_CHANNEL. No
            ' callback ever runs.
            Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 1
            After(300, Sub() Click(frm, "cmdActive"))
            Click(frm, "cmdActive")
            Assert.Equal({"Register APC Error!!", "Install IRQ Error"}, Messages(frm, 7).Take(2))
            Assert.Equal("Event Count 0", Messages(frm, 7).Last())
        End Using
    End Sub

End Class
