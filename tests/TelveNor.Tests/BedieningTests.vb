''' <summary>
''' Drives the running program with one ribbon command per test. Programma.Schoon resets the
''' settings and the recordings folder, the program starts in a Using block whose disposal closes
''' it, and Klik presses items by name. Klik only queues the click on the window thread, so each
''' effect is awaited with Dialoog, Melding or WachtOp before it is checked. Controls are read and
''' set through p.Ui, which runs on that thread. Message boxes take their answers from Antwoorden,
''' and Melding returns their texts in order.
''' </summary>
Public Class BedieningTests

    <Fact>
    Public Sub J3_LicentieInvoerenAccepteertCodeEnBewaartOmroep()
        Programma.Schoon()
        Using p As New Programma()
            ' Read before the attempt, so the assert after the bad code shows that a rejected code
            ' leaves ALgemeen.Licentie_Code unchanged.
            Dim code As String = My.Settings.LicentieCode
            p.Klik("RibbonButtonLicentie2")
            Dim lic As Frm_Licentie = p.Dialoog(Of Frm_Licentie)()
            ' Programma's timer answers the message box raised by the last click inside its modal
            ' loop, so this Invoke returns only after that box has closed.
            p.Ui(Sub()
                     lic.Cmd_Edit.PerformClick()
                     lic.Txt_Licentie.Text = "geen geldige code"
                     lic.Cmd_SerieUpdate.PerformClick()
                 End Sub)
            ' The bad code gives two message boxes, and only the second text is checked.
            p.Melding()
            Assert.Equal("U heeft een verkeerd Licentie nummer ingetoetst", p.Melding())
            Assert.Equal(code, ALgemeen.Licentie_Code)
            Dim nieuw As String = ALgemeen.Encryption()
            p.Ui(Sub()
                     lic.Txt_Licentie.Text = nieuw
                     lic.Txt_omroep.Text = "Radio Test"
                     lic.Cmd_SerieUpdate.PerformClick()
                 End Sub)
            Assert.Equal(CheckState.Checked, p.Ui(Function() lic.Chk_evaluatie.CheckState))
            Assert.Equal(Today.ToShortDateString(), p.Ui(Function() lic.Txt_Datum.Text))
            p.Ui(Sub() lic.CmdClose.PerformClick())
        End Using
        ' Reload after the program has closed reads the saved values, which proves the form saved
        ' them and did not only set them in memory.
        My.Settings.Reload()
        Assert.Equal("Radio Test", My.Settings.OmroepNaam)
        Assert.Equal(ALgemeen.Licentie_Code, My.Settings.LicentieCode)
    End Sub

    <Fact>
    Public Sub J7_PlanningAllesOkBewaartNietsAnnulerenNiet()
        Programma.Schoon()
        Using p As New Programma()
            p.Klik("RB_Planning")
            Dim planning As Frm_Settings = p.Dialoog(Of Frm_Settings)()
            ' The boxes chk_Zo1 and chk_Zo0 must not overlap, which checks the dialog's layout.
            Assert.False(p.Ui(Function() p.Deel(Of CheckBox)(planning, "chk_Zo1").Bounds.IntersectsWith(planning.chk_Zo0.Bounds)))
            p.Ui(Sub() planning.but_CheckAll.PerformClick())
            p.Ui(Sub() planning.cmdOK.PerformClick())
            Assert.All({My.Settings.Zondag, My.Settings.Woensdag, My.Settings.Zaterdag}, Sub(dag) Assert.Equal(Enumerable.Repeat("1", 24), dag.Cast(Of String)()))
            p.Klik("RB_Planning")
            planning = p.Dialoog(Of Frm_Settings)()
            ' chk_Zo23 being checked again when the dialog reopens shows that the dialog loads the
            ' saved plan.
            Assert.True(p.Deel(Of CheckBox)(planning, "chk_Zo23").Checked)
            ' Cancel after unchecking everything must save nothing, so after Reload Maandag still
            ' holds 24 ones.
            p.Ui(Sub() planning.but_UncheckAll.PerformClick())
            p.Ui(Sub() planning.cmdCancel.PerformClick())
            My.Settings.Reload()
            Assert.Equal(Enumerable.Repeat("1", 24), My.Settings.Maandag.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub J12_ApparaatKeuzeVolumeEnMute()
        Programma.Schoon()
        ' Saved devices that are no longer there (index = count) fall back to the default device.
        My.Settings.OutputDevice = 1
        My.Settings.InputDevice = 2
        My.Settings.Save()
        Using p As New Programma()
            ' Waits for the first message box after start and drops its text, so the combo boxes
            ' are read only once the program has got that far.
            p.Melding()
            Assert.Equal(0, p.Ui(Function() CType(p.Vind("CB_OutDevice"), ComboBox).SelectedIndex))
            Assert.Equal(0, p.Ui(Function() CType(p.Vind("CB_InpDevice"), ComboBox).SelectedIndex))
            ' The combo's change handler must save InputDevice at once, without any OK.
            p.Ui(Sub() CType(p.Vind("CB_InpDevice"), ComboBox).SelectedIndex = 1)
            Assert.Equal(1, My.Settings.InputDevice)
            p.Ui(Sub() CType(p.Vind("trackBarRenderMasterVolume"), TrackBar).Value = 30)
            Assert.Equal("Huidig Volume: 30", p.Tekst("labelCurrLevelRender"))
            ' Klik returns before the toggle runs, so WachtOp polls MuteGet for render device 0
            ' until it reports muted, failing after 20 seconds.
            p.Klik("TB_OutputMute")
            Programma.WachtOp(Function() p.Ui(Function()
                                                   Dim stil As Boolean
                                                   p.Hoofd.AudioSoundRecorder1.CoreAudioDevices.MuteGet(AudioSoundRecorder.enumCoreAudioDataFlows.eRender, 0, stil)
                                                   Return stil
                                               End Function))
            p.Klik("RButton_ControlPanelInput")
            Assert.Contains(",,1", p.Melding())
        End Using
    End Sub

    <Fact>
    Public Sub J15_UpdateControleLeestVersieBestand()
        ' The stand-in version file is served on a free port of 127.0.0.1. Mono reads application settings from the
        ' entry program's config, which a test domain has not, so UpdateUrl is given each time the settings load.
        Dim versie As String = File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "..", "..", "..", "..", "..", "stubs", "update", "TelveNorVersion.txt"))
        ' Port 0 lets the system pick a free port, and stopping at once frees that number for the
        ' HttpListener prefix.
        Dim vrij As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        vrij.Start()
        Dim adres As String = "http://127.0.0.1:" & CType(vrij.LocalEndpoint, Net.IPEndPoint).Port & "/"
        vrij.Stop()
        Dim server As New Net.HttpListener
        server.Prefixes.Add(adres)
        server.Start()
        ' The lambda captures versie, so each request gets the text as it stands at that moment,
        ' including the changes made below. Closing the server in Finally makes GetContext throw,
        ' which ends the loop.
        Dim bediening As New Thread(Sub()
                                         Try
                                             While True
                                                 Dim vraag = server.GetContext()
                                                 Dim inhoud As Byte() = Text.Encoding.UTF8.GetBytes(versie)
                                                 vraag.Response.OutputStream.Write(inhoud, 0, inhoud.Length)
                                                 vraag.Response.Close()
                                             End While
                                         Catch ex As Exception
                                         End Try
                                     End Sub) With {.IsBackground = True}
        bediening.Start()
        Dim geladen As Configuration.SettingsLoadedEventHandler = Sub() My.Settings.Item("UpdateUrl") = adres & "TelveNorVersion.txt"
        AddHandler My.Settings.SettingsLoaded, geladen
        Try
            Programma.Schoon()
            Using p As New Programma()
                p.Melding()
                Assert.True(p.Ui(Function() CType(p.Vind("RibbonLabelVersion"), Control).Visible))
                p.Klik("RibbonButtonUpdate")
                Assert.Equal("U heeft de nieuwste versie", p.Melding())
                versie = versie.Replace("<version>1.0.0.0</version>", "<version>9.0.0.0</version>")
                p.Antwoorden.Enqueue("No")
                p.Klik("RibbonButtonUpdate2")
                Assert.Equal("Nieuwe Versie downloaden vanaf Internet?", p.Melding())
                Programma.WachtOp(Function() p.Ui(Function() CType(p.Vind("RibbonLabelNewVersion"), Control).Visible))
                ' Yes downloads the zip into the temp folder, over an earlier download. Mono can't open it.
                Dim zip As String = Path.Combine(Path.GetTempPath(), "TelveNor.zip")
                File.WriteAllText(zip, "oud")
                ' Points the served download address at this server, so Yes downloads the version
                ' text itself, and the last assert shows that it replaced the earlier zip.
                versie = versie.Replace("http://127.0.0.1:8000/", adres)
                p.Antwoorden.Enqueue("Yes")
                p.Klik("RibbonButtonUpdate2")
                Assert.Equal("Nieuwe Versie downloaden vanaf Internet?", p.Melding())
                Assert.StartsWith("Update mislukt", p.Melding())
                Assert.Equal(versie, File.ReadAllText(zip))
            End Using
        Finally
            ' Removes the handler and reloads the settings, so later loads no longer get this
            ' UpdateUrl.
            RemoveHandler My.Settings.SettingsLoaded, geladen
            My.Settings.Reload()
            server.Close()
        End Try
    End Sub

    <Fact>
    Public Sub J16_ErrorLogZonderFoutenGeeftMelding()
        Programma.Schoon()
        Dim log As String = Path.Combine(My.Application.Info.DirectoryPath, "TelveNor.log")
        Using p As New Programma()
            p.Melding()
            ' Deleted after the startup message, so the button finds no log file.
            File.Delete(log)
            p.Klik("RibbonButtonErrorLog")
            Assert.Equal("Er zijn nog geen errors opgeslagen.", p.Melding())
            ' The shared logger must append an ERROR line with this text to TelveNor.log next to
            ' the program.
            Frm_Main.logger.Error("J16 test fout")
            Assert.Contains("ERROR J16 test fout", File.ReadAllText(log))
        End Using
    End Sub

    <Fact>
    Public Sub J17_HistoryStaatNaastProgramma()
        ' Debian's Mono does not hand documents on to xdg-open, so History only is checked to ship where the button opens it.
        Assert.Contains("Version " & My.Application.Info.Version.ToString, File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "History.txt")))
    End Sub

    <Fact>
    Public Sub J18_WebsiteGeeftAdresDoor()
        ' Mono first looks for a web address as a program on PATH: a stand-in there records what it is handed.
        Programma.Schoon()
        Dim pad As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' The path is pad followed by the whole web address, and the slashes in the address become
        ' folders. Looking the address up as a program on a PATH that starts with pad therefore
        ' finds this script, which writes its $0 to geopend.
        Dim standIn As String = pad & "/http://www.vendor.example/index.php/zalraren-light"
        Directory.CreateDirectory(Path.GetDirectoryName(standIn))
        File.WriteAllText(standIn, "#!/bin/sh" & vbLf & "echo ""$0"" > """ & pad & "/geopend""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & standIn & """").WaitForExit()
        ' Changes the PATH of the test process, in which the program also runs.
        Environment.SetEnvironmentVariable("PATH", pad & ":" & Environment.GetEnvironmentVariable("PATH"))
        Using p As New Programma()
            p.Klik("RibbonButtonwebsite")
            Programma.WachtOp(Function() File.Exists(pad & "/geopend"))
        End Using
        Assert.EndsWith("http://www.vendor.example/index.php/zalraren-light", File.ReadAllText(pad & "/geopend").Trim())
    End Sub

    <Fact>
    Public Sub J19_AboutToontVersie()
        Programma.Schoon()
        Using p As New Programma()
            p.Klik("RibbonButtonAbout")
            Dim over As AboutBox2 = p.Dialoog(Of AboutBox2)()
            ' Polls until the label reads Version plus the assembly version, failing after 20
            ' seconds.
            Programma.WachtOp(Function() p.Ui(Function() over.LabelVersion.Text) = "Version " & My.Application.Info.Version.ToString)
            Assert.Equal("About ZalraRen Light", p.Ui(Function() over.Text))
            p.Ui(Sub() over.Close())
        End Using
    End Sub

End Class
