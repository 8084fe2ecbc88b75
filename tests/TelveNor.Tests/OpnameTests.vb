''' <summary>
''' Checks recording against the hour plan. Programma.Schoon gives a fresh recordings folder,
''' Programma.Plan marks which hours are planned on every day, and NeemOp presses Record and waits
''' for Settings2.flgRecord. Results are read from the record light colour, the labels, the files in
''' the folder, and Programma.Mp3Kop, which reads the bitrate and sample rate of the first frame of
''' the hour file named by UurBestand. Setting Settings2.Uur to the previous hour makes the running
''' program handle an hour change without waiting for one.
''' </summary>
Public Class OpnameTests

    <Fact>
    Public Sub J4_RecordOpGeplandUurMaaktMp3VanHetUur()
        Dim map As String = Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.NeemOp()
            ' The light is red (255,0,0) while recording; the tests below expect yellow for an
            ' unplanned hour and green after a stop.
            Assert.Equal(Color.FromArgb(255, 0, 0), p.Licht())
            Assert.StartsWith("CBR 128 Kb/s, Freq. 44100 Hz", p.Tekst("RibbonLabelStatType"))
            Thread.Sleep(1000)
            ' Stopping on the window thread ends the recording before Mp3Kop reads the file after
            ' the Using.
            p.Ui(Sub() p.Hoofd.AudioSoundRecorder1.Stop())
        End Using
        Assert.Equal(Tuple.Create(128, 44100), Programma.Mp3Kop(Programma.UurBestand(map)))
    End Sub

    <Fact>
    Public Sub J4_UurNietGeplandNeemtNietOpEnVerwijdertOudeBestanden()
        Dim map As String = Programma.Schoon()
        ' Plans only the next hour, so the current one is unplanned; Mod 24 turns hour 23 into 0.
        Programma.Plan((Now.Hour + 1) Mod 24)
        File.WriteAllText(Path.Combine(map, "oud.mp3"), "x")
        ' This file is forty days old, against nieuw.mp3 of today, and the cleanup must remove
        ' only this one.
        File.SetLastWriteTime(Path.Combine(map, "oud.mp3"), Now.AddDays(-40))
        File.WriteAllText(Path.Combine(map, "nieuw.mp3"), "x")
        Using p As New Programma()
            p.Klik("cmdRecord")
            Programma.WachtOp(Function() p.Tekst("txt_naam") = "Geen Opname dit Uur")
            Assert.Equal(Color.FromArgb(255, 255, 0), p.Licht())
            Assert.False(Settings2.flgRecord)
        End Using
        ' Only nieuw.mp3 remains: the old file is gone and no hour file was made.
        Assert.Equal({Path.Combine(map, "nieuw.mp3")}, Directory.GetFiles(map))
    End Sub

    <Fact>
    Public Sub J4_BestaandBestandVanHetUurWordtBewaard()
        Dim map As String = Programma.Schoon()
        Programma.Plan(Now.Hour)
        File.WriteAllText(Programma.UurBestand(map), "eerdere opname")
        Using p As New Programma()
            p.NeemOp()
        End Using
        ' The earlier recording must survive under a longer name. Only the name's length is
        ' compared with the pattern's 23 characters, together with the content.
        Assert.Contains(Directory.GetFiles(map), Function(f) Path.GetFileName(f).Length = "yyyy-MM-dd_HH_mm_ss.mp3".Length AndAlso File.ReadAllText(f) = "eerdere opname")
    End Sub

    <Fact>
    Public Sub J5_StopSluitBestandNaBevestigingEnNeeNeemtVerderOp()
        Dim map As String = Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.NeemOp()
            Thread.Sleep(1000)
            ' Waits for and drops one earlier message box text, so the next Melding is the stop
            ' question.
            p.Melding()
            ' Queued before the click, so Programma's timer answers the confirmation with No.
            p.Antwoorden.Enqueue("No")
            p.Klik("cmdStop")
            Assert.Equal("Werkelijk stoppen met opnemen?", p.Melding())
            Dim lengte As Long = New FileInfo(Programma.UurBestand(map)).Length
            Thread.Sleep(500)
            Assert.True(Settings2.flgRecord)
            ' The file still grows after No, so recording went on.
            Assert.True(New FileInfo(Programma.UurBestand(map)).Length > lengte)
            p.Antwoorden.Enqueue("Yes")
            p.Klik("cmdStop")
            Assert.Equal("Werkelijk stoppen met opnemen?", p.Melding())
            Programma.WachtOp(Function() Not Settings2.flgRecord)
            Assert.Equal(Color.FromArgb(0, 255, 0), p.Licht())
            Assert.Equal("", p.Tekst("txt_naam"))
            ' After Yes the file length must stay the same over half a second, showing that
            ' writing has ended.
            lengte = New FileInfo(Programma.UurBestand(map)).Length
            Thread.Sleep(500)
            Assert.Equal(lengte, New FileInfo(Programma.UurBestand(map)).Length)
        End Using
        Assert.Equal(Tuple.Create(128, 44100), Programma.Mp3Kop(Programma.UurBestand(map)))
    End Sub

    <Fact>
    Public Sub J6_NieuwUurGaatVerderInNieuwBestand()
        Dim map As String = Programma.Schoon()
        Dim map2 As String = Directory.CreateDirectory(map & "-2").FullName
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.NeemOp()
            p.Ui(Sub()
                     ' LogDir moves to a second folder and Uur to the previous hour, (h + 23) Mod
                     ' 24, so hour 0 gives 23. The program then starts a new hour whose file,
                     ' named for the same hour, lands in map2 without clashing with the first.
                     Settings2.LogDir = map2
                     Settings2.Uur = (Now.Hour + 23) Mod 24
                 End Sub)
            Programma.WachtOp(Function() File.Exists(Programma.UurBestand(map2)))
            Assert.True(Settings2.flgRecord)
            ' The first hour's file must hold a valid 128 kbit/s, 44100 Hz frame.
            Assert.Equal(Tuple.Create(128, 44100), Programma.Mp3Kop(Programma.UurBestand(map)))
        End Using
    End Sub

    <Fact>
    Public Sub J6_NieuwUurNietGeplandStopt()
        Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.NeemOp()
            p.Ui(Sub()
                     ' Clears the current hour on every day of the plan the program holds in
                     ' memory, then triggers the hour change, so recording must stop with the
                     ' light yellow.
                     For Each dag In {Settings2.N_Zondag, Settings2.N_Maandag, Settings2.N_Dinsdag, Settings2.N_Woensdag, Settings2.N_Donderdag, Settings2.N_Vrijdag, Settings2.N_Zaterdag}
                         dag(Now.Hour) = "0"
                     Next
                     Settings2.Uur = (Now.Hour + 23) Mod 24
                 End Sub)
            Programma.WachtOp(Function() Not Settings2.flgRecord)
            Assert.Equal(Color.FromArgb(255, 255, 0), p.Licht())
        End Using
    End Sub

    <Fact>
    Public Sub J11_BewaartijdEnUitschakelenBewaardEnGebruikt()
        Dim map As String = Programma.Schoon()
        Dim oud As String = Path.Combine(map, "oud.mp3")
        File.WriteAllText(oud, "x")
        File.SetLastWriteTime(oud, Now.AddDays(-40))
        Using p As New Programma()
            ' The keep time of 7 and the disabled deletion must both be saved; WachtOp waits
            ' because Klik does not.
            p.Ui(Sub() CType(p.Vind("RNB_Bewaar"), NumericUpDown).Value = 7)
            p.Klik("RBT_BewaarInUse")
            Programma.WachtOp(Function() My.Settings.BewaarNotInUse)
            Assert.Equal(7, My.Settings.Bewaartijd)
        End Using
        My.Settings.Reload()
        Using p As New Programma()
            Assert.Equal(7D, p.Ui(Function() CType(p.Vind("RNB_Bewaar"), NumericUpDown).Value))
            Assert.Equal("Verwijder Files uitgeschakeld", p.Tekst("RBT_BewaarInUse"))
            ' In an unplanned hour the 40-day-old file must now stay, whereas
            ' J4_UurNietGeplandNeemtNietOpEnVerwijdertOudeBestanden sees such a file removed.
            p.Klik("cmdRecord")
            Programma.WachtOp(Function() p.Tekst("txt_naam") = "Geen Opname dit Uur")
            Assert.True(File.Exists(oud))
        End Using
    End Sub

    <Fact>
    Public Sub J8_NieuweBitrateGebruiktBijVolgendeOpname()
        Dim map As String = Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.Klik("RibbonButtonSetMp3")
            Dim mp3 As frm_MP3 = p.Dialoog(Of frm_MP3)()
            Assert.Equal(4, p.Deel(Of ComboBox)(mp3, "comboInputFormats").Items.Count)
            Assert.Equal(4, p.Deel(Of ComboBox)(mp3, "comboBoxEncodeModes").Items.Count)
            ' ABR without a saved ABR bitrate has no bitrate to save, and says so.
            p.Ui(Sub() p.Deel(Of ComboBox)(mp3, "comboBoxEncodeModes").SelectedIndex = 2)
            ' Waits for and drops one message box text, so the next one comes from cmdApply.
            p.Melding()
            p.Ui(Sub() p.Deel(Of Button)(mp3, "cmdApply").PerformClick())
            Assert.StartsWith("Instellingen niet opgeslagen", p.Melding())
            ' Index 1 with 192000 selected and OK saves Mp3CBRBitrate, which the next recording's
            ' frame header shows as 192 kbit/s.
            p.Ui(Sub() p.Deel(Of ComboBox)(mp3, "comboBoxEncodeModes").SelectedIndex = 1)
            p.Ui(Sub() p.Deel(Of ComboBox)(mp3, "comboOutputCBR").SelectedItem = "192000")
            p.Ui(Sub() p.Deel(Of Button)(mp3, "cmdOK").PerformClick())
            Assert.Equal(192000, My.Settings.Mp3CBRBitrate)
            p.NeemOp()
            Thread.Sleep(1000)
            p.Ui(Sub() p.Hoofd.AudioSoundRecorder1.Stop())
        End Using
        Assert.Equal(Tuple.Create(192, 44100), Programma.Mp3Kop(Programma.UurBestand(map)))
    End Sub

    <Fact>
    Public Sub J8_EigenLameCommandoGebruiktBijVolgendeOpname()
        Dim map As String = Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.Klik("RibbonButtonSetMp3")
            Dim mp3 As frm_MP3 = p.Dialoog(Of frm_MP3)()
            ' Index 3 takes a LAME command line, and -b 64 must give 64 kbit/s frames.
            p.Ui(Sub() p.Deel(Of ComboBox)(mp3, "comboBoxEncodeModes").SelectedIndex = 3)
            p.Ui(Sub() p.Deel(Of TextBox)(mp3, "txt_CustomLame").Text = "-b 64")
            p.Ui(Sub() p.Deel(Of Button)(mp3, "cmdOK").PerformClick())
            p.NeemOp()
            Thread.Sleep(1000)
            p.Ui(Sub() p.Hoofd.AudioSoundRecorder1.Stop())
        End Using
        Assert.Equal(Tuple.Create(64, 44100), Programma.Mp3Kop(Programma.UurBestand(map)))
    End Sub

    <Fact>
    Public Sub J13_AutomatischeVersterkingBewaardEnVerhoogtNiveau()
        Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            ' The target of 80 and the auto-gain toggle must both be saved.
            p.Ui(Sub() CType(p.Vind("NB_VolumeTarget"), NumericUpDown).Value = 80)
            p.Klik("TB_VolumeAuto")
            Programma.WachtOp(Function() My.Settings.AutoGain)
            Assert.Equal(80D, My.Settings.Rec_LevelTarget)
            p.NeemOp()
            Dim balk = p.Ui(Function() Programma.Alle(p.Hoofd).OfType(Of ProgressBar)().First())
            ' Waits for the first ProgressBar to pass 70% of Short.MaxValue: 32767 × 0.7 ≈ 22937.
            Programma.WachtOp(Function() p.Ui(Function() balk.Value) > Short.MaxValue * 0.7)
        End Using
    End Sub

    <Fact>
    Public Sub J14_NiveauEnDuurLopenTijdensOpname()
        Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.NeemOp()
            Programma.WachtOp(Function() p.Tekst("lbl_Duration") = "00:00:01")
            ' Every progress bar must then be between 16000 and 17000, a range around 32767 / 2 ≈
            ' 16384.
            Assert.All(p.Ui(Function() Programma.Alle(p.Hoofd).OfType(Of ProgressBar)().Select(Function(b) b.Value).ToList()), Sub(v) Assert.InRange(v, 16000, 17000))
        End Using
    End Sub

End Class
