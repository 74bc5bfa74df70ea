Imports UniDAQ

Public Class Form1

    Private wRtn As UInt16                              ' reture value
    Public wTotalBoards As UInt16                       ' total cards
    Private sGetCardInfo As IXUD_CARD_INFO              ' Card information
    Private sGetDevInfo As IXUD_DEVICE_INFO             ' Device information
    Friend sCardInfo() As IXUD_CARD_INFO                'card information
    Friend sDevInfo() As IXUD_DEVICE_INFO               ' device information
    Private wBoardNo As UInt16                          ' Board ID
    Public szModelName As String = Space(20)            ' Deivce Name
    Private mpbo() As PictureBox                        ' Frame Of Out port
    Private mpbof(31) As Boolean                        ' Save Buffer Of Out port
    Private mpbi() As PictureBox                        ' Frame Of In Port
    Private mrbSetDio() As RadioButton                  ' Frame In and Out port select
    Private wSetDioMode As UInt16                       ' save port mode(in or out)
    Private wDirectorDioMode As UInteger                ' save port mode(before setting)
    Public wApcCount As Integer                         ' Store APC (DIO) counter 

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        wRtn = Ixud_DriverInit(wTotalBoards)                              ' Initialise the device driver
        ReDim sCardInfo(wTotalBoards - 1)
        ReDim sDevInfo(wTotalBoards - 1)

        ' Display Board ID and Device Name
        For wBoardNo As Integer = 0 To wTotalBoards - 1
            wRtn = Ixud_GetCardInfo(wBoardNo, sGetDevInfo, sGetCardInfo, szModelName)
            ' A model name of "0" is listed as "Err Device" rather than skipped.
            If szModelName <> "0" Then
                cbxBoardNo.Items.Add(Str(wBoardNo) & ": " & szModelName)
            Else
                cbxBoardNo.Items.Add(Str(wBoardNo) & ": " & "Err Device")
            End If
        Next wBoardNo
        ' With no boards there is nothing to start.
        If wTotalBoards > 0 Then cbxBoardNo.SelectedIndex = 0 Else cmdActive.Enabled = False
        cbxTrigger.SelectedIndex = 0
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' The form closes first, so a running count is stopped before the driver is closed.
        Me.Close()
        wRtn = Ixud_DriverClose()
    End Sub

    ' Closing the window while counting stops the count as STOP does, so the loop below ends.
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If cmdActive.Text = "&STOP" Then cmdActive_Click(sender, e)
    End Sub

    Private Sub cmdActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActive.Click
        Dim wTrigger As Integer                      ' The trigger edge
        ' The button caption is the only run/stop state, so the comparison must match the
        ' ampersand as well as the letters.
        If cmdActive.Text = "&ACTIVE" Then          ' if not active
            ' Every board gets a list entry, even a failed one, so the list index equals the board
            ' number.
            wBoardNo = cbxBoardNo.SelectedIndex
            wApcCount = 0
            cmdActive.Text = "&STOP"
            ' Setting the Trigger Type 
            Select Case cbxTrigger.SelectedIndex
                Case 0
                    wTrigger = 5
                Case 1
                    wTrigger = 9
                Case 2
                    wTrigger = 13
            End Select
            ' Register APC function to tell the OS when interrupt occurs, what 
            ' function have to be execute.
            wRtn = Ixud_SetEventCallback(wBoardNo, wTrigger, 1, Nothing, AddressOf MyApcFunction, Nothing)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Register APC Error!!")
            Else
                lstMsg.Items.Add(" Register APC OK!!!")
            End If
            ' Install IRQ 
            wRtn = Ixud_InstallIrq(wBoardNo, 1)
            If wRtn <> IXUD_NOERROR Then
                lstMsg.Items.Add("Install IRQ Error")
            Else
                lstMsg.Items.Add("Install IRQ Success!!!")
            End If
            ' Counter 3 will start to couting(Interrupt will occur)
            wRtn = Ixud_SetCounter(wBoardNo, 2, 3, 40000)
            ' Keep to call the APC() function and prevent the stop button been locked 
            ' If detect stop button was clicked , this loop will exit 
            While cmdActive.Text = "&STOP"
                tbxAPCCount.Text = wApcCount
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(1)
            End While
        Else
            ' if active , Stop the couting of counter 3, and then to remove the function
            ' which register by register APC function.
            cmdActive.Text = "&ACTIVE"
            lstMsg.Items.Add(" Stop Counter Trigger")
            ' Teardown runs in reverse of setup: the counter is stopped before the IRQ and
            ' callback are removed.
            wRtn = Ixud_SetCounter(wBoardNo, 2, 2, 1)
            wRtn = Ixud_RemoveIrq(wBoardNo)
            lstMsg.Items.Add("Stop Interrupt!!")
            wRtn = Ixud_RemoveEventCallback(wBoardNo, Nothing)
            lstMsg.Items.Add("Remove APC!!")
            lstMsg.Items.Add("Event Count" & Str(wApcCount))
        End If
    End Sub

    ' Sub:    MyAPCFunction
    ' Purpose:    Function of Interrupt , When gate of counter 3 occur edge test 
    '             Decide wether add the wApcCount or not
    ' Parameter:    parm     -Defined parameter
    ' Return:    none
    Public Sub MyApcFunction(ByVal parm As UInteger)

        ' Runs on each interrupt; the UI loop reads this field to show the count.
        wApcCount = wApcCount + 1               ' Increase the wApcCount

        ' The count wraps to 0 on reaching 10000, so it shows 0 to 9999. After 10003 interrupts it
        ' shows 3.
        If wApcCount = 10000 Then               ' Reset the wApcCount
            wApcCount = 0
        End If

    End Sub

End Class
