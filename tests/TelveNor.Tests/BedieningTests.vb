Public Class BedieningTests

    <Fact>
    Public Sub J7_PlanningAllesOkBewaartNietsAnnulerenNiet()
        Programma.Schoon()
        Using p As New Programma()
            p.Klik("RB_Planning")
            Dim planning As Frm_Settings = p.Dialoog(Of Frm_Settings)()
            p.Ui(Sub() planning.but_CheckAll.PerformClick())
            p.Ui(Sub() planning.cmdOK.PerformClick())
            Assert.All({My.Settings.Zondag, My.Settings.Woensdag, My.Settings.Zaterdag}, Sub(dag) Assert.Equal(Enumerable.Repeat("1", 24), dag.Cast(Of String)()))
            p.Klik("RB_Planning")
            planning = p.Dialoog(Of Frm_Settings)()
            Assert.True(p.Deel(Of CheckBox)(planning, "chk_Zo23").Checked)
            p.Ui(Sub() planning.but_UncheckAll.PerformClick())
            p.Ui(Sub() planning.cmdCancel.PerformClick())
            My.Settings.Reload()
            Assert.Equal(Enumerable.Repeat("1", 24), My.Settings.Maandag.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub J17_HistoryStaatNaastProgramma()
        ' Debian's Mono does not hand documents on to xdg-open, so History only is checked to ship where the button opens it.
        Assert.Contains("Version " & My.Application.Info.Version.ToString, File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "History.txt")))
    End Sub

End Class
