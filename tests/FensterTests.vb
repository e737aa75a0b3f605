Imports Servosteuerung

Public Class FensterTests

    <Fact>
    Public Sub Kommunikationsfenster_wird_gezeigt_und_wieder_verborgen()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            Assert.False(p.Ui(Function() p.Haupt.TB_kommunikation.Visible))
            p.Ui(Sub() p.Haupt.BT_Debug.PerformClick())
            Assert.True(p.Ui(Function() p.Haupt.TB_kommunikation.Visible))
            Assert.Equal(1126, p.Ui(Function() p.Haupt.Width))
            p.Ui(Sub() p.Haupt.BT_Debug.PerformClick())
            Assert.False(p.Ui(Function() p.Haupt.TB_kommunikation.Visible))
            Assert.Equal(839, p.Ui(Function() p.Haupt.Width))
        End Using
    End Sub

    <Fact>
    Public Sub Infobox_zeigt_Programm_Herausgeber_und_Version()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Klicken(p.Haupt.PB_Info)
            Dim info = p.Fenster(Of Infobox)()
            Assert.Equal("Programmname: Servosteuerung", p.Ui(Function() info.Label1.Text))
            Assert.Equal("Herausgeber: Max Mustermann", p.Ui(Function() info.Label2.Text))
            Assert.Equal("Kontakt: kontakt@servohilfe.example", p.Ui(Function() info.Label3.Text))
            Assert.StartsWith("Copyright", p.Ui(Function() info.Label4.Text))
            Assert.StartsWith("Beschreibung: Einstellen der Servosteuerung", p.Ui(Function() info.Label5.Text))
            ' The storage location must start with a slash, that is, an absolute Unix path.
            Assert.StartsWith("Speicherort: /", p.Ui(Function() info.Label6.Text))
            ' The version line needs a digit after the prefix; under Mono it comes from
            ' My.Application.Deployment, which returns the assembly's own version.
            Assert.Matches("^Version: .*\d", p.Ui(Function() info.Label7.Text))
            ' Button1 is expected to close the box, and the wait detects this as the form being
            ' disposed.
            p.Ui(Sub() info.Button1.PerformClick())
            p.Warten(Function() info.IsDisposed)
        End Using
    End Sub
End Class
