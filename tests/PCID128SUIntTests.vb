Imports Xunit

Public Class PCID128SUIntTests

    <Fact>
    Sub ChangeStatusCountsEveryWriteUntilStop()
        Using frm = Open(New PCI_D128SU_Int.Form1())
            Ctl(Of ComboBox)(frm, "TriggerMode").SelectedIndex = 1
            Dim sw = Lines()
            ' The first click runs a loop that lasts until Stop, so the second click is queued on
            ' a timer. It fires 1600 ms later and lets the call on the next line return.
            After(1600, Sub() Click(frm, "cmdActive"))
            Click(frm, "cmdActive")
            ' Skipping the 13 opening notes leaves the setup messages followed by the three stop
            ' messages, in this order.
            Assert.Equal({" Set Port A to DI Mode OK!!!", " Set Port B to DO Mode OK!!!", "SetDITriggerMode OK!!!", " Register APC OK!!!", "Install IRQ Success!!!",
                          " Stop Counter Trigger", "Stop Interrupt!!", "Remove APC!!"}, Messages(frm, 13).Take(8))
            ' Port B loops back to the trigger: one interrupt a write, the last may not be in yet.
            Dim iWrites = Text.RegularExpressions.Regex.Matches(sw.ToString(), "board 0 port 1 value").Count
            ' The last message is "Event Count" followed by the number; the label is cut off
            ' before conversion.
            Dim iEvents = CInt(Messages(frm, 13).Last().Substring("Event Count".Length))
            ' For example, 10 writes allow 9 or 10 events. The floor of 4 also means the test
            ' fails if fewer than four writes happen in the 1.6 s run.
            Assert.InRange(iEvents, Math.Max(4, iWrites - 1), iWrites)
            Assert.Equal(CStr(iWrites), Ctl(Of TextBox)(frm, "DoVAL").Text)
            ' A new writer keeps the run's lines out of the close checks.
            sw = Lines()
            frm.Close()
            Assert.Contains("board 0 IRQ removed", sw.ToString())
            Assert.Contains("board 0 callback removed", sw.ToString())
        End Using
    End Sub

    <Fact>
    Sub BoardWithoutDIOListsEveryError()
        Using frm = Open(New PCI_D128SU_Int.Form1())
            Ctl(Of ComboBox)(frm, "cbxBoardNo").SelectedIndex = 1
            ' On board 1, each setup step reports an error. The 300 ms stop click ends the loop
            ' started by the next line.
            After(300, Sub() Click(frm, "cmdActive"))
            Click(frm, "cmdActive")
            Assert.Equal({"Set Port A to DI Mode Error!!", "Set Port B to DO Mode Error!!", "SetDITriggerMode Error!!", "Register APC Error!!", "Install IRQ Error"}, Messages(frm, 13).Take(5))
        End Using
    End Sub

End Class
