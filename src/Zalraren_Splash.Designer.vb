<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zalraren_Splash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Lbl_titel As System.Windows.Forms.Label
    Friend WithEvents Lbl_by As System.Windows.Forms.Label
    Friend WithEvents Tmr_Splash As System.Windows.Forms.Timer
    Friend WithEvents Tmr_OpacityLoad As System.Windows.Forms.Timer
    Friend WithEvents Tmr_Opacity As System.Windows.Forms.Timer
    Friend WithEvents Lblversion As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_titel = New System.Windows.Forms.Label()
        Me.Lbl_by = New System.Windows.Forms.Label()
        Me.Lblversion = New System.Windows.Forms.Label()
        Me.Tmr_Splash = New System.Windows.Forms.Timer(Me.components)
        Me.Tmr_OpacityLoad = New System.Windows.Forms.Timer(Me.components)
        Me.Tmr_Opacity = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(181, 466)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(373, 39)
        Me.Label1.TabIndex = 4
        Me.Label1.Tag = "1"
        Me.Label1.Text = "Radio On Air Recorder"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lbl_titel
        '
        Me.Lbl_titel.AutoSize = True
        Me.Lbl_titel.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_titel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_titel.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_titel.ForeColor = System.Drawing.Color.White
        Me.Lbl_titel.Location = New System.Drawing.Point(269, 40)
        Me.Lbl_titel.Name = "Lbl_titel"
        Me.Lbl_titel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_titel.Size = New System.Drawing.Size(220, 39)
        Me.Lbl_titel.TabIndex = 3
        Me.Lbl_titel.Tag = "1"
        Me.Lbl_titel.Text = "ZalraRen Light"
        Me.Lbl_titel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_by
        '
        Me.Lbl_by.AutoSize = True
        Me.Lbl_by.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_by.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_by.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lbl_by.Location = New System.Drawing.Point(322, 88)
        Me.Lbl_by.Name = "Lbl_by"
        Me.Lbl_by.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_by.TabIndex = 10
        Me.Lbl_by.Text = "by P. Dekker"
        '
        'Lblversion
        '
        Me.Lblversion.AutoSize = True
        Me.Lblversion.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Lblversion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblversion.ForeColor = System.Drawing.Color.White
        Me.Lblversion.Location = New System.Drawing.Point(353, 529)
        Me.Lblversion.Name = "Lblversion"
        Me.Lblversion.Size = New System.Drawing.Size(42, 13)
        Me.Lblversion.TabIndex = 11
        Me.Lblversion.Text = "versie"
        '
        'Tmr_Splash
        '
        Me.Tmr_Splash.Interval = 3000
        '
        'Tmr_OpacityLoad
        '
        Me.Tmr_OpacityLoad.Interval = 20
        '
        'Tmr_Opacity
        '
        Me.Tmr_Opacity.Interval = 20
        '
        'Zalraren_Splash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.BackgroundImage = My.Resources.Resources.recorder
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(742, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Lblversion)
        Me.Controls.Add(Me.Lbl_by)
        Me.Controls.Add(Me.Lbl_titel)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(17, 94)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Zalraren_Splash"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
End Class
