<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindowsExplorer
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWindowsExplorer))
		Me.rbThisPC = New System.Windows.Forms.RadioButton()
		Me.rbQuickAccess = New System.Windows.Forms.RadioButton()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.RadioButton3 = New System.Windows.Forms.RadioButton()
		Me.RadioButton4 = New System.Windows.Forms.RadioButton()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'rbThisPC
		'
		Me.rbThisPC.AutoSize = True
		Me.rbThisPC.Checked = True
		Me.rbThisPC.Location = New System.Drawing.Point(50, 57)
		Me.rbThisPC.Name = "rbThisPC"
		Me.rbThisPC.Size = New System.Drawing.Size(119, 29)
		Me.rbThisPC.TabIndex = 0
		Me.rbThisPC.TabStop = True
		Me.rbThisPC.Text = "This PC"
		Me.rbThisPC.UseVisualStyleBackColor = True
		'
		'rbQuickAccess
		'
		Me.rbQuickAccess.AutoSize = True
		Me.rbQuickAccess.Location = New System.Drawing.Point(50, 111)
		Me.rbQuickAccess.Name = "rbQuickAccess"
		Me.rbQuickAccess.Size = New System.Drawing.Size(174, 29)
		Me.rbQuickAccess.TabIndex = 1
		Me.rbQuickAccess.Text = "Quick Access"
		Me.rbQuickAccess.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.rbQuickAccess)
		Me.GroupBox1.Controls.Add(Me.rbThisPC)
		Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(270, 172)
		Me.GroupBox1.TabIndex = 2
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Start Location"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.RadioButton3)
		Me.GroupBox2.Controls.Add(Me.RadioButton4)
		Me.GroupBox2.Enabled = False
		Me.GroupBox2.Location = New System.Drawing.Point(575, 419)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(254, 178)
		Me.GroupBox2.TabIndex = 3
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Setting Level"
		'
		'RadioButton3
		'
		Me.RadioButton3.AutoSize = True
		Me.RadioButton3.Location = New System.Drawing.Point(41, 107)
		Me.RadioButton3.Name = "RadioButton3"
		Me.RadioButton3.Size = New System.Drawing.Size(129, 29)
		Me.RadioButton3.TabIndex = 1
		Me.RadioButton3.Text = "All Users"
		Me.RadioButton3.UseVisualStyleBackColor = True
		'
		'RadioButton4
		'
		Me.RadioButton4.AutoSize = True
		Me.RadioButton4.Checked = True
		Me.RadioButton4.Location = New System.Drawing.Point(41, 53)
		Me.RadioButton4.Name = "RadioButton4"
		Me.RadioButton4.Size = New System.Drawing.Size(165, 29)
		Me.RadioButton4.TabIndex = 0
		Me.RadioButton4.TabStop = True
		Me.RadioButton4.Text = "Current User"
		Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.RadioButton4.UseVisualStyleBackColor = True
		'
		'cmdSave
		'
		Me.cmdSave.Location = New System.Drawing.Point(12, 203)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(270, 52)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "&Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'frmWindowsExplorer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(12!, 25.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(300, 279)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWindowsExplorer"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Explorer Startup"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents rbThisPC As System.Windows.Forms.RadioButton
	Friend WithEvents rbQuickAccess As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
	Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
