' Lets the user pick a data acquisition board through the UniDAQ driver and read its timer
' counters. Load opens the driver, lists each board in the combo box, selects the first one and
' sets every counter channel's mode. Picking a board stores its index in wBoardNo and enables
' Active only if that card reports counter channels. Active reads each counter on that board into
' the list, and Exit closes the driver.
Option Strict Off
Option Explicit On
Partial Public Class form
    Inherits System.Windows.Forms.Form
    Dim wRtn As UShort
    Public wTotalBoards As UShort
    ''' <summary>
    ''' Each array holds 33 entries, indexed by board number; Load fills only indexes below
    ''' wTotalBoards.
    ''' </summary>
    Dim sCardInfo(32) As UniDAQ.IXUD_CARD_INFO
    Dim sDevInfo(32) As UniDAQ.IXUD_DEVICE_INFO
    Dim wBoardNo As UShort
    Public sModelName As New String(" "c, 20)
    Private Sub cbxBoardNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxBoardNo.SelectedIndexChanged
        Text = cbxBoardNo.Text & "  Timer Counter"
        ' The list index equals the board number because Load adds the boards in order, starting
        ' at 0.
        wBoardNo = cbxBoardNo.SelectedIndex

        If sCardInfo(wBoardNo).wCounterChannels = 0 Then
            MsgBox("Not support timer counter")
            cmdActive.Enabled = False
            Exit Sub
        Else
            cmdActive.Enabled = True
        End If
    End Sub

    Private Sub cmdActive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActive.Click
        Dim i As Integer
        Dim wData As Long
        ListBox1.Items.Clear()
        For i = 0 To sCardInfo(wBoardNo).wCounterChannels - 1
            wRtn = UniDAQ.Ixud_ReadCounter(wBoardNo, i, wData)
            ' A nonzero return code is reported, and that channel is skipped.
            If wRtn Then
                MsgBox("Error!" & Str(wRtn))
                Continue For
            End If
            ' Channel 3 with count 1234 shows as "Channel 03  01234".
            ListBox1.Items.Add("Channel " & Format(i, "##00") & "  " & Format(wData, "###00000"))
            ' Lets the list repaint between counter reads.
            System.Windows.Forms.Application.DoEvents()
        Next i
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' The driver is closed before End stops the process.
        UniDAQ.Ixud_DriverClose()
        End
    End Sub

    Private Sub form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim k As Integer

        wRtn = UniDAQ.Ixud_DriverInit(wTotalBoards)
        If wRtn Then
            MsgBox("Driver Initial Error!!Error Code:" & Str(wRtn))
            End
        End If
        For i = 0 To wTotalBoards - 1
            wRtn = UniDAQ.Ixud_GetCardInfo(i, sDevInfo(i), sCardInfo(i), sModelName)
            ' The board is still listed when this fails, showing whatever sModelName then holds.
            If wRtn Then
                MsgBox("Get Card Information Err")
            End If
            cbxBoardNo.Items.Add(Str(i) & " " & sModelName)
        Next i
        ' Setting the index raises SelectedIndexChanged, which sets wBoardNo and enables or
        ' disables Active. With no boards there is nothing to select.
        If wTotalBoards > 0 Then cbxBoardNo.SelectedIndex = 0
        For i = 0 To wTotalBoards - 1
            For k = 0 To sCardInfo(i).wCounterChannels - 1
                ' Every counter channel on every board is set to the 75 kHz bypass mode.
                wRtn = UniDAQ.Ixud_SetFCChannelMode(i, k, UniDAQ.IXUD_FREQ_SELECT.IXUD_FREQ_75KHZ, UniDAQ.IXUD_FC_MODE.IXUD_FC_BYPASS)
            Next
        Next
    End Sub

End Class
