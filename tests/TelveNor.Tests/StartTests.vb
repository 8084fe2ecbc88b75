Public Class StartTests

    <Fact>
    Public Sub J1_StartToontVensterMetVersieRuimteEnApparaten()
        Programma.Schoon()
        Using p As New Programma()
            Assert.StartsWith("U heeft nog: 30 dagen", p.Melding())
            Assert.True(p.SplashGezien)
            Assert.True(p.Ui(Function() p.Hoofd.Visible))
            Assert.Equal("Version " & My.Application.Info.Version.ToString, p.Ui(Function() CType(p.Vind("RibbonLabelVersion"), Control).Text))
            Assert.EndsWith(" MB free", p.Ui(Function() CType(p.Vind("RibbonLabelStatVrijeRuimte"), Control).Text))
            Assert.Equal(2, p.Ui(Function() CType(p.Vind("CB_InpDevice"), ComboBox).Items.Count))
            Assert.Equal(1, p.Ui(Function() CType(p.Vind("CB_OutDevice"), ComboBox).Items.Count))
        End Using
    End Sub

End Class
