<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Settings))
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chk_Zo0 = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chk_Za0 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chk_Vr0 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chk_Do0 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chk_Wo0 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chk_Di0 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl_Uur0 = New System.Windows.Forms.Label()
        Me.chk_Ma0 = New System.Windows.Forms.CheckBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.but_CheckAll = New System.Windows.Forms.Button()
        Me.but_UncheckAll = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(30, 171)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 13)
        Me.Label32.TabIndex = 338
        Me.Label32.Text = "Zondag"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Zo0
        '
        Me.chk_Zo0.Location = New System.Drawing.Point(86, 171)
        Me.chk_Zo0.Name = "chk_Zo0"
        Me.chk_Zo0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Zo0.TabIndex = 337
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(22, 147)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 13)
        Me.Label31.TabIndex = 336
        Me.Label31.Text = "Zaterdag"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Za0
        '
        Me.chk_Za0.Location = New System.Drawing.Point(86, 147)
        Me.chk_Za0.Name = "chk_Za0"
        Me.chk_Za0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Za0.TabIndex = 335
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(30, 123)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 13)
        Me.Label30.TabIndex = 334
        Me.Label30.Text = "Vrijdag"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Vr0
        '
        Me.chk_Vr0.Location = New System.Drawing.Point(86, 123)
        Me.chk_Vr0.Name = "chk_Vr0"
        Me.chk_Vr0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Vr0.TabIndex = 333
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(6, 99)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(69, 13)
        Me.Label29.TabIndex = 332
        Me.Label29.Text = "Donderdag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Do0
        '
        Me.chk_Do0.Location = New System.Drawing.Point(86, 99)
        Me.chk_Do0.Name = "chk_Do0"
        Me.chk_Do0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Do0.TabIndex = 331
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(14, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(66, 13)
        Me.Label28.TabIndex = 330
        Me.Label28.Text = "Woensdag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chk_Wo0
        '
        Me.chk_Wo0.Location = New System.Drawing.Point(86, 75)
        Me.chk_Wo0.Name = "chk_Wo0"
        Me.chk_Wo0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Wo0.TabIndex = 329
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(22, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 328
        Me.Label16.Text = "Dinsdag"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.UseMnemonic = False
        '
        'chk_Di0
        '
        Me.chk_Di0.Location = New System.Drawing.Point(86, 51)
        Me.chk_Di0.Name = "chk_Di0"
        Me.chk_Di0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Di0.TabIndex = 327
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(22, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 326
        Me.Label15.Text = "Maandag"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Uur0
        '
        Me.lbl_Uur0.AutoSize = True
        Me.lbl_Uur0.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lbl_Uur0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Uur0.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbl_Uur0.Location = New System.Drawing.Point(83, 11)
        Me.lbl_Uur0.Name = "lbl_Uur0"
        Me.lbl_Uur0.Size = New System.Drawing.Size(21, 13)
        Me.lbl_Uur0.TabIndex = 325
        Me.lbl_Uur0.Text = "00"
        '
        'chk_Ma0
        '
        Me.chk_Ma0.Location = New System.Drawing.Point(86, 27)
        Me.chk_Ma0.Name = "chk_Ma0"
        Me.chk_Ma0.Size = New System.Drawing.Size(18, 24)
        Me.chk_Ma0.TabIndex = 324
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(579, 253)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(71, 29)
        Me.cmdApply.TabIndex = 318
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
        Me.cmdCancel.Location = New System.Drawing.Point(499, 253)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(71, 29)
        Me.cmdCancel.TabIndex = 317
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
        Me.cmdOK.Location = New System.Drawing.Point(411, 253)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(71, 29)
        Me.cmdOK.TabIndex = 316
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'but_CheckAll
        '
        Me.but_CheckAll.Location = New System.Drawing.Point(4, 212)
        Me.but_CheckAll.Name = "but_CheckAll"
        Me.but_CheckAll.Size = New System.Drawing.Size(78, 23)
        Me.but_CheckAll.TabIndex = 349
        Me.but_CheckAll.Text = "Check All"
        Me.but_CheckAll.UseVisualStyleBackColor = True
        '
        'but_UncheckAll
        '
        Me.but_UncheckAll.Location = New System.Drawing.Point(97, 212)
        Me.but_UncheckAll.Name = "but_UncheckAll"
        Me.but_UncheckAll.Size = New System.Drawing.Size(78, 23)
        Me.but_UncheckAll.TabIndex = 350
        Me.but_UncheckAll.Text = "Un Check All"
        Me.but_UncheckAll.UseVisualStyleBackColor = True
        '
        'Frm_Settings
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(662, 293)
        Me.Controls.Add(Me.but_UncheckAll)
        Me.Controls.Add(Me.but_CheckAll)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.chk_Zo0)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.chk_Za0)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.chk_Vr0)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.chk_Do0)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.chk_Wo0)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.chk_Di0)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbl_Uur0)
        Me.Controls.Add(Me.chk_Ma0)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Settings"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings ZalraRen Light"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label32 As Label
    Friend WithEvents chk_Zo0 As CheckBox
    Friend WithEvents Label31 As Label
    Friend WithEvents chk_Za0 As CheckBox
    Friend WithEvents Label30 As Label
    Friend WithEvents chk_Vr0 As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents chk_Do0 As CheckBox
    Friend WithEvents Label28 As Label
    Friend WithEvents chk_Wo0 As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents chk_Di0 As CheckBox
    Friend WithEvents Label15 As Label
    Friend WithEvents lbl_Uur0 As Label
    Friend WithEvents chk_Ma0 As CheckBox
    Public WithEvents cmdApply As Button
    Public WithEvents cmdCancel As Button
    Public WithEvents cmdOK As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents but_CheckAll As Button
    Friend WithEvents but_UncheckAll As Button
End Class
