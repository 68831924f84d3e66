Partial Class frmPrompt
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdAccept As System.Windows.Forms.Button
	Public WithEvents fmPrompt As System.Windows.Forms.GroupBox
	Public WithEvents cboBoardUnits As System.Windows.Forms.ComboBox
	Public WithEvents txtBoardThickness As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrompt))
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.fmPrompt = New System.Windows.Forms.GroupBox()
        Me.cboBoardUnits = New System.Windows.Forms.ComboBox()
        Me.txtBoardThickness = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fmPrompt.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(8, 12)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(33, 33)
        Me.Picture1.TabIndex = 6
        Me.Picture1.TabStop = False
        '
        'cmdAccept
        '
        Me.cmdAccept.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAccept.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAccept.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAccept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAccept.Location = New System.Drawing.Point(184, 60)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAccept.Size = New System.Drawing.Size(73, 24)
        Me.cmdAccept.TabIndex = 4
        Me.cmdAccept.Text = "OK"
        '
        'fmPrompt
        '
        Me.fmPrompt.BackColor = System.Drawing.SystemColors.Control
        Me.fmPrompt.Controls.Add(Me.cboBoardUnits)
        Me.fmPrompt.Controls.Add(Me.txtBoardThickness)
        Me.fmPrompt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fmPrompt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmPrompt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmPrompt.Location = New System.Drawing.Point(48, 4)
        Me.fmPrompt.Name = "fmPrompt"
        Me.fmPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmPrompt.Size = New System.Drawing.Size(289, 49)
        Me.fmPrompt.TabIndex = 7
        Me.fmPrompt.TabStop = False
        Me.fmPrompt.Text = "Please enter a value for board thickness: "
        '
        'cboBoardUnits
        '
        Me.cboBoardUnits.BackColor = System.Drawing.SystemColors.Window
        Me.cboBoardUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBoardUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBoardUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBoardUnits.Location = New System.Drawing.Point(212, 20)
        Me.cboBoardUnits.Name = "cboBoardUnits"
        Me.cboBoardUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBoardUnits.Size = New System.Drawing.Size(69, 22)
        Me.cboBoardUnits.TabIndex = 5
        '
        'txtBoardThickness
        '
        Me.txtBoardThickness.AcceptsReturn = True
        Me.txtBoardThickness.AutoSize = False
        Me.txtBoardThickness.BackColor = System.Drawing.SystemColors.Window
        Me.txtBoardThickness.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBoardThickness.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBoardThickness.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBoardThickness.Location = New System.Drawing.Point(140, 20)
        Me.txtBoardThickness.MaxLength = 0
        Me.txtBoardThickness.Name = "txtBoardThickness"
        Me.txtBoardThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBoardThickness.Size = New System.Drawing.Size(69, 21)
        Me.txtBoardThickness.TabIndex = 4
        Me.txtBoardThickness.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(264, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Tag = "1001"
        Me.cmdCancel.Text = "Cancel"
        '
        'frmPrompt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 88)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.fmPrompt)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrompt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CircuitWorks Lite IDF Import"
        Me.fmPrompt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
