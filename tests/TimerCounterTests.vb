Imports Xunit

Public Class TimerCounterTests

    Private Function Readings(ByVal frm As Form) As Integer()
        Click(frm, "cmdActive")
        Dim szRows = Ctl(Of ListBox)(frm, "ListBox1").Items.Cast(Of String).ToArray()
        Assert.Equal(16, szRows.Length)
        Assert.Matches("^Channel 15  \d{5}$", szRows(15))
        ' Each row is taken to start with a 12-character label, as row 15's "Channel 15  " does;
        ' the rest must convert to a number.
        Return szRows.Select(Function(sz) CInt(sz.Substring(12))).ToArray()
    End Function

    <Fact>
    Sub ActiveListsSixteenRisingCounters()
        Using frm = Open(New Timer_Counter.form())
            ' The wait lets the counters advance, so counter 0 is already above zero.
            Wait(300)
            Dim iFirst = Readings(frm)
            ' The readings rise across channels, so channel 15 reads higher than channel 0.
            Assert.True(iFirst(15) > iFirst(0) AndAlso iFirst(0) > 0)
            Wait(300)
            Assert.True(Readings(frm)(0) > iFirst(0))
        End Using
    End Sub

    <Fact>
    Sub BoardWithoutCountersDisablesActive()
        Using frm = Open(New Timer_Counter.form()), msg As New MsgBoxCloser(frm)
            ' Selecting a board without counters shows exactly one message box and disables
            ' Active.
            Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 1
            Assert.Equal(1, msg.iClosed)
            Assert.False(Ctl(Of Button)(frm, "cmdActive").Enabled)
        End Using
    End Sub

    <Fact>
    Sub ActiveReadsOnlyTheBoardsCounters()
        ' The counter count is shared by all tests, so it is reset to 16 in Finally even if an
        ' assertion fails.
        UniDAQ.wSimCounters = 4
        Try
            Using frm = Open(New Timer_Counter.form()), msg As New MsgBoxCloser(frm)
                Click(frm, "cmdActive")
                Assert.Equal(0, msg.iClosed)
                ' Only the board's 4 counters are listed, with no message box.
                Assert.Equal(4, Ctl(Of ListBox)(frm, "ListBox1").Items.Count)
            End Using
        Finally
            UniDAQ.wSimCounters = 16
        End Try
    End Sub

End Class
