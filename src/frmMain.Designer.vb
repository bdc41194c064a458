Partial Public Class frmMain

#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer

	Friend WithEvents rtbMain As System.Windows.Forms.RichTextBox
	Friend WithEvents cmdExit As System.Windows.Forms.Button
	Friend WithEvents cmdLoadFile As System.Windows.Forms.Button
	Friend WithEvents cmdUncolor As System.Windows.Forms.Button
	Friend WithEvents lblTime As System.Windows.Forms.Label
	Friend WithEvents cmdColorCode As System.Windows.Forms.Button
	Friend WithEvents cmdSchema As System.Windows.Forms.Button
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.rtbMain = New System.Windows.Forms.RichTextBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdColorCode = New System.Windows.Forms.Button
		Me.cmdLoadFile = New System.Windows.Forms.Button
		Me.cmdUncolor = New System.Windows.Forms.Button
		Me.lblTime = New System.Windows.Forms.Label
		Me.cmdSchema = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'rtbMain
		'
		Me.rtbMain.AcceptsTab = True
		Me.rtbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
		Or System.Windows.Forms.AnchorStyles.Left) _
		Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.rtbMain.Location = New System.Drawing.Point(7, 7)
		Me.rtbMain.Name = "rtbMain"
		Me.rtbMain.Size = New System.Drawing.Size(833, 563)
		Me.rtbMain.TabIndex = 0
		Me.rtbMain.Text = ""
		Me.rtbMain.WordWrap = False
		'
		'cmdExit
		'
		Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdExit.Location = New System.Drawing.Point(712, 579)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.Size = New System.Drawing.Size(128, 23)
		Me.cmdExit.TabIndex = 6
		Me.cmdExit.Text = "&Sair"
		'
		'cmdColorCode
		'
		Me.cmdColorCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdColorCode.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdColorCode.Location = New System.Drawing.Point(304, 579)
		Me.cmdColorCode.Name = "cmdColorCode"
		Me.cmdColorCode.Size = New System.Drawing.Size(128, 23)
		Me.cmdColorCode.TabIndex = 3
		Me.cmdColorCode.Text = "&Modo de Cor"
		'
		'cmdLoadFile
		'
		Me.cmdLoadFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdLoadFile.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdLoadFile.Location = New System.Drawing.Point(168, 579)
		Me.cmdLoadFile.Name = "cmdLoadFile"
		Me.cmdLoadFile.Size = New System.Drawing.Size(128, 23)
		Me.cmdLoadFile.TabIndex = 2
		Me.cmdLoadFile.Text = "&Carrega Arquivo"
		'
		'cmdUncolor
		'
		Me.cmdUncolor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdUncolor.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdUncolor.Location = New System.Drawing.Point(440, 579)
		Me.cmdUncolor.Name = "cmdUncolor"
		Me.cmdUncolor.Size = New System.Drawing.Size(127, 23)
		Me.cmdUncolor.TabIndex = 4
		Me.cmdUncolor.Text = "&Parar Cor"
		'
		'lblTime
		'
		Me.lblTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
		Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblTime.Location = New System.Drawing.Point(8, 581)
		Me.lblTime.Name = "lblTime"
		Me.lblTime.Size = New System.Drawing.Size(154, 16)
		Me.lblTime.TabIndex = 1
		'
		'cmdSchema
		'
		Me.cmdSchema.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdSchema.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdSchema.Location = New System.Drawing.Point(576, 579)
		Me.cmdSchema.Name = "cmdSchema"
		Me.cmdSchema.Size = New System.Drawing.Size(128, 23)
		Me.cmdSchema.TabIndex = 5
		Me.cmdSchema.Text = "&Editar Esquema"
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdExit
		Me.ClientSize = New System.Drawing.Size(848, 610)
		Me.Controls.Add(Me.cmdSchema)
		Me.Controls.Add(Me.lblTime)
		Me.Controls.Add(Me.cmdUncolor)
		Me.Controls.Add(Me.cmdLoadFile)
		Me.Controls.Add(Me.cmdColorCode)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.rtbMain)
		Me.Name = "frmMain"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Usando o controle RichTextBox"
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
