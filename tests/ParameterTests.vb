''' <summary>
''' Checks that choosing a mode sends its command to the board and enables only the setting groups
''' that mode uses, and that each setting's button sends its value once it has been changed. Each
''' test connects, picks a mode, discards the commands logged so far, then compares the exact
''' commands recorded by the following steps. Gruppen reads six group boxes in a fixed order, so a
''' mode's enabled set becomes one Boolean array.
''' </summary>
Public Class ParameterTests

    ''' <summary>
    ''' The order is blink frequency, waiting times 1 and 2, then times 1 to 3; the expected arrays
    ''' follow this order.
    ''' </summary>
    Private Shared Function Gruppen(h As Servosteuerung.Haupt) As Boolean()
        Return {h.GBox_Blinkfrequenz.Enabled, h.GB_WZ1.Enabled, h.GB_WZ2.Enabled, h.GBox_Zeit1.Enabled, h.GBox_Zeit2.Enabled, h.GBox_Zeit3.Enabled}
    End Function

    <Fact>
    Public Sub Betriebsart_wird_gesendet_und_gibt_ihre_Einstellungen_frei()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            platine.Melden("Schalter:2:0")
            platine.Melden("Dauer:5")
            ' Waiting for these values makes sure the reports were processed, so the check after
            ' BA3 shows that choosing a mode resets them.
            p.Warten(Function() h.Meldung_okay AndAlso h.Schalter(2) = 2)
            ' The result is discarded, so the next read holds only the commands caused by the mode
            ' click.
            platine.Befehle()
            p.Ui(Sub() h.BA3.PerformClick())
            Assert.All(platine.Befehle(), Sub(b) Assert.Equal("Betri:00:3", b))
            ' Mode 3 enables only the blink frequency, mode 7 adds both waiting times, mode 2
            ' enables none, and mode 10 enables the blink frequency and times 1 to 3.
            Assert.Equal({True, False, False, False, False, False}, p.Ui(Function() Gruppen(h)))
            Assert.Equal({0, 0, False}, p.Ui(Function() New Object() {h.Schalter(2), h.Dauer, h.Meldung_okay}))
            p.Ui(Sub() h.BA7.PerformClick())
            Assert.Equal({True, True, True, False, False, False}, p.Ui(Function() Gruppen(h)))
            p.Ui(Sub() h.BA2.PerformClick())
            Assert.Equal({False, False, False, False, False, False}, p.Ui(Function() Gruppen(h)))
            p.Ui(Sub() h.BA10.PerformClick())
            Assert.Equal({True, False, False, True, True, True}, p.Ui(Function() Gruppen(h)))
            Assert.Contains("Betri:00:10", platine.Befehle())
            ' After the port is closed and reconnected, mode 10 is still selected and its groups
            ' are still enabled.
            p.Ui(Sub() h.BT_Port.PerformClick())
            platine.Warten_auf("Port geschlossen")
            p.Verbinden()
            Assert.True(p.Ui(Function() h.BA10.Checked))
            Assert.Equal({True, False, False, True, True, True}, p.Ui(Function() Gruppen(h)))
        End Using
    End Sub

    <Fact>
    Public Sub Blinkfrequenz_wird_erst_nach_einer_Aenderung_gesendet()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            p.Ui(Sub() h.BA3.PerformClick())
            Assert.False(p.Ui(Function() h.Button_Blinkfrequenz.Enabled))
            platine.Befehle()
            ' Moving the slider updates the label and enables the send button; sending disables
            ' the button again until the next change.
            p.Ui(Sub() h.TrackBar_Blinkfrequenz.Value = 120)
            Assert.Equal("120", p.Ui(Function() h.Label_Blinkfrequenz.Text))
            Assert.True(p.Ui(Function() h.Button_Blinkfrequenz.Enabled))
            p.Ui(Sub() h.Button_Blinkfrequenz.PerformClick())
            Assert.Equal({"Blink:00:120"}, platine.Befehle())
            Assert.False(p.Ui(Function() h.Button_Blinkfrequenz.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub Wartezeiten_werden_gesendet()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            p.Ui(Sub() h.BA6.PerformClick())
            platine.Befehle()
            p.Ui(Sub() h.TB_WZ1.Value = 80)
            p.Ui(Sub() h.BT_WZ1.PerformClick())
            p.Ui(Sub() h.TB_WZ2.Value = 249)
            Assert.Equal("249", p.Ui(Function() h.LB_Wartezeit2.Text))
            p.Ui(Sub() h.BT_WZ2.PerformClick())
            ' The waiting-time commands are expected with a space after the first colon, unlike
            ' Blink:00:120.
            Assert.Equal({"Warte: 1:80", "Warte: 2:249"}, platine.Befehle())
            Assert.False(p.Ui(Function() h.BT_WZ1.Enabled OrElse h.BT_WZ2.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub Zeiten_der_Betriebsart_10_werden_gesendet()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            p.Ui(Sub() h.BA10.PerformClick())
            platine.Befehle()
            p.Ui(Sub() h.TrackBar_Zeit1.Value = 5)
            p.Ui(Sub() h.Button_Zeit1.PerformClick())
            p.Ui(Sub() h.TrackBar_Zeit2.Value = 100)
            p.Ui(Sub() h.Button_Zeit2.PerformClick())
            p.Ui(Sub() h.TrackBar_Zeit3.Value = 254)
            Assert.Equal("254", p.Ui(Function() h.LB_Zeit3.Text))
            p.Ui(Sub() h.Button_Zeit3.PerformClick())
            ' Mode 10's three times use the same spaced format, one command per button.
            Assert.Equal({"Wzeit: 1:5", "Wzeit: 2:100", "Wzeit: 3:254"}, platine.Befehle())
            Assert.False(p.Ui(Function() h.Button_Zeit1.Enabled OrElse h.Button_Zeit2.Enabled OrElse h.Button_Zeit3.Enabled))
        End Using
    End Sub
End Class
