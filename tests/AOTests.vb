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

End Class
