Public Class VerbindungTests

    <Fact>
    Public Sub Verbinden_zeigt_Version_und_alle_gemeldeten_Parameter()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            Dim h = p.Haupt
            ' With no port chosen, clicking Öffnen must leave the button as it was and keep both
            ' controls usable.
            p.Ui(Sub() h.CBComPort.SelectedIndex = -1)
            p.Ui(Sub() h.BT_Port.PerformClick())
            Assert.Equal({"Öffnen", True}, p.Ui(Function() New Object() {h.BT_Port.Text, h.BT_Port.Enabled AndAlso h.CBComPort.Enabled}))
            p.Verbinden()
            Assert.Equal("Servosteuerung (Stand-in) Version 1.0", p.Ui(Function() h.Label1.Text))
            ' Each assertion uses one array, so a failure shows all six values at once.
            Assert.Equal({20, 20, 20, 20, 20, 20}, p.Ui(Function() {h.TrackBar_Speed1.Value, h.TrackBar_Speed2.Value, h.TrackBar_Speed3.Value,
                                                                   h.TrackBar_Speed4.Value, h.TrackBar_Speed5.Value, h.TrackBar_Speed6.Value}))
            Assert.Equal("20", p.Ui(Function() h.Label_Speed6.Text))
            Assert.Equal({50, 50, 100, 10, 10, 10}, p.Ui(Function() {h.TB_WZ1.Value, h.TB_WZ2.Value, h.TrackBar_Blinkfrequenz.Value,
                                                                    h.TrackBar_Zeit1.Value, h.TrackBar_Zeit2.Value, h.TrackBar_Zeit3.Value}))
            Assert.Equal({"50", "100", "10"}, p.Ui(Function() {h.LB_Wartezeit2.Text, h.Label_Blinkfrequenz.Text, h.LB_Zeit3.Text}))
            Assert.Equal({62030, 62030, 62030, 62030, 62030, 62030}, p.Ui(Function() {h.TrackBar1.Value, h.TrackBar2.Value, h.TrackBar3.Value,
                                                                                     h.TrackBar4.Value, h.TrackBar5.Value, h.TrackBar6.Value}))
            Assert.Equal("500", p.Ui(Function() h.LB_Stellung1.Text))
            Assert.True(p.Ui(Function() h.RB_11.Checked AndAlso h.RB_61.Checked))
            Assert.True(p.Ui(Function() h.BA1.Checked))
            Assert.True(p.Ui(Function() h.GroupBox_BA.Enabled AndAlso h.BT_Servo.Enabled AndAlso h.BT_Bild.Enabled AndAlso h.BT_Diagnose.Enabled))
            Assert.False(p.Ui(Function() h.GBox_Blinkfrequenz.Enabled OrElse h.GB_WZ1.Enabled OrElse h.GBox_Zeit1.Enabled))
            Assert.False(p.Ui(Function() h.PB_Uebertragung.Visible OrElse h.CBComPort.Enabled))
            Assert.Equal(New Size(200, 100), p.Ui(Function() h.PB_Uebertragung.Image.Size))
            ' Contains ignores whatever else the connection sent and only requires the mode
            ' command among it.
            Assert.Contains("Betri:00:1", platine.Befehle())
        End Using
    End Sub

    <Fact>
    Public Sub Ein_Port_an_dem_nichts_antwortet_wird_gemeldet_und_wieder_geschlossen()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            platine.Anhalten()
            p.Ui(Sub() p.Haupt.CBComPort.SelectedItem = Programm.Port)
            ' Anstossen is used instead of Ui because the click opens a modal message box, and
            ' Invoke would block until that box closed.
            p.Anstossen(Sub() p.Haupt.BT_Port.PerformClick())
            Assert.Equal("Die Servosteuerung hat nicht auf /dev/ttyUSB70 geantwortet!" & vbNewLine & "Bitte an den richtigen Port anschliessen", p.Meldung())
            ' The message is answered first and the button is enabled again only afterwards, hence
            ' the wait.
            p.Warten(Function() p.Haupt.BT_Port.Enabled)
            Assert.False(p.Ui(Function() p.Haupt.SerialPort1.IsOpen))
            Assert.True(p.Ui(Function() p.Haupt.CBComPort.Enabled))
            Assert.Equal("Öffnen", p.Ui(Function() p.Haupt.BT_Port.Text))
            Assert.Equal("Version unbekannt", p.Ui(Function() p.Haupt.Label1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Empfangene_Zeilen_stehen_im_Protokoll_und_eine_falsche_wird_gemeldet()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Assert.Contains("Wert:12:63030" & vbCrLf & "Servo:1:62030:1", p.Ui(Function() p.Haupt.TB_kommunikation.Text))
            ' Each bad line opens its own message box, and Meldung answers it before the next line
            ' is sent, so each text is read from its own box.
            platine.Melden("Speed:0:20")
            Assert.Equal("das ist aber ein komisches Servo!?", p.Meldung())
            platine.Melden("Speed:9:20")
            Assert.Equal("Parameter 'Speed' wurde nicht richtig übertragen", p.Meldung())
            platine.Melden("Blinkfrequenz:x")
            Assert.Equal("Parameter 'Blinkfrequenz' wurde nicht richtig übertragen", p.Meldung())
            platine.Melden("Wartezeit1:77")
            ' A valid line changes the bar without a message, and the change arrives
            ' asynchronously, hence the wait.
            p.Warten(Function() p.Haupt.TB_WZ1.Value = 77)
            Assert.Equal("77", p.Ui(Function() p.Haupt.LB_Wartezeit1.Text))
            ' All four lines are logged in order, the rejected ones too, each ending with CRLF.
            Assert.EndsWith("Speed:0:20" & vbCrLf & "Speed:9:20" & vbCrLf & "Blinkfrequenz:x" & vbCrLf & "Wartezeit1:77" & vbCrLf,
                            p.Ui(Function() p.Haupt.TB_kommunikation.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Schliessen_trennt_und_sperrt_die_Einstellungen()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            ' BA10 and servo mode are switched on first, so closing has to reset them, down to
            ' BT_Servo's text.
            p.Ui(Sub() p.Haupt.BA10.PerformClick())
            p.Ui(Sub() p.Haupt.BT_Servo.PerformClick())
            p.Ui(Sub() p.Haupt.BT_Port.PerformClick())
            platine.Warten_auf("Port geschlossen")
            Dim h = p.Haupt
            Assert.False(p.Ui(Function() h.SerialPort1.IsOpen))
            Assert.Equal({"Version unbekannt", "", "Öffnen"}, p.Ui(Function() {h.Label1.Text, h.TB_kommunikation.Text, h.BT_Port.Text}))
            Assert.True(p.Ui(Function() h.CBComPort.Enabled))
            Assert.False(p.Ui(Function() h.BT_Servo.Enabled OrElse h.GroupBox_BA.Enabled OrElse h.BT_Bild.Enabled OrElse h.BT_Diagnose.Enabled))
            Assert.False(p.Ui(Function() h.GBox_Blinkfrequenz.Enabled OrElse h.GBox_Zeit1.Enabled OrElse h.GBox_Zeit3.Enabled))
            Assert.False(p.Ui(Function() h.GroupBox1.Enabled OrElse h.GroupBox6.Enabled))
            Assert.Equal("Servos einstellen", p.Ui(Function() h.BT_Servo.Text))
        End Using
    End Sub
End Class
