' Samples analog input continuously from a UniDAQ board at a paced rate and plots each block it
' delivers in a picture box. Loading the form starts the driver and fills the board list, and
' picking a board fills the channel and range lists. The ACTIVE/STOP button either configures
' input, registers MyApcFunction as the driver callback and starts sampling, or stops sampling and
' removes the callback. While running, that same click handler spins a DoEvents loop that redraws
' whenever dwApcCount rises. The callback reads the block into fRecoderBuf and raises the count,
' and bProcessing stops it from running twice at once.
Imports UniDAQ
Public Class Form1
    Public wTotalBoards As UInt16
    ''' <summary>
    ''' Both arrays have 33 elements indexed by board number, and Form1_Load fills entries 0 to
    ''' wTotalBoards-1.
    ''' </summary>
    Friend sCardInfo(32) As IXUD_CARD_INFO
    Friend sDevInfo(32) As IXUD_DEVICE_INFO
    Public sModelName As String = Space(20)
    Dim hEvent As Integer
    ''' <summary>
    ''' Held in a field so the delegate handed to Ixud_SetEventCallback stays referenced for as long
    ''' as the driver may call it.
    ''' </summary>
    Dim MyFuncAddr As CallBackFun
    ''' <summary>
    ''' Counts blocks that passed every check in MyApcFunction; btnActive_Click compares it with a
    ''' local copy to detect new data.
    ''' </summary>
    Dim dwApcCount As UInt32
    Dim bProcessing As Boolean
    '///‘›¥Ê‘⁄≥Ã–Ú÷–µƒ ˝æ›ª∫≥Â«¯
    Dim dwDataNum As UInt32 = 4096
    Dim wRtn As UInt16
    Dim wBoardNo As UInt16
    ''' <summary>
    ''' Has 4096 elements (indices 0 to 4095); MyApcFunction writes it and PlotData reads it.
    ''' </summary>
    Dim fRecoderBuf(dwDataNum - 1) As Single
    Dim fRecoderBufFlag
    Dim wFrontFlag As Integer = -1
    Dim wRearFlag As Integer = -1
    ''' <summary>
    ''' Set by Ixud_GetBufferStatus; a status of 1 is the only value MyApcFunction accepts.
    ''' </summary>
    Dim dwBufDataNum As UInt32
    Dim wBufStatus As UInt16

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        MyFuncAddr = New CallBackFun(AddressOf MyApcFunction)
        wRtn = Ixud_DriverInit(wTotalBoards)
        ' Without the driver no board can be used, so any init failure ends the program.
        If (wRtn <> IXUD_NOERROR) Then
            MsgBox("Driver Initial Error!!Error Code:" + Str(wRtn))
            End

        End If

        ' wTotalBoards - 1 is evaluated as Integer, so with zero boards the bound is -1 and the
        ' loop does not run.
        For i = 0 To wTotalBoards - 1 Step 1
            wRtn = Ixud_GetCardInfo(i, sDevInfo(i), sCardInfo(i), sModelName)
            If (wRtn <> IXUD_NOERROR) Then
                MsgBox("Get Card Information Err")
            Else
            End If
            ' A board is listed even when its info call failed, so each list index stays equal to
            ' its board number.
            cbxSelBoard.Items.Add(Str(i) + " " + sModelName)

        Next i

        ' Setting the index raises SelectedIndexChanged, which fills the channel list and default
        ' selections. With no boards there is nothing to start.
        If wTotalBoards > 0 Then cbxSelBoard.SelectedIndex = 0 Else btnActive.Enabled = False

    End Sub
    Private Sub cbxSelBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSelBoard.SelectedIndexChanged
        Dim iCount As UInt16
        wBoardNo = cbxSelBoard.SelectedIndex
        cbxChannel.Items.Clear()

        ' A board with no AI channels leaves the channel list empty and the other selections
        ' unchanged.
        If (sCardInfo(wBoardNo).wAIChannels > 0) Then
            For iCount = 0 To sCardInfo(wBoardNo).wAIChannels - 1
                cbxChannel.Items.Add("Channel " + iCount.ToString)
            Next
            cbxChannel.SelectedIndex = 0
            cbxCardType.SelectedIndex = 0
            ' Index 1 sets the plot limits to +5 and -5 through cbxConfig_SelectedIndexChanged.
            cbxConfig.SelectedIndex = 1

        End If
        Me.Text = cbxSelBoard.Text + " Analog Input Pacer Continuous Callback Demo"
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Exit is disabled while running, so by the time FormClosing runs here the caption is
        ' ACTIVE and no stop is repeated.
        wRtn = Ixud_DriverClose()
        Me.Close()

    End Sub
    Public Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click
        Dim dwCallBackCount As UInt32 = 0
        Dim Graphics As System.Drawing.Graphics

        wBoardNo = cbxSelBoard.SelectedIndex

        ' The button caption is the run state; the redraw loop and FormClosing test it too.
        If (btnActive.Text = "&ACTIVE") Then

            ' tbxBufSizeK.Text is converted implicitly, so text that is not a number throws before
            ' the driver is called.
            wRtn = Ixud_ConfigAIEx(wBoardNo, 2, tbxBufSizeK.Text, cbxCardType.SelectedIndex, 0, 16)
            ' The caption flips before the error checks, so each recursive call on failure takes
            ' the stop branch, which stops AI, removes the callback and restores ACTIVE.
            btnActive.Text = "&STOP"
            btnExit.Enabled = False

            If (wRtn <> IXUD_NOERROR) Then

                MsgBox("AI Config Error!!Error Code:" + wRtn.ToString)
                btnActive_Click(sender, e)
                Exit Sub

            End If

            hEvent = 0
            ' Asks for a callback for every dwDataNum (4096) samples, which is also the count
            ' MyApcFunction reads.
            wRtn = Ixud_SetEventCallback(wBoardNo, 3, 1, hEvent, MyFuncAddr, dwDataNum)
            If (wRtn <> IXUD_NOERROR) Then
                MsgBox("SetEventCallback Error" + wRtn.ToString)
                btnActive_Click(sender, e)
                Exit Sub
            End If

            wFrontFlag = -1
            wRearFlag = -1

            ' The channel and range list indices are passed directly as the channel number and
            ' range code; the rate text is converted implicitly.
            wRtn = Ixud_StartAI(wBoardNo, cbxChannel.SelectedIndex, cbxConfig.SelectedIndex, tbxSRate.Text, 0)
            If wRtn <> IXUD_NOERROR Then
                MsgBox("Start AI Error!!Error Code:" + wRtn.ToString)
                ' No Exit Sub is needed: the recursive stop has already set ACTIVE, so the loop
                ' below is skipped.
                btnActive_Click(sender, e)
            End If

        Else
            btnActive.Text = "&ACTIVE"
            btnExit.Enabled = True
            wRtn = Ixud_StopAI(wBoardNo)

            If (wRtn <> IXUD_NOERROR) Then
                MsgBox("Stop AI Error!!Error Code:" + wRtn.ToString)
            End If

            ' Removed only after the stop; its result is not checked.
            wRtn = Ixud_RemoveEventCallback(wBoardNo, 1)

        End If

        ' Both branches reach here. After a stop the loop is skipped, but after a start it runs
        ' inside this call, and DoEvents lets the nested STOP click change the caption and end it.
        Graphics = pbxDisplay.CreateGraphics
        While (btnActive.Text = "&STOP")
            ' If the count went from 1 to 3 between passes, one redraw happens and the local copy
            ' becomes 3, so only the latest block is drawn.
            If (dwApcCount > dwCallBackCount) Then
                tbxAPC.Text = dwApcCount
                PlotData(Graphics)
                dwCallBackCount = dwApcCount
            End If
            Application.DoEvents()

        End While
        Graphics.Dispose()


    End Sub

    ' Closing the window while running stops the run, so the loop above ends.
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If (btnActive.Text = "&STOP") Then btnActive_Click(sender, e)
    End Sub

    Private Sub cbxConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxConfig.SelectedIndexChanged
        Dim cbxConfigSel As Integer
        Dim fVoltUpper As Single = 0.0F
        Dim fVoltLower As Single = 0.0F

        cbxConfigSel = cbxConfig.SelectedIndex
        ' Symmetric ranges are indices 0-12 and 23, unipolar ranges are 13-22, and no selection
        ' (-1) or an unknown index leaves both limits at 0.
        Select Case (cbxConfigSel)
            Case (-1)
            Case (23)
                fVoltUpper = 20.0F
                fVoltLower = -1 * 20.0F
            Case (0)
                fVoltUpper = 10.0F
                fVoltLower = -1 * 10.0F
            Case (1)
                fVoltUpper = 5.0F
                fVoltLower = -1 * 5.0F
            Case (2)
                fVoltUpper = 2.5F
                fVoltLower = -1 * 2.5F
            Case (3)
                fVoltUpper = 1.25F
                fVoltLower = -1 * 1.25F
            Case (4)
                fVoltUpper = 0.625F
                fVoltLower = -1 * 0.625F
            Case (5)
                fVoltUpper = 0.3125F
                fVoltLower = -1 * 0.3125F
            Case (6)
                fVoltUpper = 0.5F
                fVoltLower = -1 * 0.5F
            Case (7)
                fVoltUpper = 0.05F
                fVoltLower = -1 * 0.05F
            Case (8)
                fVoltUpper = 0.005F
                fVoltLower = -1 * 0.005F
            Case (9)
                fVoltUpper = 1.0F
                fVoltLower = -1 * 1.0F

            Case (10)
                fVoltUpper = 0.1F
                fVoltLower = -1 * 0.1F
            Case (11)
                fVoltUpper = 0.01F
                fVoltLower = -1 * 0.01F
            Case (12)
                fVoltUpper = 0.001F
                fVoltLower = -1 * 0.001F
            Case (13)
                fVoltUpper = 20.0F
                fVoltLower = 0.0F
            Case (14)
                fVoltUpper = 10.0F
                fVoltLower = 0.0F
            Case (15)
                fVoltUpper = 5.0F
                fVoltLower = 0.0F
            Case (16)
                fVoltUpper = 2.5F
                fVoltLower = 0.0F
            Case (17)
                fVoltUpper = 1.25F
                fVoltLower = 0.0F
            Case (18)
                fVoltUpper = 0.625F
                fVoltLower = 0.0F
            Case (19)
                fVoltUpper = 1.0F
                fVoltLower = 0.0F
            Case (20)
                fVoltUpper = 0.1F
                fVoltLower = 0.0F
            Case (21)
                fVoltUpper = 0.01F
                fVoltLower = 0.0F
            Case (22)
                fVoltUpper = 0.001F
                fVoltLower = 0.0F
            Case Else
                fVoltUpper = 0.0F
                fVoltLower = 0.0F
        End Select

        tbxYup.Text = Convert.ToString(fVoltUpper)
        tbxYdown.Text = Convert.ToString(fVoltLower)

    End Sub

    Private Sub PlotData(ByVal g As Graphics)

        Dim MyPen1 As New Pen(System.Drawing.Color.Red)
        Dim MyDataBuffer(dwDataNum - 1) As PointF
        Dim MyDataBuffer2(1) As PointF

        Dim AryLength As Integer

        Dim RecoderNo As UInt16

        Dim xStep As Single
        Dim yStep As Single


        For RecoderNo = MyDataBuffer.GetLowerBound(0) To MyDataBuffer.GetUpperBound(0)
            MyDataBuffer(RecoderNo).X = RecoderNo
            MyDataBuffer(RecoderNo).Y = fRecoderBuf(RecoderNo)
        Next

        ' AryLength is the upper bound, 4095, so the ReDim yields 4096 points, matching the
        ' source.
        AryLength = MyDataBuffer.GetUpperBound(0)

        ReDim MyDataBuffer2(AryLength)

        ' With an 800-pixel-wide box this is 800/4096 ≈ 0.195 px per sample, so the trace spans
        ' the full width.
        xStep = pbxDisplay.Width / MyDataBuffer.Length
        ' Uses 97% of the height over the range: for a 400-pixel box at ±5 V, this is 388/10 =
        ' 38.8 px per volt.
        yStep = CSng(pbxDisplay.Height * 0.97) / (CSng(tbxYup.Text) - CSng(tbxYdown.Text))

        For RecoderNo = MyDataBuffer.GetLowerBound(0) To MyDataBuffer.GetUpperBound(0)
            MyDataBuffer2(RecoderNo).X = MyDataBuffer(RecoderNo).X * xStep
            ' Y is measured down from the upper limit: 5 V plots at 0, 0 V at 194 and -5 V at 388,
            ' leaving a 3% strip at the bottom.
            MyDataBuffer2(RecoderNo).Y = (System.Convert.ToSingle(tbxYup.Text) - MyDataBuffer(RecoderNo).Y) * yStep
        Next

        ' Repaints the box first to erase the previous trace; lines drawn through CreateGraphics
        ' are not kept, so the next repaint clears them too.
        pbxDisplay.Refresh()

        g.DrawLines(MyPen1, MyDataBuffer2)

        MyPen1.Dispose()

    End Sub

    Public Sub MyApcFunction(ByVal Param As UInt32)


        If bProcessing = False Then
            bProcessing = True

            ' The block goes straight into fRecoderBuf, which is the only buffer PlotData draws
            ' from.
            wRtn = Ixud_GetAIBuffer(wBoardNo, dwDataNum, fRecoderBuf)
            If (wRtn <> IXUD_NOERROR) Then
                MsgBox("Get AI Buffer Error!!Error Code:" + wRtn.ToString)
                bProcessing = False
                Exit Sub
            End If
            wRtn = Ixud_GetBufferStatus(wBoardNo, wBufStatus, dwBufDataNum)
            ' A status-read failure only shows a message and continues, so the status check below
            ' still decides the outcome.
            If (wRtn <> IXUD_NOERROR) Then
                MsgBox("Get AI Buffer Error!!Error Code:" + wRtn.ToString)
            End If

            If (wBufStatus <> 1) Then
                MsgBox("Buffer have error!!!")
                ' Stops the run as a STOP click does, on the form's own thread.
                If btnActive.Text = "&STOP" Then btnActive.Invoke(New MethodInvoker(AddressOf btnActive.PerformClick))
                bProcessing = False
                Exit Sub
            End If

            ' Counted only after the read and status checks pass, so the UI loop redraws only for
            ' accepted blocks.
            dwApcCount += 1


            bProcessing = False
        End If
    End Sub
End Class
