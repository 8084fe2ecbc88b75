' Records sound input to hourly MP3 files from the main form, driven by a per-day, per-hour
' schedule. On load, it copies saved settings into the shared Settings2 object, creates the VU
' meters, checks the licence code in a loop and can start recording automatically. CmdRecord_Click
' and Timer1_Tick both call OpnameInfo. OpnameInfo decides whether the current hour is recorded,
' builds the hour-stamped file name and deletes old MP3 files; StartRecord then sets up the
' encoder and starts capture, and StopRecord and CmdStop_Click end it. Settings2.flgRecord, Rec
' and Uur are the shared state that tells the timer whether a session runs and which hour it
' belongs to.
Imports System.IO
Imports TelveNor.ALgemeen
Imports System.Threading
Imports log4net
Imports log4net.Config

Imports C1.Win.Ribbon


Partial Public Class Frm_Main
    Inherits C1.Win.Ribbon.C1RibbonForm

    '
    ' handles of VU-Meter's
    '
    '
    ' our record / progress status
    '

    Private Sub Frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every exception in the load is only logged, so the form stays open in whatever state the
        ' failing step left it.
        Try
            ' The logger is assigned first because every later step, the catch block included,
            ' writes to it.
            Frm_Main.logger = LogManager.GetLogger("TelveNor")
            Frm_Main.logger.Info("frm_Main_Load() - Start")
            '
            ' Init audio sound recording system 
            '
            ' Initialise the audio sound recorder
            Frm_Main.logger.Debug("frm_Main_Load() - Init AudioSoundRecorder")
            ' The recording system is initialised before the VU meter and thread mode are set on
            ' the same control.
            AudioSoundRecorder1.InitRecordingSystem()

            ' This display meter is created with a zero parent handle, unlike the left and right
            ' meters created below under their labels.
            AudioSoundRecorder1.DisplayVUMeter.Create(System.IntPtr.Zero)

            AudioSoundRecorder1.DisplayVUMeter.ColorBands = System.Drawing.Color.Aquamarine


            AudioSoundRecorder1.UseThreadsInSyncMode(True)

            '
            ' Create the VU meter objects with labels as parents....
            ' This allows you to embed native window's in .NET land by using the parent/child
            ' window Win32 APIs. In this sense, we've now embeded Win32 windows in WinForm land!
            '
            ' Parent window could be also any kind of VB.net control, *except* another VU-Meter
            ' control. This including embedded user controls or tabs in a notebook for example.
            ' But this will only work if you can use the container control's handle as a valid
            ' window handle.
            '
            ' If you create two instances of VU-Meter's as above but give these handles of 
            ' different VU-Meter controls, they'll be nested together and you'll see a mess.
            ' But passing the window handle to the picture control's will totally work.
            '
            '
            ' Create VU Meters
            '
            Frm_Main.logger.Debug("frm_Main_Load() - Create VU Meter")

            ' Each meter gets its label as parent window, and the returned handles are kept in
            ' form fields.
            m_hWndVuMeterLeft = CreateVuMeter(labelVuMeterLeft)
            m_hWndVuMeterRight = CreateVuMeter(labelVuMeterRight)

            ' Settings2 is the object the recording methods read, so each saved setting is copied
            ' into it here.
            Settings2.OmroepNaam = My.Settings.OmroepNaam

            ' A blank or whitespace-only saved log directory lets SetLogdir choose one; otherwise
            ' the saved path is used, and OpnameInfo later adds a trailing backslash if it lacks
            ' one.
            If My.Settings.LogDir.Trim = String.Empty Then
                SetLogdir()
            Else
                Settings2.LogDir = My.Settings.LogDir
            End If
            Frm_Main.logger.Info("frm_Main_Load() - Logdir:  " & Settings2.LogDir)
            '
            'Haal versie nummer op
            '
            RibbonLabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
            RibbonLabelNewVersion.Visible = False
            ' Vrije_RuimteHD runs here and again after each StartRecord.
            Vrije_RuimteHD()
            '
            '
            RB_Autostart.Pressed = My.Settings.Autostart
            TB_VolumeAuto.Pressed = My.Settings.AutoGain
            RNB_Bewaar.Value = My.Settings.Bewaartijd
            RBT_BewaarInUse.Pressed = My.Settings.BewaarNotInUse
            ' BewaarNotInUse works inversely: when set, the retention box is disabled, and
            ' OpnameInfo skips deleting old files because it tests RNB_Bewaar.Enabled.
            RNB_Bewaar.Enabled = Not My.Settings.BewaarNotInUse
            If RNB_Bewaar.Enabled Then
                RBT_BewaarInUse.Text = "Verwijder Files na"
            Else
                RBT_BewaarInUse.Text = "Verwijder Files uitgeschakeld"
            End If
            ' A False result from EnumCoreAudioDevices is treated as an unsupported Windows
            ' version, and the form is closed.
            If Not EnumCoreAudioDevices() Then
                MessageBox.Show("Zalraren Light draait alleen op Windows Vista of hoger: Het programma wordt nu afgesloten")
                Frm_Main.logger.Info("frm_Main_Load() - EnumCoreAudioDeveices Geen geschikte windows versie ")
                MyBase.Close()
            End If
            '
            ' Set our input device and channel global variables from the settings
            '
            m_nCurrInputDevice = CShort(My.Settings.InputDevice)
            ' Device and channel are held as Short because every recorder call in StartRecord
            ' passes them through CShort.
            m_nCurrInputChannel = CShort(My.Settings.InputChannel)


            Frm_Main.logger.Debug("frm_Main_Load() - Set InputDevice: " & CStr(m_nCurrInputDevice))
            Frm_Main.logger.Debug("frm_Main_Load() - Set InputChannel: " & CStr(m_nCurrInputChannel))

            ' These three levels are passed to GetAutoGainControllerSettings in StartRecord.
            Settings2.Rec_Level = Convert.ToInt16(My.Settings.Rec_LevelTarget)
            Settings2.RecLevelLow = Convert.ToInt16(My.Settings.Rec_LevelLow)

            Settings2.Versterking = Convert.ToInt16(My.Settings.Versterking)

            ' MP3Type picks the encode mode in StartRecord: 0 preset, 1 CBR, 2 ABR, 3 custom
            ' command string.
            Settings2.MP3Type = My.Settings.MP3Type
            Settings2.MP3FreqFormat = My.Settings.FreqFormat
            Settings2.Mp3CBRBitrate = My.Settings.Mp3CBRBitrate
            Settings2.Mp3AbrBitrate = My.Settings.Mp3AbrBitrate
            Settings2.MP3Preset = My.Settings.Mp3Preset
            Settings2.MP3Command = My.Settings.Mp3Command

            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 Format: " & CStr(Settings2.MP3Type))
            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 freq: " & CStr(Settings2.MP3FreqFormat))
            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 CBR: " & CStr(Settings2.Mp3CBRBitrate))
            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 ABR: " & CStr(Settings2.Mp3AbrBitrate))
            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 Preset: " & CStr(Settings2.MP3Preset))
            Frm_Main.logger.Debug("frm_Main_Load() - Mp3 Command: " & Settings2.MP3Command)

            LoadMp3Format()
            '
            ' read out the day config file
            '
            Settings2.N_Zondag = My.Settings.Zondag
            Settings2.N_Maandag = My.Settings.Maandag
            Settings2.N_Dinsdag = My.Settings.Dinsdag
            Settings2.N_Woensdag = My.Settings.Woensdag
            Settings2.N_Donderdag = My.Settings.Donderdag
            Settings2.N_Vrijdag = My.Settings.Vrijdag
            Settings2.N_Zaterdag = My.Settings.Zaterdag
            Frm_Main.logger.Debug("frm_Main_Load() - Dagen geladen")
            '
            'Controleer Licentie
            '
            Do
                ' A blank stored code is replaced by the result of ALgemeen.Encryption and saved,
                ' so later starts read it back.
                If My.Settings.LicentieCode.Trim = String.Empty Then
                    Licentie_Code = ALgemeen.Encryption
                    Frm_Main.logger.Debug("frm_Main_CheckLicentie() - Licentiecode " & Licentie_Code)

                    My.Settings.LicentieCode = Licentie_Code
                    My.Settings.Save()
                Else
                    Licentie_Code = My.Settings.LicentieCode
                    ' A stored code shorter than 10 characters is regenerated and saved the same
                    ' way.
                    If Licentie_Code.Length < 10 Then
                        Licentie_Code = ALgemeen.Encryption

                        Frm_Main.logger.Debug("frm_Main_CheckLicentie() - Licentiecode " & Licentie_Code)

                        My.Settings.LicentieCode = Licentie_Code
                        My.Settings.Save()
                    End If
                End If
                Frm_Main.logger.Debug("frm_Main_CheckLicentie() - Licentiecode " & Licentie_Code)

                Temp_Licentie = ALgemeen.Decryption(Licentie_Code)

                ' Evaluation mode is on when "True" is found in the decrypted text at any index
                ' above zero.
                Licentie_Evaluatie = (Temp_Licentie.IndexOf("True") > 0)
                ' The date is built from three fixed slices of the decrypted text (characters 8 to
                ' 11, 5 to 6 and 2 to 3) joined by ", " and parsed in the current culture; a parse
                ' failure throws into the outer catch and skips the rest of the load.
                Dim dLicentie_Datum As DateTime = System.DateTime.Parse(Temp_Licentie.Substring(8, 4) & ", " & Temp_Licentie.Substring(5, 2) & ", " & Temp_Licentie.Substring(2, 2))

                Licentie_Datum = dLicentie_Datum
                Dim Licentie_txt As String

                If Licentie_Evaluatie Then
                    ' Whole days since the licence date; a date 10 days ago gives 10, which leaves
                    ' 30 - 10 = 20 days.
                    Dim lDagen As Integer = Today.Subtract(Licentie_Datum).Days
                    Frm_Main.logger.Debug("frm_Main_CheckLicentie() - Evaluatie Dagen " & CStr(lDagen))

                    ' After 30 days, Yes opens the licence dialog and checks again, and No exits
                    ' the application.
                    If lDagen > 30 Then
                        Licentie_txt = "Uw evaluatieperiode van 30 dagen is verstreken" & vbCrLf & "Wilt u een nieuw Serienummer ingeven?"
                        Licentie_txt &= vbCrLf & "of stuur een email naar support@recorder.example"
                        Frm_Main.logger.Info(Licentie_txt)
                        Dim dRes As Boolean = (MessageBox.Show(Licentie_txt, "Zalraren Light", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes)
                        If dRes Then
                            Dim frmLicentie As New Frm_Licentie
                            frmLicentie.ShowDialog(Me)
                            Continue Do
                        Else
                            Frm_Main.logger.Info("Gestopt door einde evaluatie periode")
                            Application.Exit()
                        End If

                    ElseIf lDagen < 0 Then
                        ' A licence date in the future clears the stored code, so the next pass
                        ' generates a new one.
                        Frm_Main.logger.Info("Evaluatie periode negatieve dagen Reset")
                        My.Settings.LicentieCode = String.Empty
                        My.Settings.Save()
                        Continue Do
                    Else
                        ' From 0 to 30 days the remaining count 30 - lDagen goes to the status
                        ' label and a message box.
                        RibbonLabelStatInfo.Text = CStr(30 - lDagen) & " dagen voor deze Evaluatie"
                        Licentie_txt = "U heeft nog: " & CStr(30 - lDagen) & " dagen voor deze Evaluatie versie van ZalraRen Light"
                        MessageBox.Show(Licentie_txt, "ZalraRen Light", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Frm_Main.logger.Info(Licentie_txt)
                    End If
                End If
                ' The first two decrypted characters must be "RL" or "RR"; any other prefix clears
                ' the code so the next pass regenerates it.
                Dim licentieCheck As String = Temp_Licentie.Substring(0, 2)

                If licentieCheck <> "RL" And licentieCheck <> "RR" Then
                    Licentie_txt = "U heeft een verkeerd Licentienr ingevoerd voor ZalraRen "
                    MessageBox.Show(Licentie_txt, "ZalraRen Light", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Frm_Main.logger.Info(Licentie_txt)
                    My.Settings.LicentieCode = String.Empty
                    My.Settings.Save()
                    Continue Do
                End If
                Exit Do
            Loop
            '
            ' Licentie Controle EV
            '
            RibbonLabelTestVersion2.Visible = Licentie_Evaluatie

            '
            ' Check Update
            '
            ControleerUpdate(False)

            '
            '
            Settings2.Rec = False
            ' The form is shown before the modal splash so the splash has a visible owner, and
            ' autostart waits until the splash is closed.
            Me.Show()
            Me.Frm_splash.ShowDialog(Me)

            If RB_Autostart.Pressed Then
                ' Autostart runs the same path as a click on the record button.
                Me.CmdRecord_Click(Me.cmdRecord, New System.EventArgs())
            End If

        Catch ex As Exception
            logger.Error("frm_Main-load() " & ex.Message)
        Finally
            Frm_Main.logger.Info("frm_Main_Load() Closed - Stop")
        End Try

    End Sub

    ''' <summary>
    ''' Starts the schedule check and, when the current hour is scheduled, recording, then hands
    ''' control to Timer1 for the following hours.
    ''' </summary>
    Private Sub CmdRecord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRecord.Click

        Try
            'Stop timer
            logger.Debug("Frm_Main-CmdRecord_Click()")

            ' The timer is halted because OpnameInfo can show message boxes and dialogs, during
            ' which a tick could otherwise run the same logic.
            Me.Timer1.Enabled = False

            If OpnameInfo() = True Then
                logger.Debug("Frm_Main-CmdRecord_Click() OpnameInfo = true")
                StartRecord()
            End If
            ' The timer restarts at one second whether or not recording began, and Timer1_Tick
            ' adjusts the interval from there.
            Timer1.Interval = 1000
            Me.Timer1.Enabled = True
        Catch ex As Exception
            logger.Error("frm_Main-CmdRecord_Click() " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when the current hour is flagged in the day schedule, but sets
    ''' Settings2.Rec to True either way so the timer keeps acting on each hour change.
    ''' </summary>
    Private Function OpnameInfo() As Boolean

        Dim Return_Aufnahme As Boolean = False
        Dim lStart As Integer

        Try

            logger.Debug("Frm_Main-OpnameInfo()")

            Return_Aufnahme = False

            '
            ' Controle evaluatieperiode
            '
            logger.Debug("Frm_Main-OpnameInfo() Controle Evaluatie")
            If Licentie_Evaluatie Then

                ' The same 30-day evaluation check as at load repeats on every hour change, so a
                ' copy left running is caught once the period ends.
                Dim lDagen As Long = Today.Subtract(Licentie_Datum).Days
                logger.Info("Frm_Main-OpnameInfo() Controle Evaluatie Dagen = " & CStr(lDagen))
                If lDagen > 30 Then
                    Dim Licentie_txt As String = "Uw evaluatieperiode van 30 dagen is verstreken" & vbCrLf & "Wilt u een nieuw Serienummer ingeven?"
                    Dim dRes As Boolean = (MessageBox.Show(Licentie_txt, "Zalraren Light", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes)
                    If dRes Then
                        logger.Debug("Licentiescherm laden ivm verstreken testperiode")
                        Dim frmLicentie As New Frm_Licentie
                        frmLicentie.ShowDialog()
                    Else
                        logger.Info("Gestopt door einde evaluatie periode")
                        Application.Exit()
                    End If
                Else
                    RibbonLabelStatInfo.Text = CStr(30 - lDagen) & " dagen voor evaluatie"
                    logger.Info(RibbonLabelStatInfo.Text)
                End If
            Else
                RibbonLabelStatInfo.Text = "Licentie verleend aan " & Settings2.OmroepNaam
            End If

            ' The record button stays disabled until CmdStop_Click enables it again.
            cmdRecord.Enabled = False
            RibbonLabelTestVersion2.Visible = Licentie_Evaluatie

            ' DayOfWeek counts Sunday as 0.
            Settings2.Weekdag = DateAndTime.Now.DayOfWeek

            ' Uur records the hour this decision was made for; Timer1_Tick compares it with the
            ' current hour to detect the next hour.
            Settings2.Uur = DateAndTime.Now.Hour

            lStart = DateAndTime.Now.Hour
            '
            ' Haal Opname/Kwaliteit op uit Instellingen
            '
            logger.Debug("weekdag ophalen")
            Dim KwalNivo_res As Boolean = False

            ' The weekday picks the day string and the hour picks its character; a call on
            ' Wednesday at 09:40 reads N_Woensdag(9).
            Select Case Settings2.Weekdag
                Case DayOfWeek.Sunday
                    KwalNivo_res = (Settings2.N_Zondag(lStart) = "1")
                Case DayOfWeek.Monday
                    KwalNivo_res = (Settings2.N_Maandag(lStart) = "1")
                Case DayOfWeek.Tuesday
                    KwalNivo_res = (Settings2.N_Dinsdag(lStart) = "1")
                Case DayOfWeek.Wednesday
                    KwalNivo_res = (Settings2.N_Woensdag(lStart) = "1")
                Case DayOfWeek.Thursday
                    KwalNivo_res = (Settings2.N_Donderdag(lStart) = "1")
                Case DayOfWeek.Friday
                    KwalNivo_res = (Settings2.N_Vrijdag(lStart) = "1")
                Case DayOfWeek.Saturday
                    KwalNivo_res = (Settings2.N_Zaterdag(lStart) = "1")
            End Select


            logger.Debug("weekdag ophalen = " & CStr(Settings2.Weekdag))
            '
            '
            If KwalNivo_res = True Then
                ' Rec is set in both branches; only Kwaliteit differs, 1 for a recorded hour and 0
                ' for an idle hour, and an idle hour also clears txt_naam.
                Settings2.Rec = True
                Settings2.Kwaliteit = 1

            Else
                Settings2.Kwaliteit = 0
                txt_naam.Text = String.Empty
                Settings2.Rec = True
            End If
            txt_dag.Text = DateAndTime.Now.DayOfWeek.ToString
            txt_uur.Text = DateAndTime.Now.Hour.ToString

            ' An idle hour resets the duration display.
            Select Case Settings2.Kwaliteit
                Case 0
                    lbl_Duration.Text = "00:00:00"
                Case Else
            End Select
            '
            ' Start opname
            ' Opbouw bestandName
            '
            If Settings2.LogDir.EndsWith("\") = False Then
                Settings2.LogDir = Settings2.LogDir & "\"
            End If
            ' The name is stamped to the hour, so a call at 14:20 yields LogDir plus the date and
            ' "_14.mp3"; every session in one hour shares this name, which StartRecord handles by
            ' moving an existing file aside.
            Settings2.PName = Settings2.LogDir & DateAndTime.Now.ToString("yyyy-MM-dd_HH") & ".mp3"
            logger.Info("Programmanaam = " & Settings2.PName)

            If Settings2.Kwaliteit = 0 Then
                ' Yellow marks an idle hour and red a recorded one; StopRecord also sets yellow,
                ' and CmdStop_Click sets green.
                Status = RecLightStatus.statusYellow
                RibbonLabelStatType.Text = String.Empty

                txt_naam.Text = "Geen Opname dit Uur"
                Nfi.BalloonTipTitle = "Geen Opname"
                logger.Info("Geen Opname uur " & CStr(Settings2.Uur))
            Else
                Status = RecLightStatus.statusRed
                txt_naam.Text = Settings2.PName
                Nfi.BalloonTipTitle = "Opname Uur " & txt_uur.Text
                logger.Info(Nfi.BalloonTipTitle)
            End If
            Nfi.BalloonTipText = txt_naam.Text
            Nfi.BalloonTipIcon = ToolTipIcon.Info
            ' The balloon shows for 3000 ms with the file name or the idle-hour text.
            Nfi.ShowBalloonTip(3000)
            '
            ' Opname bepaling
            '
            logger.Debug("Frm_main_OpnameInfo Detect")
            ' The result is the schedule flag alone; the pruning below does not change it.
            Return_Aufnahme = KwalNivo_res
            '
            ' Controleer of er oude files dienen te worden verwijderd
            '
            If Me.RNB_Bewaar.Enabled Then
                ' When retention is enabled, pruning runs on every call, that is at each start and
                ' each hour change.
                Dim ff() As String = Directory.GetFiles(Settings2.LogDir)
                logger.Debug("Controle Verwijder oude files")
                Dim fiName As String
                For Each fiName In ff
                    Dim fi As FileInfo = New FileInfo(fiName)

                    ' The extension is compared in lower case, so ".MP3" and ".mp3~" files are
                    ' handled too.
                    If fi.Extension.ToLower = ".mp3" Or fi.Extension.ToLower = ".mp3~" Then
                        ' A file goes when its creation time plus the retention days falls before
                        ' today's midnight; with 7 days, a file created 8 days ago at 10:00
                        ' expires yesterday and is deleted, while one created 7 days ago at 10:00
                        ' expires today at 10:00 and is kept.
                        If Date.Compare(fi.CreationTime.AddDays(My.Settings.Bewaartijd), DateAndTime.Now.Date) < 0 Then
                            logger.Info("Verwijder oude files : " & fi.FullName)
                            ' Each deletion has its own Try so a locked file does not stop the
                            ' rest of the scan.
                            Try
                                fi.Delete()
                            Catch ex As Exception
                                logger.Error("frm_Main-Delete Old Data " & ex.Message)
                            End Try
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            logger.Error("frm_Main-OpnameInfo " & ex.Message)
        End Try

        ' After an exception this returns whatever was set so far, which is False if the failure
        ' came before the schedule flag was copied.
        Return Return_Aufnahme
    End Function


    ''' <summary>
    ''' While recording, the user must confirm and No leaves everything unchanged; when not
    ''' recording, the prompt is skipped and only the idle state is restored.
    ''' </summary>
    Private Sub CmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        Try
            '
            logger.Info("Cmd_Stop_CLick")

            If Settings2.flgRecord Then
                If MessageBox.Show("Werkelijk stoppen met opnemen?", "ZalraRen Light", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' flgRecord is checked again because the timer can tick while the modal prompt
                    ' is open and may already have stopped recording.
                    If Settings2.flgRecord Then
                        logger.Debug("Cmd_Stop_CLick -Yes pressed")
                        StopRecord()
                        txt_naam.Text = String.Empty
                        txt_dag.Text = String.Empty
                        txt_uur.Text = String.Empty
                        lbl_Duration.Text = "00:00:00"
                    End If
                Else
                    Exit Sub
                End If
            End If

            ' Clearing Rec keeps Timer1_Tick from starting a new session on the next hour change,
            ' and the record button is enabled again.
            Settings2.flgRecord = False
            Status = RecLightStatus.statusGreen
            cmdRecord.Enabled = True
            Settings2.Rec = False
            txt_naam.Text = String.Empty
            txt_dag.Text = String.Empty
            txt_uur.Text = String.Empty
            lbl_Duration.Text = "00:00:00"
            Settings2.Kwaliteit = 0
            Nfi.BalloonTipTitle = "Opname Gestopt"
            Nfi.BalloonTipIcon = ToolTipIcon.Warning
            Nfi.BalloonTipText = "Opname gestopt door gebruiker"
            logger.Info(Nfi.BalloonTipText)
            Nfi.ShowBalloonTip(3000)

        Catch ex As Exception
            logger.Error("frm_Main-CMDStop() " & ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Near the hour, minutes 57 to 59 and 0 to 4, the timer ticks every 500 ms so the hour change
    ''' is caught quickly; for the rest of the hour it ticks once a minute.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ' At 10:58 with a 60000 ms interval this drops to 500 ms; at 10:30 with 500 ms the else
        ' branch raises it back to 60000 ms.
        If (Now.Minute >= 57 Or Now.Minute < 5) And Timer1.Interval > 1000 Then
            'Zet Interval naar 500ms
            Timer1.Interval = 500
        Else
            If Timer1.Interval < 60000 And Minute(Now()) > 5 And Minute(Now()) < 57 Then
                'Zet Interval terug naar 60 seconden
                Timer1.Interval = 60000
            End If
        End If

        ' This acts only when a schedule is active and the hour differs from Uur; OpnameInfo then
        ' updates Uur, so it runs once per hour.
        If Settings2.Rec And Not Settings2.Uur = Now.Hour Then

            ' The interval returns to a minute before the hour work, and the next tick inside the
            ' window sets 500 ms again if needed.
            Timer1.Interval = 60000
            logger.Debug(" Timer1_Tick volgende opname")
            If OpnameInfo() Then

                ' A running session gets new tags and switches to the new hour's file without
                ' stopping capture; otherwise a new session starts.
                If Settings2.flgRecord Then
                    'Taginfo Bijwerken en nieuw bestand starten
                    AudioSoundRecorder1.TagInfoAddToRecSession(Settings2.OmroepNaam, "ZalraRen Light " & Application.ProductVersion, "", Now.Year.ToString)
                    logger.Info(" Timer1_Tick volgende opname " & Settings2.PName)

                    AudioSoundRecorder1.SwitchOutputFileEx(Settings2.PName, True)
                Else
                    logger.Info(" Timer1_Tick Start volgende opname")
                    StartRecord()
                End If
            Else
                logger.Debug(" Timer1_Tick Stop opname")
                ' An unscheduled hour stops capture, but Rec stays True from OpnameInfo, so later
                ' scheduled hours start recording again.
                StopRecord()
            End If
            Application.DoEvents()
            ' The update check runs at most once a day after UpdateControleDatum and only on an
            ' hour change.
            If Date.Compare(Settings2.UpdateControleDatum.AddDays(1), Now) < 0 Then ControleerUpdate(False)
        End If
    End Sub


    ''' <summary>
    ''' Returns at once if a session is already running, so repeated calls do not restart capture.
    ''' </summary>
    Private Sub StartRecord()
        Try
            Dim sFilename As String
            logger.Debug("Frm_Main StartRecord")
            If Settings2.flgRecord Then Exit Sub

            ' An existing file for this hour is copied to a name stamped to the second and then
            ' deleted, so the new session does not overwrite earlier audio from the same hour.
            If My.Computer.FileSystem.FileExists(Settings2.PName) Then
                logger.Debug("Frm_Main StartRecord rename File " & Settings2.PName)
                sFilename = Settings2.LogDir & Now.ToString("yyyy-MM-dd_HH_mm_ss") & ".mp3"
                My.Computer.FileSystem.CopyFile(Settings2.PName, sFilename)
                My.Computer.FileSystem.DeleteFile(Settings2.PName)

            End If

            With AudioSoundRecorder1


                logger.Debug("Frm_Main StartRecord AudioSoundRecorder Input device" & CStr(m_nCurrInputDevice))
                ' Device check, default channel and encoder settings are all applied before
                ' StartFromDirectSoundDevice at the end of this block.
                AudioSoundRecorder1.VerifyDirectSoundInputDevice(CShort(m_nCurrInputDevice))

                logger.Debug("Frm_Main StartRecord AudioSoundRecorder Input channel" & CStr(m_nCurrInputChannel))
                AudioSoundRecorder1.SetInputDeviceChannelDefault(CShort(m_nCurrInputDevice), CShort(m_nCurrInputChannel))

                logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3")
                AudioSoundRecorder1.EncodeFormats.ForRecording = AudioSoundRecorder.enumEncodingFormats.AUDIO_ENCODING_MP3
                ' Besides setting the encoder, each case starts fRecordType, the description later
                ' shown in the status label.
                Select Case Settings2.MP3Type
                    Case 0
                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 Preset")
                        AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = AudioSoundRecorder.enumMp3EncodeModes.MP3ENC_MODE_PRESET
                        AudioSoundRecorder1.EncodeFormats.MP3.Preset = Settings2.MP3Preset
                        Select Case Settings2.MP3Preset
                            Case 0
                                fRecordType = "Preset Medium, "
                            Case 1
                                fRecordType = "Preset Standaard, "
                            Case 2
                                fRecordType = "Preset Extreme, "
                            Case 3
                                fRecordType = "Preset Insane, "
                        End Select
                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 Preset" & fRecordType)
                    Case 1  'CBR


                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 CBR")
                        AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = AudioSoundRecorder.enumMp3EncodeModes.MP3ENC_MODE_CBR
                        AudioSoundRecorder1.EncodeFormats.MP3.CBR = Settings2.Mp3CBRBitrate
                        ' The bitrate is divided by 1000 for display, so 128000 appears as "CBR
                        ' 128 Kb/s, ".
                        fRecordType = "CBR " & CStr(Settings2.Mp3CBRBitrate / 1000) & " Kb/s, "
                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 CBR " & fRecordType)
                    Case 2  'ABR
                        AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = AudioSoundRecorder.enumMp3EncodeModes.MP3ENC_MODE_ABR
                        AudioSoundRecorder1.EncodeFormats.MP3.ABR = Settings2.Mp3AbrBitrate
                        fRecordType = "ABR " & CStr(Settings2.Mp3AbrBitrate / 1000) & " Kb/s, "
                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 ABR " & fRecordType)
                    Case 3
                        AudioSoundRecorder1.EncodeFormats.MP3.EncodeMode = AudioSoundRecorder.enumMp3EncodeModes.MP3ENC_MODE_CUSTOM
                        AudioSoundRecorder1.EncodeFormats.MP3.CustomString = Settings2.MP3Command
                        fRecordType = "Custom Lame Command, "
                        logger.Debug("Frm_Main StartRecord AudioSoundRecorder MP3 " & fRecordType)
                End Select
                '
                'Zet Mp3 Freq
                '
                AudioSoundRecorder1.EncodeFormats.ResampleMode = AudioSoundRecorder.enumResampleModes.AUDIO_RESIZE_NATIVE

                ' The saved format index sets the native resample format, and its description for
                ' the current device is added to the label text.
                AudioSoundRecorder1.EncodeFormats.ResampleNativeFormat = CShort(Settings2.MP3FreqFormat)

                fRecordType += "Freq. " & AudioSoundRecorder1.EncodeFormats.ResampleNativeFormatGetDesc(CShort(m_nCurrInputDevice), CShort(Settings2.MP3FreqFormat))
                logger.Debug("Frm_Main StartRecord AudioSoundRecorder: " & fRecordType)
                '
                ' get AGC (Automatic Gain Control) settings
                '
                AudioSoundRecorder1.GetAutoGainControllerSettings(Settings2.Rec_Level, Settings2.RecLevelLow, Settings2.Versterking, 100)

                logger.Debug("Frm_Main StartRecord enable Autogain: " & CStr(TB_VolumeAuto.Pressed))
                AudioSoundRecorder1.EnableAutoGainController(TB_VolumeAuto.Pressed)

                AudioSoundRecorder1.TagInfoAddToRecSession(Settings2.OmroepNaam, "ZalraRen Light " & Application.ProductVersion, "", Now.Year.ToString)
                logger.Debug("Frm_Main StartRecord  Start from Inputdevice " & Settings2.PName)
                '
                ' start a new file
                '
                logger.Debug("Frm_Main StartRecord start new File " & Settings2.PName)
                ' Advanced record mode is set just before capture starts into Settings2.PName.
                AudioSoundRecorder1.SetRecordingMode(AudioSoundRecorder.enumRecordingModes.AUDIO_MODE_ADVANCED_RECORD)
                AudioSoundRecorder1.StartFromDirectSoundDevice(CShort(m_nCurrInputDevice), CShort(m_nCurrInputChannel), Settings2.PName)

                ' The flag is set only after the start call returns; if it throws, the flag stays
                ' False and the catch logs the error.
                Settings2.flgRecord = True
                logger.Debug("Frm_Main StartRecord Flag record=True")
            End With

            ' The label and red status are updated only when the whole setup has run without an
            ' exception.
            RibbonLabelStatType.Text = fRecordType
            Status = RecLightStatus.statusRed
            logger.Debug("Frm_Main StartRecord status  = " & Status.ToString)

            Vrije_RuimteHD()
        Catch ex As Exception
            logger.Error("frm_Main-StartRecord() " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Ends the recorder session and returns the status to the yellow idle state.
    ''' </summary>
    Private Sub StopRecord()

        Try
            ' The flag is cleared before Stop, so even if Stop throws, StartRecord will not treat
            ' a session as running.
            Settings2.flgRecord = False
            logger.Debug("Frm_Main StopRecord _Stop")
            AudioSoundRecorder1.Stop()

            RibbonLabelStatType.Text = "ZalraRen Light"

            Status = RecLightStatus.statusYellow
        Catch ex As Exception
            logger.Error("frm_Main-StopRecord() " & ex.Message)
        End Try

    End Sub

End Class
