<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cbxBoardNo As System.Windows.Forms.ComboBox
    Public WithEvents cmdActive As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cbxBoardNo = New System.Windows.Forms.ComboBox()
        Me.cmdActive = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.DelayMs = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(265, 204)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(100, 45)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "&EXIT"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cbxBoardNo
        '
        Me.cbxBoardNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxBoardNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxBoardNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxBoardNo.Location = New System.Drawing.Point(94, 14)
        Me.cbxBoardNo.Name = "cbxBoardNo"
        Me.cbxBoardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxBoardNo.Size = New System.Drawing.Size(156, 20)
        Me.cbxBoardNo.TabIndex = 1
        Me.cbxBoardNo.Text = "-----Select Board-----"
        '
        'cmdActive
        '
        Me.cmdActive.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActive.Location = New System.Drawing.Point(265, 145)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActive.Size = New System.Drawing.Size(100, 45)
        Me.cmdActive.TabIndex = 0
        Me.cmdActive.Text = "&Active"
        Me.cmdActive.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(76, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Select Board"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(10, 41)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(240, 208)
        Me.ListBox1.TabIndex = 10
        '
        'DelayMs
        '
        Me.DelayMs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DelayMs.Location = New System.Drawing.Point(265, 57)
        Me.DelayMs.Name = "DelayMs"
        Me.DelayMs.Size = New System.Drawing.Size(100, 22)
        Me.DelayMs.TabIndex = 11
        Me.DelayMs.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(263, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "DelayMs"
        '
        'form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(371, 256)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DelayMs)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cbxBoardNo)
        Me.Controls.Add(Me.cmdActive)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 31)
        Me.Name = "form"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Analog Output"
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DelayMs As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
