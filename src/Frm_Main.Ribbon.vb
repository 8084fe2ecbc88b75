Imports System.Net
Imports System.Xml
Imports AudioSoundRecorder
Imports log4net
Imports System.IO.Path
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Cache
Imports System.Runtime.InteropServices
Imports C1.Win.Ribbon

Partial Public Class Frm_Main
    Inherits C1.Win.Ribbon.C1RibbonForm


    ''' <summary>
    ''' Three traffic-light states numbered from 1, so a zero value of this type matches none of
    ''' them; the StatusChangedEventHandler delegate below carries one of these.
    ''' </summary>
    Public Enum RecLightStatus
        statusRed = 1
        statusYellow = 2
        statusGreen = 3
    End Enum

    ' Als IsVoice actief is tijdens opname dan moet er een event worden getriggerd
    ' in ieder geval als een Voice is gedetecteerd.  Hieronder statusindicator signaleren

    Public Delegate Sub StatusChangedEventHandler(ByVal NewStatus As RecLightStatus)

    ''' <summary>
    ''' Shows the free space on the drive that holds the log directory in the ribbon status label.
    ''' It does nothing while no directory is set, and any failure, such as a drive that is no
    ''' longer present, is only logged.
    ''' </summary>
    Public Sub Vrije_RuimteHD()
        Try
            If Settings2.LogDir <> String.Empty Then
                ' TotalFreeSpace is in bytes; dividing by 1024*1024 gives a Double of mebibytes
                ' that CInt rounds to the nearest whole number, e.g. 5,368,709,120 bytes gives
                ' 5120 and the label "5120 MB free". GetDirectoryRoot reduces a path like
                ' D:\Opnames\Dag to D:\ for the drive lookup.
                Dim hdSpace As Integer = CInt(My.Computer.FileSystem.GetDriveInfo(Directory.GetDirectoryRoot(Settings2.LogDir)).TotalFreeSpace / (1024 * 1024))
                Me.RibbonLabelStatVrijeRuimte.Text = hdSpace.ToString & " MB free"
                logger.Debug("frm_Main_Load() - Vrijeruimte:  " & RibbonLabelStatVrijeRuimte.Text)
            End If
        Catch ex As Exception
            logger.Error("frm_Main-Vrije ruimte " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves both VU bars to the peak of the latest block; CreateVuMeter gives bars the range
    ''' 0..Short.MaxValue, which matches peaks of 16-bit samples, so the event values are passed
    ''' through unscaled.
    ''' </summary>
    Private Sub AudioSoundRecorder1_VUMeterValueChange(ByVal sender As Object, ByVal e As VUMeterValueChangeEventArgs) Handles AudioSoundRecorder1.VUMeterValueChange
        AudioSoundRecorder1.GraphicBarsManager.SetValue(m_hWndVuMeterLeft, e.nPeakLeft)
        AudioSoundRecorder1.GraphicBarsManager.SetValue(m_hWndVuMeterRight, e.nPeakRight)
    End Sub

    ''' <summary>
    ''' Shows the time recorded since the last file switch; with showMs False and showHours True
    ''' each part is padded to 2 digits, so 3,725,000 ms becomes "01:02:05".
    ''' </summary>
    Private Sub AudioSoundRecorder1_audioDuration(ByVal sender As Object, ByVal e As RecordingDuration64EventArgs) Handles AudioSoundRecorder1.RecordingDurationAfterSwitch64
        lbl_Duration.Text = AudioSoundRecorder1.FromMsToFormattedTime(e.nDuration, False, True, ":", ":", 2)
    End Sub

    ''' <summary>
    ''' Lets the user pick the output directory and keeps it in both Settings2 and My.Settings.
    ''' Cancelling keeps the previous directory, unless none was ever saved; then the application
    ''' exits, because there is nowhere to write files.
    ''' </summary>
    Public Sub SetLogdir()
        FolderBrowserDialog1.Description = "Kies een directory waar U de bestanden wilt opslaan"
        logger.Debug("frm_Main setLogdir")
        FolderBrowserDialog1.ShowNewFolderButton = True
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Settings2.LogDir = FolderBrowserDialog1.SelectedPath
            My.Settings.LogDir = Settings2.LogDir
            logger.Debug("frm_Main setLogdir " & Settings2.LogDir)
            ' Save writes the user settings to disk; Reload then rereads them so My.Settings
            ' matches what was stored.
            My.Settings.Save()
            My.Settings.Reload()
            LBL_Logdir.Text = Settings2.LogDir
        Else
            ' Trim makes a saved value made only of spaces count as no directory.
            If My.Settings.LogDir.Trim = String.Empty Then
                MessageBox.Show("U heeft geen geldige directory opgegeven om de bestanden op te slaan", "Invoerfout", MessageBoxButtons.OK, MessageBoxIcon.Error)
                logger.Error("frm_Main setLogdir Geen geldige folder & Application Exit")
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates a graphic bar over the area a placeholder Label covers on this form and returns the
    ''' bar's handle, which later SetValue and settings calls need.
    ''' </summary>
    Private Function CreateVuMeter(ByVal ctrlPosition As Label) As IntPtr
        Dim hWndGraphBar = AudioSoundRecorder1.GraphicBarsManager.Create(Handle, ctrlPosition.Left, ctrlPosition.Top, ctrlPosition.Width, ctrlPosition.Height)

        ' The range 0..32767 equals the largest 16-bit sample peak, so VU values need no scaling.
        AudioSoundRecorder1.GraphicBarsManager.SetRange(hWndGraphBar, 0, Short.MaxValue)

        Dim oGraphicalSettings As New AudioSoundRecorder.GRAPHIC_BAR_SETTINGS
        ' Reads the bar's current settings first, so fields not changed below keep their defaults
        ' when the settings are written back.
        AudioSoundRecorder1.GraphicBarsManager.GetGraphicalSettings(hWndGraphBar, oGraphicalSettings)
        oGraphicalSettings.bAutomaticDrop = True
        oGraphicalSettings.bAppearance3d = True
        oGraphicalSettings.colorStart = Color.LightSeaGreen
        oGraphicalSettings.nOrientation = enumGraphicBarOrientations.eVertical

        AudioSoundRecorder1.GraphicBarsManager.SetGraphicalSettings(hWndGraphBar, oGraphicalSettings)
        Return hWndGraphBar
    End Function

    ''' <summary>
    ''' Opens the log file in the application directory with the program Windows associates with it;
    ''' if the file does not exist, it tells the user that nothing has been logged yet.
    ''' </summary>
    Private Shared Sub ViewErrorLog()
        If System.IO.File.Exists(My.Application.Info.DirectoryPath + "\TelveNor.log") Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\TelveNor.log")
        Else
            MessageBox.Show("Er zijn nog geen errors opgeslagen.", "Error Log", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Restores the form from the tray: Show makes it visible again after Frm_Main_Resize hid it,
    ''' then the Normal state, Activate and Focus bring it to the front.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Nfi.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Minimising hides the form from the taskbar and shows the tray icon's balloon for 3000 ms;
    ''' restoring through the tray icon raises Resize again, but with a non-minimised state, so
    ''' nothing happens then.
    ''' </summary>
    Private Sub Frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
            Nfi.ShowBalloonTip(3000)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks a remote XML file for the newest version. Handmatig is True for the ribbon buttons;
    ''' when it is False no message boxes appear and only the version labels change. Any failure,
    ''' such as no network or malformed XML, is logged, and reported to the user only for a manual
    ''' check.
    ''' </summary>
    Public Sub ControleerUpdate(ByVal Handmatig As Boolean)
        Try
            ' The check date is stamped before the download, so even a failed check counts as
            ' done.
            Settings2.UpdateControleDatum = Now()
            Dim CurrentVersion As String = My.Application.Info.Version.ToString
            ' Starting from the current version means a file without a version element is read as
            ' up to date.
            Dim newestVersion As String = My.Application.Info.Version.ToString
            Dim DownloadUrl As String = String.Empty
            Dim xmlUrl As String = My.Settings.UpdateUrl
            Dim request As HttpWebRequest = CType(WebRequest.Create(xmlUrl), HttpWebRequest)
            ' BypassCache forces a fresh copy from the server instead of a cached older file.
            request.CachePolicy = New HttpRequestCachePolicy(HttpRequestCacheLevel.BypassCache)
            Dim doc As New XmlDocument
            Dim nodes As XmlNodeList

            Using response As WebResponse = request.GetResponse
                doc.Load(response.GetResponseStream)
            End Using
            Dim i As Integer
            nodes = doc.GetElementsByTagName("version")
            ' With several version elements the last one wins; the same holds for url below.
            For i = 0 To nodes.Count - 1
                newestVersion = nodes(i).InnerXml
            Next
            nodes = doc.GetElementsByTagName("url")
            For i = 0 To nodes.Count - 1
                DownloadUrl = nodes(i).InnerXml
            Next
            Me.RibbonLabelVersion.Visible = CurrentVersion.Equals(newestVersion)
            Me.RibbonLabelNewVersion.Visible = Not CurrentVersion.Equals(newestVersion)
            If CurrentVersion.Equals(newestVersion) Then
                If Handmatig Then
                    MessageBox.Show("U heeft de nieuwste versie", "Zalraren Light", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                If Handmatig Then
                    If MessageBox.Show("Nieuwe Versie downloaden vanaf Internet?", "Zalraren Light", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Downloads to the temp folder without a progress UI, with a 100000 ms
                        ' timeout, overwriting any earlier download; the zip is then opened with
                        ' its associated program and the application exits.
                        My.Computer.Network.DownloadFile(DownloadUrl, My.Computer.FileSystem.SpecialDirectories.Temp + "\TelveNor.zip", "", "", False, 100000, True)
                        System.Diagnostics.Process.Start(My.Computer.FileSystem.SpecialDirectories.Temp + "\TelveNor.zip")
                        Application.Exit()
                    End If
                End If
            End If
        Catch ex As Exception
            logger.Error("frm_Main-ControleerUpdate() " & ex.Message)
            If Handmatig Then MessageBox.Show("Update mislukt: " & ex.Message, "Zalraren Light", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Mutes or unmutes the output device selected in CB_OutDevice; the combo box index is used as
    ''' the device index, which works because EnumCoreAudioDevices fills the box in enumeration
    ''' order.
    ''' </summary>
    Private Sub TB_OutputMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_OutputMute.Click
        AudioSoundRecorder1.CoreAudioDevices.MuteSet(enumCoreAudioDataFlows.eRender, CB_OutDevice.SelectedIndex, TB_OutputMute.Pressed)
        logger.Info("Frm_Main TB_OutputMute_Click" & TB_OutputMute.Pressed)
    End Sub
    ''' <summary>
    ''' Pressed already reflects the state after the click, so it is stored directly as the
    ''' auto-gain flag.
    ''' </summary>
    Private Sub TB_VolumeAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_VolumeAuto.Click
        My.Settings.AutoGain = TB_VolumeAuto.Pressed
        My.Settings.Save()
        My.Settings.Reload()
        logger.Info("Frm_Main TB_VolumeAuto_Click" & TB_VolumeAuto.Pressed)
    End Sub
    ''' <summary>
    ''' Fills the output and input combo boxes with the active devices and selects one in each. It
    ''' returns False only when enumeration fails to initialise, leaving both lists empty.
    ''' </summary>
    Private Function EnumCoreAudioDevices() As Boolean
        CB_OutDevice.Items.Clear()
        CB_InpDevice.Items.Clear()

        Dim AudioSoundRecorderErr As AudioSoundRecorder.enumErrorCodes

        AudioSoundRecorderErr = AudioSoundRecorder1.CoreAudioDevices.Enum(enumCoreAudioDeviceStates.eActive)

        If AudioSoundRecorderErr = enumErrorCodes.InitializationFailed Then
            Return False
        End If

        ' nCount is reused for the capture count below.
        Dim nCount As Int16 = 0
        AudioSoundRecorder1.CoreAudioDevices.CountGet(enumCoreAudioDataFlows.eRender, nCount)

        Dim i As Integer = 0
        While i < nCount
            Dim strDeviceDesc As String = AudioSoundRecorder1.CoreAudioDevices.DescGet(enumCoreAudioDataFlows.eRender, i, enumCoreAudioDeviceNames.eLong)

            CB_OutDevice.Items.Add(strDeviceDesc)
            i += 1
        End While
        ' Chooses the device to select. -1 means the system's multimedia default, an index past
        ' the last device also falls back to the default, and any other value of 0 or more is used
        ' as is. Other negative values match no Case and leave index 0. For example, a saved 5
        ' with 3 devices gives the default, and a saved 1 gives 1.
        Dim iCurrentOutputDevice As Integer = 0
        Dim iWantedOutputDevice As Integer = My.Settings.OutputDevice
        Select Case iWantedOutputDevice
            Case -1
                AudioSoundRecorder1.CoreAudioDevices.DefaultGet(enumCoreAudioDataFlows.eRender, enumCoreAudioRoles.eMultimedia, iCurrentOutputDevice)
            Case Is >= nCount
                AudioSoundRecorder1.CoreAudioDevices.DefaultGet(enumCoreAudioDataFlows.eRender, enumCoreAudioRoles.eMultimedia, iCurrentOutputDevice)
            Case Is >= 0
                iCurrentOutputDevice = iWantedOutputDevice
        End Select

        ' Setting SelectedIndex raises CB_OutDevice_SelectedIndexChanged, which refreshes the
        ' volume controls and saves the index; so a saved -1 is replaced by the resolved default
        ' index, e.g. 2.
        CB_OutDevice.SelectedIndex = iCurrentOutputDevice

        i = 0
        ' nCount is overwritten with the capture count before the capture devices are listed.
        AudioSoundRecorder1.CoreAudioDevices.CountGet(enumCoreAudioDataFlows.eCapture, nCount)

        ' Capture

        i = 0

        While i < nCount
            Dim strDeviceDesc As String = AudioSoundRecorder1.CoreAudioDevices.DescGet(enumCoreAudioDataFlows.eCapture, i, enumCoreAudioDeviceNames.eLong)
            CB_InpDevice.Items.Add(strDeviceDesc)
            i += 1
        End While

        ' Same selection rule as for output devices, using the saved InputDevice.
        Dim iCurrentInputDevice As Integer = 0
        Dim iWantedInputDevice As Integer = My.Settings.InputDevice
        Select Case iWantedInputDevice
            Case -1
                AudioSoundRecorder1.CoreAudioDevices.DefaultGet(enumCoreAudioDataFlows.eCapture, enumCoreAudioRoles.eMultimedia, iCurrentInputDevice)
            Case Is >= nCount
                AudioSoundRecorder1.CoreAudioDevices.DefaultGet(enumCoreAudioDataFlows.eCapture, enumCoreAudioRoles.eMultimedia, iCurrentInputDevice)
            Case Is >= 0
                iCurrentInputDevice = iWantedInputDevice
        End Select
        CB_InpDevice.SelectedIndex = iCurrentInputDevice
        Return True
    End Function

    ''' <summary>
    ''' Reads the volume, mute state, device state and default device for the device selected for
    ''' nDataFlow. Only if every call succeeds does it show the volume on the matching track bar and
    ''' label, and for output also the mute button. Any failing call ends the method without
    ''' changing the controls; a missing volume interface also shows a warning.
    ''' </summary>
    Private Sub UpdateDevice(ByVal nDataFlow As enumCoreAudioDataFlows)
        Try
            ' SelectedIndex is -1 when nothing is selected; that value is passed on as is.
            Dim iSelectedDevice As Int16

            If nDataFlow = enumCoreAudioDataFlows.eRender Then
                iSelectedDevice = CB_OutDevice.SelectedIndex
            Else
                iSelectedDevice = CB_InpDevice.SelectedIndex
            End If

            Dim eError As enumErrorCodes = enumErrorCodes.OK
            Dim flt_Volume As Single = 0.00
            Dim fVolumeMin As Single = 0.00
            Dim fVolumeMax As Single = 0.00
            Dim fIncrementStep As Single = 0.00

            eError = AudioSoundRecorder1.CoreAudioDevices.MasterVolumeGet(nDataFlow, iSelectedDevice, enumVolumeScales.eNative, flt_Volume, fVolumeMin, fVolumeMax, fIncrementStep)

            If eError <> AudioSoundRecorder.enumErrorCodes.OK Then
                If eError = AudioSoundRecorder.enumErrorCodes.NoInterface Then
                    MessageBox.Show("This device does have the selected volume control channel.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Exit Sub
            End If

            Dim isMute As Boolean = False
            eError = AudioSoundRecorder1.CoreAudioDevices.MuteGet(nDataFlow, iSelectedDevice, isMute)

            If eError <> AudioSoundRecorder.enumErrorCodes.OK Then
                If eError = AudioSoundRecorder.enumErrorCodes.NoInterface Then
                    MessageBox.Show("This device does have the selected volume control channel.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Exit Sub
            End If

            Dim eStatus As enumCoreAudioDeviceStates = enumCoreAudioDeviceStates.eActive
            Dim sStatus As String = ""
            eError = AudioSoundRecorder1.CoreAudioDevices.StatusGet(nDataFlow, iSelectedDevice, eStatus)

            If eError <> AudioSoundRecorder.enumErrorCodes.OK Then
                Exit Sub
            End If

            Select Case eStatus
                Case enumCoreAudioDeviceStates.eActive
                    sStatus = "Active"
                Case enumCoreAudioDeviceStates.eDisabled
                    sStatus = "Disabled"
                Case enumCoreAudioDeviceStates.eNotPresent
                    sStatus = "Not present"
                Case enumCoreAudioDeviceStates.eUnplugged
                    sStatus = "Not plugged in"
            End Select

            Dim nDeviceIdx As Integer = 0
            eError = AudioSoundRecorder1.CoreAudioDevices.DefaultGet(nDataFlow, enumCoreAudioRoles.eMultimedia, nDeviceIdx)

            If eError <> AudioSoundRecorder.enumErrorCodes.OK Then
                Exit Sub
            End If


            If nDataFlow = enumCoreAudioDataFlows.eRender Then
                ' Convert.ToInt32 rounds the native volume to the nearest integer with ties to
                ' even, e.g. 42.5 becomes 42.
                Me.trackBarRenderMasterVolume.Value = Convert.ToInt32(flt_Volume)
                Me.labelCurrLevelRender.Text = "Huidig Volume: " & flt_Volume.ToString
                Me.TB_OutputMute.Pressed = isMute

            Else

                Me.trackBarCaptureMasterVolume.Value = Convert.ToInt32(flt_Volume)
                Me.labelCurrLevelCapture.Text = "Huidig Volume: " & flt_Volume.ToString
            End If
        Catch ex As Exception
            logger.Error("frm_Main-UpdateDevice() " & ex.Message)
            Return

        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the output controls, and saves the new index only when it differs from the stored
    ''' one, so reselecting the saved device causes no disk write.
    ''' </summary>
    Private Sub CB_OutDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OutDevice.SelectedIndexChanged
        UpdateDevice(enumCoreAudioDataFlows.eRender)
        If Not My.Settings.OutputDevice.Equals(CB_OutDevice.SelectedIndex) Then
            My.Settings.OutputDevice = CB_OutDevice.SelectedIndex
            logger.Debug("Frm_main_CB_OutDevice_SelectedIndexChanged Value: " & CB_OutDevice.SelectedIndex)
            My.Settings.Save()
        End If
    End Sub
    ''' <summary>
    ''' Same as the output handler, for capture devices and the InputDevice setting.
    ''' </summary>
    Private Sub CB_InpDevice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_InpDevice.SelectedIndexChanged
        UpdateDevice(enumCoreAudioDataFlows.eCapture)
        If Not My.Settings.InputDevice.Equals(CB_InpDevice.SelectedIndex) Then
            My.Settings.InputDevice = CB_InpDevice.SelectedIndex
            My.Settings.Save()
        End If
    End Sub

    Private Sub RButton_ControlPanelInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RButton_ControlPanelInput.Click
        logger.Debug("Frm_Main  RButton_ControlPanelInput_Click")
        AudioSoundRecorder1.CoreAudioDevices.DisplaySoundApplet(",,1")
    End Sub

    ''' <summary>
    ''' The bar's value is applied on the same native scale that UpdateDevice reads with
    ''' MasterVolumeGet, so positions and volumes match both ways.
    ''' </summary>
    Private Sub TrackBarRenderMasterVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackBarRenderMasterVolume.Scroll
        AudioSoundRecorder1.CoreAudioDevices.MasterVolumeSet(enumCoreAudioDataFlows.eRender, CB_OutDevice.SelectedIndex, enumVolumeScales.eNative, trackBarRenderMasterVolume.Value)
    End Sub
    Private Sub TrackBarCaptureMasterVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trackBarCaptureMasterVolume.Scroll
        AudioSoundRecorder1.CoreAudioDevices.MasterVolumeSet(enumCoreAudioDataFlows.eCapture, CB_InpDevice.SelectedIndex, enumVolumeScales.eNative, trackBarCaptureMasterVolume.Value)
    End Sub

    ''' <summary>
    ''' Reacts only to volume changes on the device currently selected for that data flow. A change
    ''' on output device 1 while device 0 is selected is ignored, so the controls keep showing the
    ''' selected device.
    ''' </summary>
    Private Sub AudioSoundRecorder1_CoreAudioDeviceVolumeChange(ByVal sender As Object, ByVal e As CoreAudioDeviceEventArgs) Handles AudioSoundRecorder1.CoreAudioDeviceVolumeChange

        Dim nSelected As Int32
        If e.nDataFlow = enumCoreAudioDataFlows.eRender Then
            nSelected = Me.CB_OutDevice.SelectedIndex
            If nSelected <> e.nDeviceIndex Then
                Exit Sub
            End If
        Else
            nSelected = Me.CB_InpDevice.SelectedIndex
            If nSelected <> e.nDeviceIndex Then
                Exit Sub
            End If
        End If
        logger.Debug("Frm_Main CoreAudioDeviceVolumeChange")

        UpdateDevice(e.nDataFlow)
    End Sub


    ''' <summary>
    ''' Opens the MP3 settings dialog modally and hands it this form and the recorder so it can
    ''' change encoding settings; Using disposes the dialog once it is closed.
    ''' </summary>
    Private Sub RibbonButtonSetMp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonSetMp3.Click
        logger.Debug("Frm_Main RibbonButtonSetMp3.Click")
        Using objfrm_MP3 As New frm_MP3 With {
                .audioSoundRecorder1 = AudioSoundRecorder1,
                .frmMain = Me
            }
            objfrm_MP3.ShowDialog(Me)
        End Using
    End Sub
    ''' <summary>
    ''' Sets the recorder to record MP3 with the encode mode, bitrate or preset, and sample format
    ''' taken from Settings2. It also builds a readable description in the fRecordType field, shown
    ''' in the status bar and in the quality text box. Errors are logged, and the two labels keep
    ''' their old text.
    ''' </summary>
    Private Sub LoadMp3Format()
        Try
            With AudioSoundRecorder1
                logger.Debug("Frm_Main StartRecord AudioSoundRecorder Input device" & CB_InpDevice.SelectedIndex)
                .VerifyDirectSoundInputDevice(CB_InpDevice.SelectedIndex)
                logger.Debug("Frm_Main StartRecord AudioSoundRecorder Input channel" & m_nCurrInputChannel)
                .SetInputDeviceChannelDefault(m_nCurrInputDevice, m_nCurrInputChannel)

                ' In each Case below the encode mode is set before its matching value.
                .EncodeFormats.ForRecording = enumEncodingFormats.eMP3

                ' MP3Type 0 is preset, 1 CBR, 2 ABR and 3 a custom command; any other value sets
                ' no mode and keeps the previous fRecordType, to which the frequency text is then
                ' appended.
                Select Case Settings2.MP3Type
                    Case 0
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 Preset")
                        .EncodeFormats.MP3.EncodeMode = enumMp3EncodeModes.ePresets
                        .EncodeFormats.MP3.Preset = Settings2.MP3Preset
                        ' Preset numbers 0..3 map to these labels; any other number leaves
                        ' fRecordType as it was.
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
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 Preset" & fRecordType)
                    Case 1
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 CBR")
                        .EncodeFormats.MP3.EncodeMode = enumMp3EncodeModes.eCBR
                        ' Bitrates are stored in bit/s; dividing by 1000 gives the kbit/s shown,
                        ' e.g. 128000 gives "CBR 128 Kb/s, ".
                        .EncodeFormats.MP3.CBR = Settings2.Mp3CBRBitrate
                        ' kb/sec
                        fRecordType = "CBR " & Settings2.Mp3CBRBitrate / 1000 & " Kb/s, "
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 CBR " & fRecordType)
                    Case 2
                        .EncodeFormats.MP3.EncodeMode = enumMp3EncodeModes.eABR
                        .EncodeFormats.MP3.ABR = Settings2.Mp3AbrBitrate
                        fRecordType = "ABR " & Settings2.Mp3AbrBitrate / 1000 & " Kb/s, "
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 ABR " & fRecordType)
                    Case 3
                        .EncodeFormats.MP3.EncodeMode = enumMp3EncodeModes.eCustom
                        .EncodeFormats.MP3.CustomString = Settings2.MP3Command
                        fRecordType = "Custom Lame Command, "
                        logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder MP3 " & fRecordType)
                End Select

                ' Resamples to the format numbered by Settings2.MP3FreqFormat; the text appended
                ' after "Freq. " is the description the recorder gives for that format on the
                ' selected input device.
                .EncodeFormats.ResampleMode = enumResampleModes.eCustomNative
                .EncodeFormats.ResampleNativeFormat = Settings2.MP3FreqFormat

                fRecordType &= "Freq. " & .EncodeFormats.ResampleNativeFormatGetDesc(CB_InpDevice.SelectedIndex, Settings2.MP3FreqFormat)
                logger.Debug("Frm_Main LoadMp3Format AudioSoundRecorder: " & fRecordType)
            End With
            RibbonLabelStatType.Text = fRecordType
            RibbonTextBoxMp3Kwaliteit.Text = fRecordType
        Catch ex As Exception
            logger.Error("frm_Main-LoadMp3Format() " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' SetLogdir can end the application when the user cancels without any directory saved.
    ''' </summary>
    Private Sub RB_Dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Dir.Click
        SetLogdir()
        My.Settings.Save()
        My.Settings.Reload()
    End Sub
    Private Sub RB_Autostart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Autostart.Click
        My.Settings.Autostart = RB_Autostart.Pressed
        My.Settings.Save()
        My.Settings.Reload()
    End Sub


    ''' <summary>
    ''' Refuses to exit while Settings2.flgRecord says a recording is running, so the user must stop
    ''' it first.
    ''' </summary>
    Private Sub RibbonButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonExit.Click

        logger.Debug("Frm_Main ExitToolStripMenuItem_Click")
        If Settings2.flgRecord = True Then
            MessageBox.Show("Er is nog een opname bezig, stop deze eerst!", "Afsluiten", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        logger.Info("Frm_Main Applicatie gestopt exit button")
        Application.Exit()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the settings form modally with this form as owner; Using disposes it afterwards.
    ''' </summary>
    Private Sub RB_Planning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_Planning.Click
        logger.Debug("Frm_Main RB_Planning_Click")
        Using objfrm_Settings As New Frm_Settings
            objfrm_Settings.ShowDialog(Me)
        End Using

    End Sub

    Private Sub RibbonButtonLicentie2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonLicentie2.Click
        logger.Debug("Frm_Main RibbonButtonLicentie2_Click")
        Using objfrm_Licentie As New Frm_Licentie
            objfrm_Licentie.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' A manual check, so every outcome (up to date, new version, failure) is reported in a message
    ''' box.
    ''' </summary>
    Private Sub RibbonButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonUpdate.Click
        ControleerUpdate(True)
    End Sub

    Private Sub RibbonButtonErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonErrorLog.Click
        logger.Debug("Frm_Main ViewErrorLog")
        ViewErrorLog()
    End Sub

    Private Sub RibbonButtonAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonAbout.Click
        Using objAboutBox As New AboutBox2
            objAboutBox.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Opens History.txt from the application directory with its associated program.
    ''' </summary>
    Private Sub RibbonButtonHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonHistory.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\History.txt")
    End Sub

    ''' <summary>
    ''' Opens the project website in the default browser; failures are only logged.
    ''' </summary>
    Private Sub RibbonButtonwebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButtonwebsite.Click
        Try
            logger.Debug("Frm_Main ibbonButtonwebsite_Click")
            Dim targetWebsite As String = "http://www.vendor.example/index.php/zalraren-light"
            Diagnostics.Process.Start(targetWebsite)
        Catch ex As Exception
            logger.Error("frm_Main-RibbonButtonwebsite_Click " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the auto-gain target level and mirrors it into Settings2.Rec_Level. Convert.ToInt16
    ''' rounds a fractional value and throws for values outside -32768..32767.
    ''' </summary>
    Private Sub NB_VolumeTarget_Changed(sender As System.Object, e As System.EventArgs) Handles NB_VolumeTarget.ValueChanged
        My.Settings.Rec_LevelTarget = NB_VolumeTarget.Value
        My.Settings.Save()
        My.Settings.Reload()
        Settings2.Rec_Level = Convert.ToInt16(My.Settings.Rec_LevelTarget)
    End Sub

    ''' <summary>
    ''' Same pattern for the low-level threshold, mirrored into Settings2.RecLevelLow.
    ''' </summary>
    Private Sub NB_VolumeMinLevel_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NB_VolumeMinLevel.ValueChanged
        My.Settings.Rec_LevelLow = NB_VolumeMinLevel.Value
        My.Settings.Save()
        My.Settings.Reload()
        Settings2.RecLevelLow = Convert.ToInt16(My.Settings.Rec_LevelLow)
    End Sub

    ''' <summary>
    ''' Same pattern for the gain factor, mirrored into Settings2.Versterking.
    ''' </summary>
    Private Sub NB_VolumeVersterking_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NB_VolumeVersterking.ValueChanged
        My.Settings.Versterking = NB_VolumeVersterking.Value
        My.Settings.Save()
        My.Settings.Reload()
        Settings2.Versterking = Convert.ToInt16(My.Settings.Versterking)
    End Sub

    ''' <summary>
    ''' Stores the retention time; unlike the level handlers it has no Settings2 copy.
    ''' </summary>
    Private Sub RNB_Bewaar_ValueChanged(sender As System.Object, e As System.EventArgs) Handles RNB_Bewaar.ValueChanged
        My.Settings.Bewaartijd = RNB_Bewaar.Value
        My.Settings.Save()
        My.Settings.Reload()
    End Sub
    ''' <summary>
    ''' When pressed, file deletion is off: the retention box is disabled and the button says
    ''' deletion is switched off. When released, the box is enabled again and the button reads
    ''' "Verwijder Files na".
    ''' </summary>
    Private Sub RBT_BewaarInUse_Click(sender As System.Object, e As System.EventArgs) Handles RBT_BewaarInUse.Click
        My.Settings.BewaarNotInUse = RBT_BewaarInUse.Pressed
        RNB_Bewaar.Enabled = (Not RBT_BewaarInUse.Pressed)
        If RNB_Bewaar.Enabled Then
            RBT_BewaarInUse.Text = "Verwijder Files na"
        Else
            RBT_BewaarInUse.Text = "Verwijder Files uitgeschakeld"
        End If
        My.Settings.Save()
        My.Settings.Reload()
    End Sub

    ''' <summary>
    ''' A second ribbon entry for the same manual update check.
    ''' </summary>
    Private Sub RibbonButtonUpdate2_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButtonUpdate2.Click
        ControleerUpdate(True)
    End Sub

End Class
