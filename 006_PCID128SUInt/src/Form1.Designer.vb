<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdActive = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.cbxBoardNo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxAPCCount = New System.Windows.Forms.TextBox()
        Me.lstMsg = New System.Windows.Forms.ListBox()
        Me.DoVAL = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TriggerMode = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdActive
        '
        Me.cmdActive.Location = New System.Drawing.Point(222, 129)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.Size = New System.Drawing.Size(100, 49)
        Me.cmdActive.TabIndex = 269
        Me.cmdActive.Text = "&ACTIVE"
        Me.cmdActive.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(338, 129)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(104, 49)
        Me.btnExit.TabIndex = 270
        Me.btnExit.Text = "&Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'cbxBoardNo
        '
        Me.cbxBoardNo.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cbxBoardNo.FormattingEnabled = True
        Me.cbxBoardNo.Location = New System.Drawing.Point(294, 12)
        Me.cbxBoardNo.Name = "cbxBoardNo"
        Me.cbxBoardNo.Size = New System.Drawing.Size(150, 20)
        Me.cbxBoardNo.TabIndex = 271
        Me.cbxBoardNo.Text = "-----Select Board-----"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(246, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 273
        Me.Label1.Text = "Do Value"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(237, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 12)
        Me.Label2.TabIndex = 274
        Me.Label2.Text = "Interrupt Count"
        '
        'tbxAPCCount
        '
        Me.tbxAPCCount.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.tbxAPCCount.Location = New System.Drawing.Point(326, 101)
        Me.tbxAPCCount.Name = "tbxAPCCount"
        Me.tbxAPCCount.Size = New System.Drawing.Size(118, 22)
        Me.tbxAPCCount.TabIndex = 275
        Me.tbxAPCCount.Text = "0"
        '
        'lstMsg
        '
        Me.lstMsg.BackColor = System.Drawing.Color.LightYellow
        Me.lstMsg.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lstMsg.FormattingEnabled = True
        Me.lstMsg.ItemHeight = 12
        Me.lstMsg.Items.AddRange(New Object() {"Interrupt source is Port 1", "Compare Value is ""5""", "", "Jumper Setting:", "(1)J1/J2 = +5.0 V (Default)", "(2)J3 = LO", "(3)J4 = LO", "", "Wiring:", "CON1.Pin 1 to CON1.Pin 51", "CON1.Pin 2 to CON1.Pin 52", "CON1.Pin 3 to CON1.Pin 53", "CON1.Pin 4 to CON1.Pin 54"})
        Me.lstMsg.Location = New System.Drawing.Point(12, 12)
        Me.lstMsg.Name = "lstMsg"
        Me.lstMsg.Size = New System.Drawing.Size(204, 172)
        Me.lstMsg.TabIndex = 276
        '
        'DoVAL
        '
        Me.DoVAL.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DoVAL.Location = New System.Drawing.Point(325, 73)
        Me.DoVAL.Name = "DoVAL"
        Me.DoVAL.Size = New System.Drawing.Size(118, 22)
        Me.DoVAL.TabIndex = 277
        Me.DoVAL.Text = "0"
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'TriggerMode
        '
        Me.TriggerMode.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.TriggerMode.FormattingEnabled = True
        Me.TriggerMode.Items.AddRange(New Object() {"0 : Compare Trigger", "1 : Change Status"})
        Me.TriggerMode.Location = New System.Drawing.Point(294, 38)
        Me.TriggerMode.Name = "TriggerMode"
        Me.TriggerMode.Size = New System.Drawing.Size(148, 20)
        Me.TriggerMode.TabIndex = 278
        Me.TriggerMode.Text = "-----Trigger Mode-----"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(237, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 12)
        Me.Label3.TabIndex = 279
        Me.Label3.Text = "Board No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(222, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 12)
        Me.Label4.TabIndex = 280
        Me.Label4.Text = "Trigger Mode"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 188)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TriggerMode)
        Me.Controls.Add(Me.DoVAL)
        Me.Controls.Add(Me.lstMsg)
        Me.Controls.Add(Me.tbxAPCCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbxBoardNo)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cmdActive)
        Me.Name = "Form1"
        Me.Text = "PCI-D128SU Int Demo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdActive As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents cbxBoardNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbxAPCCount As System.Windows.Forms.TextBox
    Friend WithEvents lstMsg As System.Windows.Forms.ListBox
    Friend WithEvents DoVAL As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TriggerMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
