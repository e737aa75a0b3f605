Imports Servosteuerung

Public Class DiagnoseTests

    ''' <summary>
    ''' Opens the diagnosis window for one mode. The mode's radio button is clicked on the UI
    ''' thread, the Diagnose button is clicked through Anstossen rather than Ui, and the window is
    ''' then looked up by its type T: Frm_Diagnose for modes 1 and 2, Diagnose2 for the others.
    ''' </summary>
    Private Shared Function Oeffnen(Of T As Form)(p As Programm, betriebsart As RadioButton) As T
        p.Ui(Sub() betriebsart.PerformClick())
        p.Anstossen(Sub() p.Haupt.BT_Diagnose.PerformClick())
        Return p.Fenster(Of T)()
    End Function

    ''' <summary>
    ''' True for each field drawn with a Fixed3D border, in the order the fields are passed, so a
    ''' test can compare a window's highlighted fields against one Boolean array.
    ''' </summary>
    Private Shared Function Rahmen(ParamArray felder As PictureBox()) As Boolean()
        Return felder.Select(Function(f) f.BorderStyle = BorderStyle.Fixed3D).ToArray()
    End Function

    <Fact>
    Public Sub Diagnose_zeigt_die_Schalter_und_Taster_der_Betriebsarten_1_und_2()
        ' Modes 1 and 2 share Frm_Diagnose, so the window is closed and reopened, and the second
        ' mode's title and labels are checked on a new instance.
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim d = Oeffnen(Of Frm_Diagnose)(p, p.Haupt.BA1)
            Assert.Equal("Zustand der 6 Dauerkontakte", p.Ui(Function() d.Text))
            ' Schalter:3:0 is expected to show S3 closed and Schalter:6:1 to show S6 open, while
            ' S1, which got no message, keeps the neutral image; a later Schalter:3:1 replaces
            ' S3's image with open.
            platine.Melden("Schalter:3:0")
            platine.Melden("Schalter:6:1")
            p.Erwarte({"schalter_neutral", "schalter_geschlossen", "schalter_offen"}, Function() p.Bilder(d.PB_S1, d.PB_S3, d.PB_S6))
            platine.Melden("Schalter:3:1")
            p.Erwarte({"schalter_offen"}, Function() p.Bilder(d.PB_S3))
            p.Ui(Sub() d.Close())

            d = Oeffnen(Of Frm_Diagnose)(p, p.Haupt.BA2)
            Assert.Equal({"Zustand der 6 Taster-Paare", "Taster-Paare"}, p.Ui(Function() {d.Text, d.Label1.Text}))
            ' The two-character value of a Taster message picks one of four pair images, 00 giving
            ' ag_bg through 11 giving ao_bo; pair 5 got no message and stays neutral.
            platine.Melden("Taster:1:00")
            platine.Melden("Taster:2:01")
            platine.Melden("Taster:3:10")
            platine.Melden("Taster:4:11")
            p.Erwarte({"Taster_ag_bg", "Taster_ag_bo", "Taster_ao_bg", "Taster_ao_bo", "schalter_neutral"},
                      Function() p.Bilder(d.PB_S1, d.PB_S2, d.PB_S3, d.PB_S4, d.PB_S5))
        End Using
    End Sub

    <Fact>
    Public Sub Diagnose2_zeigt_die_Dauerkontakte_der_Betriebsart_3()
        ' Mode 3 opens Diagnose2 with eight contacts, with S5 to S8 labelled for the second
        ' crossing, at height 215.
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA3)
            Assert.Equal({"Zustand der 8 Dauerkontakte", "Kontakt 8", "Kontakte 5 bis 8 für BÜ 2"}, p.Ui(Function() {d.Text, d.LB_S8.Text, d.Label2.Text}))
            Assert.Equal(215, p.Ui(Function() d.Height))
            ' Until the first Dauer message arrives, both summary labels read noch undefiniert.
            p.Erwarte({"noch undefiniert", "noch undefiniert"}, Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text})
            ' Dauer:31 is expected to show S1 and S5 open and S6 and S8 closed, with the first
            ' crossing reported open and the second closed; Dauer:247 reverses the two summaries.
            platine.Melden("Dauer:31")
            p.Erwarte({"schalter_offen", "schalter_offen", "schalter_geschlossen", "schalter_geschlossen"}, Function() p.Bilder(d.PB_S1, d.PB_S5, d.PB_S6, d.PB_S8))
            ' The texts are compared exactly, including the line break and whether a space follows
            ' it, and that differs from the summary expected after Dauer:247.
            Assert.Equal({"Alle Schalter offen, d. h. Schranken offen", "Mindestens ein Schalter geschlossen," & vbCrLf & " d. h. Schranken geschlossen"},
                         p.Ui(Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text}))
            platine.Melden("Dauer:247")
            p.Erwarte({"Mindestens ein Schalter geschlossen," & vbCrLf & "d. h. Schranken geschlossen", "Alle Schalter offen, d. h. Schranken offen"},
                      Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Diagnose2_Betriebsarten_4_und_10_Taster_Zustaende_und_Restzeiten()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            Dim d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA4)
            Assert.Equal({"Zustand der 8 Taster", "Öffnen"}, p.Ui(Function() {d.Text, d.LB_S2.Text}))
            p.Erwarte({"schalter_neutral", "noch undefiniert"}, Function() {p.Bilder(d.PB_S1)(0), d.LB_Zustand2.Text})
            ' After Zustand:1:2 and Dauer:1, S1 is expected open and S8 closed, and state 2 of the
            ' first crossing reads track 1 free, track 2 occupied, barriers closed.
            platine.Melden("Zustand:1:2")
            platine.Melden("Dauer:1")
            p.Erwarte({"_1Taster_o", "_1Taster_g"}, Function() p.Bilder(d.PB_S1, d.PB_S8))
            Assert.Equal({"Gleis 1 frei, Gleis 2 belegt, Schranken geschlossen", "beide Gleise frei, Schranken offen"},
                         p.Ui(Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text}))
            ' After these messages S1 and S4 of the first four fields carry the border; after
            ' Zustand:2:3 it is S6 and S8 of the last four.
            Assert.Equal({True, False, False, True}, p.Ui(Function() Rahmen(d.PB_S1, d.PB_S2, d.PB_S3, d.PB_S4)))
            platine.Melden("Zustand:2:3")
            p.Erwarte("Gleis 1 belegt, Gleis 2 belegt, Schranken geschlossen", Function() d.LB_Zustand2.Text)
            Assert.Equal({False, True, False, True}, p.Ui(Function() Rahmen(d.PB_S5, d.PB_S6, d.PB_S7, d.PB_S8)))
            p.Ui(Sub() d.Close())

            ' Mode 10 opens Diagnose2 at height 255, where the remaining times are shown as
            ' progress bars.
            d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA10)
            Assert.Equal(255, p.Ui(Function() d.Height))
            ' Wzeit:1:2 is expected to show ProgressBar1 with maximum 2 and the remaining-time
            ' label, while ProgressBar2 stays hidden and the second crossing reads open.
            platine.Melden("Wzeit:1:2")
            platine.Melden("Wzeit:2:9")
            platine.Melden("Dauer:127")
            p.Erwarte({True, 2, "ca.-Restzeit bis zum Öffnen:"}, Function() New Object() {d.ProgressBar1.Visible, d.ProgressBar1.Maximum, d.LB_Zustand1.Text})
            p.Erwarte({False, "Schranken offen"}, Function() New Object() {d.ProgressBar2.Visible, d.LB_Zustand2.Text})
            ' ProgressBar1 must still be visible here, and the next wait then expects it hidden
            ' with the first label set to Schranken offen, so both states are checked in that
            ' order.
            Assert.True(p.Ui(Function() d.ProgressBar1.Visible))
            p.Erwarte({False, "Schranken offen"}, Function() New Object() {d.ProgressBar1.Visible, d.LB_Zustand1.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Diagnose2_Betriebsarten_5_und_6_Lichtschranken()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            ' In mode 5, until an ls_okay message arrives, both summaries report the light
            ' barriers as not ready.
            Dim d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA5)
            Assert.Equal({"Zustand der 8 Lichtschranken", "Lichtschranken 1 bis 4 für BÜ 1"}, p.Ui(Function() {d.Text, d.Label1.Text}))
            p.Erwarte({"Lichtschranken nicht betriebsbereit!", "Lichtschranken nicht betriebsbereit!"}, Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text})
            ' Ls:3:255 is expected to frame every second field: S2, S4, S6 and S8.
            platine.Melden("Ls:3:255")
            p.Erwarte({False, True, False, True, False, True, False, True},
                      Function() Rahmen(d.PB_S1, d.PB_S2, d.PB_S3, d.PB_S4, d.PB_S5, d.PB_S6, d.PB_S7, d.PB_S8))
            ' After ls_okay, Ls:1:129 is expected to show S1 and S8 interrupted and S2 open, with
            ' both summaries reporting both tracks free.
            platine.Melden("ls_okay:1:x:1")
            platine.Melden("Ls:1:129")
            p.Erwarte({"lichtschranke_unterbrochen", "lichtschranke_offen", "lichtschranke_unterbrochen"}, Function() p.Bilder(d.PB_S1, d.PB_S2, d.PB_S8))
            Assert.Equal({"beide Gleise frei, Schranken offen", "beide Gleise frei, Schranken offen"}, p.Ui(Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text}))
            platine.Melden("Zustand:1:1")
            p.Erwarte("Gleis 1 belegt, Gleis 2 frei, Schranken geschlossen", Function() d.LB_Zustand1.Text)
            p.Ui(Sub() d.Close())

            ' In mode 6, with state 7 on both crossings and Ls:3:6, only S2 and S3 of the checked
            ' fields carry the border.
            d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA6)
            platine.Melden("Zustand:1:7")
            platine.Melden("Zustand:2:7")
            platine.Melden("Ls:3:6")
            p.Erwarte({False, True, True, False, False}, Function() Rahmen(d.PB_S1, d.PB_S2, d.PB_S3, d.PB_S5, d.PB_S8))
            Assert.Equal({"lichtschranke_unterbrochen", "lichtschranke_offen"}, p.Ui(Function() p.Bilder(d.PB_S1, d.PB_S2)))
        End Using
    End Sub

    <Fact>
    Public Sub Diagnose2_Betriebsarten_6_und_8_Zugfahrten()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            ' State 1 on the first crossing and state 11 on the second wait for light barriers 3
            ' and 6 respectively, and they show the direction of travel as opposite arrows.
            Dim d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA6)
            platine.Melden("Ls:1:0")
            platine.Melden("Zustand:1:1")
            platine.Melden("Zustand:2:11")
            p.Erwarte({"Schranken schließen, warte auf Lichtschranke 3...", "===========> Zugfahrt ===========>",
                       "Schranken schließen, warte auf Lichtschranke 6...", "<=========== Zugfahrt <==========="},
                      Function() {d.LB_Zustand1.Text, d.LB_BÜ1_.Text, d.LB_Zustand2.Text, d.LB_BÜ2_.Text})
            ' State 2 switches the first summary to the running waiting time, while the arrow
            ' stays.
            platine.Melden("Zustand:1:2")
            p.Erwarte({"Wartezeit bis Schranken öffnen läuft...", "===========> Zugfahrt ===========>"}, Function() {d.LB_Zustand1.Text, d.LB_BÜ1_.Text})
            p.Ui(Sub() d.Close())

            ' In mode 8 the fields are contacts; states 3 and 13 wait for contacts 4 and 5 before
            ' the barriers open.
            d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA8)
            Assert.Equal("Zustand der 8 Kontakte", p.Ui(Function() d.Text))
            platine.Melden("Dauer:2")
            platine.Melden("Zustand:1:3")
            platine.Melden("Zustand:2:13")
            p.Erwarte({"Schranken öffnen, warte auf Kontakt 4...", "Schranken öffnen, warte auf Kontakt 5..."}, Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text})
            Assert.Equal({"_1Taster_g", "_1Taster_o"}, p.Ui(Function() p.Bilder(d.PB_S1, d.PB_S2)))
            Assert.Equal({False, False, False, True, True, False}, p.Ui(Function() Rahmen(d.PB_S1, d.PB_S2, d.PB_S3, d.PB_S4, d.PB_S5, d.PB_S6)))
            ' State 0 returns the first crossing to Grundzustand and empties its direction label.
            platine.Melden("Zustand:1:0")
            p.Erwarte({"Grundzustand", ""}, Function() {d.LB_Zustand1.Text, d.LB_BÜ1_.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Diagnose2_Betriebsarten_7_und_9_mit_vier_Eingaengen()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            ' Modes 7 and 9 use four inputs, so two fields are hidden: S2 and S7 in mode 7, S1 and
            ' S8 in mode 9.
            Dim d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA7)
            Assert.Equal({"Zustand der 4 Lichtschranken", "Lichts. 2"}, p.Ui(Function() {d.Text, d.LB_S4.Text}))
            Assert.False(p.Ui(Function() d.PB_S2.Visible OrElse d.PB_S7.Visible))
            p.Erwarte("Grundzustand", Function() d.LB_Zustand1.Text)
            platine.Melden("Ls:1:9")
            platine.Melden("Zustand:1:33")
            platine.Melden("Zustand:2:12")
            p.Erwarte({"lichtschranke_unterbrochen", "lichtschranke_unterbrochen", "lichtschranke_offen", "lichtschranke_offen"},
                      Function() p.Bilder(d.PB_S1, d.PB_S4, d.PB_S5, d.PB_S8))
            Assert.Equal({"Schranken schließen, warte auf Lichtschranke 2...", "Schranken schließen, warte auf Lichtschranke 3..."},
                         p.Ui(Function() {d.LB_Zustand1.Text, d.LB_Zustand2.Text}))
            Assert.Equal({False, True, True, False}, p.Ui(Function() Rahmen(d.PB_S1, d.PB_S4, d.PB_S5, d.PB_S8)))
            p.Ui(Sub() d.Close())

            d = Oeffnen(Of Diagnose2)(p, p.Haupt.BA9)
            Assert.Equal({"Zustand der 4 Kontakte", "Kontakt 3"}, p.Ui(Function() {d.Text, d.LB_S6.Text}))
            Assert.False(p.Ui(Function() d.PB_S1.Visible OrElse d.PB_S8.Visible))
            platine.Melden("Zustand:1:3")
            platine.Melden("Dauer:36")
            p.Erwarte({"_1Taster_g", "_1Taster_o", "_1Taster_o", "_1Taster_g"}, Function() p.Bilder(d.PB_S2, d.PB_S3, d.PB_S6, d.PB_S7))
            ' The arrow is compared exactly, so its count of equal signs matters; the trailing run
            ' here is one longer than in mode 6.
            Assert.Equal({"Schranken schließen, warte auf Kontakt 1...", "<=========== Zugfahrt <============", "Grundzustand"},
                         p.Ui(Function() {d.LB_Zustand1.Text, d.LB_BÜ1_.Text, d.LB_Zustand2.Text}))
        End Using
    End Sub
End Class
