<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_AO
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cbxPort As System.Windows.Forms.ComboBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cbxBoardNo As System.Windows.Forms.ComboBox
	Public WithEvents cmdActive As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxPort = New System.Windows.Forms.ComboBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cbxBoardNo = New System.Windows.Forms.ComboBox()
        Me.cmdActive = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbxRate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cbxPort
        '
        Me.cbxPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxPort.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cbxPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxPort.Location = New System.Drawing.Point(64, 40)
        Me.cbxPort.Name = "cbxPort"
        Me.cbxPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxPort.Size = New System.Drawing.Size(165, 24)
        Me.cbxPort.TabIndex = 4
        Me.cbxPort.Text = "--Select  Channel--"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(155, 126)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(105, 49)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "&EXIT"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cbxBoardNo
        '
        Me.cbxBoardNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbxBoardNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxBoardNo.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cbxBoardNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxBoardNo.Location = New System.Drawing.Point(64, 16)
        Me.cbxBoardNo.Name = "cbxBoardNo"
        Me.cbxBoardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxBoardNo.Size = New System.Drawing.Size(165, 24)
        Me.cbxBoardNo.TabIndex = 1
        Me.cbxBoardNo.Text = "-----Select Board-----"
        '
        'cmdActive
        '
        Me.cmdActive.BackColor = System.Drawing.SystemColors.Control
        Me.cmdActive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdActive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdActive.Location = New System.Drawing.Point(11, 126)
        Me.cmdActive.Name = "cmdActive"
        Me.cmdActive.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdActive.Size = New System.Drawing.Size(138, 49)
        Me.cmdActive.TabIndex = 0
        Me.cmdActive.Text = "&ACTIVE"
        Me.cmdActive.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Board"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("PMingLiU", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 25)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Port"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(192, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 18)
        Me.Label5.TabIndex = 324
        Me.Label5.Text = "(kHz)"
        '
        'tbxRate
        '
        Me.tbxRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbxRate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxRate.Location = New System.Drawing.Point(95, 70)
        Me.tbxRate.Name = "tbxRate"
        Me.tbxRate.Size = New System.Drawing.Size(91, 26)
        Me.tbxRate.TabIndex = 323
        Me.tbxRate.Text = "100.0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 18)
        Me.Label6.TabIndex = 322
        Me.Label6.Text = "Frequency"
        '
        'frm_AO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(266, 280)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbxRate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbxPort)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cbxBoardNo)
        Me.Controls.Add(Me.cmdActive)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 31)
        Me.Name = "frm_AO"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Analog Output"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents tbxRate As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class
