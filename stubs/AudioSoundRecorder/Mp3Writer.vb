' Stands in for the component's MP3 encoder: writes one MP3 file through Debian's libmp3lame.
Friend Class Mp3Writer
    Private Const Lame As String = "libmp3lame.so.0"
    <DllImport(Lame)> Private Shared Function lame_init() As IntPtr
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_in_samplerate(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_out_samplerate(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_num_channels(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_brate(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_VBR(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_VBR_mean_bitrate_kbps(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_set_preset(g As IntPtr, v As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_init_params(g As IntPtr) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_encode_buffer(g As IntPtr, left As Short(), right As Short(), n As Integer, mp3 As Byte(), size As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_encode_flush(g As IntPtr, mp3 As Byte(), size As Integer) As Integer
    End Function
    <DllImport(Lame)> Private Shared Function lame_get_lametag_frame(g As IntPtr, mp3 As Byte(), size As IntPtr) As IntPtr
    End Function
    <DllImport(Lame)> Private Shared Function lame_close(g As IntPtr) As Integer
    End Function
    <DllImport(Lame)> Private Shared Sub id3tag_init(g As IntPtr)
    End Sub
    <DllImport(Lame)> Private Shared Sub id3tag_add_v2(g As IntPtr)
    End Sub
    <DllImport(Lame)> Private Shared Sub id3tag_set_artist(g As IntPtr, s As Byte())
    End Sub
    <DllImport(Lame)> Private Shared Sub id3tag_set_title(g As IntPtr, s As Byte())
    End Sub
    <DllImport(Lame)> Private Shared Sub id3tag_set_album(g As IntPtr, s As Byte())
    End Sub
    <DllImport(Lame)> Private Shared Sub id3tag_set_year(g As IntPtr, s As Byte())
    End Sub

    ' LAME's preset ids for Medium, Standard, Extreme, Insane, and their names in a LAME command.
    Private Shared ReadOnly s_presetIds() As Integer = {1006, 1001, 1002, 1003}
    Private Shared ReadOnly s_presetNames() As String = {"medium", "standard", "extreme", "insane"}
    Private ReadOnly m_lame As IntPtr
    Private ReadOnly m_file As FileStream

    ' tags: artist, title, album, year (empty ones are left out).
    Public Sub New(path As String, rate As Integer, channels As Integer, mp3 As Mp3Options, tags As String())
        m_lame = lame_init()
        If m_lame = IntPtr.Zero Then Throw New IOException("lame_init failed")
        lame_set_in_samplerate(m_lame, rate)
        If rate <= 48000 Then lame_set_out_samplerate(m_lame, rate)
        lame_set_num_channels(m_lame, channels)
        Select Case mp3.EncodeMode
            Case enumMp3EncodeModes.eCBR
                lame_set_VBR(m_lame, 0)
                lame_set_brate(m_lame, mp3.CBR \ 1000)
            Case enumMp3EncodeModes.eABR
                lame_set_VBR(m_lame, 3)
                lame_set_VBR_mean_bitrate_kbps(m_lame, mp3.ABR \ 1000)
            Case enumMp3EncodeModes.eCustom ' -b <kbps>, --abr <kbps> and --preset <name>; other words are passed over
                Dim words = If(mp3.CustomString, "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                For i = 0 To words.Length - 2
                    Select Case words(i)
                        Case "-b"
                            lame_set_VBR(m_lame, 0)
                            lame_set_brate(m_lame, CInt(Val(words(i + 1))))
                        Case "--abr"
                            lame_set_VBR(m_lame, 3)
                            lame_set_VBR_mean_bitrate_kbps(m_lame, CInt(Val(words(i + 1))))
                        Case "--preset"
                            ' Only these four preset names are taken; LAME's other presets, such
                            ' as a bare bitrate after --preset, are passed over here.
                            Dim p = Array.IndexOf(s_presetNames, words(i + 1))
                            If p >= 0 Then lame_set_preset(m_lame, s_presetIds(p))
                    End Select
                Next
            Case Else
                If mp3.Preset < enumMp3EncodePresets.None Then lame_set_preset(m_lame, s_presetIds(mp3.Preset))
        End Select
        id3tag_init(m_lame)
        id3tag_add_v2(m_lame)
        Dim setters As Action(Of IntPtr, Byte())() = {AddressOf id3tag_set_artist, AddressOf id3tag_set_title, AddressOf id3tag_set_album, AddressOf id3tag_set_year}
        For i = 0 To 3
            If tags(i) <> "" Then setters(i)(m_lame, Encoding.GetEncoding(28591).GetBytes(tags(i) & ChrW(0)))
        Next
        If lame_init_params(m_lame) < 0 Then
            lame_close(m_lame)
            Throw New IOException("LAME refused the MP3 settings")
        End If
        m_file = New FileStream(path, FileMode.Create, FileAccess.ReadWrite)
    End Sub

    Public Sub Write(pcm As Short(), n As Integer)
        Dim mp3(n * 5 \ 4 + 7200) As Byte
        ' Only one channel of samples reaches LAME here: the same buffer goes in as both left and
        ' right, so a two-channel file carries the same signal twice, where a recorder's encoder
        ' takes each channel's own samples.
        Dim size = lame_encode_buffer(m_lame, pcm, pcm, n, mp3, mp3.Length)
        If size < 0 Then Throw New IOException("lame_encode_buffer error " & size)
        m_file.Write(mp3, 0, size)
    End Sub

    Public Sub Close()
        Dim mp3(7199) As Byte
        m_file.Write(mp3, 0, Math.Max(0, lame_encode_flush(m_lame, mp3, mp3.Length)))
        ' LAME's Info/Xing frame goes back into the frame it reserved right after the ID3v2 tag.
        Dim size = lame_get_lametag_frame(m_lame, mp3, New IntPtr(mp3.Length)).ToInt32()
        If size > 0 AndAlso size <= mp3.Length Then
            Dim h(9) As Byte
            m_file.Position = 0
            m_file.Read(h, 0, 10)
            m_file.Position = If(h(0) = 73 AndAlso h(1) = 68 AndAlso h(2) = 51, 10 + (CInt(h(6)) << 21 Or CInt(h(7)) << 14 Or CInt(h(8)) << 7 Or h(9)), 0)
            m_file.Write(mp3, 0, size)
        End If
        m_file.Close()
        lame_close(m_lame)
    End Sub
End Class
