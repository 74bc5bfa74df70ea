''' <summary>
''' Enumerates the boards found by the Ixud driver, lets the user pick one, and sets up two of its
''' counters to produce a PWM signal. Load fills the combo box and both info arrays in the same
''' index order, so the selected index also serves as the board number. Active writes the period to
''' counter 0 and the high time to counter 1. Exit disables both counters on the board number held
''' in wBoardNo.
''' </summary>
Public Class Form1
    Dim wRtn As UInt16
    Public wTotalBoards As UInt16

    Dim sGetCardInfo As IXUD_CARD_INFO
    Dim sGetDevInfo As IXUD_DEVICE_INFO
    Friend sCardInfo() As IXUD_CARD_INFO
    Friend sDevInfo() As IXUD_DEVICE_INFO
    Dim sSelDevInfo As IXUD_DEVICE_INFO
    Dim sSelCardInfo As IXUD_CARD_INFO
    Dim wBoardNo As UInt16
    Public szModelName As String = New String(" ", 20)
    Dim wSetDioMode As UInt16
    Dim wDirectorDioMode As UInt32
    Dim wCounter As Integer
    Dim wMode As Integer

    Sub New()

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initiate System
        wRtn = Ixud_DriverInit(wTotalBoards)

        ' With zero boards the bound becomes -1, so both arrays are empty and the loop below is
        ' skipped.
        ReDim sCardInfo(wTotalBoards - 1)
        ReDim sDevInfo(wTotalBoards - 1)

        For i As Integer = 0 To wTotalBoards - 1
            wRtn = Ixud_GetCardInfo(i, sGetDevInfo, sGetCardInfo, szModelName)

            ' A model name of "0" is listed as an error entry, but its info is still stored so
            ' array indexes keep matching the list.
            If szModelName <> "0" Then
                cbxBoardNo.Items.Add(Str(i) + ": " + szModelName)
            Else
                cbxBoardNo.Items.Add(Str(i) + ": Err Device")
            End If
            sDevInfo(i) = sGetDevInfo
            sCardInfo(i) = sGetCardInfo
        Next

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        wRtn = Ixud_DisableCounter(wBoardNo, 0)

        wRtn = Ixud_DisableCounter(wBoardNo, 1)
        Me.Text = "PWM Disable"

    End Sub


    Private Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click
        Dim FreqRate As Single
        Dim iFreq As Long
        Dim iDuty As Long

        ' Nothing to start before a board is picked.
        If cbxBoardNo.SelectedIndex < 0 Then Exit Sub
        wBoardNo = cbxBoardNo.SelectedIndex
        FreqRate = 80000 ' Internal Freq Reference
        wCounter = 0
        wMode = 3
        ' Period in reference ticks; for 1000 Hz this gives 80000 / 1000 = 80.
        iFreq = CInt(FreqRate / CSng(tbxFrequency.Text))
        wRtn = Ixud_SetCounter(wBoardNo, wCounter, wMode, iFreq)
        If wRtn <> IXUD_NOERROR Then
            MsgBox("Set Counter Error!!Error Code:" + Str(wRtn))
            Exit Sub
        End If

        wCounter = 1
        wMode = 1
        ' High time is a share of the period; 25 % of 80 gives 20.
        iDuty = iFreq * (CSng(tbxDuty.Text) * 0.01)
        wRtn = Ixud_SetCounter(wBoardNo, wCounter, wMode, iDuty)
        ' Frequency and duty are recomputed from the rounded counts, so 3000 Hz shows as 80000 /
        ' 27 ≈ 2962.96 Hz.
        Me.Text = "PWM Enable [" + (CStr(FreqRate / iFreq)) + " Hz," + (CStr((CSng(iDuty) / CSng(iFreq)) * 100)) + " %]"

    End Sub

    Private Sub cbxBoardNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxBoardNo.SelectedIndexChanged

        ' Sets the board number that Active and Exit also use.
        wBoardNo = cbxBoardNo.SelectedIndex
        sSelDevInfo = sDevInfo(wBoardNo)
        sSelCardInfo = sCardInfo(wBoardNo)
        Me.Text = cbxBoardNo.Text + " PWM Output Sample Program"

    End Sub

End Class
