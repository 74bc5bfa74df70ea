' Runs continuous digital output on one port of a UniDAQ board from a pattern buffer. Load
' initialises the driver and lists the boards, and choosing a board lists its ports. The button
' caption doubles as the run state: it starts output at the entered rate, and if the start fails
' it flips back to idle.
Imports UniDAQ

Public Class frm_AO
    ''' <summary>
    ''' Status of the most recent driver call, checked against IXUD_NOERROR.
    ''' </summary>
    Dim wRtn As UInt16
    Public wTotalBoards As UInt16
    Public Const MAX_DATA_NUM As UInteger = 512
    Dim sCardInfo(32) As IXUD_CARD_INFO
    Dim sDevInfo(32) As IXUD_DEVICE_INFO
    Dim dwDOBuf(MAX_DATA_NUM) As UInteger
    Dim wBoardNo As UInt16
    ''' <summary>
    ''' Name buffer of 20 spaces that is passed to Ixud_GetCardInfo for each board.
    ''' </summary>
    Public sModelName As String = New String(" "c, 20)

    Private Sub cbxBoardNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxBoardNo.SelectedIndexChanged
        wBoardNo = cbxBoardNo.SelectedIndex
        cbxPort.Items.Clear()
        Me.Text = cbxBoardNo.Text & " Digital Output Cont. Sample Program"
        ' A board with neither DIO nor DO ports has nothing to drive, so the driver is closed
        ' along with the form.
        If (sCardInfo(wBoardNo).wDIOPorts + sCardInfo(wBoardNo).wDOPorts) > 0 Then
            Dim i As Short
            For i = 0 To sCardInfo(wBoardNo).wDIOPorts + sCardInfo(wBoardNo).wDOPorts - 1
                cbxPort.Items.Add("Port " & Str(i))
            Next
            cbxPort.SelectedIndex = 0
            Me.Text = cbxBoardNo.Text & " Digital Output Cont. Sample Program"
        Else
            MsgBox("None DO Channel")
            Call Ixud_DriverClose()
            Me.Close()
        End If
    End Sub

    Private Sub cmdActive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActive.Click
        wBoardNo = cbxBoardNo.SelectedIndex
        If cmdActive.Text = "&ACTIVE" Then
            cmdActive.Text = "&STOP"
            Dim i As UInteger
            ' Each entry keeps only its low byte, so the pattern ramps 0 to 255 and wraps; index
            ' 300 gives 300 And 255 = 44.
            For i = 0 To MAX_DATA_NUM
                dwDOBuf(i) = (i And &HFF)
            Next i
            ' The rate text is converted and multiplied by 1000; non-numeric text makes the
            ' conversion throw.
            wRtn = Ixud_StartDO(wBoardNo, cbxPort.SelectedIndex, &H0, CType(tbxRate.Text, Single) * 1000.0, MAX_DATA_NUM, &H0, dwDOBuf)
            If wRtn <> IXUD_NOERROR Then cmdActive.Text = "&ACTIVE"
        Else
            cmdActive.Text = "&ACTIVE"
            wRtn = Ixud_StopDO(wBoardNo, cbxPort.SelectedIndex)
        End If
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Call Ixud_DriverClose()
        End
    End Sub

    Private Sub frm_AO_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The driver must be initialised before any other call, and this call sets wTotalBoards.
        wRtn = Ixud_DriverInit(wTotalBoards)
        If wRtn <> IXUD_NOERROR Then
            MsgBox("Driver Initial Error!!Error Code:" & Str(wRtn))
            End
        End If
        Dim i As Short
        For i = 0 To wTotalBoards - 1
            wRtn = Ixud_GetCardInfo(i, sDevInfo(i), sCardInfo(i), sModelName)
            ' A nonzero status only shows a message; the board is still added to the list.
            If wRtn Then MsgBox("Get Card Information Err")
            cbxBoardNo.Items.Add(Str(i) & " " & sModelName)
        Next
        ' Setting the index raises SelectedIndexChanged, which fills the port list. With no boards
        ' there is nothing to start.
        If wTotalBoards > 0 Then cbxBoardNo.SelectedIndex = 0 Else cmdActive.Enabled = False
    End Sub
End Class
