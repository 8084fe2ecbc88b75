' Stands in for the commercial AudioSoundRecorder control: records a stand-in sound card's test tone to MP3 files.
Public Class AudioSoundRecorder
    Inherits UserControl

    Public Delegate Sub RecordingDurationAfterSwitch64EventHandler(sender As Object, e As RecordingDuration64EventArgs)
    Public Event RecordingDurationAfterSwitch64 As RecordingDurationAfterSwitch64EventHandler
    Public Event VUMeterValueChange(sender As Object, e As VUMeterValueChangeEventArgs)
    Public Event CoreAudioDeviceVolumeChange(sender As Object, e As CoreAudioDeviceEventArgs)

    ' Plain properties the designer sets; recording is steered by EncodeFormats.
    Public Property EncodeAacCustomString As String
    Public Property EncodeAacMode As enumAacEncodeModes
    Public Property EncodeAacQuality As Single
    Public Property EncodeAacWrapInMP4 As Boolean
    Public Property EncodeFormatForCdRipping As enumEncodingFormats
    Public Property EncodeFormatForExporting As enumEncodingFormats
    Public Property EncodeFormatForRecording As enumEncodingFormats
    Public Property EncodeMp3ABR As Integer
    Public Property EncodeMp3CBR As Integer
    Public Property EncodeMp3CustomString As String
    Public Property EncodeMp3Downmix As Boolean
    Public Property EncodeMp3Mode As enumMp3EncodeModes
    Public Property EncodeMp3Presets As enumMp3EncodePresets
    Public Property EncodeOggBitrate As Integer
    Public Property EncodeOggCustomString As String
    Public Property EncodeOggDownmix As Boolean
    Public Property EncodeOggMode As enumOggEncodeModes
    Public Property EncodeOggQuality As Single
    Public Property EncodeOggResampleFreq As Integer
    Public Property EncodeWmaCBR As Integer
    Public Property EncodeWmaMode As enumWmaEncodeModes
    Public Property EncodeWmaVBRQuality As Integer
    Public Property SilenceThreshold As Short

    Public ReadOnly Property EncodeFormats As New EncodingOptions
    Public ReadOnly Property CoreAudioDevices As CoreAudioStandIn
    Public ReadOnly Property GraphicBarsManager As New GraphicBars
    Public ReadOnly Property DisplayVUMeter As New VUMeterDisplay

    ' Every capture device offers these formats (rate before the first space).
    Private Shared ReadOnly s_formats() As String = {"8000 Hz, 16 bit, mono", "22050 Hz, 16 bit, stereo", "44100 Hz, 16 bit, stereo", "48000 Hz, 16 bit, stereo", "96000 Hz, 16 bit, stereo"}

    Private WithEvents m_timer As New Timer With {.Interval = 50}
    Private ReadOnly m_clock As New Stopwatch
    Private m_writer As Mp3Writer
    Private m_tags() As String = {"", "", "", ""}
    Private m_device, m_rate, m_channels As Integer
    Private m_done, m_sinceSwitch As Long
    Private m_phase As Double
    Private m_agcOn As Boolean
    Private m_agcTarget As Double = 80, m_agcLow As Double = 5, m_agcMaxGain As Double = 4, m_agcSpeed As Double = 100
    Private m_gain As Double = 1

    Public Sub New()
        CoreAudioDevices = New CoreAudioStandIn(Me)
    End Sub

    Friend Shared Function FormatDesc(format As Integer) As String
        Return If(format >= 0 AndAlso format < s_formats.Length, s_formats(format), "")
    End Function

    Friend Sub RaiseVolumeChange(flow As enumCoreAudioDataFlows, index As Integer)
        RaiseEvent CoreAudioDeviceVolumeChange(Me, New CoreAudioDeviceEventArgs(flow, index))
    End Sub

    ' Nothing to set up on the stand-in: the next four calls are accepted and need no action.
    Public Sub InitRecordingSystem()
    End Sub

    Public Sub UseThreadsInSyncMode(sync As Boolean)
    End Sub

    Public Sub SetRecordingMode(mode As enumRecordingModes)
    End Sub

    Public Sub SetInputDeviceChannelDefault(device As Short, channel As Short)
    End Sub

    Public Function VerifyDirectSoundInputDevice(device As Short) As Boolean
        Return CoreAudioDevices.Find(enumCoreAudioDataFlows.eCapture, device) IsNot Nothing
    End Function

    Public Function GetSupportedRecordFormatsCount(device As Short) As Short
        Return s_formats.Length
    End Function

    Public Function GetSupportedRecordFormatDesc(device As Short, index As Short) As String
        Return FormatDesc(index)
    End Function

    ' The next file(s) get these ID3 texts (empty ones are left out).
    Public Sub TagInfoAddToRecSession(artist As String, title As String, album As String, year As String)
        m_tags = {artist, title, album, year}
    End Sub

    Public Sub GetAutoGainControllerSettings(targetPercent As Short, lowPercent As Short, maxGain As Short, speedPercent As Short)
        m_agcTarget = targetPercent
        m_agcLow = lowPercent
        m_agcMaxGain = maxGain
        m_agcSpeed = speedPercent
    End Sub

    Public Sub EnableAutoGainController(enable As Boolean)
        m_agcOn = enable
    End Sub

    ' Records capture device `device` (an invalid one means device 0) into an MP3 file; the channel is not used.
    Public Sub StartFromDirectSoundDevice(device As Short, channel As Short, path As String)
        [Stop]()
        m_device = If(VerifyDirectSoundInputDevice(device), device, 0)
        Dim desc = FormatDesc(EncodeFormats.ResampleNativeFormat)
        If desc = "" Then desc = s_formats(2)
        m_rate = CInt(Val(desc))
        m_channels = If(desc.EndsWith("mono"), 1, 2)
        m_writer = New Mp3Writer(path, m_rate, m_channels, EncodeFormats.MP3, m_tags)
        m_done = 0
        m_sinceSwitch = 0
        m_gain = 1
        m_clock.Restart()
        m_timer.Start()
    End Sub

    ' Closes the current file and goes on in newPath without losing samples (the flag is not used).
    Public Sub SwitchOutputFileEx(newPath As String, flag As Boolean)
        If m_writer Is Nothing Then Return
        Pump()
        Dim old = m_writer
        m_writer = Nothing
        old.Close()
        m_writer = New Mp3Writer(newPath, m_rate, m_channels, EncodeFormats.MP3, m_tags)
        m_sinceSwitch = 0
    End Sub

    Public Sub [Stop]()
        m_timer.Stop()
        If m_writer Is Nothing Then Return
        Pump()
        Dim old = m_writer
        m_writer = Nothing
        old.Close()
    End Sub

    Public Function FromMsToFormattedTime(ms As Long, showMs As Boolean, showHours As Boolean, hourSep As String, minuteSep As String, digits As Short) As String
        Dim t = TimeSpan.FromMilliseconds(ms)
        Dim d = "D" & digits
        Dim minutes = If(showHours, t.Minutes, CLng(Math.Floor(t.TotalMinutes)))
        Dim s = If(showHours, CLng(Math.Floor(t.TotalHours)).ToString(d) & hourSep, "") & minutes.ToString(d) & minuteSep & t.Seconds.ToString(d)
        Return If(showMs, s & "." & t.Milliseconds.ToString("D3"), s)
    End Function

    Private Sub m_timer_Tick(sender As Object, e As EventArgs) Handles m_timer.Tick
        Pump()
    End Sub

    ' Encodes the samples due since the last call (the file's length follows the Stopwatch) and reports level and duration.
    Private Sub Pump()
        If m_writer Is Nothing Then Return
        Dim due = CLng(Math.Floor(m_clock.Elapsed.TotalSeconds * m_rate))
        Dim peak = -1
        While m_done < due
            Dim n = CInt(Math.Min(due - m_done, m_rate))
            peak = Math.Max(peak, WriteTone(n))
            m_done += n
            m_sinceSwitch += n
        End While
        If peak < 0 Then Return
        RaiseEvent VUMeterValueChange(Me, New VUMeterValueChangeEventArgs(peak, peak))
        RaiseEvent RecordingDurationAfterSwitch64(Me, New RecordingDuration64EventArgs(m_sinceSwitch * 1000 \ m_rate))
    End Sub

    ' Writes n samples of the device's tone (peak = master volume % of full scale, 0 when muted) and returns their peak.
    Private Function WriteTone(n As Integer) As Integer
        Dim dev = CoreAudioDevices.Find(enumCoreAudioDataFlows.eCapture, m_device)
        Dim level As Double = If(dev.Mute, 0, 32767 * dev.Volume / 100)
        ' AGC: while on, if the input peak is above low % of full scale, the gain moves speed % of the way to the gain that puts the peak at target % of full scale, at most maxGain (at least 1) times.
        If Not m_agcOn Then
            m_gain = 1
        ElseIf level > m_agcLow * 327.67 Then
            m_gain += (Math.Min(m_agcTarget * 327.67 / level, Math.Max(1, m_agcMaxGain)) - m_gain) * m_agcSpeed / 100
        End If
        Dim pcm(n - 1) As Short, peak As Integer
        Dim stepRad = 2 * Math.PI * dev.Tone / m_rate
        For i = 0 To n - 1
            pcm(i) = CShort(Math.Max(-32767, Math.Min(32767, level * m_gain * Math.Sin(m_phase))))
            peak = Math.Max(peak, Math.Abs(CInt(pcm(i))))
            m_phase = (m_phase + stepRad) Mod (2 * Math.PI)
        Next
        m_writer.Write(pcm, n)
        Return peak
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then [Stop]() : m_timer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
