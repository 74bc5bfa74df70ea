' Drives analog current output on boards reached through the UniDAQ driver. Load initializes the
' driver, reads each board's device and card info into arrays indexed by board number, and lists
' the boards. Choosing a board fills the channel list from that board's AO channel count. The two
' output buttons then write to the selected board and channel, one from a decimal value after
' configuring the channel, the other from a raw hex value.
Option Strict Off
Option Explicit On
Partial Public Class frm_AO
	Inherits System.Windows.Forms.Form
	Dim wRtn As UShort
	Public wTotalBoards As UShort
	''' <summary>
	''' Indexed by board number and filled in Load; each array has 33 slots, indexes 0 to 32.
	''' </summary>
	Dim sCardInfo(32) As UniDAQ.IXUD_CARD_INFO
	Dim sDevInfo(32) As UniDAQ.IXUD_DEVICE_INFO
	Dim wBoardNo As UShort
	Public sModelName As New String(" "c, 20)
	
	Private Sub cbxBoardNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxBoardNo.SelectedIndexChanged
		
		Dim I As Short
		
		' Kept in a field because OutputHex_Click uses wBoardNo without reading the combo box
		' again.
		wBoardNo = cbxBoardNo.SelectedIndex
		cbxAOCh.Items.Clear()
		Me.Text = cbxBoardNo.Text & " Analog Output"
		'Get the Analog Output chanal and load the avialalbe chanal to combo box
		If sCardInfo(wBoardNo).wAOChannels > 0 Then
            For I = 0 To sCardInfo(wBoardNo).wAOChannels - 1
                cbxAOCh.Items.Add("Channel " & Str(I))
            Next I
			cbxAOCh.SelectedIndex = 0
			Me.Text = cbxBoardNo.Text & " Analog Output Demo"
		Else
			MsgBox("None AO Channel")
			UniDAQ.Ixud_DriverClose()
			Me.Close()
		End If
	End Sub
	
	Private Sub cmdActive_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdActive.Click
		
		wBoardNo = cbxBoardNo.SelectedIndex
        ' The config code is the list index plus 16, so the first entry sends 16.
        wRtn = UniDAQ.Ixud_ConfigAO(wBoardNo, cbxAOCh.SelectedIndex, cbxAOCfg.SelectedIndex + 16)
        wRtn = UniDAQ.Ixud_WriteAOCurrent(wBoardNo, cbxAOCh.SelectedIndex, tbxAOVal.Text)
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        UniDAQ.Ixud_DriverClose()
		End
		
	End Sub
	
	Private Sub frm_AO_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim I As Short
		
        wRtn = UniDAQ.Ixud_DriverInit(wTotalBoards)
		If wRtn <> UniDAQ.IXUD_NOERROR Then
			MsgBox("Driver Initial Error!!" & "Error Code:" & Str(wRtn))
			End
		End If
		For I = 0 To wTotalBoards - 1
			'Load the card information
			wRtn = UniDAQ.Ixud_GetCardInfo(I, sDevInfo(I), sCardInfo(I), sModelName)
			If wRtn <> UniDAQ.IXUD_NOERROR Then
				MsgBox("Get Card Information Err")
			End If
			cbxBoardNo.Items.Add(Str(I) & " " & sModelName)
		Next I
		' Setting the index raises SelectedIndexChanged, which fills the channel list for board 0.
		' With no boards there is nothing to output to.
		If wTotalBoards > 0 Then
			cbxBoardNo.SelectedIndex = 0
		Else
			cmdActive.Enabled = False
			OutputHex.Enabled = False
		End If
	End Sub

	Private Sub OutputHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputHex.Click
        ' The &h prefix makes CLng read the text as hex, so "FFF" becomes 4095 before narrowing to
        ' UShort.
        wRtn = UniDAQ.Ixud_WriteAOCurrentH(wBoardNo, cbxAOCh.SelectedIndex, CUShort(CLng("&h" & tbxAOValH.Text)))
	End Sub
End Class
