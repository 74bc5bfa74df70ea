' UniDAQ stand-in: a plain replacement for the UniDAQ driver and the boards it drives (a
' device, not rebuilt here), written from the calls in the seven sample programs. It simulates
' two boards in this process and prints one line, "UniDAQ stand-in: ...", for each call that
' configures, starts, stops or writes something. Reads print nothing.
Imports System.Globalization
Imports System.Threading

Public Module UniDAQ

    Public Const IXUD_NOERROR As UShort = 0
    ' The stand-in's own error codes
    Private Const IXUD_NO_BOARD As UShort = 1           ' no such board
    Private Const IXUD_NO_CHANNEL As UShort = 2         ' channel, port or counter not on the board
    Private Const IXUD_BAD_MODE As UShort = 3           ' mode, range or event type not supported
    Private Const IXUD_BAD_VALUE As UShort = 4          ' value, rate, count or buffer out of range

    Private Const CLOCK_HZ As Double = 80000            ' counter clock, jumper J26

    ' For tests: what the two boards can't show. The defaults give the boards described above;
    ' a test sets one before the program opens the driver, and puts it back.
    Public wSimBoards As UShort = 2                     ' boards that Ixud_DriverInit finds
    Public wSimCounters As UShort = 16                  ' counters on board 0
    Public wSimStopAIError As UShort = 0                ' code that Ixud_StopAI refuses with, 0 for none
    Public wSimBufferStatus As UShort = 1               ' status that Ixud_GetBufferStatus gives

    Public Structure IXUD_CARD_INFO
        Public wAIChannels As UShort
        Public wAOChannels As UShort
        Public wDIOPorts As UShort
        Public wDOPorts As UShort
        Public wCounterChannels As UShort
    End Structure

    Public Structure IXUD_DEVICE_INFO
        Public dwReserved As UInteger
    End Structure

    Public Enum IXUD_FREQ_SELECT
        IXUD_FREQ_75KHZ
    End Enum

    Public Enum IXUD_FC_MODE
        IXUD_FC_BYPASS
    End Enum

    Public Delegate Sub CallBackFun(ByVal Param As UInteger)

    ' One simulated board and what runs on it
    Private Class Board
        Public szModelName As String
        Public sCardInfo As IXUD_CARD_INFO
        ' Analog input: samples are counted from the start time at the rate given
        Public dwBufSizeKB As UInteger
        Public wAIChannel As UShort
        Public fAIRate As Single
        Public dwAICount As UInteger
        Public dAIStart As Double
        Public dAIStop As Double
        Public lAINotified As Long
        ' Event callback and interrupts
        Public fnCallBack As CallBackFun
        Public wEventType As UShort
        Public dwParam As UInteger
        Public bIrq As Boolean
        Public lIrqCount As Long
        Public lPending As Long                         ' DI trigger pulses not yet delivered
        ' Counter outputs (period 0: none) and counter inputs
        Public dCntPeriod() As Double
        Public dCntStart() As Double
        Public lCntSeen() As Long
        Public wFCMode() As UShort
        ' Digital ports: value, DIO mode, continuous output
        Public dwPortValue() As UInteger
        Public wDIOMode() As UShort
        Public iTrigPort As Integer = -1
        Public wTrigMode As UShort
        Public dwTrigValue As UInteger
        Public dwDOBuf()() As UInteger
        Public fDORate() As Single
        Public dDOStart() As Double
        ' Analog output: range code and current in mA
        Public wAORange() As UShort
        Public fAOCurrent() As Single

        Sub New(ByVal szName As String, ByVal wAI As UShort, ByVal wAO As UShort, ByVal wDIO As UShort, ByVal wDO As UShort, ByVal wCounters As UShort)
            szModelName = szName
            sCardInfo.wAIChannels = wAI
            sCardInfo.wAOChannels = wAO
            sCardInfo.wDIOPorts = wDIO
            sCardInfo.wDOPorts = wDO
            sCardInfo.wCounterChannels = wCounters
            ReDim dCntPeriod(wCounters - 1), dCntStart(wCounters - 1), lCntSeen(wCounters - 1), wFCMode(wCounters - 1)
            ReDim dwPortValue(wDIO + wDO - 1), wDIOMode(wDIO - 1), dwDOBuf(wDIO + wDO - 1), fDORate(wDIO + wDO - 1), dDOStart(wDIO + wDO - 1)
            ReDim wAORange(wAO - 1), fAOCurrent(wAO - 1)
            For i As Integer = 0 To wAO - 1
                wAORange(i) = 16
            Next
        End Sub
    End Class

    Private ReadOnly oLock As New Object
    Private aBoards() As Board = {}
    Private ReadOnly swClock As New Stopwatch
    Private thEvents As Thread

    ' Seconds since Ixud_DriverInit
    Private Function Seconds() As Double
        Return swClock.Elapsed.TotalSeconds
    End Function

    Private Function Num(ByVal dValue As Double) As String
        Return dValue.ToString("0.###", CultureInfo.InvariantCulture)
    End Function

    Private Sub Report(ByVal szText As String)
        Console.WriteLine("UniDAQ stand-in: " & szText)
    End Sub

    Private Function Refuse(ByVal wBoardNo As UShort, ByVal szCall As String, ByVal wCode As UShort) As UShort
        Report("board " & wBoardNo & " refused " & szCall & ", code " & wCode)
        Return wCode
    End Function

    Private Function GetBoard(ByVal wBoardNo As UShort) As Board
        If wBoardNo < aBoards.Length Then Return aBoards(wBoardNo)
        Return Nothing
    End Function

    ' The board; wErr tells when it, or item wIndex of those that fnCount counts on it, is not there.
    Private Function Find(ByVal wBoardNo As UShort, ByVal wIndex As Integer, ByVal fnCount As Func(Of IXUD_CARD_INFO, Integer), ByRef wErr As UShort) As Board
        Dim b As Board = GetBoard(wBoardNo)
        wErr = If(b Is Nothing, IXUD_NO_BOARD, If(wIndex >= fnCount(b.sCardInfo), IXUD_NO_CHANNEL, IXUD_NOERROR))
        Return b
    End Function

    ' ---- Driver and card information ----

    Public Function Ixud_DriverInit(ByRef wTotalBoards As UShort) As UShort
        SyncLock oLock
            aBoards = {New Board("SIM-MULTI", 16, 2, 2, 1, wSimCounters), New Board("SIM-AI8", 8, 0, 0, 0, 0)}
            ReDim Preserve aBoards(wSimBoards - 1)
            swClock.Restart()
            If thEvents Is Nothing Then
                thEvents = New Thread(AddressOf EventLoop)
                thEvents.IsBackground = True
                thEvents.Start()
            End If
            wTotalBoards = aBoards.Length
            Report("driver opened, " & wTotalBoards & " boards")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_DriverClose() As UShort
        SyncLock oLock
            For Each b As Board In aBoards
                b.dAIStop = Math.Min(b.dAIStop, Seconds())
                b.fnCallBack = Nothing
                b.bIrq = False
                Array.Clear(b.dCntPeriod, 0, b.dCntPeriod.Length)
                Array.Clear(b.fDORate, 0, b.fDORate.Length)
            Next
            Report("driver closed, everything stopped")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_GetCardInfo(ByVal wBoardNo As UShort, ByRef sDevInfo As IXUD_DEVICE_INFO, ByRef sCardInfo As IXUD_CARD_INFO, ByRef szModelName As String) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return IXUD_NO_BOARD
            sCardInfo = b.sCardInfo
            szModelName = b.szModelName
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' ---- Analog input ----

    ' Samples taken since Ixud_StartAI
    Private Function AITaken(ByVal b As Board) As Long
        If b.fAIRate <= 0 Then Return 0
        Dim lTaken As Long = CLng(Math.Floor((Math.Min(Seconds(), b.dAIStop) - b.dAIStart) * b.fAIRate))
        If b.dwAICount > 0 Then lTaken = Math.Min(lTaken, b.dwAICount)
        Return lTaken
    End Function

    Public Function Ixud_ConfigAIEx(ByVal wBoardNo As UShort, ByVal wMode As UShort, ByVal dwBufSizeKB As UInteger, ByVal wCardType As UShort, ByVal wDelay As UShort, ByVal wReserved As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, 0, Function(c) c.wAIChannels, wErr)
            If wErr = 0 AndAlso dwBufSizeKB = 0 Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "AI config", wErr)
            b.dwBufSizeKB = dwBufSizeKB
            Report("board " & wBoardNo & " AI configured, buffer " & dwBufSizeKB & " KB, card type " & wCardType)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' dwDataCount 0 samples continuously.
    Public Function Ixud_StartAI(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal wConfig As UShort, ByVal fSampleRate As Single, ByVal dwDataCount As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wAIChannels, wErr)
            If wErr = 0 AndAlso wConfig > 23 Then wErr = IXUD_BAD_MODE
            If wErr = 0 AndAlso (fSampleRate <= 0 OrElse fSampleRate > 200000) Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "AI start", wErr)
            b.wAIChannel = wChannel
            b.fAIRate = fSampleRate
            b.dwAICount = dwDataCount
            b.dAIStart = Seconds()
            b.dAIStop = Double.MaxValue
            b.lAINotified = 0
            Report("board " & wBoardNo & " AI started, channel " & wChannel & ", config " & wConfig & ", " & Num(fSampleRate) & " Hz, " & If(dwDataCount = 0, "continuous", dwDataCount & " samples"))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' Returns IXUD_NOERROR when nothing runs.
    Public Function Ixud_StopAI(ByVal wBoardNo As UShort) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return Refuse(wBoardNo, "AI stop", IXUD_NO_BOARD)
            If wSimStopAIError <> 0 Then Return Refuse(wBoardNo, "AI stop", wSimStopAIError)
            If b.dAIStop = Double.MaxValue Then
                b.dAIStop = Seconds()
                Report("board " & wBoardNo & " AI stopped, " & AITaken(b) & " samples taken")
            End If
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' Copies the newest dwDataCount samples, oldest first.
    Public Function Ixud_GetAIBuffer(ByVal wBoardNo As UShort, ByVal dwDataCount As UInteger, ByVal fValue() As Single) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return IXUD_NO_BOARD
            If fValue Is Nothing OrElse dwDataCount > fValue.Length Then Return IXUD_BAD_VALUE
            Dim lTaken As Long = AITaken(b)
            For i As Long = 0 To dwDataCount - 1
                Dim lSample As Long = lTaken - dwDataCount + i
                ' Values are made up here: a sine of amplitude 4 at 5 × (channel + 1) Hz, taken at
                ' each sample's time, and 0 before the first sample. The real driver returns what
                ' the board measured.
                fValue(i) = If(lSample < 0, 0, CSng(4 * Math.Sin(2 * Math.PI * 5 * (b.wAIChannel + 1) * lSample / b.fAIRate)))
            Next
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_GetBufferStatus(ByVal wBoardNo As UShort, ByRef wBufferStatus As UShort, ByRef dwDataCount As UInteger) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return IXUD_NO_BOARD
            wBufferStatus = wSimBufferStatus
            dwDataCount = Math.Min(AITaken(b), b.dwBufSizeKB * 1024L \ 4)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' ---- Event callbacks and interrupts ----

    ' Event type 3: AI data ready, every dwCallBackParameter samples. Types 5, 9 and 13:
    ' interrupts on the low, the high or both edges, between Ixud_InstallIrq and Ixud_RemoveIrq.
    Public Function Ixud_SetEventCallback(ByVal wBoardNo As UShort, ByVal wEventType As UShort, ByVal wInterruptSource As UShort, ByRef hEvent As UInteger, ByVal CallBackFunction As CallBackFun, ByVal dwCallBackParameter As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, 0, Function(c) If(wEventType = 3, c.wAIChannels, c.wCounterChannels + c.wDIOPorts), wErr)
            If wErr = 0 AndAlso wEventType <> 3 AndAlso wEventType <> 5 AndAlso wEventType <> 9 AndAlso wEventType <> 13 Then wErr = IXUD_BAD_MODE
            If wErr <> 0 Then Return Refuse(wBoardNo, "event callback", wErr)
            b.fnCallBack = CallBackFunction
            b.wEventType = wEventType
            b.dwParam = dwCallBackParameter
            Report("board " & wBoardNo & " callback set, event type " & wEventType & ", parameter " & dwCallBackParameter)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_RemoveEventCallback(ByVal wBoardNo As UShort, ByVal wInterruptSource As UShort) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return Refuse(wBoardNo, "remove callback", IXUD_NO_BOARD)
            b.fnCallBack = Nothing
            Report("board " & wBoardNo & " callback removed")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_InstallIrq(ByVal wBoardNo As UShort, ByVal dwInterruptMask As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, 0, Function(c) c.wCounterChannels + c.wDIOPorts, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "install IRQ", wErr)
            b.bIrq = True
            b.lIrqCount = 0
            Report("board " & wBoardNo & " IRQ installed, mask " & dwInterruptMask)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_RemoveIrq(ByVal wBoardNo As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, 0, Function(c) c.wCounterChannels + c.wDIOPorts, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "remove IRQ", wErr)
            b.bIrq = False
            Report("board " & wBoardNo & " IRQ removed, " & b.lIrqCount & " interrupts delivered")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' The stand-in's own thread, as a driver's: runs the callbacks that are due, outside the lock.
    Private Sub EventLoop()
        Do
            ' Due callbacks are found by polling every 5 ms and then run back to back, so several
            ' that fall in one pause arrive together, where a board's interrupts reach the real
            ' driver as they happen.
            Thread.Sleep(5)
            For wBoardNo As Integer = 0 To aBoards.Length - 1
                Dim fnCall As CallBackFun = Nothing
                Dim dwParam As UInteger
                Dim lCalls As Long = 0
                SyncLock oLock
                    If wBoardNo >= aBoards.Length Then Exit For
                    Dim b As Board = aBoards(wBoardNo)
                    ' Every counter output period and every DI trigger is one pulse, a high and a low edge.
                    Dim lPulses As Long = b.lPending
                    b.lPending = 0
                    For i As Integer = 0 To b.dCntPeriod.Length - 1
                        If b.dCntPeriod(i) > 0 Then
                            Dim lPeriods As Long = CLng(Math.Floor((Seconds() - b.dCntStart(i)) / b.dCntPeriod(i)))
                            lPulses += lPeriods - b.lCntSeen(i)
                            b.lCntSeen(i) = lPeriods
                        End If
                    Next
                    fnCall = b.fnCallBack
                    dwParam = b.dwParam
                    If fnCall IsNot Nothing AndAlso b.wEventType = 3 Then
                        If dwParam > 0 Then lCalls = (AITaken(b) - b.lAINotified) \ dwParam
                        b.lAINotified += lCalls * dwParam
                    ElseIf fnCall IsNot Nothing AndAlso b.bIrq Then
                        lCalls = lPulses * If(b.wEventType = 13, 2, 1)
                        b.lIrqCount += lCalls
                    End If
                End SyncLock
                For i As Long = 1 To lCalls
                    fnCall(dwParam)
                Next
            Next
        Loop
    End Sub

    ' ---- Counters ----

    ' Mode 2 or 3 with a count of 2 or more puts out CLOCK_HZ / count periods.
    Public Function Ixud_SetCounter(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal wMode As UShort, ByVal dwValue As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wCounterChannels, wErr)
            If wErr = 0 AndAlso wMode > 5 Then wErr = IXUD_BAD_MODE
            If wErr = 0 AndAlso dwValue > &HFFFF Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "counter " & wChannel & " setting", wErr)
            b.dCntPeriod(wChannel) = If((wMode = 2 OrElse wMode = 3) AndAlso dwValue >= 2, dwValue / CLOCK_HZ, 0)
            b.dCntStart(wChannel) = Seconds()
            b.lCntSeen(wChannel) = 0
            Report("board " & wBoardNo & " counter " & wChannel & " mode " & wMode & " count " & dwValue & ", " & If(b.dCntPeriod(wChannel) > 0, Num(1 / b.dCntPeriod(wChannel)) & " Hz out", "no output"))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_DisableCounter(ByVal wBoardNo As UShort, ByVal wChannel As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wCounterChannels, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "counter " & wChannel & " disable", wErr)
            b.dCntPeriod(wChannel) = 0
            Report("board " & wBoardNo & " counter " & wChannel & " disabled")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_SetFCChannelMode(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal wFreqSelect As UShort, ByVal wMode As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wCounterChannels, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "counter " & wChannel & " input mode", wErr)
            b.wFCMode(wChannel) = wMode
            Report("board " & wBoardNo & " counter " & wChannel & " input mode " & wMode & ", frequency select " & wFreqSelect)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' Counter input n counts (n + 1) x 100 Hz from Ixud_DriverInit on.
    Public Function Ixud_ReadCounter(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByRef dwValue As UInteger) As UShort
        SyncLock oLock
            Dim b As Board = GetBoard(wBoardNo)
            If b Is Nothing Then Return IXUD_NO_BOARD
            If wChannel >= b.sCardInfo.wCounterChannels Then Return IXUD_NO_CHANNEL
            ' The count comes from the time since Ixud_DriverInit, whatever input mode was set.
            ' The real driver reads the board's counter, which counts the pulses on its input.
            dwValue = CUInt(Math.Floor(Seconds() * (wChannel + 1) * 100))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' ---- Digital input and output ----

    Public Function Ixud_SetDIOMode(ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByVal wDIOMode As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wPortNo, Function(c) c.wDIOPorts, wErr)
            If wErr = 0 AndAlso wDIOMode > 1 Then wErr = IXUD_BAD_MODE
            If wErr <> 0 Then Return Refuse(wBoardNo, "port " & wPortNo & " DIO mode", wErr)
            b.wDIOMode(wPortNo) = wDIOMode
            Report("board " & wBoardNo & " port " & wPortNo & " set to " & If(wDIOMode = 0, "DI", "DO"))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' Mode 0 triggers when the port's value becomes dwValue, mode 1 when it changes.
    Public Function Ixud_SetDITriggerMode(ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByVal wMode As UShort, ByVal dwValue As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wPortNo, Function(c) c.wDIOPorts, wErr)
            If wErr = 0 AndAlso wMode > 1 Then wErr = IXUD_BAD_MODE
            If wErr <> 0 Then Return Refuse(wBoardNo, "port " & wPortNo & " DI trigger", wErr)
            b.iTrigPort = wPortNo
            b.wTrigMode = wMode
            b.dwTrigValue = dwValue
            Report("board " & wBoardNo & " port " & wPortNo & " DI trigger " & If(wMode = 0, "on value " & dwValue, "on change"))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_WriteDO(ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByVal dwDOValue As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wPortNo, Function(c) c.wDIOPorts + c.wDOPorts, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "port " & wPortNo & " write", wErr)
            Dim dwOld As UInteger = b.dwPortValue(wPortNo)
            b.dwPortValue(wPortNo) = dwDOValue
            If wPortNo = b.iTrigPort AndAlso dwDOValue <> dwOld AndAlso (b.wTrigMode = 1 OrElse dwDOValue = b.dwTrigValue) Then
                b.lPending += 1
            End If
            Report("board " & wBoardNo & " port " & wPortNo & " value " & dwDOValue)
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' Puts out dwDataBuffer(0 .. dwDataCount - 1) over and over, fSampleRate words a second.
    Public Function Ixud_StartDO(ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByVal wConfig As UShort, ByVal fSampleRate As Single, ByVal dwDataCount As UInteger, ByVal wStartMode As UShort, ByVal dwDataBuffer() As UInteger) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wPortNo, Function(c) c.wDIOPorts + c.wDOPorts, wErr)
            If wErr = 0 AndAlso (fSampleRate <= 0 OrElse fSampleRate > 1000000) Then wErr = IXUD_BAD_VALUE
            If wErr = 0 AndAlso (dwDataCount = 0 OrElse dwDataBuffer Is Nothing OrElse dwDataCount > dwDataBuffer.Length) Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "port " & wPortNo & " DO start", wErr)
            ReDim b.dwDOBuf(wPortNo)(dwDataCount - 1)
            Array.Copy(dwDataBuffer, b.dwDOBuf(wPortNo), dwDataCount)
            b.fDORate(wPortNo) = fSampleRate
            b.dDOStart(wPortNo) = Seconds()
            Report("board " & wBoardNo & " port " & wPortNo & " DO started, " & dwDataCount & " words at " & Num(fSampleRate) & " Hz")
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_StopDO(ByVal wBoardNo As UShort, ByVal wPortNo As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wPortNo, Function(c) c.wDIOPorts + c.wDOPorts, wErr)
            If wErr <> 0 Then Return Refuse(wBoardNo, "port " & wPortNo & " DO stop", wErr)
            If b.fDORate(wPortNo) > 0 Then
                Dim dwBuf() As UInteger = b.dwDOBuf(wPortNo)
                Dim lSent As Long = CLng(Math.Floor((Seconds() - b.dDOStart(wPortNo)) * b.fDORate(wPortNo)))
                b.fDORate(wPortNo) = 0
                Report("board " & wBoardNo & " port " & wPortNo & " DO stopped, " & lSent & " words sent" & If(lSent > 0, ", last word " & dwBuf((lSent - 1) Mod dwBuf.Length), ""))
            End If
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' ---- Analog output (current) ----

    ' Range 16 is 0 to 20 mA, 17 is 4 to 20 mA.
    Private Function AOLow(ByVal wRange As UShort) As Single
        Return If(wRange = 17, 4.0F, 0.0F)
    End Function

    Private Function AOLine(ByVal wBoardNo As UShort, ByVal wChannel As UShort) As String
        Dim b As Board = aBoards(wBoardNo)
        Return "board " & wBoardNo & " AO channel " & wChannel & " range " & b.wAORange(wChannel) & " (" & AOLow(b.wAORange(wChannel)) & " to 20 mA), " & Num(b.fAOCurrent(wChannel)) & " mA"
    End Function

    Public Function Ixud_ConfigAO(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal wCfgCode As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wAOChannels, wErr)
            If wErr = 0 AndAlso wCfgCode <> 16 AndAlso wCfgCode <> 17 Then wErr = IXUD_BAD_MODE
            If wErr <> 0 Then Return Refuse(wBoardNo, "AO channel " & wChannel & " range " & wCfgCode, wErr)
            b.wAORange(wChannel) = wCfgCode
            Report(AOLine(wBoardNo, wChannel))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    Public Function Ixud_WriteAOCurrent(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal fValue As Single) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wAOChannels, wErr)
            If wErr = 0 AndAlso (fValue < AOLow(b.wAORange(wChannel)) OrElse fValue > 20) Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "AO channel " & wChannel & " " & Num(fValue) & " mA", wErr)
            b.fAOCurrent(wChannel) = fValue
            Report(AOLine(wBoardNo, wChannel))
        End SyncLock
        Return IXUD_NOERROR
    End Function

    ' A 12-bit code: 0 at the low end of the range, &HFFF at 20 mA.
    Public Function Ixud_WriteAOCurrentH(ByVal wBoardNo As UShort, ByVal wChannel As UShort, ByVal wValue As UShort) As UShort
        SyncLock oLock
            Dim wErr As UShort
            Dim b As Board = Find(wBoardNo, wChannel, Function(c) c.wAOChannels, wErr)
            If wErr = 0 AndAlso wValue > &HFFF Then wErr = IXUD_BAD_VALUE
            If wErr <> 0 Then Return Refuse(wBoardNo, "AO channel " & wChannel & " code " & wValue, wErr)
            Dim fLow As Single = AOLow(b.wAORange(wChannel))
            b.fAOCurrent(wChannel) = fLow + (20 - fLow) * wValue / &HFFF
            Report(AOLine(wBoardNo, wChannel))
        End SyncLock
        Return IXUD_NOERROR
    End Function

End Module
