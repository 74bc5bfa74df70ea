' A Windows form that uses the UniDAQ driver to list installed boards and then run a digital-input
' interrupt demo on the chosen board. Pressing the button once sets port A as input and port B as
' output, sets a DI trigger mode, registers MyApcFunction as an event callback and installs the
' IRQ. While it runs, a timer writes a cycling value to port B and a message-pumping loop shows
' how many times the callback has fired. Pressing again, or closing the form, removes the IRQ and
' callback. The button's caption is the shared run flag that picks the branch and keeps the
' display loop going.
Imports System
Imports UniDAQ

Public Class Form1
    Dim wRtn As UShort
    Dim wRtnClk As UShort
    Dim DOvalue As UShort
    Public wTotalBoards As UShort
    Dim sGetCardInfo As IXUD_CARD_INFO
    Dim sGetDevInfo As IXUD_DEVICE_INFO
    Dim FuncAddress As CallBackFun                   ' Interrupt;Callback Function Address
    Friend sCardInfo() As IXUD_CARD_INFO
    Friend sDevInfo() As IXUD_DEVICE_INFO
    Dim wBoardNo As UShort
    ''' <summary>
    ''' Passed to Ixud_GetCardInfo for each board, then compared with "0" to tell a failed lookup
    ''' from a model name.
    ''' </summary>
    Public szModelName As String = New String(" ", 20)
    Dim wSetDioMode As UShort              ' Set Port as Di or D0 Mode
    Dim wDirectorDioMode As UInt32
    ''' <summary>
    ''' Written by the callback and read by the display loop; reset to 0 on each activation.
    ''' </summary>
    Public wApcCount As Integer

    ''' <summary>
    ''' Wraps at 10000, so the shown count stays in 0..9999: 9999 becomes 10000, then 0.
    ''' </summary>
    Public Sub MyApcFunction(ByVal parm As UInt32)
        wApcCount = wApcCount + 1
        If wApcCount = 10000 Then
            wApcCount = 0
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wBrdNo As Integer

        ' Held in a field so the delegate stays referenced for as long as the form lives while the
        ' driver has it registered.
        FuncAddress = AddressOf MyApcFunction

        wRtn = Ixud_DriverInit(wTotalBoards)
        ' With zero boards the bound is -1, giving empty arrays, and the loop below does not run.
        ReDim sCardInfo(wTotalBoards - 1)
        ReDim sDevInfo(wTotalBoards - 1)
        'Initializes driver
        For wBrdNo = 0 To wTotalBoards - 1
            wRtn = Ixud_GetCardInfo(wBrdNo, sGetDevInfo, sGetCardInfo, szModelName)
            If szModelName <> "0" Then
                ' Items are added in board order, so a list index equals the board number; Str
                ' gives a leading space, e.g. " 0: ".
                cbxBoardNo.Items.Add(Str(wBrdNo) & ": " & szModelName)
            Else
                cbxBoardNo.Items.Add(Str(wBrdNo) & ": Err Device")
            End If
        Next wBrdNo
        ' With no boards there is nothing to start.
        If wTotalBoards > 0 Then cbxBoardNo.SelectedIndex = 0 Else cmdActive.Enabled = False
        TriggerMode.SelectedIndex = 0
        DOvalue = 0
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The form closes first, so the IRQ and callback are removed before the driver is closed.
        Me.Close()
        wRtn = Ixud_DriverClose()
    End Sub

    Private Sub cmdActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActive.Click
        Dim wAMode As Integer
        Dim wEventType As Integer
        Dim dwCallbackAddr As UInteger

        cbxBoardNo.Enabled = 0
        TriggerMode.Enabled = 0

        ' The caption decides between starting and stopping; "&" marks the keyboard shortcut.
        If cmdActive.Text = "&ACTIVE" Then
            wBoardNo = cbxBoardNo.SelectedIndex
            'Set Port A as DI Mode
            wRtn = Ixud_SetDIOMode(wBoardNo, 0, 0)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Set Port A to DI Mode Error!!")
            Else
                lstMsg.Items.Add(" Set Port A to DI Mode OK!!!")
            End If
            'Set Port B as DO Mode
            wRtn = Ixud_SetDIOMode(wBoardNo, 1, 1)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Set Port B to DO Mode Error!!")
            Else
                lstMsg.Items.Add(" Set Port B to DO Mode OK!!!")
            End If
            'Set counter trigger mode
            wAMode = TriggerMode.SelectedIndex
            ' The selected list index is passed unchanged as the mode, so the list order decides
            ' the driver mode number.
            wRtn = Ixud_SetDITriggerMode(wBoardNo, 1, wAMode, 5)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("SetDITriggerMode Error!!")
            Else
                lstMsg.Items.Add("SetDITriggerMode OK!!!")
            End If
            wApcCount = 0
            ' Changed before the loop at the end of this handler, which runs while the caption
            ' reads "&STOP".
            cmdActive.Text = "&STOP"
            wEventType = 9
            wRtn = Ixud_SetEventCallback(wBoardNo, wEventType, 1, dwCallbackAddr, FuncAddress, 0)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Register APC Error!!")
            Else
                lstMsg.Items.Add(" Register APC OK!!!")
            End If
            'Install IRQ
            wRtn = Ixud_InstallIrq(wBoardNo, 1)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Install IRQ Error")
            Else
                lstMsg.Items.Add("Install IRQ Success!!!")
            End If
            Timer1.Enabled = 1
        Else
            cmdActive.Text = "&ACTIVE"
            lstMsg.Items.Add(" Stop Counter Trigger")
            'Remove IRQ
            wRtn = Ixud_RemoveIrq(wBoardNo)
            lstMsg.Items.Add("Stop Interrupt!!")
            wRtn = Ixud_RemoveEventCallback(wBoardNo, 0)
            lstMsg.Items.Add("Remove APC!!")
            lstMsg.Items.Add("Event Count" & Str(wApcCount))
            Timer1.Enabled = 0
            cbxBoardNo.Enabled = 1
            TriggerMode.Enabled = 1
        End If

        ' Keeps this handler running after a start; DoEvents lets timer ticks, the stop click and
        ' closing run inside it, and the loop ends once one of them sets the caption back.
        While (cmdActive.Text = "&STOP")
            tbxAPCCount.Text = wApcCount
            Application.DoEvents()
        End While

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DOvalue += 1
        ' Values go 1 to 10, then 11 wraps to 0, so port B repeats 0..10.
        If DOvalue > 10 Then DOvalue = 0

        wRtnClk = Ixud_WriteDO(wBoardNo, 1, DOvalue)

        DoVAL.Text = DOvalue

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs even if never started, using the last board number, which is 0 by default.
        wRtn = Ixud_RemoveEventCallback(wBoardNo, 0)
        wRtn = Ixud_RemoveIrq(wBoardNo)
        Timer1.Enabled = False
        ' Ends the loop in cmdActive_Click when the window closes while running.
        cmdActive.Text = "&ACTIVE"
    End Sub

End Class
