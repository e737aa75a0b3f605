Public Class ServoTests

    <Fact>
    Public Sub Servo_Einstellung_schaltet_die_Servos_frei_und_wieder_zurueck()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            ' Drops the commands sent while connecting, so the list at the end holds only what the
            ' two BT_Servo clicks sent.
            platine.Befehle()
            p.Ui(Sub() h.BT_Servo.PerformClick())
            ' The first click's command must have arrived before the form is checked; Befehle
            ' below still returns it, since Warten_auf leaves the collected lines in place.
            platine.Warten_auf("Betri:00:11")
            Assert.True(p.Ui(Function() {h.GroupBox1, h.GroupBox2, h.GroupBox3, h.GroupBox4, h.GroupBox5, h.GroupBox6}.All(Function(g) g.Enabled)))
            Assert.False(p.Ui(Function() h.GroupBox_BA.Enabled OrElse h.BT_Bild.Enabled OrElse h.BT_Diagnose.Enabled))
            p.Ui(Sub() h.BT_Servo.PerformClick())
            Assert.Equal({"Betri:00:11", "Betri:00:1"}, platine.Befehle())
            Assert.False(p.Ui(Function() {h.GroupBox1, h.GroupBox2, h.GroupBox3, h.GroupBox4, h.GroupBox5, h.GroupBox6}.Any(Function(g) g.Enabled)))
            Assert.True(p.Ui(Function() h.GroupBox_BA.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub Servo_Endlage_waehlen_verschieben_und_programmieren()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            p.Ui(Sub() h.BT_Servo.PerformClick())
            platine.Befehle()
            For n = 1 To 6
                Dim servo = n
                ' Find with False searches direct children only: the group box sits on Haupt, and
                ' its radio buttons, track bar and label sit in the group box; index 0 throws if a
                ' name is missing.
                Dim bereich = p.Ui(Function() h.Controls.Find("GroupBox" & servo, False)(0))
                p.Ui(Sub() CType(bereich.Controls.Find("RB_" & servo & "2", False)(0), RadioButton).PerformClick())
                Assert.Equal(63030, p.Ui(Function() CType(bereich.Controls.Find("TrackBar" & servo, False)(0), TrackBar).Value))
                Assert.Equal("1500", p.Ui(Function() bereich.Controls.Find("LB_Stellung" & servo, False)(0).Text))
                p.Ui(Sub() CType(bereich.Controls.Find("RB_" & servo & "1", False)(0), RadioButton).PerformClick())
                Assert.Equal("500", p.Ui(Function() bereich.Controls.Find("LB_Stellung" & servo, False)(0).Text))
                Assert.Equal({"Test :0" & n & ":2", "Test :0" & n & ":1"}, platine.Befehle())
            Next
            p.Ui(Sub() h.TrackBar1.Value = 62100)
            Assert.Equal("570", p.Ui(Function() h.LB_Stellung1.Text))
            ' A real click at x 190 moves the speed bar, and the label changes only once the X
            ' server's event reaches the form, hence the wait.
            p.Klicken(h.TrackBar_Speed1, x:=190)
            p.Warten(Function() h.Label_Speed1.Text = "30")
            p.Ui(Sub() h.BT_S1.PerformClick())
            Assert.Equal({"Servo:01:62100", "Test :01:2", "Test :01:1", "Speed:01:30"}, platine.Befehle())
            p.Ui(Sub() h.RB_62.PerformClick())
            p.Ui(Sub() h.TrackBar6.Value = 63500)
            p.Ui(Sub() h.BT_S6.PerformClick())
            ' RB_62 sends its own test command before BT_S6 sends the rest; the speed of 20 is the
            ' value shown since connecting.
            Assert.Equal({"Test :06:2", "Servo:12:63500", "Test :06:1", "Test :06:2", "Speed:06:20"}, platine.Befehle())
        End Using
    End Sub

    <Fact>
    Public Sub Neue_Verbindung_zeigt_was_programmiert_wurde()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim h = p.Haupt
            p.Ui(Sub() h.BT_Servo.PerformClick())
            p.Ui(Sub() h.RB_32.PerformClick())
            p.Ui(Sub() h.TrackBar3.Value = 61600)
            p.Ui(Sub() h.BT_S3.PerformClick())
            p.Ui(Sub() h.BT_Servo.PerformClick())
            p.Ui(Sub() h.BT_Port.PerformClick())
            platine.Warten_auf("Port geschlossen")
            p.Verbinden()
            Assert.True(p.Ui(Function() h.RB_32.Checked AndAlso h.RB_11.Checked))
            Assert.Equal(61600, p.Ui(Function() h.TrackBar3.Value))
            Assert.Equal("70", p.Ui(Function() h.LB_Stellung3.Text))
        End Using
    End Sub
End Class
