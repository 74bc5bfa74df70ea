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
            ' This action reads Exit's state while sampling runs, then clicks Active a second
            ' time, which ends the run.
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
            ' With a parameter of 4096, the event loop gives one callback per full 4096 samples.
            ' For example, 15000 samples at the stop give 15000 \ 4096 = 3, so 2 or 3 passes. The
            ' lower bound never drops below 2.
            Assert.InRange(CInt(Ctl(Of TextBox)(frm, "tbxAPC").Text), Math.Max(2, iSamples \ 4096 - 1), iSamples \ 4096)
            Click(frm, "btnExit")
            Assert.True(frm.IsDisposed)
            Assert.Contains("driver closed", sw.ToString())
        End Using
    End Sub

    <Fact>
    Sub RefusedConfigOrRateShowsOneMessageAndStaysIdle()
        ' A 0 KB buffer fails Ixud_ConfigAIEx, and 500000 Hz is above the 200000 Hz that
        ' Ixud_StartAI takes; both are refused with IXUD_BAD_VALUE. Each case gets a fresh form.
        For Each c In {("tbxBufSizeK", "0", "AI config"), ("tbxSRate", "500000", "AI start")}
            Using frm = Open(New AIPacerContCall.Form1()), msg As New MsgBoxCloser(frm)
                Ctl(Of TextBox)(frm, c.Item1).Text = c.Item2
                Dim sw = Lines()
                Click(frm, "btnActive")
                Assert.Equal(1, msg.iClosed)
                Assert.Equal("&ACTIVE", Ctl(Of Button)(frm, "btnActive").Text)
                Assert.Contains("board 0 refused " & c.Item3, sw.ToString())
                Assert.DoesNotContain("AI started", sw.ToString())
            End Using
        Next
    End Sub

    <Fact>
    Sub RefusedStopShowsOneMessageAndStaysStopped()
        ' Code 9 makes Ixud_StopAI refuse before it marks the run stopped, so the first stop
        ' leaves sampling going.
        UniDAQ.wSimStopAIError = 9
        Try
            Using frm = Open(New AIPacerContCall.Form1()), msg As New MsgBoxCloser(frm)
                Dim btnActive = Ctl(Of Button)(frm, "btnActive")
                Dim sw = Lines()
                After(800, Sub() btnActive.PerformClick())
                After(2500, Sub()
                                ' This clears the code and stops again only if the refused stop
                                ' left the button on STOP. Finally still resets the code if an
                                ' assertion fails, because the module field is shared by the whole
                                ' process.
                                If btnActive.Text = "&STOP" Then UniDAQ.wSimStopAIError = 0 : btnActive.PerformClick()
                            End Sub)
                btnActive.PerformClick()
                Assert.Equal(1, msg.iClosed)
                Assert.Equal("&ACTIVE", btnActive.Text)
                Assert.Contains("board 0 refused AI stop, code 9", sw.ToString())
                Assert.Equal(1, Text.RegularExpressions.Regex.Matches(sw.ToString(), "AI started").Count)
                Assert.Contains("board 0 callback removed", sw.ToString())
            End Using
        Finally
            UniDAQ.wSimStopAIError = 0
        End Try
    End Sub

    <Fact>
    Sub BufferErrorStopsTheRun()
        ' Every Ixud_GetBufferStatus call now gives 2. The form must stop on its own before the 3
        ' s fallback click, or bStopped turns false.
        UniDAQ.wSimBufferStatus = 2
        Try
            Using frm = Open(New AIPacerContCall.Form1()), msg As New MsgBoxCloser(frm)
                Dim btnActive = Ctl(Of Button)(frm, "btnActive")
                Dim sw = Lines()
                Dim bStopped As Boolean = True
                After(3000, Sub()
                                If btnActive.Text = "&STOP" Then bStopped = False : btnActive.PerformClick()
                            End Sub)
                btnActive.PerformClick()
                Assert.True(bStopped)
                Assert.Equal(1, msg.iClosed)
                Assert.Contains("board 0 AI stopped", sw.ToString())
                Assert.True(Ctl(Of Button)(frm, "btnExit").Enabled)
            End Using
        Finally
            UniDAQ.wSimBufferStatus = 1
        End Try
    End Sub

End Class
