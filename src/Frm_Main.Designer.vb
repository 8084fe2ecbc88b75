Partial Class Frm_Main
    Inherits C1.Win.Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbl_Duration = New System.Windows.Forms.Label()
        Me.labelVuMeterRight = New System.Windows.Forms.Label()
        Me.txt_uur = New System.Windows.Forms.TextBox()
        Me.txt_dag = New System.Windows.Forms.TextBox()
        Me.txt_naam = New System.Windows.Forms.TextBox()
        Me.AudioSoundRecorder1 = New AudioSoundRecorder.AudioSoundRecorder()
        Me.lbl_uur = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_dag = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Naam = New System.Windows.Forms.Label()
        Me.labelVuMeterLeft = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmdRecord = New System.Windows.Forms.Button()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.PB_RecLight = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Nfi = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.C1Ribbon1 = New C1.Win.Ribbon.C1Ribbon()
        Me.RibbonApplicationMenu1 = New C1.Win.Ribbon.RibbonApplicationMenu()
        Me.RibbonButtonExit = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonButtonAbout = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonButtonUpdate = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonSeparator5 = New C1.Win.Ribbon.RibbonSeparator()
        Me.RibbonButtonErrorLog = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonButtonHistory = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonButtonwebsite = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonBottomToolBar1 = New C1.Win.Ribbon.RibbonBottomToolBar()
        Me.RibbonConfigToolBar1 = New C1.Win.Ribbon.RibbonConfigToolBar()
        Me.RibbonLabelNewVersion = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonLabelVersion = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonButtonMinimize = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonQat1 = New C1.Win.Ribbon.RibbonQat()
        Me.RibbonTabSettings = New C1.Win.Ribbon.RibbonTab()
        Me.RibbonGroupOptiesOpname = New C1.Win.Ribbon.RibbonGroup()
        Me.RB_Autostart = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RibbonGroupBewaar = New C1.Win.Ribbon.RibbonGroup()
        Me.RBT_BewaarInUse = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RNB_Bewaar = New C1.Win.Ribbon.RibbonNumericBox()
        Me.RibbonGroupOpslag = New C1.Win.Ribbon.RibbonGroup()
        Me.RB_Dir = New C1.Win.Ribbon.RibbonButton()
        Me.LBL_Logdir = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonGroupPlanning = New C1.Win.Ribbon.RibbonGroup()
        Me.RB_Planning = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonGroupLicentie = New C1.Win.Ribbon.RibbonGroup()
        Me.RibbonButtonLicentie2 = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonGroup2 = New C1.Win.Ribbon.RibbonGroup()
        Me.RibbonButtonUpdate2 = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonTabSource = New C1.Win.Ribbon.RibbonTab()
        Me.RibbonGroup1 = New C1.Win.Ribbon.RibbonGroup()
        Me.TB_Geluidskaart = New C1.Win.Ribbon.RibbonToggleButton()
        Me.TB_InternetStream = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RibbonGroupInput = New C1.Win.Ribbon.RibbonGroup()
        Me.CB_InpDevice = New C1.Win.Ribbon.RibbonComboBox()
        Me.RButton_ControlPanelInput = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonSeparator1 = New C1.Win.Ribbon.RibbonSeparator()
        Me.TB_AsioKaart = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RibbonGroupInternet = New C1.Win.Ribbon.RibbonGroup()
        Me.TXT_InternetURL = New C1.Win.Ribbon.RibbonTextBox()
        Me.RibbonTabVolume = New C1.Win.Ribbon.RibbonTab()
        Me.RibbonGroupVolumeIn = New C1.Win.Ribbon.RibbonGroup()
        Me.trackBarCaptureMasterVolume = New C1.Win.Ribbon.RibbonTrackBar()
        Me.labelCurrLevelCapture = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonSeparator2 = New C1.Win.Ribbon.RibbonSeparator()
        Me.NB_VolumeTarget = New C1.Win.Ribbon.RibbonNumericBox()
        Me.NB_VolumeMinLevel = New C1.Win.Ribbon.RibbonNumericBox()
        Me.NB_VolumeVersterking = New C1.Win.Ribbon.RibbonNumericBox()
        Me.TB_VolumeAuto = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RibbonGroupVolumeOut = New C1.Win.Ribbon.RibbonGroup()
        Me.CB_OutDevice = New C1.Win.Ribbon.RibbonComboBox()
        Me.trackBarRenderMasterVolume = New C1.Win.Ribbon.RibbonTrackBar()
        Me.labelCurrLevelRender = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonSeparator3 = New C1.Win.Ribbon.RibbonSeparator()
        Me.TB_OutputMute = New C1.Win.Ribbon.RibbonToggleButton()
        Me.RibbonTabKwaliteit = New C1.Win.Ribbon.RibbonTab()
        Me.RibbonGroupKwaliteit = New C1.Win.Ribbon.RibbonGroup()
        Me.RibbonTextBoxMp3Kwaliteit = New C1.Win.Ribbon.RibbonTextBox()
        Me.RibbonSeparator4 = New C1.Win.Ribbon.RibbonSeparator()
        Me.RibbonButtonSetMp3 = New C1.Win.Ribbon.RibbonButton()
        Me.RibbonTopToolBar1 = New C1.Win.Ribbon.RibbonTopToolBar()
        Me.C1StatusBar1 = New C1.Win.Ribbon.C1StatusBar()
        Me.RibbonLabelStatType = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonSeparator6 = New C1.Win.Ribbon.RibbonSeparator()
        Me.RibbonLabelStatVrijeRuimte = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonSeparator7 = New C1.Win.Ribbon.RibbonSeparator()
        Me.RibbonLabelStatInfo = New C1.Win.Ribbon.RibbonLabel()
        Me.RibbonLabelTestVersion2 = New C1.Win.Ribbon.RibbonLabel()
        Me.Frame1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.PB_RecLight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = """Kies een directory"""
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'lbl_Duration
        '
        Me.lbl_Duration.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_Duration.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Duration.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lbl_Duration.Location = New System.Drawing.Point(469, 274)
        Me.lbl_Duration.Name = "lbl_Duration"
        Me.lbl_Duration.Size = New System.Drawing.Size(139, 39)
        Me.lbl_Duration.TabIndex = 104
        Me.lbl_Duration.Text = "00:00:00"
        '
        'labelVuMeterRight
        '
        Me.labelVuMeterRight.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelVuMeterRight.Location = New System.Drawing.Point(313, 342)
        Me.labelVuMeterRight.Name = "labelVuMeterRight"
        Me.labelVuMeterRight.Size = New System.Drawing.Size(413, 22)
        Me.labelVuMeterRight.TabIndex = 103
        Me.labelVuMeterRight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelVuMeterRight.Visible = False
        '
        'txt_uur
        '
        Me.txt_uur.AcceptsReturn = True
        Me.txt_uur.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txt_uur.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_uur.Enabled = False
        Me.txt_uur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_uur.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_uur.Location = New System.Drawing.Point(240, 48)
        Me.txt_uur.MaxLength = 0
        Me.txt_uur.Name = "txt_uur"
        Me.txt_uur.ReadOnly = True
        Me.txt_uur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_uur.Size = New System.Drawing.Size(41, 23)
        Me.txt_uur.TabIndex = 19
        Me.txt_uur.TabStop = False
        Me.txt_uur.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_dag
        '
        Me.txt_dag.AcceptsReturn = True
        Me.txt_dag.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txt_dag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dag.Enabled = False
        Me.txt_dag.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dag.Location = New System.Drawing.Point(80, 48)
        Me.txt_dag.MaxLength = 0
        Me.txt_dag.Name = "txt_dag"
        Me.txt_dag.ReadOnly = True
        Me.txt_dag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dag.Size = New System.Drawing.Size(112, 23)
        Me.txt_dag.TabIndex = 17
        Me.txt_dag.TabStop = False
        Me.txt_dag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_naam
        '
        Me.txt_naam.AcceptsReturn = True
        Me.txt_naam.BackColor = System.Drawing.SystemColors.ControlLight
        Me.txt_naam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_naam.Enabled = False
        Me.txt_naam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_naam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_naam.Location = New System.Drawing.Point(80, 24)
        Me.txt_naam.MaxLength = 0
        Me.txt_naam.Name = "txt_naam"
        Me.txt_naam.ReadOnly = True
        Me.txt_naam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_naam.Size = New System.Drawing.Size(516, 23)
        Me.txt_naam.TabIndex = 10
        Me.txt_naam.TabStop = False
        '
        'AudioSoundRecorder1
        '
        Me.AudioSoundRecorder1.EncodeAacCustomString = Nothing
        Me.AudioSoundRecorder1.EncodeAacMode = AudioSoundRecorder.enumAacEncodeModes.vbrQuality
        Me.AudioSoundRecorder1.EncodeAacQuality = 0.0!
        Me.AudioSoundRecorder1.EncodeAacWrapInMP4 = False
        Me.AudioSoundRecorder1.EncodeFormatForCdRipping = AudioSoundRecorder.enumEncodingFormats.MP3
        Me.AudioSoundRecorder1.EncodeFormatForExporting = AudioSoundRecorder.enumEncodingFormats.MP3
        Me.AudioSoundRecorder1.EncodeFormatForRecording = AudioSoundRecorder.enumEncodingFormats.MP3
        Me.AudioSoundRecorder1.EncodeMp3ABR = 0
        Me.AudioSoundRecorder1.EncodeMp3CBR = 0
        Me.AudioSoundRecorder1.EncodeMp3CustomString = Nothing
        Me.AudioSoundRecorder1.EncodeMp3Downmix = False
        Me.AudioSoundRecorder1.EncodeMp3Mode = AudioSoundRecorder.enumMp3EncodeModes.presetQuality
        Me.AudioSoundRecorder1.EncodeMp3Presets = AudioSoundRecorder.enumMp3EncodePresets.None
        Me.AudioSoundRecorder1.EncodeOggBitrate = -1
        Me.AudioSoundRecorder1.EncodeOggCustomString = ""
        Me.AudioSoundRecorder1.EncodeOggDownmix = False
        Me.AudioSoundRecorder1.EncodeOggMode = AudioSoundRecorder.enumOggEncodeModes.quality
        Me.AudioSoundRecorder1.EncodeOggQuality = 3.0!
        Me.AudioSoundRecorder1.EncodeOggResampleFreq = -1
        Me.AudioSoundRecorder1.EncodeWmaCBR = -1
        Me.AudioSoundRecorder1.EncodeWmaMode = AudioSoundRecorder.enumWmaEncodeModes.vbr
        Me.AudioSoundRecorder1.EncodeWmaVBRQuality = 100
        Me.AudioSoundRecorder1.Location = New System.Drawing.Point(678, 265)
        Me.AudioSoundRecorder1.Name = "AudioSoundRecorder1"
        Me.AudioSoundRecorder1.SilenceThreshold = CType(0, Short)
        Me.AudioSoundRecorder1.Size = New System.Drawing.Size(48, 48)
        Me.AudioSoundRecorder1.TabIndex = 100
        '
        'lbl_uur
        '
        Me.lbl_uur.AutoSize = True
        Me.lbl_uur.BackColor = System.Drawing.Color.Transparent
        Me.lbl_uur.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_uur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_uur.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lbl_uur.Location = New System.Drawing.Point(200, 48)
        Me.lbl_uur.Name = "lbl_uur"
        Me.lbl_uur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_uur.Size = New System.Drawing.Size(35, 16)
        Me.lbl_uur.TabIndex = 20
        Me.lbl_uur.Text = "Uur:"
        Me.lbl_uur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_dag
        '
        Me.lbl_dag.AutoSize = True
        Me.lbl_dag.BackColor = System.Drawing.Color.Transparent
        Me.lbl_dag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_dag.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dag.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lbl_dag.Location = New System.Drawing.Point(36, 48)
        Me.lbl_dag.Name = "lbl_dag"
        Me.lbl_dag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_dag.Size = New System.Drawing.Size(38, 16)
        Me.lbl_dag.TabIndex = 18
        Me.lbl_dag.Text = "Dag:"
        Me.lbl_dag.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.txt_uur)
        Me.Frame1.Controls.Add(Me.txt_dag)
        Me.Frame1.Controls.Add(Me.txt_naam)
        Me.Frame1.Controls.Add(Me.lbl_uur)
        Me.Frame1.Controls.Add(Me.lbl_dag)
        Me.Frame1.Controls.Add(Me.lbl_Naam)
        Me.Frame1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Frame1.Location = New System.Drawing.Point(12, 174)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(754, 84)
        Me.Frame1.TabIndex = 97
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Huidige File"
        '
        'lbl_Naam
        '
        Me.lbl_Naam.AutoSize = True
        Me.lbl_Naam.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Naam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Naam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Naam.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lbl_Naam.Location = New System.Drawing.Point(6, 24)
        Me.lbl_Naam.Name = "lbl_Naam"
        Me.lbl_Naam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Naam.Size = New System.Drawing.Size(68, 16)
        Me.lbl_Naam.TabIndex = 9
        Me.lbl_Naam.Text = "Filenaam:"
        Me.lbl_Naam.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labelVuMeterLeft
        '
        Me.labelVuMeterLeft.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.labelVuMeterLeft.Location = New System.Drawing.Point(313, 316)
        Me.labelVuMeterLeft.Name = "labelVuMeterLeft"
        Me.labelVuMeterLeft.Size = New System.Drawing.Size(413, 22)
        Me.labelVuMeterLeft.TabIndex = 102
        Me.labelVuMeterLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelVuMeterLeft.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(12, 63)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(81, 32)
        Me.cmdStop.TabIndex = 5
        Me.cmdStop.TabStop = False
        Me.cmdStop.Text = "Stop"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'cmdRecord
        '
        Me.cmdRecord.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecord.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecord.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecord.Location = New System.Drawing.Point(12, 19)
        Me.cmdRecord.Name = "cmdRecord"
        Me.cmdRecord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecord.Size = New System.Drawing.Size(81, 32)
        Me.cmdRecord.TabIndex = 4
        Me.cmdRecord.Text = "Record"
        Me.cmdRecord.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.Transparent
        Me.Frame5.Controls.Add(Me.PB_RecLight)
        Me.Frame5.Controls.Add(Me.cmdStop)
        Me.Frame5.Controls.Add(Me.cmdRecord)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Frame5.Location = New System.Drawing.Point(12, 260)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(260, 104)
        Me.Frame5.TabIndex = 96
        Me.Frame5.TabStop = False
        '
        'PB_RecLight
        '
        Me.PB_RecLight.Image = Global.TelveNor.My.Resources.Resources.RecordOff
        Me.PB_RecLight.Location = New System.Drawing.Point(121, 13)
        Me.PB_RecLight.Name = "PB_RecLight"
        Me.PB_RecLight.Size = New System.Drawing.Size(90, 84)
        Me.PB_RecLight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_RecLight.TabIndex = 107
        Me.PB_RecLight.TabStop = False
        '
        'Nfi
        '
        Me.Nfi.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Nfi.BalloonTipText = "Zalraren Light"
        Me.Nfi.BalloonTipTitle = "Programma gestart"
        Me.Nfi.Icon = CType(resources.GetObject("Nfi.Icon"), System.Drawing.Icon)
        Me.Nfi.Text = "ZalraRen Light"
        Me.Nfi.Visible = True
        '
        'C1Ribbon1
        '
        Me.C1Ribbon1.ApplicationMenuHolder = Me.RibbonApplicationMenu1
        Me.C1Ribbon1.BottomToolBarHolder = Me.RibbonBottomToolBar1
        Me.C1Ribbon1.ConfigToolBarHolder = Me.RibbonConfigToolBar1
        Me.C1Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.C1Ribbon1.Name = "C1Ribbon1"
        Me.C1Ribbon1.QatHolder = Me.RibbonQat1
        Me.C1Ribbon1.Size = New System.Drawing.Size(778, 161)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabSettings)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabSource)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabVolume)
        Me.C1Ribbon1.Tabs.Add(Me.RibbonTabKwaliteit)
        Me.C1Ribbon1.ToolTipSettings.BackColor = System.Drawing.Color.White
        Me.C1Ribbon1.ToolTipSettings.BackgroundGradient = C1.Win.Ribbon.ToolTipGradient.None
        Me.C1Ribbon1.ToolTipSettings.Border = True
        Me.C1Ribbon1.ToolTipSettings.BorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.C1Ribbon1.ToolTipSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.C1Ribbon1.ToolTipSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.C1Ribbon1.ToolTipSettings.InitialDelay = 900
        Me.C1Ribbon1.ToolTipSettings.ReshowDelay = 180
        Me.C1Ribbon1.ToolTipSettings.Shadow = False
        Me.C1Ribbon1.TopToolBarHolder = Me.RibbonTopToolBar1
        '
        'RibbonApplicationMenu1
        '
        Me.RibbonApplicationMenu1.AllowImageScaling = False
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.RibbonButtonExit)
        Me.RibbonApplicationMenu1.BottomPaneItems.Add(Me.RibbonButtonAbout)
        Me.RibbonApplicationMenu1.DropDownWidth = 500
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonUpdate)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonSeparator5)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonErrorLog)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonHistory)
        Me.RibbonApplicationMenu1.LeftPaneItems.Add(Me.RibbonButtonwebsite)
        Me.RibbonApplicationMenu1.Name = "RibbonApplicationMenu1"
        Me.RibbonApplicationMenu1.Text = "File"
        '
        'RibbonButtonExit
        '
        Me.RibbonButtonExit.IconSet.Add(New C1.Framework.C1BitmapIcon("Close1", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 38))
        Me.RibbonButtonExit.IconSet.Add(New C1.Framework.C1BitmapIcon("Close1", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 74))
        Me.RibbonButtonExit.IconSet.Add(New C1.Framework.C1BitmapIcon("Close1", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 74))
        Me.RibbonButtonExit.Name = "RibbonButtonExit"
        Me.RibbonButtonExit.Text = "Exit"
        '
        'RibbonButtonAbout
        '
        Me.RibbonButtonAbout.IconSet.Add(New C1.Framework.C1BitmapIcon("Info2", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 224))
        Me.RibbonButtonAbout.IconSet.Add(New C1.Framework.C1BitmapIcon("Info2", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 224))
        Me.RibbonButtonAbout.IconSet.Add(New C1.Framework.C1BitmapIcon("Info2", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 141))
        Me.RibbonButtonAbout.Name = "RibbonButtonAbout"
        Me.RibbonButtonAbout.Text = "About"
        '
        'RibbonButtonUpdate
        '
        Me.RibbonButtonUpdate.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 272))
        Me.RibbonButtonUpdate.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 405))
        Me.RibbonButtonUpdate.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 405))
        Me.RibbonButtonUpdate.Name = "RibbonButtonUpdate"
        Me.RibbonButtonUpdate.Text = "Controleer op Update"
        '
        'RibbonSeparator5
        '
        Me.RibbonSeparator5.Name = "RibbonSeparator5"
        '
        'RibbonButtonErrorLog
        '
        Me.RibbonButtonErrorLog.IconSet.Add(New C1.Framework.C1BitmapIcon("Script1", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 267))
        Me.RibbonButtonErrorLog.IconSet.Add(New C1.Framework.C1BitmapIcon("Script1", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 400))
        Me.RibbonButtonErrorLog.IconSet.Add(New C1.Framework.C1BitmapIcon("Script1", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 400))
        Me.RibbonButtonErrorLog.Name = "RibbonButtonErrorLog"
        Me.RibbonButtonErrorLog.Text = "Error Log bekijken"
        '
        'RibbonButtonHistory
        '
        Me.RibbonButtonHistory.IconSet.Add(New C1.Framework.C1BitmapIcon("History", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 134))
        Me.RibbonButtonHistory.IconSet.Add(New C1.Framework.C1BitmapIcon("History", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 212))
        Me.RibbonButtonHistory.IconSet.Add(New C1.Framework.C1BitmapIcon("History", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 212))
        Me.RibbonButtonHistory.Name = "RibbonButtonHistory"
        Me.RibbonButtonHistory.Text = "History"
        '
        'RibbonButtonwebsite
        '
        Me.RibbonButtonwebsite.IconSet.Add(New C1.Framework.C1BitmapIcon("WebGlobe", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 344))
        Me.RibbonButtonwebsite.IconSet.Add(New C1.Framework.C1BitmapIcon("WebGlobe", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 495))
        Me.RibbonButtonwebsite.IconSet.Add(New C1.Framework.C1BitmapIcon("WebGlobe", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 495))
        Me.RibbonButtonwebsite.Name = "RibbonButtonwebsite"
        Me.RibbonButtonwebsite.Text = "Website"
        '
        'RibbonBottomToolBar1
        '
        Me.RibbonBottomToolBar1.Name = "RibbonBottomToolBar1"
        '
        'RibbonConfigToolBar1
        '
        Me.RibbonConfigToolBar1.Items.Add(Me.RibbonLabelNewVersion)
        Me.RibbonConfigToolBar1.Items.Add(Me.RibbonLabelVersion)
        Me.RibbonConfigToolBar1.Items.Add(Me.RibbonButtonMinimize)
        Me.RibbonConfigToolBar1.Name = "RibbonConfigToolBar1"
        '
        'RibbonLabelNewVersion
        '
        Me.RibbonLabelNewVersion.IconSet.Add(New C1.Framework.C1BitmapIcon("SchHighImportance", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 383))
        Me.RibbonLabelNewVersion.IconSet.Add(New C1.Framework.C1BitmapIcon("SchHighImportance", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 252))
        Me.RibbonLabelNewVersion.IconSet.Add(New C1.Framework.C1BitmapIcon("SchHighImportance", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 383))
        Me.RibbonLabelNewVersion.Name = "RibbonLabelNewVersion"
        Me.RibbonLabelNewVersion.Text = "Nieuwe Versie beschikbaar"
        '
        'RibbonLabelVersion
        '
        Me.RibbonLabelVersion.Name = "RibbonLabelVersion"
        Me.RibbonLabelVersion.Text = "Versie"
        '
        'RibbonButtonMinimize
        '
        Me.RibbonButtonMinimize.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, CType(resources.GetObject("RibbonButtonMinimize.IconSet"), System.Drawing.Image)))
        Me.RibbonButtonMinimize.Name = "RibbonButtonMinimize"
        Me.RibbonButtonMinimize.Visible = False
        '
        'RibbonQat1
        '
        Me.RibbonQat1.ItemLinks.Add(Me.RibbonButtonUpdate)
        Me.RibbonQat1.MenuVisible = False
        Me.RibbonQat1.Name = "RibbonQat1"
        '
        'RibbonTabSettings
        '
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroupOptiesOpname)
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroupBewaar)
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroupOpslag)
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroupPlanning)
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroupLicentie)
        Me.RibbonTabSettings.Groups.Add(Me.RibbonGroup2)
        Me.RibbonTabSettings.Name = "RibbonTabSettings"
        Me.RibbonTabSettings.Text = "Settings"
        '
        'RibbonGroupOptiesOpname
        '
        Me.RibbonGroupOptiesOpname.Items.Add(Me.RB_Autostart)
        Me.RibbonGroupOptiesOpname.Name = "RibbonGroupOptiesOpname"
        Me.RibbonGroupOptiesOpname.Text = "Opties"
        '
        'RB_Autostart
        '
        Me.RB_Autostart.Description = "Automatisch Starten met Opname "
        Me.RB_Autostart.IconSet.Add(New C1.Framework.C1BitmapIcon("Start2", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 439))
        Me.RB_Autostart.IconSet.Add(New C1.Framework.C1BitmapIcon("Start2", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 439))
        Me.RB_Autostart.IconSet.Add(New C1.Framework.C1BitmapIcon("Start2", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 301))
        Me.RB_Autostart.Name = "RB_Autostart"
        Me.RB_Autostart.Text = "Opname Auto Start"
        '
        'RibbonGroupBewaar
        '
        Me.RibbonGroupBewaar.Items.Add(Me.RBT_BewaarInUse)
        Me.RibbonGroupBewaar.Items.Add(Me.RNB_Bewaar)
        Me.RibbonGroupBewaar.Name = "RibbonGroupBewaar"
        Me.RibbonGroupBewaar.Text = "Bewaartijd in Dagen"
        '
        'RBT_BewaarInUse
        '
        Me.RBT_BewaarInUse.IconSet.Add(New C1.Framework.C1FontIcon("Discard", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, ChrW(&HE107), New System.Drawing.Font("Segoe UI Symbol", 10.0!)))
        Me.RBT_BewaarInUse.IconSet.Add(New C1.Framework.C1FontIcon("Discard", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, ChrW(&HE107), New System.Drawing.Font("Segoe UI Symbol", 12.5!)))
        Me.RBT_BewaarInUse.IconSet.Add(New C1.Framework.C1FontIcon("Discard", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, ChrW(&HE107), New System.Drawing.Font("Segoe UI Symbol", 19.5!)))
        Me.RBT_BewaarInUse.Name = "RBT_BewaarInUse"
        Me.RBT_BewaarInUse.Text = "Verwijder Files na"
        Me.RBT_BewaarInUse.ToolTip = "Uitschakelen bewaartijd"
        '
        'RNB_Bewaar
        '
        Me.RNB_Bewaar.Label = "Bewaartijd"
        Me.RNB_Bewaar.LabelWidth = 60
        Me.RNB_Bewaar.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.RNB_Bewaar.Name = "RNB_Bewaar"
        Me.RNB_Bewaar.TextAreaWidth = 30
        Me.RNB_Bewaar.Value = Global.TelveNor.My.MySettings.Default.Bewaartijd
        '
        'RibbonGroupOpslag
        '
        Me.RibbonGroupOpslag.Items.Add(Me.RB_Dir)
        Me.RibbonGroupOpslag.Items.Add(Me.LBL_Logdir)
        Me.RibbonGroupOpslag.Name = "RibbonGroupOpslag"
        Me.RibbonGroupOpslag.Text = "Opslag Locaties"
        '
        'RB_Dir
        '
        Me.RB_Dir.IconSet.Add(New C1.Framework.C1BitmapIcon("FolderOpen", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 160))
        Me.RB_Dir.IconSet.Add(New C1.Framework.C1BitmapIcon("FolderOpen", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 160))
        Me.RB_Dir.IconSet.Add(New C1.Framework.C1BitmapIcon("FolderOpen", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 94))
        Me.RB_Dir.Name = "RB_Dir"
        Me.RB_Dir.Text = "Log Directory"
        '
        'LBL_Logdir
        '
        Me.LBL_Logdir.Name = "LBL_Logdir"
        Me.LBL_Logdir.Text = Global.TelveNor.My.MySettings.Default.LogDir
        '
        'RibbonGroupPlanning
        '
        Me.RibbonGroupPlanning.Items.Add(Me.RB_Planning)
        Me.RibbonGroupPlanning.Name = "RibbonGroupPlanning"
        Me.RibbonGroupPlanning.Text = "Planning"
        '
        'RB_Planning
        '
        Me.RB_Planning.IconSet.Add(New C1.Framework.C1BitmapIcon("DateAndTime", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 66))
        Me.RB_Planning.IconSet.Add(New C1.Framework.C1BitmapIcon("DateAndTime", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 109))
        Me.RB_Planning.IconSet.Add(New C1.Framework.C1BitmapIcon("DateAndTime", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 109))
        Me.RB_Planning.Name = "RB_Planning"
        Me.RB_Planning.Text = "Opname Planning"
        '
        'RibbonGroupLicentie
        '
        Me.RibbonGroupLicentie.Items.Add(Me.RibbonButtonLicentie2)
        Me.RibbonGroupLicentie.Name = "RibbonGroupLicentie"
        Me.RibbonGroupLicentie.Text = "Licentie"
        '
        'RibbonButtonLicentie2
        '
        Me.RibbonButtonLicentie2.IconSet.Add(New C1.Framework.C1BitmapIcon("KeyProtected", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 154))
        Me.RibbonButtonLicentie2.IconSet.Add(New C1.Framework.C1BitmapIcon("KeyProtected", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 242))
        Me.RibbonButtonLicentie2.IconSet.Add(New C1.Framework.C1BitmapIcon("KeyProtected", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 242))
        Me.RibbonButtonLicentie2.Name = "RibbonButtonLicentie2"
        Me.RibbonButtonLicentie2.Text = "Licentie Invoeren"
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.Items.Add(Me.RibbonButtonUpdate2)
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.Text = "Overige"
        '
        'RibbonButtonUpdate2
        '
        Me.RibbonButtonUpdate2.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 405))
        Me.RibbonButtonUpdate2.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 405))
        Me.RibbonButtonUpdate2.IconSet.Add(New C1.Framework.C1BitmapIcon("SearchWeb", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 272))
        Me.RibbonButtonUpdate2.Name = "RibbonButtonUpdate2"
        Me.RibbonButtonUpdate2.Text = "Controleer op Update"
        '
        'RibbonTabSource
        '
        Me.RibbonTabSource.Groups.Add(Me.RibbonGroup1)
        Me.RibbonTabSource.Groups.Add(Me.RibbonGroupInput)
        Me.RibbonTabSource.Groups.Add(Me.RibbonGroupInternet)
        Me.RibbonTabSource.Name = "RibbonTabSource"
        Me.RibbonTabSource.Text = "Opname Bron"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.Items.Add(Me.TB_Geluidskaart)
        Me.RibbonGroup1.Items.Add(Me.TB_InternetStream)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.Text = "Group"
        '
        'TB_Geluidskaart
        '
        Me.TB_Geluidskaart.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_Geluidskaart.IconSet"), System.Drawing.Image)))
        Me.TB_Geluidskaart.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_Geluidskaart.IconSet1"), System.Drawing.Image)))
        Me.TB_Geluidskaart.Name = "TB_Geluidskaart"
        Me.TB_Geluidskaart.Pressed = True
        Me.TB_Geluidskaart.Text = "Geluidskaart"
        Me.TB_Geluidskaart.ToggleGroupName = "OpnameBron"
        Me.TB_Geluidskaart.ToolTip = "Opname vanaf een geluidskaart"
        '
        'TB_InternetStream
        '
        Me.TB_InternetStream.Enabled = False
        Me.TB_InternetStream.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_InternetStream.IconSet"), System.Drawing.Image)))
        Me.TB_InternetStream.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_InternetStream.IconSet1"), System.Drawing.Image)))
        Me.TB_InternetStream.Name = "TB_InternetStream"
        Me.TB_InternetStream.Text = "Internet stream"
        Me.TB_InternetStream.ToggleGroupName = "OpnameBron"
        Me.TB_InternetStream.ToolTip = "Opname van een internet stream"
        '
        'RibbonGroupInput
        '
        Me.RibbonGroupInput.Items.Add(Me.CB_InpDevice)
        Me.RibbonGroupInput.Items.Add(Me.RButton_ControlPanelInput)
        Me.RibbonGroupInput.Items.Add(Me.RibbonSeparator1)
        Me.RibbonGroupInput.Items.Add(Me.TB_AsioKaart)
        Me.RibbonGroupInput.Name = "RibbonGroupInput"
        Me.RibbonGroupInput.Text = "Geluidskaart"
        '
        'CB_InpDevice
        '
        Me.CB_InpDevice.Label = "Input"
        Me.CB_InpDevice.MaxLength = 400
        Me.CB_InpDevice.Name = "CB_InpDevice"
        Me.CB_InpDevice.TextAreaWidth = 220
        '
        'RButton_ControlPanelInput
        '
        Me.RButton_ControlPanelInput.IconSet.Add(New C1.Framework.C1BitmapIcon("Computer", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 51))
        Me.RButton_ControlPanelInput.IconSet.Add(New C1.Framework.C1BitmapIcon("Computer", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 91))
        Me.RButton_ControlPanelInput.IconSet.Add(New C1.Framework.C1BitmapIcon("Computer", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 91))
        Me.RButton_ControlPanelInput.Name = "RButton_ControlPanelInput"
        Me.RButton_ControlPanelInput.Text = "Open Control panel for Capture Devices "
        '
        'RibbonSeparator1
        '
        Me.RibbonSeparator1.Name = "RibbonSeparator1"
        '
        'TB_AsioKaart
        '
        Me.TB_AsioKaart.CanBeAddedToQat = False
        Me.TB_AsioKaart.CanDepress = False
        Me.TB_AsioKaart.Enabled = False
        Me.TB_AsioKaart.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_AsioKaart.IconSet"), System.Drawing.Image)))
        Me.TB_AsioKaart.IconSet.Add(New C1.Framework.C1BitmapIcon(Nothing, New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, CType(resources.GetObject("TB_AsioKaart.IconSet1"), System.Drawing.Image)))
        Me.TB_AsioKaart.Name = "TB_AsioKaart"
        Me.TB_AsioKaart.Text = "Asio Kaart"
        '
        'RibbonGroupInternet
        '
        Me.RibbonGroupInternet.Enabled = False
        Me.RibbonGroupInternet.Items.Add(Me.TXT_InternetURL)
        Me.RibbonGroupInternet.Name = "RibbonGroupInternet"
        Me.RibbonGroupInternet.Text = "Internet"
        '
        'TXT_InternetURL
        '
        Me.TXT_InternetURL.Label = "URL"
        Me.TXT_InternetURL.Name = "TXT_InternetURL"
        Me.TXT_InternetURL.TextAreaWidth = 240
        Me.TXT_InternetURL.ToolTip = "Internetadres van het station"
        '
        'RibbonTabVolume
        '
        Me.RibbonTabVolume.Groups.Add(Me.RibbonGroupVolumeIn)
        Me.RibbonTabVolume.Groups.Add(Me.RibbonGroupVolumeOut)
        Me.RibbonTabVolume.Name = "RibbonTabVolume"
        Me.RibbonTabVolume.Text = "Volume"
        '
        'RibbonGroupVolumeIn
        '
        Me.RibbonGroupVolumeIn.Items.Add(Me.trackBarCaptureMasterVolume)
        Me.RibbonGroupVolumeIn.Items.Add(Me.labelCurrLevelCapture)
        Me.RibbonGroupVolumeIn.Items.Add(Me.RibbonSeparator2)
        Me.RibbonGroupVolumeIn.Items.Add(Me.NB_VolumeTarget)
        Me.RibbonGroupVolumeIn.Items.Add(Me.NB_VolumeMinLevel)
        Me.RibbonGroupVolumeIn.Items.Add(Me.NB_VolumeVersterking)
        Me.RibbonGroupVolumeIn.Items.Add(Me.TB_VolumeAuto)
        Me.RibbonGroupVolumeIn.Name = "RibbonGroupVolumeIn"
        Me.RibbonGroupVolumeIn.Text = "Volume Input"
        '
        'trackBarCaptureMasterVolume
        '
        Me.trackBarCaptureMasterVolume.Name = "trackBarCaptureMasterVolume"
        Me.trackBarCaptureMasterVolume.Width = 220
        '
        'labelCurrLevelCapture
        '
        Me.labelCurrLevelCapture.Name = "labelCurrLevelCapture"
        Me.labelCurrLevelCapture.Text = "Huidig Volume: -"
        '
        'RibbonSeparator2
        '
        Me.RibbonSeparator2.Name = "RibbonSeparator2"
        '
        'NB_VolumeTarget
        '
        Me.NB_VolumeTarget.Label = "Target Volume"
        Me.NB_VolumeTarget.LabelWidth = 90
        Me.NB_VolumeTarget.Name = "NB_VolumeTarget"
        Me.NB_VolumeTarget.TextAreaWidth = 30
        Me.NB_VolumeTarget.Value = Global.TelveNor.My.MySettings.Default.Rec_LevelTarget
        '
        'NB_VolumeMinLevel
        '
        Me.NB_VolumeMinLevel.Label = "Min Niveau"
        Me.NB_VolumeMinLevel.LabelWidth = 90
        Me.NB_VolumeMinLevel.Name = "NB_VolumeMinLevel"
        Me.NB_VolumeMinLevel.TextAreaWidth = 30
        Me.NB_VolumeMinLevel.Value = Global.TelveNor.My.MySettings.Default.Rec_LevelLow
        '
        'NB_VolumeVersterking
        '
        Me.NB_VolumeVersterking.Label = "Versterking"
        Me.NB_VolumeVersterking.LabelWidth = 90
        Me.NB_VolumeVersterking.Name = "NB_VolumeVersterking"
        Me.NB_VolumeVersterking.TextAreaWidth = 30
        Me.NB_VolumeVersterking.Value = Global.TelveNor.My.MySettings.Default.Versterking
        '
        'TB_VolumeAuto
        '
        Me.TB_VolumeAuto.IconSet.Add(New C1.Framework.C1BitmapIcon("Sound", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 432))
        Me.TB_VolumeAuto.IconSet.Add(New C1.Framework.C1BitmapIcon("Sound", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 432))
        Me.TB_VolumeAuto.IconSet.Add(New C1.Framework.C1BitmapIcon("Sound", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 295))
        Me.TB_VolumeAuto.Name = "TB_VolumeAuto"
        Me.TB_VolumeAuto.PressedIconSet.Add(New C1.Framework.C1BitmapIcon("CompleteOK1", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 87))
        Me.TB_VolumeAuto.PressedIconSet.Add(New C1.Framework.C1BitmapIcon("CompleteOK1", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 87))
        Me.TB_VolumeAuto.PressedIconSet.Add(New C1.Framework.C1BitmapIcon("CompleteOK1", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 48))
        Me.TB_VolumeAuto.Text = "Auto Volume"
        Me.TB_VolumeAuto.ToolTip = "Volume Automatisch bijsturen"
        '
        'RibbonGroupVolumeOut
        '
        Me.RibbonGroupVolumeOut.Items.Add(Me.CB_OutDevice)
        Me.RibbonGroupVolumeOut.Items.Add(Me.trackBarRenderMasterVolume)
        Me.RibbonGroupVolumeOut.Items.Add(Me.labelCurrLevelRender)
        Me.RibbonGroupVolumeOut.Items.Add(Me.RibbonSeparator3)
        Me.RibbonGroupVolumeOut.Items.Add(Me.TB_OutputMute)
        Me.RibbonGroupVolumeOut.Name = "RibbonGroupVolumeOut"
        Me.RibbonGroupVolumeOut.Text = "Volume Output"
        '
        'CB_OutDevice
        '
        Me.CB_OutDevice.Label = "Output"
        Me.CB_OutDevice.Name = "CB_OutDevice"
        Me.CB_OutDevice.TextAreaWidth = 220
        '
        'trackBarRenderMasterVolume
        '
        Me.trackBarRenderMasterVolume.Name = "trackBarRenderMasterVolume"
        Me.trackBarRenderMasterVolume.Width = 270
        '
        'labelCurrLevelRender
        '
        Me.labelCurrLevelRender.Name = "labelCurrLevelRender"
        Me.labelCurrLevelRender.Text = "Huidig Volume: -"
        '
        'RibbonSeparator3
        '
        Me.RibbonSeparator3.Name = "RibbonSeparator3"
        '
        'TB_OutputMute
        '
        Me.TB_OutputMute.IconSet.Add(New C1.Framework.C1BitmapIcon("None", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 280))
        Me.TB_OutputMute.IconSet.Add(New C1.Framework.C1BitmapIcon("None", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 280))
        Me.TB_OutputMute.IconSet.Add(New C1.Framework.C1BitmapIcon("None", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 179))
        Me.TB_OutputMute.Name = "TB_OutputMute"
        Me.TB_OutputMute.Text = "Mute"
        '
        'RibbonTabKwaliteit
        '
        Me.RibbonTabKwaliteit.Groups.Add(Me.RibbonGroupKwaliteit)
        Me.RibbonTabKwaliteit.Name = "RibbonTabKwaliteit"
        Me.RibbonTabKwaliteit.Text = "Kwaliteit && Format"
        Me.RibbonTabKwaliteit.ToolTip = "Opname Format & Kwaliteit instellen"
        '
        'RibbonGroupKwaliteit
        '
        Me.RibbonGroupKwaliteit.Items.Add(Me.RibbonTextBoxMp3Kwaliteit)
        Me.RibbonGroupKwaliteit.Items.Add(Me.RibbonSeparator4)
        Me.RibbonGroupKwaliteit.Items.Add(Me.RibbonButtonSetMp3)
        Me.RibbonGroupKwaliteit.Name = "RibbonGroupKwaliteit"
        Me.RibbonGroupKwaliteit.Text = "MP3 Kwaliteit"
        '
        'RibbonTextBoxMp3Kwaliteit
        '
        Me.RibbonTextBoxMp3Kwaliteit.LabelWidth = 80
        Me.RibbonTextBoxMp3Kwaliteit.Name = "RibbonTextBoxMp3Kwaliteit"
        Me.RibbonTextBoxMp3Kwaliteit.ReadOnly = True
        Me.RibbonTextBoxMp3Kwaliteit.TextAreaWidth = 415
        '
        'RibbonSeparator4
        '
        Me.RibbonSeparator4.Name = "RibbonSeparator4"
        '
        'RibbonButtonSetMp3
        '
        Me.RibbonButtonSetMp3.IconSet.Add(New C1.Framework.C1BitmapIcon("Settings", New System.Drawing.Size(32, 32), System.Drawing.Color.Transparent, "Preset_LargeImages", 280))
        Me.RibbonButtonSetMp3.IconSet.Add(New C1.Framework.C1BitmapIcon("Settings", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 413))
        Me.RibbonButtonSetMp3.IconSet.Add(New C1.Framework.C1BitmapIcon("Settings", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 413))
        Me.RibbonButtonSetMp3.Name = "RibbonButtonSetMp3"
        Me.RibbonButtonSetMp3.Text = "Mp3 Instellen"
        Me.RibbonButtonSetMp3.TextImageRelation = C1.Win.Ribbon.TextImageRelation.ImageAboveText
        '
        'RibbonTopToolBar1
        '
        Me.RibbonTopToolBar1.Name = "RibbonTopToolBar1"
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelStatType)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonSeparator6)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelStatVrijeRuimte)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonSeparator7)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabelStatInfo)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 381)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabelTestVersion2)
        Me.C1StatusBar1.Size = New System.Drawing.Size(778, 22)
        Me.C1StatusBar1.ToolTipSettings.BackColor = System.Drawing.Color.White
        Me.C1StatusBar1.ToolTipSettings.BackgroundGradient = C1.Win.Ribbon.ToolTipGradient.None
        Me.C1StatusBar1.ToolTipSettings.Border = True
        Me.C1StatusBar1.ToolTipSettings.BorderColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.C1StatusBar1.ToolTipSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.C1StatusBar1.ToolTipSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.C1StatusBar1.ToolTipSettings.InitialDelay = 900
        Me.C1StatusBar1.ToolTipSettings.ReshowDelay = 180
        Me.C1StatusBar1.ToolTipSettings.Shadow = False
        '
        'RibbonLabelStatType
        '
        Me.RibbonLabelStatType.Name = "RibbonLabelStatType"
        Me.RibbonLabelStatType.Text = "ZalraRen Light"
        '
        'RibbonSeparator6
        '
        Me.RibbonSeparator6.Name = "RibbonSeparator6"
        '
        'RibbonLabelStatVrijeRuimte
        '
        Me.RibbonLabelStatVrijeRuimte.Name = "RibbonLabelStatVrijeRuimte"
        Me.RibbonLabelStatVrijeRuimte.Text = "Vrije Ruimte"
        '
        'RibbonSeparator7
        '
        Me.RibbonSeparator7.Name = "RibbonSeparator7"
        '
        'RibbonLabelStatInfo
        '
        Me.RibbonLabelStatInfo.Name = "RibbonLabelStatInfo"
        Me.RibbonLabelStatInfo.Text = "Info"
        '
        'RibbonLabelTestVersion2
        '
        Me.RibbonLabelTestVersion2.IconSet.Add(New C1.Framework.C1BitmapIcon("TraceError", New System.Drawing.Size(20, 20), System.Drawing.Color.Transparent, "Preset_MediumImages", 470))
        Me.RibbonLabelTestVersion2.IconSet.Add(New C1.Framework.C1BitmapIcon("TraceError", New System.Drawing.Size(16, 16), System.Drawing.Color.Transparent, "Preset_SmallImages", 470))
        Me.RibbonLabelTestVersion2.Name = "RibbonLabelTestVersion2"
        Me.RibbonLabelTestVersion2.Text = "Test versie"
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(778, 403)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.Controls.Add(Me.C1Ribbon1)
        Me.Controls.Add(Me.lbl_Duration)
        Me.Controls.Add(Me.labelVuMeterRight)
        Me.Controls.Add(Me.AudioSoundRecorder1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.labelVuMeterLeft)
        Me.Controls.Add(Me.Frame5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radio On Air Recorder Light"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        CType(Me.PB_RecLight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
