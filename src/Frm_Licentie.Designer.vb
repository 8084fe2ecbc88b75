Partial Class Frm_Licentie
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
	Public WithEvents Txt_omroep As System.Windows.Forms.TextBox
	Public WithEvents Txt_Licentie As System.Windows.Forms.TextBox
	Public WithEvents Chk_evaluatie As System.Windows.Forms.CheckBox
	Public WithEvents Txt_Datum As System.Windows.Forms.TextBox
	Public WithEvents Lbl_Omroep As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Lbl_Datum As System.Windows.Forms.Label
	Public WithEvents Lbl_Serienummer As System.Windows.Forms.Label
	Public WithEvents Fr_Licentie As System.Windows.Forms.GroupBox
	Public WithEvents Cmd_Edit As System.Windows.Forms.Button
	Public WithEvents Cmd_SerieUpdate As System.Windows.Forms.Button
	Public WithEvents Cmdcancel As System.Windows.Forms.Button
	Public WithEvents CmdClose As System.Windows.Forms.Button
	Public WithEvents PicButtons As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Licentie))
		Me.Fr_Licentie = New System.Windows.Forms.GroupBox
		Me.Txt_omroep = New System.Windows.Forms.TextBox
		Me.Txt_Licentie = New System.Windows.Forms.TextBox
		Me.Chk_evaluatie = New System.Windows.Forms.CheckBox
		Me.Txt_Datum = New System.Windows.Forms.TextBox
		Me.Lbl_Omroep = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me.Lbl_Datum = New System.Windows.Forms.Label
		Me.Lbl_Serienummer = New System.Windows.Forms.Label
		Me.PicButtons = New System.Windows.Forms.Panel
		Me.Cmd_Edit = New System.Windows.Forms.Button
		Me.Cmd_SerieUpdate = New System.Windows.Forms.Button
		Me.Cmdcancel = New System.Windows.Forms.Button
		Me.CmdClose = New System.Windows.Forms.Button
		Me.Fr_Licentie.SuspendLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PicButtons.SuspendLayout()
		Me.SuspendLayout()
		'
		'Fr_Licentie
		'
		Me.Fr_Licentie.BackColor = System.Drawing.SystemColors.Control
		Me.Fr_Licentie.Controls.Add(Me.Txt_omroep)
		Me.Fr_Licentie.Controls.Add(Me.Txt_Licentie)
		Me.Fr_Licentie.Controls.Add(Me.Chk_evaluatie)
		Me.Fr_Licentie.Controls.Add(Me.Txt_Datum)
		Me.Fr_Licentie.Controls.Add(Me.Lbl_Omroep)
		Me.Fr_Licentie.Controls.Add(Me.Image1)
		Me.Fr_Licentie.Controls.Add(Me.Lbl_Datum)
		Me.Fr_Licentie.Controls.Add(Me.Lbl_Serienummer)
		Me.Fr_Licentie.Enabled = False
		Me.Fr_Licentie.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Fr_Licentie.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Fr_Licentie.Location = New System.Drawing.Point(16, 8)
		Me.Fr_Licentie.Name = "fr_Licentie"
		Me.Fr_Licentie.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Fr_Licentie.Size = New System.Drawing.Size(649, 185)
		Me.Fr_Licentie.TabIndex = 3
		Me.Fr_Licentie.TabStop = False
		Me.Fr_Licentie.Tag = "7"
		Me.Fr_Licentie.Text = "Licentie gegevens"
		'
		'Txt_omroep
		'
		Me.Txt_omroep.AcceptsReturn = True
		Me.Txt_omroep.BackColor = System.Drawing.SystemColors.Window
		Me.Txt_omroep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Txt_omroep.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Txt_omroep.Location = New System.Drawing.Point(200, 24)
		Me.Txt_omroep.MaxLength = 0
		Me.Txt_omroep.Name = "txt_omroep"
		Me.Txt_omroep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Txt_omroep.Size = New System.Drawing.Size(425, 21)
		Me.Txt_omroep.TabIndex = 15
		'
		'Txt_Licentie
		'
		Me.Txt_Licentie.AcceptsReturn = True
		Me.Txt_Licentie.BackColor = System.Drawing.SystemColors.Window
		Me.Txt_Licentie.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Txt_Licentie.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Txt_Licentie.Location = New System.Drawing.Point(200, 56)
		Me.Txt_Licentie.MaxLength = 0
		Me.Txt_Licentie.Name = "txt_Licentie"
		Me.Txt_Licentie.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Txt_Licentie.Size = New System.Drawing.Size(425, 21)
		Me.Txt_Licentie.TabIndex = 14
		'
		'Chk_evaluatie
		'
		Me.Chk_evaluatie.BackColor = System.Drawing.SystemColors.Control
		Me.Chk_evaluatie.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Chk_evaluatie.Cursor = System.Windows.Forms.Cursors.Default
		Me.Chk_evaluatie.Enabled = False
		Me.Chk_evaluatie.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Chk_evaluatie.Location = New System.Drawing.Point(64, 88)
		Me.Chk_evaluatie.Name = "chk_evaluatie"
		Me.Chk_evaluatie.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Chk_evaluatie.Size = New System.Drawing.Size(152, 25)
		Me.Chk_evaluatie.TabIndex = 11
		Me.Chk_evaluatie.Text = "Evaluatieversie:"
		Me.Chk_evaluatie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Chk_evaluatie.UseVisualStyleBackColor = False
		'
		'Txt_Datum
		'
		Me.Txt_Datum.AcceptsReturn = True
		Me.Txt_Datum.BackColor = System.Drawing.SystemColors.Window
		Me.Txt_Datum.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Txt_Datum.Enabled = False
		Me.Txt_Datum.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Txt_Datum.Location = New System.Drawing.Point(200, 120)
		Me.Txt_Datum.MaxLength = 0
		Me.Txt_Datum.Name = "txt_Datum"
		Me.Txt_Datum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Txt_Datum.Size = New System.Drawing.Size(232, 21)
		Me.Txt_Datum.TabIndex = 10
		'
		'Lbl_Omroep
		'
		Me.Lbl_Omroep.AutoSize = True
		Me.Lbl_Omroep.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_Omroep.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_Omroep.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_Omroep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_Omroep.Location = New System.Drawing.Point(88, 32)
		Me.Lbl_Omroep.Name = "lbl_Omroep"
		Me.Lbl_Omroep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_Omroep.Size = New System.Drawing.Size(90, 13)
		Me.Lbl_Omroep.TabIndex = 13
		Me.Lbl_Omroep.Tag = "288"
		Me.Lbl_Omroep.Text = "Naam Omroep:"
		Me.Lbl_Omroep.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Image1
		'
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(16, 24)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(32, 32)
		Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.Image1.TabIndex = 16
		Me.Image1.TabStop = False
		'
		'Lbl_Datum
		'
		Me.Lbl_Datum.AutoSize = True
		Me.Lbl_Datum.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_Datum.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_Datum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_Datum.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_Datum.Location = New System.Drawing.Point(128, 128)
		Me.Lbl_Datum.Name = "lbl_Datum"
		Me.Lbl_Datum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_Datum.Size = New System.Drawing.Size(48, 13)
		Me.Lbl_Datum.TabIndex = 9
		Me.Lbl_Datum.Tag = "292"
		Me.Lbl_Datum.Text = "Datum:"
		Me.Lbl_Datum.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Lbl_Serienummer
		'
		Me.Lbl_Serienummer.AutoSize = True
		Me.Lbl_Serienummer.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_Serienummer.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_Serienummer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_Serienummer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_Serienummer.Location = New System.Drawing.Point(72, 64)
		Me.Lbl_Serienummer.Name = "lbl_Serienummer"
		Me.Lbl_Serienummer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_Serienummer.Size = New System.Drawing.Size(105, 13)
		Me.Lbl_Serienummer.TabIndex = 6
		Me.Lbl_Serienummer.Tag = "288"
		Me.Lbl_Serienummer.Text = "Licentie nummer:"
		Me.Lbl_Serienummer.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'PicButtons
		'
		Me.PicButtons.BackColor = System.Drawing.SystemColors.Control
		Me.PicButtons.Controls.Add(Me.Cmd_Edit)
		Me.PicButtons.Controls.Add(Me.Cmd_SerieUpdate)
		Me.PicButtons.Controls.Add(Me.Cmdcancel)
		Me.PicButtons.Controls.Add(Me.CmdClose)
		Me.PicButtons.Cursor = System.Windows.Forms.Cursors.Default
		Me.PicButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PicButtons.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PicButtons.Location = New System.Drawing.Point(0, 206)
		Me.PicButtons.Name = "picButtons"
		Me.PicButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PicButtons.Size = New System.Drawing.Size(675, 36)
		Me.PicButtons.TabIndex = 0
		Me.PicButtons.TabStop = True
		'
		'Cmd_Edit
		'
		Me.Cmd_Edit.BackColor = System.Drawing.SystemColors.Control
		Me.Cmd_Edit.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cmd_Edit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Cmd_Edit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cmd_Edit.Location = New System.Drawing.Point(0, 0)
		Me.Cmd_Edit.Name = "cmd_Edit"
		Me.Cmd_Edit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cmd_Edit.Size = New System.Drawing.Size(105, 36)
		Me.Cmd_Edit.TabIndex = 8
		Me.Cmd_Edit.Tag = "35"
		Me.Cmd_Edit.Text = "&Bewerken"
		Me.Cmd_Edit.UseVisualStyleBackColor = False
		'
		'Cmd_SerieUpdate
		'
		Me.Cmd_SerieUpdate.BackColor = System.Drawing.SystemColors.Control
		Me.Cmd_SerieUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cmd_SerieUpdate.Enabled = False
		Me.Cmd_SerieUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Cmd_SerieUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cmd_SerieUpdate.Location = New System.Drawing.Point(120, 0)
		Me.Cmd_SerieUpdate.Name = "cmd_SerieUpdate"
		Me.Cmd_SerieUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cmd_SerieUpdate.Size = New System.Drawing.Size(105, 36)
		Me.Cmd_SerieUpdate.TabIndex = 7
		Me.Cmd_SerieUpdate.Tag = "121"
		Me.Cmd_SerieUpdate.Text = "&Opslaan"
		Me.Cmd_SerieUpdate.UseVisualStyleBackColor = False
		'
		'Cmdcancel
		'
		Me.Cmdcancel.BackColor = System.Drawing.SystemColors.Control
		Me.Cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Cmdcancel.Enabled = False
		Me.Cmdcancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cmdcancel.Location = New System.Drawing.Point(248, 0)
		Me.Cmdcancel.Name = "cmdcancel"
		Me.Cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cmdcancel.Size = New System.Drawing.Size(89, 36)
		Me.Cmdcancel.TabIndex = 2
		Me.Cmdcancel.Tag = "283"
		Me.Cmdcancel.Text = "&Annuleren"
		Me.Cmdcancel.UseVisualStyleBackColor = False
		'
		'CmdClose
		'
		Me.CmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.CmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdClose.Location = New System.Drawing.Point(576, 0)
		Me.CmdClose.Name = "cmdClose"
		Me.CmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdClose.Size = New System.Drawing.Size(89, 36)
		Me.CmdClose.TabIndex = 1
		Me.CmdClose.Tag = "284"
		Me.CmdClose.Text = "&Hoofdmenu"
		Me.CmdClose.UseVisualStyleBackColor = False
		'
		'Frm_Licentie
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.Cmdcancel
		Me.ClientSize = New System.Drawing.Size(675, 242)
		Me.Controls.Add(Me.Fr_Licentie)
		Me.Controls.Add(Me.PicButtons)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Frm_Licentie"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Licentie Bewerken"
		Me.Fr_Licentie.ResumeLayout(False)
		Me.Fr_Licentie.PerformLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PicButtons.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
