<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MP3
    Inherits C1.Win.Ribbon.C1RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MP3))
        Me.label2 = New System.Windows.Forms.Label()
        Me.comboBoxEncodeModes = New System.Windows.Forms.ComboBox()
        Me.comboOutputCBR = New System.Windows.Forms.ComboBox()
        Me.lbl_BitRate = New System.Windows.Forms.Label()
        Me.comboInputFormats = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_Presets = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_CustomLame = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(24, 25)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(73, 13)
        Me.label2.TabIndex = 76
        Me.label2.Text = "Encode mode"
        '
        'comboBoxEncodeModes
        '
        Me.comboBoxEncodeModes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxEncodeModes.Location = New System.Drawing.Point(26, 44)
        Me.comboBoxEncodeModes.Name = "comboBoxEncodeModes"
        Me.comboBoxEncodeModes.Size = New System.Drawing.Size(248, 21)
        Me.comboBoxEncodeModes.TabIndex = 75
        '
        'comboOutputCBR
        '
        Me.comboOutputCBR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOutputCBR.Location = New System.Drawing.Point(295, 88)
        Me.comboOutputCBR.Name = "comboOutputCBR"
        Me.comboOutputCBR.Size = New System.Drawing.Size(248, 21)
        Me.comboOutputCBR.TabIndex = 220
        '
        'lbl_BitRate
        '
        Me.lbl_BitRate.AutoSize = True
        Me.lbl_BitRate.Location = New System.Drawing.Point(295, 69)
        Me.lbl_BitRate.Name = "lbl_BitRate"
        Me.lbl_BitRate.Size = New System.Drawing.Size(110, 13)
        Me.lbl_BitRate.TabIndex = 219
        Me.lbl_BitRate.Text = "Constant bitrate value"
        '
        'comboInputFormats
        '
        Me.comboInputFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboInputFormats.Location = New System.Drawing.Point(295, 44)
        Me.comboInputFormats.Name = "comboInputFormats"
        Me.comboInputFormats.Size = New System.Drawing.Size(248, 21)
        Me.comboInputFormats.TabIndex = 222
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(292, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 221
        Me.Label4.Text = "Native input format"
        '
        'cmb_Presets
        '
        Me.cmb_Presets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Presets.Location = New System.Drawing.Point(295, 140)
        Me.cmb_Presets.Name = "cmb_Presets"
        Me.cmb_Presets.Size = New System.Drawing.Size(248, 21)
        Me.cmb_Presets.TabIndex = 223
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(295, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 224
        Me.Label5.Text = "Presets"
        '
        'txt_CustomLame
        '
        Me.txt_CustomLame.AcceptsReturn = True
        Me.txt_CustomLame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_CustomLame.Location = New System.Drawing.Point(295, 201)
        Me.txt_CustomLame.Multiline = True
        Me.txt_CustomLame.Name = "txt_CustomLame"
        Me.txt_CustomLame.Size = New System.Drawing.Size(245, 74)
        Me.txt_CustomLame.TabIndex = 225
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(295, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 13)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "Custom Lame Command"
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(463, 306)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(71, 29)
        Me.cmdApply.TabIndex = 277
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(383, 306)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(71, 29)
        Me.cmdCancel.TabIndex = 276
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(295, 306)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(71, 29)
        Me.cmdOK.TabIndex = 275
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'frm_MP3
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 351)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_CustomLame)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmb_Presets)
        Me.Controls.Add(Me.comboInputFormats)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.comboOutputCBR)
        Me.Controls.Add(Me.lbl_BitRate)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.comboBoxEncodeModes)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_MP3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MP3 Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents comboBoxEncodeModes As System.Windows.Forms.ComboBox
    Private WithEvents comboOutputCBR As System.Windows.Forms.ComboBox
    Private WithEvents lbl_BitRate As System.Windows.Forms.Label

    Private WithEvents comboInputFormats As System.Windows.Forms.ComboBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents cmb_Presets As System.Windows.Forms.ComboBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_CustomLame As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdApply As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
End Class
