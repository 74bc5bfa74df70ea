Imports Xunit

' Cases that several programs share.
Public Class EveryProgramTests

    ' With no boards found, each program opens with an empty board list, and its buttons that
    ' act on a board do nothing.
    <Fact>
    Sub EveryProgramOpensWithoutBoards()
        UniDAQ.wSimBoards = 0
        Try
            For Each fnNew In New Func(Of Form)() {Function() New AIPacerContCall.Form1(), Function() New TMC12PWM.Form1(), Function() New DIO.Form1(), Function() New DOCont.frm_AO(),
                                                   Function() New AO.frm_AO(), Function() New PCI_D128SU_Int.Form1(), Function() New Timer_Counter.form()}
                Using frm = Open(fnNew())
                    Assert.False(frm.IsDisposed)
                    Dim sw = Lines()
                    For Each szName In {"btnActive", "cmdActive", "OutputHex"}
                        If frm.Controls.Find(szName, True).Length > 0 Then Click(frm, szName)
                    Next
                    Assert.Equal("", sw.ToString())
                End Using
            Next
        Finally
            UniDAQ.wSimBoards = 2
        End Try
    End Sub

    ' 004 and 005 on a board without DO ports or AO channels: a message, then the driver and
    ' the program close.
    <Fact>
    Sub BoardWithoutOutputsSaysSoAndClosesTheProgram()
        For Each fnNew In New Func(Of Form)() {Function() New DOCont.frm_AO(), Function() New AO.frm_AO()}
            Using frm = Open(fnNew()), msg As New MsgBoxCloser(frm)
                Dim sw = Lines()
                Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 1
                Assert.Equal(1, msg.iClosed)
                Assert.Contains("driver closed", sw.ToString())
                Assert.True(frm.IsDisposed)
            End Using
        Next
    End Sub

    ' Closing the window while a run loops in its Active click stops the run and ends the loop.
    <Fact>
    Sub ClosingWhileRunningStopsTheRun()
        For Each c In {(New Func(Of Form)(Function() New AIPacerContCall.Form1()), "btnActive", {"board 0 AI stopped"}),
                       (New Func(Of Form)(Function() New DIO.Form1()), "cmdActive", {"board 0 counter 2 mode 2 count 1, no output", "board 0 IRQ removed", "board 0 callback removed"}),
                       (New Func(Of Form)(Function() New PCI_D128SU_Int.Form1()), "cmdActive", {"board 0 IRQ removed"})}
            Using frm = Open(c.Item1())
                Dim btn = Ctl(Of Button)(frm, c.Item2)
                Dim bEnded As Boolean = True
                Dim sw = Lines()
                After(800, Sub() frm.Close())
                ' Without the stop, the loop is ended from here.
                After(2800, Sub()
                                If btn.Text = "&STOP" Then bEnded = False : btn.Text = "&ACTIVE"
                            End Sub)
                btn.PerformClick()
                Assert.True(bEnded)
                Assert.True(frm.IsDisposed)
                For Each szLine In c.Item3
                    Assert.Contains(szLine, sw.ToString())
                Next
            End Using
        Next
    End Sub

End Class
