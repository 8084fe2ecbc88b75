' Stands in for the commercial AudioSoundRecorder component's enums, event data and bar settings.
Public Enum enumEncodingFormats
    ''' <summary>
    ''' MP3 is the only format this stub has, under four names for one value; the component itself
    ''' also records to other formats.
    ''' </summary>
    MP3
    eMP3 = MP3
    AUDIO_ENCODING_MP3 = MP3
    eEncodingFormatMP3 = MP3
End Enum

' Values are the indexes of GetEncodeModeDesc.
Public Enum enumMp3EncodeModes
    presetQuality
    MP3ENC_MODE_PRESET = presetQuality
    ePresets = presetQuality
    MP3ENC_MODE_CBR = 1
    eCBR = MP3ENC_MODE_CBR
    MP3ENC_MODE_ABR = 2
    eABR = MP3ENC_MODE_ABR
    MP3ENC_MODE_CUSTOM = 3
    eCustom = MP3ENC_MODE_CUSTOM
End Enum

' Values are list positions (Settings2.MP3Preset); None leaves LAME's defaults.
Public Enum enumMp3EncodePresets
    Medium
    Standard
    Extreme
    Insane
    None
End Enum

Public Enum enumResampleModes
    AUDIO_RESIZE_NATIVE
    eCustomNative = AUDIO_RESIZE_NATIVE
End Enum

Public Enum enumRecordingModes
    AUDIO_MODE_ADVANCED_RECORD
End Enum

Public Enum enumAacEncodeModes
    vbrQuality
End Enum

Public Enum enumOggEncodeModes
    quality
End Enum

Public Enum enumWmaEncodeModes
    vbr
End Enum

Public Enum enumErrorCodes
    OK
    InitializationFailed
    NoInterface
End Enum

Public Enum enumCoreAudioDataFlows
    eRender
    eCapture
End Enum

Public Enum enumCoreAudioDeviceStates
    eActive
    eDisabled
    eNotPresent
    eUnplugged
End Enum

Public Enum enumCoreAudioDeviceNames
    eLong
End Enum

Public Enum enumCoreAudioRoles
    eMultimedia
End Enum

Public Enum enumVolumeScales
    eNative
End Enum

Public Enum enumGraphicBarOrientations
    eHorizontal
    eVertical
End Enum

Public Structure GRAPHIC_BAR_SETTINGS
    Public bAutomaticDrop As Boolean
    Public bAppearance3d As Boolean
    Public colorStart As Color
    Public nOrientation As enumGraphicBarOrientations
End Structure

Public Class VUMeterValueChangeEventArgs
    Inherits EventArgs
    Public ReadOnly nPeakLeft, nPeakRight As Integer
    Public Sub New(peakLeft As Integer, peakRight As Integer)
        nPeakLeft = peakLeft
        nPeakRight = peakRight
    End Sub
End Class

Public Class RecordingDuration64EventArgs
    Inherits EventArgs
    Public ReadOnly nDuration As Long
    Public Sub New(duration As Long)
        nDuration = duration
    End Sub
End Class

Public Class CoreAudioDeviceEventArgs
    Inherits EventArgs
    Public ReadOnly nDataFlow As enumCoreAudioDataFlows
    Public ReadOnly nDeviceIndex As Integer
    Public Sub New(dataFlow As enumCoreAudioDataFlows, deviceIndex As Integer)
        nDataFlow = dataFlow
        nDeviceIndex = deviceIndex
    End Sub
End Class
