Imports Xunit

Public Class TMC12PWMTests

    <Fact>
    Sub StartSetsPeriodAndDutyCountersAndStopDisablesThem()
        Using frm = Open(New TMC12PWM.Form1())
            Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 0
            Dim sw = Lines()
            Click(frm, "btnActive")
            ' 1000 Hz at 10 % sets counter 0 to a period of 80 counts and counter 1 to 8 counts,
            ' which is 10 % of 80.
            Assert.Equal("PWM Enable [1000 Hz,10 %]", frm.Text)
            Assert.Contains("board 0 counter 0 mode 3 count 80,", sw.ToString())
            ' The trailing comma keeps "count 8," from matching the "count 80," that counter 0
            ' prints.
            Assert.Contains("board 0 counter 1 mode 1 count 8,", sw.ToString())
            Click(frm, "btnExit")
            Assert.Equal("PWM Disable", frm.Text)
            Assert.Contains("board 0 counter 0 disabled", sw.ToString())
            Assert.Contains("board 0 counter 1 disabled", sw.ToString())
        End Using
    End Sub

    <Fact>
    Sub StartWithoutBoardOrCountersLeavesPWMOff()
        Using frm = Open(New TMC12PWM.Form1()), msg As New MsgBoxCloser(frm)
            Dim sw = Lines()
            Click(frm, "btnActive")
            ' With no board selected yet, Active leaves the title unchanged. The single message
            ' box counted below shows that this click opened none.
            Assert.Equal("PCI-TMC12A PWM Output Sample Program", frm.Text)
            Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 1
            Click(frm, "btnActive")
            Assert.Equal(1, msg.iClosed)
            ' Board 1 refuses the counter setting, so the title shows only its name and PWM stays
            ' off.
            Assert.Equal(" 1: SIM-AI8 PWM Output Sample Program", frm.Text)
            Assert.Contains("board 1 refused counter 0 setting", sw.ToString())
        End Using
    End Sub

End Class
