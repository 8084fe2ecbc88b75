' Stands in for the component's helper objects: encode settings, the sound card (Core Audio) and the level bars.
Public Class EncodingOptions
    Public Property ForRecording As enumEncodingFormats
    Public Property ResampleMode As enumResampleModes
    ' Index into the list of GetSupportedRecordFormatDesc; it sets the recording's sample rate.
    Public Property ResampleNativeFormat As Short = 2
    Public ReadOnly Property MP3 As New Mp3Options

    Public Function ResampleNativeFormatGetDesc(device As Short, format As Short) As String
        ' The device argument is ignored here: the description comes from the format index alone,
        ' the same for every device.
        Return AudioSoundRecorder.FormatDesc(format)
    End Function
End Class

Public Class Mp3Options
    Public Property EncodeMode As enumMp3EncodeModes
    Public Property Preset As enumMp3EncodePresets
    Public Property CBR As Integer = 128000 ' bit/s
    Public Property ABR As Integer = 128000 ' bit/s
    Public Property CustomString As String ' LAME command line options

    Private Shared ReadOnly s_modes() As String = {"Preset", "CBR (constant bitrate)", "ABR (average bitrate)", "Custom LAME command"}

    Public Function GetEncodeModesCount() As Short
        Return s_modes.Length
    End Function

    Public Function GetEncodeModeDesc(index As Short) As String
        Return s_modes(index)
    End Function

    ''' <summary>
    ''' In this stub the bitrate list depends only on the format's sample rate; device is not used.
    ''' </summary>
    Public Function GetLameEncodingBitratesCount(device As Short, format As Short) As Short
        Return Kbps(format).Length
    End Function

    Public Function GetLameEncodingBitrate(device As Short, format As Short, index As Short) As String
        Return (Kbps(format)(index) * 1000).ToString()
    End Function

    ' LAME's bitrates for the MPEG version of the format's rate: MPEG-1, MPEG-2, MPEG-2.5.
    Private Shared Function Kbps(format As Short) As Integer()
        Dim hz = Val(AudioSoundRecorder.FormatDesc(format))
        If hz >= 32000 Then Return {32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}
        If hz >= 16000 Then Return {8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160}
        Return {8, 16, 24, 32, 40, 48, 56, 64}
    End Function
End Class

' A fixed stand-in sound card: one render and two capture devices, always active. A bad index gives InitializationFailed.
Public Class CoreAudioStandIn
    Friend Class Device
        Public Name As String
        Public Volume As Single = 50 ' 0-100
        Public Mute As Boolean
        Public Tone As Double ' Hz of the test tone a capture device delivers
    End Class

    Private ReadOnly m_owner As AudioSoundRecorder
    Private ReadOnly m_devices()() As Device ' indexed by enumCoreAudioDataFlows

    Friend Sub New(owner As AudioSoundRecorder)
        m_owner = owner
        m_devices = {New Device() {New Device With {.Name = "Stand-in speakers (no sound card)"}},
                     New Device() {New Device With {.Name = "Stand-in microphone (440 Hz test tone)", .Tone = 440},
                                   New Device With {.Name = "Stand-in line in (1000 Hz test tone)", .Tone = 1000}}}
    End Sub

    Friend Function Find(flow As enumCoreAudioDataFlows, index As Integer) As Device
        Dim list = m_devices(flow)
        Return If(index >= 0 AndAlso index < list.Length, list(index), Nothing)
    End Function

    ''' <summary>
    ''' This stub asks nothing of the system and ignores states; the device list is the fixed one
    ''' built in New.
    ''' </summary>
    Public Function [Enum](states As enumCoreAudioDeviceStates) As enumErrorCodes
        Return enumErrorCodes.OK
    End Function

    Public Function CountGet(flow As enumCoreAudioDataFlows, ByRef count As Short) As enumErrorCodes
        count = m_devices(flow).Length
        Return enumErrorCodes.OK
    End Function

    Public Function DescGet(flow As enumCoreAudioDataFlows, index As Integer, kind As enumCoreAudioDeviceNames) As String
        Dim d = Find(flow, index)
        Return If(d Is Nothing, "", d.Name)
    End Function

    Public Function DefaultGet(flow As enumCoreAudioDataFlows, role As enumCoreAudioRoles, ByRef index As Integer) As enumErrorCodes
        ' In this stub the default is always index 0 for either flow and any role, where the
        ' component reports the system's default device.
        index = 0
        Return enumErrorCodes.OK
    End Function

    ''' <summary>
    ''' Here scale is ignored, and the range is always 0 to 100 in steps of 1, whatever scale is
    ''' asked for.
    ''' </summary>
    Public Function MasterVolumeGet(flow As enumCoreAudioDataFlows, index As Integer, scale As enumVolumeScales, ByRef volume As Single, ByRef min As Single, ByRef max As Single, ByRef stepSize As Single) As enumErrorCodes
        Dim d = Find(flow, index)
        If d Is Nothing Then Return enumErrorCodes.InitializationFailed
        volume = d.Volume
        min = 0
        max = 100
        stepSize = 1
        Return enumErrorCodes.OK
    End Function

    Public Function MasterVolumeSet(flow As enumCoreAudioDataFlows, index As Integer, scale As enumVolumeScales, volume As Single) As enumErrorCodes
        Dim d = Find(flow, index)
        If d Is Nothing Then Return enumErrorCodes.InitializationFailed
        d.Volume = Math.Max(0, Math.Min(100, volume))
        m_owner.RaiseVolumeChange(flow, index)
        Return enumErrorCodes.OK
    End Function

    Public Function MuteGet(flow As enumCoreAudioDataFlows, index As Integer, ByRef mute As Boolean) As enumErrorCodes
        Dim d = Find(flow, index)
        If d Is Nothing Then Return enumErrorCodes.InitializationFailed
        mute = d.Mute
        Return enumErrorCodes.OK
    End Function

    Public Function MuteSet(flow As enumCoreAudioDataFlows, index As Integer, mute As Boolean) As enumErrorCodes
        Dim d = Find(flow, index)
        If d Is Nothing Then Return enumErrorCodes.InitializationFailed
        d.Mute = mute
        Return enumErrorCodes.OK
    End Function

    Public Function StatusGet(flow As enumCoreAudioDataFlows, index As Integer, ByRef state As enumCoreAudioDeviceStates) As enumErrorCodes
        If Find(flow, index) Is Nothing Then Return enumErrorCodes.InitializationFailed
        ' In this stub every existing index reports eActive, so no device is ever disabled, absent
        ' or unplugged.
        state = enumCoreAudioDeviceStates.eActive
        Return enumErrorCodes.OK
    End Function

    Public Sub DisplaySoundApplet(page As String)
        ' Shows a message instead of opening the system's sound control panel.
        MessageBox.Show("The system's sound control panel is not available with the stand-in sound card (page asked: " & page & ").", "Sound")
    End Sub
End Class

' Puts real level bars (LevelBar controls) on windows and acts on them through their handles.
Public Class GraphicBars
    Public Function Create(parent As IntPtr, x As Integer, y As Integer, width As Integer, height As Integer) As IntPtr
        Dim bar As New LevelBar With {.Bounds = New Rectangle(x, y, width, height)}
        Control.FromHandle(parent).Controls.Add(bar)
        bar.BringToFront()
        Return bar.Handle
    End Function

    Public Sub SetRange(bar As IntPtr, min As Integer, max As Integer)
        Dim b = Find(bar)
        b.Minimum = min
        b.Maximum = max
    End Sub

    Public Sub SetValue(bar As IntPtr, value As Integer)
        Dim b = Find(bar)
        b.Value = Math.Max(b.Minimum, Math.Min(b.Maximum, value))
    End Sub

    Public Sub GetGraphicalSettings(bar As IntPtr, ByRef settings As GRAPHIC_BAR_SETTINGS)
        settings = Find(bar).Settings
    End Sub

    ' Kept on the bar; colorStart becomes its ForeColor.
    Public Sub SetGraphicalSettings(bar As IntPtr, settings As GRAPHIC_BAR_SETTINGS)
        Dim b = Find(bar)
        b.Settings = settings
        b.ForeColor = settings.colorStart
    End Sub

    Private Shared Function Find(bar As IntPtr) As LevelBar
        Return DirectCast(Control.FromHandle(bar), LevelBar)
    End Function
End Class

Public Class LevelBar
    Inherits ProgressBar
    Friend Settings As GRAPHIC_BAR_SETTINGS
End Class

' The component's own VU meter window: Frm_Main gives it no window, so it draws nothing.
Public Class VUMeterDisplay
    Public Property ColorBands As Color

    Public Sub Create(parent As IntPtr)
    End Sub
End Class
