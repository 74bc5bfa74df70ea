<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdActive = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cbxBoardNo = New System.Windows.Forms.ComboBox()
        Me.cbxTrigger = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxAPCCount = New System.Windows.Forms.TextBox()
        Me.lstMsg = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        'cmdActive
        Me.cmdActive.Location = New System.Drawing.Point(12, 238)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.Size = New System.Drawing.Size(100, 49)
        Me.cmdActive.TabIndex = 269
        Me.cmdActive.Text = "&ACTIVE"
        Me.cmdActive.UseVisualStyleBackColor = True
        'btnExit
        Me.btnExit.Location = New System.Drawing.Point(128, 238)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(104, 49)
        Me.btnExit.TabIndex = 270
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        'cbxBoardNo
        Me.cbxBoardNo.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cbxBoardNo.FormattingEnabled = True
        Me.cbxBoardNo.Location = New System.Drawing.Point(16, 144)
        Me.cbxBoardNo.Name = "cbxBoardNo"
        Me.cbxBoardNo.Size = New System.Drawing.Size(205, 20)
        Me.cbxBoardNo.TabIndex = 271
        Me.cbxBoardNo.Text = "-----Select Board-----"
        'cbxTrigger
        Me.cbxTrigger.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cbxTrigger.FormattingEnabled = True
        Me.cbxTrigger.Items.AddRange(New Object() {"0:Active Low", "1:Active High", "2:Active Low & High"})
        Me.cbxTrigger.Location = New System.Drawing.Point(103, 173)
        Me.cbxTrigger.Name = "cbxTrigger"
        Me.cbxTrigger.Size = New System.Drawing.Size(118, 20)
        Me.cbxTrigger.TabIndex = 272
        Me.cbxTrigger.Text = "--------------------------"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 12)
        Me.Label1.TabIndex = 273
        Me.Label1.Text = "Trigger Edge"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 12)
        Me.Label2.TabIndex = 274
        Me.Label2.Text = "Interrupt Count"
        'tbxAPCCount
        Me.tbxAPCCount.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tbxAPCCount.Location = New System.Drawing.Point(103, 207)
        Me.tbxAPCCount.Name = "tbxAPCCount"
        Me.tbxAPCCount.Size = New System.Drawing.Size(118, 22)
        Me.tbxAPCCount.TabIndex = 275
        Me.tbxAPCCount.Text = "0"
        'lstMsg
        Me.lstMsg.BackColor = System.Drawing.Color.LightYellow
        Me.lstMsg.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lstMsg.FormattingEnabled = True
        Me.lstMsg.ItemHeight = 12
        Me.lstMsg.Items.AddRange(New Object() {"Interrupt source is COUT3 ", "Jumper Setting:", "(1)J25 = CH3", "(2)J21=EXTG3", "(3)J24=CLOCK2", "(4)J26=80K", "(5)J28=TMC12"})
        Me.lstMsg.Location = New System.Drawing.Point(17, 13)
        Me.lstMsg.Name = "lstMsg"
        Me.lstMsg.Size = New System.Drawing.Size(204, 124)
        Me.lstMsg.TabIndex = 276
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 292)
        Me.Controls.Add(Me.lstMsg)
        Me.Controls.Add(Me.tbxAPCCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbxTrigger)
        Me.Controls.Add(Me.cbxBoardNo)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cmdActive)
        Me.Name = "Form1"
        Me.Text = "PCITMC12 interrupt Demo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdActive As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cbxBoardNo As System.Windows.Forms.ComboBox
    Friend WithEvents cbxTrigger As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbxAPCCount As System.Windows.Forms.TextBox
    Friend WithEvents lstMsg As System.Windows.Forms.ListBox

End Class
