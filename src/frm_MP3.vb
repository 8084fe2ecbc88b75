' Lets the user pick MP3 encoding options and saves them. On load it fills the encode-mode,
' input-format and preset lists from the recorder component and restores each saved list position
' from Settings2, then enables the controls that fit the chosen mode. Changing the input format or
' the encode mode refills the bitrate list through GetCBR. Apply and OK copy the selections to
' Settings2 and My.Settings and save them. audioSoundRecorder1 and the shared logger must be set
' before the fill methods run, since each fill method reads the recorder and each Catch logs
' through the logger.
Imports log4net

Public Class frm_MP3

    Friend audioSoundRecorder1 As AudioSoundRecorder.AudioSoundRecorder
    Friend frmMain As Frm_Main

    ''' <summary>
    ''' Shared field, so each form load reassigns the same named logger for every instance.
    ''' </summary>
    Public Shared logger As ILog

    Private Sub FormOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ' Assigned before anything else because every Catch below, including the one in this
            ' method, logs through it.
            logger = LogManager.GetLogger("TelveNor")

            ' Order matters. Selecting the saved mode fires GetCBR while the input-format list is
            ' still empty, so only the bitrate text and label change. Filling the input formats
            ' then fires GetCBR again, which fills the bitrates. Vrijgave runs last and overrides
            ' the Enabled state that UpdateInputFormats set.
            UpdateEncodeModes()
            UpdateInputFormats()
            GetPresets()

            Vrijgave()
        Catch ex As Exception
            logger.Error(" Frm_Mp3_Load() " + ex.Message)
        End Try
    End Sub

    Private Sub UpdateEncodeModes()
        Try
            ' Switches the recorder to MP3 before the loop reads the MP3 encode-mode list.
            audioSoundRecorder1.EncodeFormats.ForRecording = AudioSoundRecorder.enumEncodingFormats.eEncodingFormatMP3

            comboBoxEncodeModes.Items.Clear()
            For i As Short = 0 To audioSoundRecorder1.EncodeFormats.MP3.GetEncodeModesCount - 1
                comboBoxEncodeModes.Items.Add(audioSoundRecorder1.EncodeFormats.MP3.GetEncodeModeDesc(i))
            Next
            logger.Debug("frm_Mp3-UpdateEncodeModes() selectedIndex=  " & Settings2.MP3Type)
            ' Setting the index fires ComboBoxEncodeModes_SelectedIndexChanged. A saved index
            ' outside the list throws ArgumentOutOfRangeException, which the Catch logs, and no
            ' mode stays selected.
            comboBoxEncodeModes.SelectedIndex = Settings2.MP3Type
        Catch ex As Exception
            logger.Error("frm_Mp3-UpdateEncodeModes() " + ex.Message)
        End Try
    End Sub

    Private Sub GetPresets()
        Try
            ' Enum.GetNames returns names ordered by their underlying values. MP3Preset stores the
            ' list position, not the enum value.
            Dim presetNames As String() = [Enum].GetNames(GetType(AudioSoundRecorder.enumMp3EncodePresets))
            Dim i As Integer = 0

            cmb_Presets.Items.Clear()
            For i = 0 To presetNames.Length - 1
                cmb_Presets.Items.Add(presetNames(i))
            Next

            cmb_Presets.SelectedIndex = Settings2.MP3Preset
            logger.Debug("frm_Mp3-GetPresets() SelectedIndex " & Settings2.MP3Preset)
        Catch ex As Exception
            logger.Error("frm_Mp3-GetPresets() " + ex.Message)
        End Try
    End Sub

    Private Sub GetCBR()
        Dim nCurrInputDevice As Int16
        Dim nCurrInputFormat As Int16
        Dim retval As String
        Dim count As Int16
        Dim len As Int16

        Try
            ' Get the currently selected input device & format to be used
            ' (we use these selections to retrieve available bitrates from the Mp3 encoding format)
            nCurrInputDevice = Frm_Main.m_nCurrInputDevice
            ' This is a position in comboInputFormats, which holds only the formats
            ' UpdateInputFormats kept.
            nCurrInputFormat = comboInputFormats.SelectedIndex
            If (nCurrInputFormat >= 0) Then  ' Returns -1 if list not populated yet
                len = audioSoundRecorder1.EncodeFormats.MP3.GetLameEncodingBitratesCount(nCurrInputDevice, nCurrInputFormat)
                comboOutputCBR.Items.Clear()
                count = 0
                While (count < len)
                    retval = audioSoundRecorder1.EncodeFormats.MP3.GetLameEncodingBitrate(nCurrInputDevice, nCurrInputFormat, count)
                    comboOutputCBR.Items.Add(retval)
                    count = count + 1
                End While
            End If

            ' Select user's selection for Output CBR format
            If comboBoxEncodeModes.SelectedIndex = 2 Then ' ABR (.8) added index 2
                ' Mode index 2 (ABR) shows the saved ABR bitrate, and every other mode shows the
                ' CBR one. This runs even when the list was not refilled, so the text and label
                ' follow each mode change.
                comboOutputCBR.Text = Settings2.Mp3AbrBitrate
                lbl_BitRate.Text = "Average bitrate value"
            Else
                comboOutputCBR.Text = Settings2.Mp3CBRBitrate
                lbl_BitRate.Text = "Constant bitrate value"
            End If
            logger.Debug("frm_MP3-GetCBR() " & comboOutputCBR.Text & " - " & lbl_BitRate.Text)
        Catch ex As Exception
            logger.Error("frm_MP3-GetCBR() " + ex.Message)
        End Try
    End Sub

    Private Sub UpdateInputFormats()
        Dim nCurrInputDevice As Int16
        Dim count As Int16
        Dim len As Int16

        Try
            nCurrInputDevice = Frm_Main.m_nCurrInputDevice
            ' A negative count leaves a single disabled "Enumerating..." entry, and zero leaves a
            ' disabled "None" entry.
            len = audioSoundRecorder1.GetSupportedRecordFormatsCount(nCurrInputDevice)
            comboInputFormats.Items.Clear()
            If len < 0 Then
                comboInputFormats.Items.Add("Enumerating...")
                comboInputFormats.Enabled = False
            ElseIf len = 0 Then
                comboInputFormats.Items.Add("None")
                comboInputFormats.Enabled = False
            Else ' > 0
                ' In the load sequence, Vrijgave later overrides this Enabled value based on the
                ' encode mode.
                comboInputFormats.Enabled = True
                count = 0
                While (count < len)
                    Dim cur_format As String
                    Dim checkInt As String
                    cur_format = audioSoundRecorder1.GetSupportedRecordFormatDesc(nCurrInputDevice, count)
                    'ONLY ADD FORMATS <= 48000 SINCE ALL OTHER FORMATS WILL CRASH ON MOST COMPUTERS!
                    checkInt = cur_format.Split(" "c)(0) 'trim off the trailing "Hz" & whatever else!
                    ' A description not starting with a number throws. That ends the loop and
                    ' skips restoring the saved selection.
                    If CInt(checkInt) <= 48000 Then
                        ' For example, a description starting "44100" is kept and one starting
                        ' "96000" is skipped. The saved MP3FreqFormat is therefore a position in
                        ' this filtered list.
                        comboInputFormats.Items.Add(cur_format)
                    End If
                    count = count + 1
                End While
            End If
            ' Select the same input format as previously selected by the user if possible
            comboInputFormats.SelectedIndex = Settings2.MP3FreqFormat
            ' Setting the index above fires ComboInputFormats_SelectedIndexChanged and so GetCBR.
            ' With only a placeholder entry present, any saved index above 0 throws and is logged.
            logger.Debug("frm_MP3-UpdateInputFormats() SelectedIndex = " & Settings2.MP3FreqFormat)
        Catch ex As Exception
            logger.Error("frm_MP3-UpdateInputFormats() " + ex.Message)
        End Try
    End Sub

    Sub Vrijgave()
        ' Mode 0 enables only the presets, modes 1 and 2 the bitrate box, and mode 3 the custom
        ' LAME command. Input formats stay enabled for modes 0 to 2. For example, with mode 3 only
        ' txt_CustomLame is enabled.
        comboOutputCBR.Enabled = comboBoxEncodeModes.SelectedIndex = 1 Or comboBoxEncodeModes.SelectedIndex = 2
        txt_CustomLame.Enabled = comboBoxEncodeModes.SelectedIndex = 3
        cmb_Presets.Enabled = comboBoxEncodeModes.SelectedIndex = 0
        comboInputFormats.Enabled = comboBoxEncodeModes.SelectedIndex < 3
    End Sub

    Private Sub ComboInputFormats_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboInputFormats.SelectedIndexChanged

        ' Also fires while UpdateInputFormats restores the saved selection during load.
        GetCBR()

    End Sub

    Private Sub ComboBoxEncodeModes_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboBoxEncodeModes.SelectedIndexChanged

        ' GetCBR runs first so the bitrate text and label already match the new mode when Vrijgave
        ' enables the controls.
        GetCBR()
        Vrijgave()

    End Sub

    Sub UpdateSettings()
        logger.Info("Frm_MP3 UpdateSettings")
        Try
            If (comboBoxEncodeModes.SelectedIndex = 2) Then  'ABR now index #2 (was #3)
                ' In ABR mode the one bitrate box feeds both settings. For example, "128" stores
                ' 128 in Mp3AbrBitrate and Mp3CBRBitrate.
                Settings2.Mp3AbrBitrate = CInt(comboOutputCBR.Text)
                Settings2.Mp3CBRBitrate = CInt(comboOutputCBR.Text)
            Else
                Settings2.Mp3AbrBitrate = 0 'cancel any previously selected ABR setting
                ' An empty or non-numeric bitrate text throws here. Nothing below is then saved or
                ' persisted, and the Catch keeps the dialog open.
                Settings2.Mp3CBRBitrate = CInt(comboOutputCBR.Text)
            End If

            'Save new values to INI file
            Settings2.MP3Command = txt_CustomLame.Text
            'Save selected input frequency/format settings
            Settings2.MP3FreqFormat = comboInputFormats.SelectedIndex
            ' List positions are stored, not texts, so they only map back while the lists are
            ' rebuilt in the same order.
            Settings2.MP3Preset = cmb_Presets.SelectedIndex
            'Save selected MP3 Encode Mode settings
            Settings2.MP3Type = comboBoxEncodeModes.SelectedIndex

            logger.Info("Frm_MP3 UpdateSettings Mp3AbrBitrate: " & Settings2.Mp3AbrBitrate)
            logger.Info("Frm_MP3 UpdateSettings Mp3CBRBitrate: " & Settings2.Mp3CBRBitrate)
            logger.Info("Frm_MP3 UpdateSettings MP3Command: " & Settings2.MP3Command)
            logger.Info("Frm_MP3 UpdateSettings MP3FreqFormat: " & Settings2.MP3FreqFormat)
            logger.Info("Frm_MP3 UpdateSettings MP3Preset: " & Settings2.MP3Preset)
            logger.Info("Frm_MP3 UpdateSettings MP3Type: " & Settings2.MP3Type)

            ' Reached only when every assignment above succeeded, so My.Settings is never saved
            ' half-updated. Save then persists all six values together.
            My.Settings.Mp3AbrBitrate = Settings2.Mp3AbrBitrate
            My.Settings.Mp3CBRBitrate = Settings2.Mp3CBRBitrate
            My.Settings.Mp3Command = Settings2.MP3Command
            My.Settings.FreqFormat = Settings2.MP3FreqFormat
            My.Settings.Mp3Preset = Settings2.MP3Preset
            My.Settings.MP3Type = Settings2.MP3Type
            My.Settings.Save()
        Catch ex As Exception
            logger.Error("frm_MP3-UpdateSettings() " + ex.Message)
            Me.DialogResult = DialogResult.None
            MessageBox.Show("Instellingen niet opgeslagen: " + ex.Message, "Zalraren Light", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CmdApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdApply.Click

        ' Apply has no DialogResult of its own, so the form stays open whether the save succeeds
        ' or fails.
        UpdateSettings()

    End Sub

    ''' <summary>
    ''' cmdOK has DialogResult.OK, so the form closes after a successful save. Apply saves and
    ''' keeps it open.
    ''' </summary>
    Private Sub CmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click

        UpdateSettings()

    End Sub

End Class
