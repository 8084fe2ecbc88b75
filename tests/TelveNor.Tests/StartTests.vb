''' <summary>
''' xUnit tests that drive the application through the Programma harness, one user-visible behaviour
''' per test. Each test first calls Programma.Schoon to reset the stored state, then starts the
''' program inside a Using block. It checks the messages shown, label texts and saved settings.
''' Because several effects appear only after a click has been handled, they are polled with WachtOp
''' rather than read once.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub J1_StartToontVensterMetVersieRuimteEnApparaten()
        Programma.Schoon()
        Using p As New Programma()
            Assert.StartsWith("U heeft nog: 30 dagen", p.Melding())
            Assert.True(p.SplashGezien)
            Assert.True(p.Ui(Function() p.Hoofd.Visible))
            Assert.Equal("Version " & My.Application.Info.Version.ToString, p.Tekst("RibbonLabelVersion"))
            Assert.EndsWith(" MB free", p.Tekst("RibbonLabelStatVrijeRuimte"))
            ' The counts of two input and one output device come from the environment the harness
            ' provides.
            Assert.Equal(2, p.Ui(Function() CType(p.Vind("CB_InpDevice"), ComboBox).Items.Count))
            Assert.Equal(1, p.Ui(Function() CType(p.Vind("CB_OutDevice"), ComboBox).Items.Count))
        End Using
    End Sub

    <Fact>
    Public Sub J2_EersteStartMaaktEnBewaartEvaluatieCode()
        Programma.Schoon()
        Using p As New Programma()
            ' The decrypted licence code is "RL", then today's date as dd.MM.yyyy, then "True", so
            ' the test only passes when startup writes the code on the same day.
            Assert.Equal("RL" & Today.ToString("dd.MM.yyyy") & "True", ALgemeen.Decryption(My.Settings.LicentieCode))
            Assert.Equal("30 dagen voor deze Evaluatie", p.Tekst("RibbonLabelStatInfo"))
            Assert.True(p.Ui(Function() CType(p.Vind("RibbonLabelTestVersion2"), Control).Visible))
        End Using
    End Sub

    <Fact>
    Public Sub J2_TeKorteCodeWordtVervangen()
        Programma.Schoon()
        ' A code this short is treated as invalid, so startup must replace it with a fresh
        ' evaluation code.
        My.Settings.LicentieCode = "kort"
        My.Settings.Save()
        Using p As New Programma()
            Assert.StartsWith("U heeft nog: 30 dagen", p.Melding())
            Assert.StartsWith("RL", ALgemeen.Decryption(My.Settings.LicentieCode))
        End Using
    End Sub

    <Fact>
    Public Sub J9_LogDirectoryBewaartGekozenMap()
        Programma.Schoon()
        Dim nieuw As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Using p As New Programma()
            p.MapKeuze = nieuw
            p.Klik("RB_Dir")
            Programma.WachtOp(Function() My.Settings.LogDir = nieuw)
            Assert.Equal(nieuw, p.Tekst("LBL_Logdir"))
        End Using
    End Sub

    <Fact>
    Public Sub J9_EersteStartZonderMapGekozenStopt()
        ' Without a log folder, startup does not finish normally, so the harness is told not to
        ' wait for it and the test waits for the program to end itself.
        Programma.Schoon(metMap:=False)
        Using p As New Programma(wacht:=False)
            Assert.Equal("U heeft geen geldige directory opgegeven om de bestanden op te slaan", p.Melding())
            Programma.WachtOp(Function() p.Klaar)
        End Using
    End Sub

    <Fact>
    Public Sub J10_AutoStartNeemtBijVolgendeStartOp()
        Dim map As String = Programma.Schoon()
        ' Scheduling the current hour means the second run has a recording to start straight away.
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            p.Klik("RB_Autostart")
            Programma.WachtOp(Function() My.Settings.Autostart)
        End Using
        ' Reloading makes the second instance read the Autostart value saved by the first.
        My.Settings.Reload()
        Using p As New Programma()
            Programma.WachtOp(Function() Settings2.flgRecord)
            Assert.True(File.Exists(Programma.UurBestand(map)))
        End Using
    End Sub

    <Fact>
    Public Sub J20_AfsluitenTijdensOpnameGeweigerd()
        Programma.Schoon()
        Programma.Plan(Now.Hour)
        Using p As New Programma()
            ' This takes the startup message off first, so the later Melding returns the refusal.
            p.Melding()
            p.Klik("cmdRecord")
            Programma.WachtOp(Function() Settings2.flgRecord)
            p.Klik("RibbonButtonExit")
            Assert.Equal("Er is nog een opname bezig, stop deze eerst!", p.Melding())
            ' Closing the form directly must be refused as well: the window stays visible and the
            ' program keeps running.
            p.Ui(Sub() p.Hoofd.Close())
            Assert.True(p.Ui(Function() p.Hoofd.Visible))
            Assert.False(p.Klaar)
        End Using
    End Sub

    <Fact>
    Public Sub J20_AfsluitenZonderOpnameStopt()
        Programma.Schoon()
        Using p As New Programma()
            p.Klik("RibbonButtonExit")
            Programma.WachtOp(Function() p.Klaar)
        End Using
    End Sub

    <Fact>
    Public Sub J21_MinimaliserenVerbergtVenster()
        Programma.Schoon()
        Using p As New Programma()
            p.Ui(Sub() p.Hoofd.WindowState = FormWindowState.Minimized)
            ' Hiding may happen after the state change is handled, so visibility is polled.
            Programma.WachtOp(Function() Not p.Ui(Function() p.Hoofd.Visible))
        End Using
    End Sub

End Class
