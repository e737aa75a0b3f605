''' <summary>
''' Shows a live diagnostic view of eight inputs, split into a group 1–4 and a group 5–8, for the
''' operating mode in Haupt.Betriebsart. The Load handler sets captions, pictures and visible boxes
''' for that mode, and primes the snapshot fields so the first Timer1 tick redraws everything.
''' Timer1 polls Haupt's Dauer, Zustand and Ls values and, only when something changed, calls the
''' Betriebsart_* routines, which turn bits into pictures and state numbers into box borders and
''' status texts. In mode 10, Timer2 also counts the progress bars down from a closing time that
''' Betriebsart_10 takes from Haupt.SchliessZeit.
''' </summary>
Public Class Diagnose2
#Region " Deklarationen: "
    ''' <summary>
    ''' Word put in front of the input number in the waiting texts of Betriebsart_6_8_Zustand, e.g.
    ''' "warte auf Lichtschranke 3...". Only modes 6 and 8 set it, and only those modes call that
    ''' routine.
    ''' </summary>
    Dim V_Text As String
    ''' <summary>
    ''' Last values of Haupt.Dauer and Haupt.Zustand(1)/(2) that Timer1 redrew for. Timer1 compares
    ''' against them to skip redrawing when nothing changed. Index 0 of Zustand_alt is not used.
    ''' </summary>
    Dim Dauer_alt, Zustand_alt(2) As Integer
#End Region
#Region " Aufbau: "
    ''' <summary>
    ''' Adapts the form to the mode that is active when it opens, since the mode is read only here.
    ''' Each case sets the title, the eight box captions, the two group headings, the start pictures
    ''' and the height. A mode outside 3–10 matches no case and keeps the designer layout.
    ''' </summary>
    Private Sub Diagnose2_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MyBase.Load
        Me.Icon = My.Resources.favicon
        ' The captions and pictures chosen here must match the bit and box layout that the
        ' matching Betriebsart_* routine later writes. Otherwise a picture would change under the
        ' wrong label.
        Select Case Haupt.Betriebsart
            Case 3              '8 Dauerkontakte
                Me.Text = "Zustand der 8 Dauerkontakte"
                Me.LB_S1.Text = "Kontakt 1"
                Me.LB_S2.Text = "Kontakt 2"
                Me.LB_S3.Text = "Kontakt 3"
                Me.LB_S4.Text = "Kontakt 4"
                Me.LB_S5.Text = "Kontakt 5"
                Me.LB_S6.Text = "Kontakt 6"
                Me.LB_S7.Text = "Kontakt 7"
                Me.LB_S8.Text = "Kontakt 8"
                Me.Label1.Text = "Kontakte 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Kontakte 5 bis 8 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                ' Neutral pictures stand for "not yet reported". Betriebsart_3 puts them back
                ' whenever Haupt.Meldung_okay is false.
                Me.PB_S1.Image = My.Resources.schalter_neutral
                Me.PB_S2.Image = My.Resources.schalter_neutral
                Me.PB_S3.Image = My.Resources.schalter_neutral
                Me.PB_S4.Image = My.Resources.schalter_neutral
                Me.PB_S5.Image = My.Resources.schalter_neutral
                Me.PB_S6.Image = My.Resources.schalter_neutral
                Me.PB_S7.Image = My.Resources.schalter_neutral
                Me.PB_S8.Image = My.Resources.schalter_neutral
            Case 4              '8 Taster
                Me.Text = "Zustand der 8 Taster"
                Me.LB_S1.Text = "Schließen"
                Me.LB_S2.Text = "Öffnen"
                Me.LB_S3.Text = "Schließen"
                Me.LB_S4.Text = "Öffnen"
                Me.LB_S5.Text = "Schließen"
                Me.LB_S6.Text = "Öffnen"
                Me.LB_S7.Text = "Schließen"
                Me.LB_S8.Text = "Öffnen"
                Me.Label1.Text = "Kontakte 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Kontakte 5 bis 8 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                Me.PB_S1.Image = My.Resources._1Taster_Neutral
                Me.PB_S2.Image = My.Resources._1Taster_Neutral
                Me.PB_S3.Image = My.Resources._1Taster_Neutral
                Me.PB_S4.Image = My.Resources._1Taster_Neutral
                Me.PB_S5.Image = My.Resources._1Taster_Neutral
                Me.PB_S6.Image = My.Resources._1Taster_Neutral
                Me.PB_S7.Image = My.Resources._1Taster_Neutral
                Me.PB_S8.Image = My.Resources._1Taster_Neutral
            Case 5              '8 Lichtschranken Speziell
                Me.Text = "Zustand der 8 Lichtschranken"
                Me.LB_S1.Text = "Lichts. 1"
                Me.LB_S2.Text = "Lichts. 2"
                Me.LB_S3.Text = "Lichts. 3"
                Me.LB_S4.Text = "Lichts. 4"
                Me.LB_S5.Text = "Lichts. 5"
                Me.LB_S6.Text = "Lichts. 6"
                Me.LB_S7.Text = "Lichts. 7"
                Me.LB_S8.Text = "Lichts. 8"
                Me.Label1.Text = "Lichtschranken 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Lichtschranken 5 bis 8 für BÜ 2"
                ' Only mode 5 starts with a status text. Betriebsart_4_5_Zustand replaces it on
                ' the first tick after a change, because the primed snapshots force that tick to
                ' redraw.
                Me.LB_Zustand1.Text = "Lichtschranke inaktiv"
                Me.LB_Zustand2.Text = "Lichtschranke inaktiv"
                Me.Height = 215
                Me.PB_S1.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S2.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S3.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S4.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S5.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S6.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S7.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S8.Image = My.Resources.lichtschranke_inaktiv
            Case 6              '8 Lichtschranken Universal
                Me.Text = "Zustand der 8 Lichtschranken"
                Me.LB_S1.Text = "Lichts. 1"
                Me.LB_S2.Text = "Lichts. 2"
                Me.LB_S3.Text = "Lichts. 3"
                Me.LB_S4.Text = "Lichts. 4"
                Me.LB_S5.Text = "Lichts. 5"
                Me.LB_S6.Text = "Lichts. 6"
                Me.LB_S7.Text = "Lichts. 7"
                Me.LB_S8.Text = "Lichts. 8"
                Me.Label1.Text = "Lichtschranken 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Lichtschranken 5 bis 8 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                Me.PB_S1.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S2.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S3.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S4.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S5.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S6.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S7.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S8.Image = My.Resources.lichtschranke_inaktiv
                ' Used by Betriebsart_6_8_Zustand, which only mode 6 and mode 8 call.
                V_Text = "Lichtschranke"
            Case 7              'Minitrix
                Me.Text = "Zustand der 4 Lichtschranken"
                Me.LB_S1.Text = "Lichts. 1"
                ' Mode 7 uses only boxes 1, 4, 5 and 8, which match bits 1, 8, 16 and 128 of
                ' Haupt.Ls(1) in Betriebsart_7. The other captions are blanked and their boxes
                ' hidden below.
                Me.LB_S2.Text = ""
                Me.LB_S3.Text = ""
                Me.LB_S4.Text = "Lichts. 2"
                Me.LB_S5.Text = "Lichts. 3"
                Me.LB_S6.Text = ""
                Me.LB_S7.Text = ""
                Me.LB_S8.Text = "Lichts. 4"
                Me.Label1.Text = "Lichtschranken 1 und 2 für BÜ 1"
                Me.Label2.Text = "Lichtschranken 3 und 4 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                Me.PB_S1.Image = My.Resources.lichtschranke_inaktiv
                ' Hiding the box, not just clearing its picture, keeps stale border or picture
                ' changes from showing. Betriebsart_7 never writes boxes 2, 3, 6 and 7.
                Me.PB_S2.Visible = False
                Me.PB_S3.Visible = False
                Me.PB_S4.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S5.Image = My.Resources.lichtschranke_inaktiv
                Me.PB_S6.Visible = False
                Me.PB_S7.Visible = False
                Me.PB_S8.Image = My.Resources.lichtschranke_inaktiv
            Case 8              '8 Kontakte universal
                Me.Text = "Zustand der 8 Kontakte"
                Me.LB_S1.Text = "Kontakt 1"
                Me.LB_S2.Text = "Kontakt 2"
                Me.LB_S3.Text = "Kontakt 3"
                Me.LB_S4.Text = "Kontakt 4"
                Me.LB_S5.Text = "Kontakt 5"
                Me.LB_S6.Text = "Kontakt 6"
                Me.LB_S7.Text = "Kontakt 7"
                Me.LB_S8.Text = "Kontakt 8"
                Me.Label1.Text = "Kontakte 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Kontakte 5 bis 8 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                Me.PB_S1.Image = My.Resources._1Taster_Neutral
                Me.PB_S2.Image = My.Resources._1Taster_Neutral
                Me.PB_S3.Image = My.Resources._1Taster_Neutral
                Me.PB_S4.Image = My.Resources._1Taster_Neutral
                Me.PB_S5.Image = My.Resources._1Taster_Neutral
                Me.PB_S6.Image = My.Resources._1Taster_Neutral
                Me.PB_S7.Image = My.Resources._1Taster_Neutral
                Me.PB_S8.Image = My.Resources._1Taster_Neutral
                ' Gives the Betriebsart_6_8_Zustand texts the word "Kontakt" in mode 8, e.g.
                ' "warte auf Kontakt 7...".
                V_Text = "Kontakt"
            Case 9              '4 Kontakte
                Me.Text = "Zustand der 4 Kontakte"
                ' Mode 9 is the mirror of mode 7. Boxes 2, 3, 6 and 7 show contacts 1–4 and match
                ' bits 2, 4, 32 and 64 of Haupt.Dauer in Betriebsart_9, while boxes 1, 4, 5 and 8
                ' are hidden.
                Me.LB_S1.Text = ""
                Me.LB_S2.Text = "Kontakt 1"
                Me.LB_S3.Text = "Kontakt 2"
                Me.LB_S4.Text = ""
                Me.LB_S5.Text = ""
                Me.LB_S6.Text = "Kontakt 3"
                Me.LB_S7.Text = "Kontakt 4"
                Me.LB_S8.Text = ""
                Me.Label1.Text = "Kontakte 1 und 2 für BÜ 1"
                Me.Label2.Text = "Kontakte 3 und 4 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                Me.Height = 215
                Me.PB_S1.Visible = False
                Me.PB_S2.Image = My.Resources._1Taster_Neutral
                Me.PB_S3.Image = My.Resources._1Taster_Neutral
                Me.PB_S4.Visible = False
                Me.PB_S5.Visible = False
                Me.PB_S6.Image = My.Resources._1Taster_Neutral
                Me.PB_S7.Image = My.Resources._1Taster_Neutral
                Me.PB_S8.Visible = False
            Case 10             '8 Kontakte universal-FA
                Me.Text = "Zustand der 8 Kontakte"
                Me.LB_S1.Text = "Kontakt 1"
                Me.LB_S2.Text = "Kontakt 2"
                Me.LB_S3.Text = "Kontakt 3"
                Me.LB_S4.Text = "Kontakt 4"
                Me.LB_S5.Text = "Kontakt 5"
                Me.LB_S6.Text = "Kontakt 6"
                Me.LB_S7.Text = "Kontakt 7"
                Me.LB_S8.Text = "Kontakt 8"
                Me.Label1.Text = "Kontakte 1 bis 4 für BÜ 1"
                Me.Label2.Text = "Kontakte 5 bis 8 für BÜ 2"
                Me.LB_Zustand1.Text = ""
                Me.LB_Zustand2.Text = ""
                ' Mode 10 makes the form 255 high instead of the 215 of every other mode.
                Me.Height = 255
                Me.PB_S1.Image = My.Resources._1Taster_Neutral
                Me.PB_S2.Image = My.Resources._1Taster_Neutral
                Me.PB_S3.Image = My.Resources._1Taster_Neutral
                Me.PB_S4.Image = My.Resources._1Taster_Neutral
                Me.PB_S5.Image = My.Resources._1Taster_Neutral
                Me.PB_S6.Image = My.Resources._1Taster_Neutral
                Me.PB_S7.Image = My.Resources._1Taster_Neutral
                Me.PB_S8.Image = My.Resources._1Taster_Neutral
                ' Timer2 is started only in mode 10. It drives the progress-bar countdown that
                ' Betriebsart_10 loads, and it runs on every Timer2 tick whether or not Timer1
                ' found a change.
                Me.Timer2.Enabled = True
        End Select
        ' Adding 1 makes each snapshot differ from the current value, so the first Timer1 tick
        ' always redraws. Example: Dauer = 5 gives Dauer_alt = 6, so "5 <> 6" is true.
        Me.Dauer_alt = Haupt.Dauer + 1
        Me.Zustand_alt(1) = Haupt.Zustand(1) + 1
        Me.Zustand_alt(2) = Haupt.Zustand(2) + 1
    End Sub

    ''' <summary>
    ''' Polling loop of the form. It redraws only on a change, then brings the snapshots up to date
    ''' before calling the mode routine, so the same state is not drawn again on the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles Timer1.Tick
        ' Dauer and Zustand are compared with this form's own snapshots. For Ls, Haupt.Ls(4) and
        ' Haupt.Ls(6) act as the last-seen copies of Ls(1) and Ls(3), so a change in either
        ' light-barrier word also triggers a redraw.
        If Haupt.Dauer <> Me.Dauer_alt Or _
           Haupt.Zustand(1) <> Me.Zustand_alt(1) Or _
           Haupt.Zustand(2) <> Me.Zustand_alt(2) Or _
           Haupt.Ls(1) <> Haupt.Ls(4) Or _
           Haupt.Ls(3) <> Haupt.Ls(6) Then
            Me.Dauer_alt = Haupt.Dauer
            Me.Zustand_alt(1) = Haupt.Zustand(1)
            Me.Zustand_alt(2) = Haupt.Zustand(2)
            ' These two writes go into Haupt's shared array rather than into this form. Any other
            ' code that reads Ls(4) or Ls(6) sees them overwritten with the values of Ls(1) and
            ' Ls(3).
            Haupt.Ls(4) = Haupt.Ls(1)
            Haupt.Ls(6) = Haupt.Ls(3)
            ' Each mode first draws its pictures, then its state routine. Several routines set the
            ' same BorderStyle properties, so the routine called last wins for the cases it
            ' handles.
            Select Case Haupt.Betriebsart
                Case 3              '8 Dauerkontakte
                    Betriebsart_3()
                Case 4              '8 Taster universal
                    ' Mode 4 has no light-barrier check of its own. Forcing both flags true makes
                    ' Betriebsart_4_5_Zustand always take its state branch instead of showing
                    ' "Lichtschranken nicht betriebsbereit!".
                    Haupt.Lichtschranken_okay(1) = True
                    Haupt.Lichtschranken_okay(2) = True
                    Betriebsart_4810()
                    Betriebsart_4_5_Zustand()
                Case 5              '8 Lichtschranken Speziell
                    ' In modes 5 and 6, Betriebsart_5_6 sets borders from the bits of Haupt.Ls(3).
                    ' The state routine called next then overwrites all four borders of a group
                    ' for every state number it knows.
                    Betriebsart_5_6()
                    Betriebsart_4_5_Zustand()
                Case 6              '8 Lichtschranken Universal
                    Betriebsart_5_6()
                    Betriebsart_6_8_Zustand()
                Case 7              'Minitrix
                    Betriebsart_7()
                Case 8              '8 Kontakte universal
                    Betriebsart_4810()
                    Betriebsart_6_8_Zustand()
                Case 9              '4 Kontakte
                    Betriebsart_9()
                Case 10             '8 Kontakte universal-FA
                    ' Betriebsart_4810 draws the eight contact pictures. Betriebsart_10 then loads
                    ' or resets the countdowns that Timer2 runs down.
                    Betriebsart_4810()
                    Betriebsart_10()
            End Select
        End If
    End Sub
#End Region
#Region " Beenden: "
    Private Sub Diagnose2_FormClosed(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                     Handles MyBase.FormClosed
        ' Frees the form and its controls once it has closed. This also stops both timers from
        ' firing again.
        Dispose()
    End Sub
#End Region
#Region " Diverse Routinen: "
    ''' <summary>
    ''' Countdown for mode 10: each tick lowers a bar's value by 1. Example: a bar loaded with
    ''' SchliessZeit = 30 reaches 0 after 30 ticks and is then hidden.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles Timer2.Tick
        If Me.ProgressBar1.Value > 0 Then
            Me.ProgressBar1.Value -= 1
        Else
            ' This branch runs on every tick while the value stays 0. The label is therefore kept
            ' at "Schranken offen" and overwrites any text the Timer1 routines wrote to it
            ' meanwhile.
            Me.ProgressBar1.Visible = False
            Me.LB_Zustand1.Text = "Schranken offen"
        End If
        If Me.ProgressBar2.Value > 0 Then
            Me.ProgressBar2.Value -= 1
        Else
            Me.ProgressBar2.Visible = False
            Me.LB_Zustand2.Text = "Schranken offen"
        End If
    End Sub
    'Diagnose für BA 3
    Sub Betriebsart_3()
        ' Mode 3: only when Haupt.Meldung_okay is set are the Dauer bits shown. Without a valid
        ' report, every box returns to the neutral picture and both groups read "noch
        ' undefiniert".
        If Haupt.Meldung_okay Then
            ' Bit n-1 of Dauer is input n: 1 → box 1, 2 → box 2, up to 128 → box 8. A nonzero
            ' result of "And" counts as True, which shows the open switch. A zero result shows the
            ' closed switch.
            If Haupt.Dauer And 1 Then
                Me.PB_S1.Image = My.Resources.schalter_offen
            Else
                Me.PB_S1.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 2 Then
                Me.PB_S2.Image = My.Resources.schalter_offen
            Else
                Me.PB_S2.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 4 Then
                Me.PB_S3.Image = My.Resources.schalter_offen
            Else
                Me.PB_S3.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 8 Then
                Me.PB_S4.Image = My.Resources.schalter_offen
            Else
                Me.PB_S4.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 16 Then
                Me.PB_S5.Image = My.Resources.schalter_offen
            Else
                Me.PB_S5.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 32 Then
                Me.PB_S6.Image = My.Resources.schalter_offen
            Else
                Me.PB_S6.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 64 Then
                Me.PB_S7.Image = My.Resources.schalter_offen
            Else
                Me.PB_S7.Image = My.Resources.schalter_geschlossen
            End If
            If Haupt.Dauer And 128 Then
                Me.PB_S8.Image = My.Resources.schalter_offen
            Else
                Me.PB_S8.Image = My.Resources.schalter_geschlossen
            End If
            ' The group text says "all open" only when all four bits of the group are set.
            ' Example: Dauer = 15 (bits 1, 2, 4 and 8) gives "Alle Schalter offen" for group 1,
            ' while 5–8 are clear, so group 2 reports at least one switch closed.
            If (Haupt.Dauer And 1) <> 0 And (Haupt.Dauer And 2) <> 0 And _
               (Haupt.Dauer And 4) <> 0 And (Haupt.Dauer And 8) <> 0 Then
                Me.LB_Zustand1.Text = "Alle Schalter offen, d. h. Schranken offen"
            Else
                Me.LB_Zustand1.Text = "Mindestens ein Schalter geschlossen," & vbCrLf & "d. h. Schranken geschlossen"
            End If
            ' Same test for inputs 5–8 using bits 16, 32, 64 and 128. Example: Dauer = 240 makes
            ' group 2 all open and group 1 closed.
            If (Haupt.Dauer And 16) <> 0 And (Haupt.Dauer And 32) <> 0 And _
               (Haupt.Dauer And 64) <> 0 And (Haupt.Dauer And 128) <> 0 Then
                Me.LB_Zustand2.Text = "Alle Schalter offen, d. h. Schranken offen"
            Else
                Me.LB_Zustand2.Text = "Mindestens ein Schalter geschlossen," & vbCrLf & " d. h. Schranken geschlossen"
            End If
        Else
            ' Reset to the neutral pictures from Load, so old open or closed pictures are not left
            ' standing while no report is valid.
            Me.PB_S1.Image = My.Resources.schalter_neutral
            Me.PB_S2.Image = My.Resources.schalter_neutral
            Me.PB_S3.Image = My.Resources.schalter_neutral
            Me.PB_S4.Image = My.Resources.schalter_neutral
            Me.PB_S5.Image = My.Resources.schalter_neutral
            Me.PB_S6.Image = My.Resources.schalter_neutral
            Me.PB_S7.Image = My.Resources.schalter_neutral
            Me.PB_S8.Image = My.Resources.schalter_neutral
            Me.LB_Zustand1.Text = "noch undefiniert"
            Me.LB_Zustand2.Text = "noch undefiniert"
        End If
    End Sub
    'Diagnose für BA 4, 8 und 10
    Sub Betriebsart_4810()
        ' Shared by modes 4, 8 and 10. It uses the same Dauer bit-per-input mapping as
        ' Betriebsart_3, but with push-button pictures. Status texts are left to the state routine
        ' called after it, except when there is no valid report.
        If Haupt.Meldung_okay Then
            If Haupt.Dauer And 1 Then
                Me.PB_S1.Image = My.Resources._1Taster_o
            Else
                Me.PB_S1.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 2 Then
                Me.PB_S2.Image = My.Resources._1Taster_o
            Else
                Me.PB_S2.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 4 Then
                Me.PB_S3.Image = My.Resources._1Taster_o
            Else
                Me.PB_S3.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 8 Then
                Me.PB_S4.Image = My.Resources._1Taster_o
            Else
                Me.PB_S4.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 16 Then
                Me.PB_S5.Image = My.Resources._1Taster_o
            Else
                Me.PB_S5.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 32 Then
                Me.PB_S6.Image = My.Resources._1Taster_o
            Else
                Me.PB_S6.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 64 Then
                Me.PB_S7.Image = My.Resources._1Taster_o
            Else
                Me.PB_S7.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 128 Then
                Me.PB_S8.Image = My.Resources._1Taster_o
            Else
                Me.PB_S8.Image = My.Resources._1Taster_g
            End If
        Else
            ' Without a valid report this falls back to the switch-style neutral picture, not the
            ' push-button neutral picture set in Load.
            Me.PB_S1.Image = My.Resources.schalter_neutral
            Me.PB_S2.Image = My.Resources.schalter_neutral
            Me.PB_S3.Image = My.Resources.schalter_neutral
            Me.PB_S4.Image = My.Resources.schalter_neutral
            Me.PB_S5.Image = My.Resources.schalter_neutral
            Me.PB_S6.Image = My.Resources.schalter_neutral
            Me.PB_S7.Image = My.Resources.schalter_neutral
            Me.PB_S8.Image = My.Resources.schalter_neutral
            Me.LB_Zustand1.Text = "noch undefiniert"
            Me.LB_Zustand2.Text = "noch undefiniert"
        End If
    End Sub
    'Diagnose für BA 6 und 8 Zustand
    Sub Betriebsart_6_8_Zustand()
        ' Modes 6 and 8: turns the state number of each group into a status text. A 3D border
        ' marks the input or inputs that the current state waits for or holds, e.g. box 3 while
        ' waiting for input 3.
        If Haupt.Meldung_okay Then
            ' States 0–4 cover one direction of travel and 11–14 the other. Any other value
            ' matches no case and leaves borders and texts as they were.
            Select Case Haupt.Zustand(1)
                Case 0
                    Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Grundzustand"
                    ' The direction label is written only in states 0, 1 and 11. The later states
                    ' of a run keep the arrow set when the run started, and state 0 clears it.
                    Me.LB_BÜ1_.Text = ""
                Case 1
                    Me.PB_S1.BorderStyle = BorderStyle.None
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S4.BorderStyle = BorderStyle.None
                    ' V_Text holds "Lichtschranke" in mode 6 and "Kontakt" in mode 8. Example in
                    ' mode 8: "Schranken schließen, warte auf Kontakt 3...".
                    Me.LB_Zustand1.Text = "Schranken schließen, warte auf " & V_Text & " 3..."
                    Me.LB_BÜ1_.Text = "===========> Zugfahrt ===========>"
                Case 2
                    Me.PB_S1.BorderStyle = BorderStyle.None
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Wartezeit bis Schranken öffnen läuft..."
                Case 3
                    Me.PB_S1.BorderStyle = BorderStyle.None
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Schranken öffnen, warte auf " & V_Text & " 4..."
                Case 4
                    Me.PB_S1.BorderStyle = BorderStyle.None
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
                Case 11
                    Me.PB_S1.BorderStyle = BorderStyle.None
                    Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Schranken schließen, warte auf " & V_Text & " 2..."
                    Me.LB_BÜ1_.Text = "<=========== Zugfahrt <==========="
                Case 12
                    Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Wartezeit bis Schranken öffnen läuft..."
                Case 13
                    Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Schranken öffnen, warte auf " & V_Text & " 1..."
                Case 14
                    Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.PB_S4.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
            End Select
            ' Same state table for group 2. Boxes 5–8 stand in for 1–4, so the awaited inputs
            ' become 7, 8, 6 and 5.
            Select Case Haupt.Zustand(2)
                Case 0
                    Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Grundzustand"
                    Me.LB_BÜ2_.Text = ""
                Case 1
                    Me.PB_S5.BorderStyle = BorderStyle.None
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S8.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Schranken schließen, warte auf " & V_Text & " 7..."
                    Me.LB_BÜ2_.Text = "===========> Zugfahrt ===========>"
                Case 2
                    Me.PB_S5.BorderStyle = BorderStyle.None
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Wartezeit bis Schranken öffnen läuft..."
                Case 3
                    Me.PB_S5.BorderStyle = BorderStyle.None
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Schranken öffnen, warte auf " & V_Text & " 8..."
                Case 4
                    Me.PB_S5.BorderStyle = BorderStyle.None
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
                Case 11
                    Me.PB_S5.BorderStyle = BorderStyle.None
                    Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Schranken schließen, warte auf " & V_Text & " 6..."
                    Me.LB_BÜ2_.Text = "<=========== Zugfahrt <==========="
                Case 12
                    Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Wartezeit bis Schranken öffnen läuft..."
                Case 13
                    Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Schranken öffnen, warte auf " & V_Text & " 5..."
                Case 14
                    Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.PB_S8.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
            End Select
        Else
            ' Without a valid report the borders stay as they are, and only the texts show that
            ' nothing is known.
            Me.LB_Zustand1.Text = "noch undefiniert"
            Me.LB_Zustand2.Text = "noch undefiniert"
        End If
    End Sub
    'Diagnose für BA 4 und 5. Zustand (bis auf LS-Fehler)
    Sub Betriebsart_4_5_Zustand()
        ' Modes 4 and 5: states 0–3 of each group describe which of two tracks are occupied. A 3D
        ' border marks two of the four boxes per state. The light-barrier flag is checked before
        ' the report flag.
        If Haupt.Lichtschranken_okay(1) Then
            If Haupt.Meldung_okay Then
                ' The texts read the state as a two-bit value. Bit 1 means track 1 occupied and
                ' bit 2 means track 2 occupied. Example: state 3 = both tracks occupied, borders
                ' on boxes 2 and 4.
                Select Case Haupt.Zustand(1)
                    Case 0
                        Me.LB_Zustand1.Text = "beide Gleise frei, Schranken offen"
                        Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S2.BorderStyle = BorderStyle.None
                        Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S4.BorderStyle = BorderStyle.None
                    Case 1
                        Me.LB_Zustand1.Text = "Gleis 1 belegt, Gleis 2 frei, " & _
                                              "Schranken geschlossen"
                        Me.PB_S1.BorderStyle = BorderStyle.None
                        Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S4.BorderStyle = BorderStyle.None
                    Case 2
                        Me.LB_Zustand1.Text = "Gleis 1 frei, Gleis 2 belegt, " & _
                                              "Schranken geschlossen"
                        Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S2.BorderStyle = BorderStyle.None
                        Me.PB_S3.BorderStyle = BorderStyle.None
                        Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                    Case 3
                        Me.LB_Zustand1.Text = "Gleis 1 belegt, Gleis 2 belegt, " & _
                                              "Schranken geschlossen"
                        Me.PB_S1.BorderStyle = BorderStyle.None
                        Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S3.BorderStyle = BorderStyle.None
                        Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                End Select
            End If
        Else
            ' When the barriers of group 1 are not ready, only borders 1 and 3 are cleared. Boxes
            ' 2 and 4 keep whatever border they had before.
            Me.LB_Zustand1.Text = "Lichtschranken nicht betriebsbereit!"
            Me.PB_S1.BorderStyle = BorderStyle.None
            Me.PB_S3.BorderStyle = BorderStyle.None
        End If
        If Haupt.Lichtschranken_okay(2) Then
            ' As written, the two groups differ when no report is valid. Group 1 leaves its text
            ' alone, while the Else branch of this second block writes "noch undefiniert" into
            ' both labels.
            If Haupt.Meldung_okay Then
                Select Case Haupt.Zustand(2)
                    Case 0
                        Me.LB_Zustand2.Text = "beide Gleise frei, Schranken offen"
                        Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S6.BorderStyle = BorderStyle.None
                        Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S8.BorderStyle = BorderStyle.None
                    Case 1
                        Me.LB_Zustand2.Text = "Gleis 1 belegt, Gleis 2 frei, " & _
                                              "Schranken geschlossen"
                        Me.PB_S5.BorderStyle = BorderStyle.None
                        Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S8.BorderStyle = BorderStyle.None
                    Case 2
                        Me.LB_Zustand2.Text = "Gleis 1 frei, Gleis 2 belegt, " & _
                                              "Schranken geschlossen"
                        Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S6.BorderStyle = BorderStyle.None
                        Me.PB_S7.BorderStyle = BorderStyle.None
                        Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                    Case 3
                        Me.LB_Zustand2.Text = "Gleis 1 belegt, Gleis 2 belegt, " & _
                                              "Schranken geschlossen"
                        Me.PB_S5.BorderStyle = BorderStyle.None
                        Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                        Me.PB_S7.BorderStyle = BorderStyle.None
                        Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                End Select
            Else
                Me.LB_Zustand1.Text = "noch undefiniert"
                Me.LB_Zustand2.Text = "noch undefiniert"
            End If
        Else
            ' Same handling as group 1 for boxes 5 and 7 when the barriers of group 2 are not
            ' ready.
            Me.LB_Zustand2.Text = "Lichtschranken nicht betriebsbereit!"
            Me.PB_S5.BorderStyle = BorderStyle.None
            Me.PB_S7.BorderStyle = BorderStyle.None
        End If
    End Sub
    'Diagnose für BA 9
    Sub Betriebsart_9()
        ' Mode 9: the four contacts sit in boxes 2, 3, 6 and 7 and are read from Dauer bits 2, 4,
        ' 32 and 64. The state tables then mark the awaited contact with a 3D border.
        If Haupt.Meldung_okay Then
            If Haupt.Dauer And 2 Then
                Me.PB_S2.Image = My.Resources._1Taster_o
            Else
                Me.PB_S2.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 4 Then
                Me.PB_S3.Image = My.Resources._1Taster_o
            Else
                Me.PB_S3.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 32 Then
                Me.PB_S6.Image = My.Resources._1Taster_o
            Else
                Me.PB_S6.Image = My.Resources._1Taster_g
            End If
            If Haupt.Dauer And 64 Then
                Me.PB_S7.Image = My.Resources._1Taster_o
            Else
                Me.PB_S7.Image = My.Resources._1Taster_g
            End If
            ' States 1 and 3 are the two directions and wait for the other contact of the group.
            ' States 2 and 4 both show the wait back to the Grundzustand. Unknown values leave the
            ' display unchanged.
            Select Case Haupt.Zustand(1)
                Case 0
                    Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Grundzustand"
                    Me.LB_BÜ1_.Text = ""
                Case 1
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand1.Text = "Schranken schließen, warte auf Kontakt 2..."
                    Me.LB_BÜ1_.Text = "===========> Zugfahrt ===========>"
                Case 2
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
                Case 3
                    Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Schranken schließen, warte auf Kontakt 1..."
                    Me.LB_BÜ1_.Text = "<=========== Zugfahrt <============"
                Case 4
                    Me.PB_S2.BorderStyle = BorderStyle.None
                    Me.PB_S3.BorderStyle = BorderStyle.None
                    Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
            End Select
            Select Case Haupt.Zustand(2)
                Case 0
                    Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Grundzustand"
                    Me.LB_BÜ2_.Text = ""
                Case 1
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
                    Me.LB_Zustand2.Text = "Schranken schließen, warte auf Kontakt 4..."
                    Me.LB_BÜ2_.Text = "===========> Zugfahrt ===========>"
                Case 2
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
                Case 3
                    Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Schranken schließen, warte auf Kontakt 3..."
                    Me.LB_BÜ2_.Text = "<=========== Zugfahrt <============"
                Case 4
                    Me.PB_S6.BorderStyle = BorderStyle.None
                    Me.PB_S7.BorderStyle = BorderStyle.None
                    Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
            End Select
        Else
            Me.LB_Zustand1.Text = "noch undefiniert"
            Me.LB_Zustand2.Text = "noch undefiniert"
        End If
    End Sub
    'Diagnose für BA 7
    Sub Betriebsart_7()
        ' Mode 7: pictures come from Haupt.Ls(1) and only for the visible boxes 1, 4, 5 and 8. A
        ' set bit shows the interrupted barrier. Without a valid report the pictures are simply
        ' left as they are.
        If Haupt.Meldung_okay Then
            If Haupt.Ls(1) And 1 Then
                Me.PB_S1.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S1.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 8 Then
                Me.PB_S4.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S4.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 16 Then
                Me.PB_S5.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S5.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 128 Then
                Me.PB_S8.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S8.Image = My.Resources.lichtschranke_offen
            End If
        End If
        ' Unlike the other routines, these state tables run even when Meldung_okay is false. So
        ' state texts and borders keep updating while the pictures stand still.
        Select Case Haupt.Zustand(1)
            Case 0                          'Grundzustand
                Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
                Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
                Me.LB_Zustand1.Text = "Grundzustand"
                Me.LB_BÜ1_.Text = ""
            ' Mode 7 uses the state numbers 0, 33, 35, 12 and 28. Any other value changes nothing.
            ' Some cases clear only one border and rely on the border that state 0 set.
            Case 33
                Me.PB_S1.BorderStyle = BorderStyle.None
                Me.LB_Zustand1.Text = "Schranken schließen, warte auf Lichtschranke 2..."
                Me.LB_BÜ1_.Text = "===========> Zugfahrt ===========>"
            Case 35
                Me.PB_S1.BorderStyle = BorderStyle.None
                Me.PB_S4.BorderStyle = BorderStyle.None
                Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
            Case 12
                ' Only box 4's border is cleared here. Box 1 keeps the border it had, e.g. the 3D
                ' border from state 0.
                Me.PB_S4.BorderStyle = BorderStyle.None
                Me.LB_Zustand1.Text = "Schranken schließen, warte auf Lichtschranke 1..."
                Me.LB_BÜ1_.Text = "<=========== Zugfahrt <==========="
            Case 28
                Me.PB_S1.BorderStyle = BorderStyle.None
                Me.PB_S4.BorderStyle = BorderStyle.None
                Me.LB_Zustand1.Text = "Wartezeit bis Grundzustand läuft..."
        End Select
        Select Case Haupt.Zustand(2)
            Case 0                          'Grundzustand
                Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
                Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
                Me.LB_Zustand2.Text = "Grundzustand"
                Me.LB_BÜ2_.Text = ""
            Case 33
                Me.PB_S5.BorderStyle = BorderStyle.None
                Me.LB_Zustand2.Text = "Schranken schließen, warte auf Lichtschranke 4..."
                Me.LB_BÜ2_.Text = "===========> Zugfahrt ===========>"
            Case 35
                Me.PB_S5.BorderStyle = BorderStyle.None
                Me.PB_S8.BorderStyle = BorderStyle.None
                Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
            Case 12
                Me.PB_S8.BorderStyle = BorderStyle.None
                Me.LB_Zustand2.Text = "Schranken schließen, warte auf Lichtschranke 3..."
                Me.LB_BÜ2_.Text = "<=========== Zugfahrt <==========="
            Case 28
                Me.PB_S5.BorderStyle = BorderStyle.None
                Me.PB_S8.BorderStyle = BorderStyle.None
                Me.LB_Zustand2.Text = "Wartezeit bis Grundzustand läuft..."
        End Select
    End Sub
    'Diagnose für BA 5 und 6
    Sub Betriebsart_5_6()
        ' Modes 5 and 6: bit n-1 of Haupt.Ls(3) sets the border of box n, and the same bit of
        ' Haupt.Ls(1) picks the interrupted or open picture. Example: Ls(1) = 5 shows boxes 1 and
        ' 3 as interrupted.
        If Haupt.Meldung_okay Then
            If Haupt.Ls(3) And 1 Then
                Me.PB_S1.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S1.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 2 Then
                Me.PB_S2.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S2.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 4 Then
                Me.PB_S3.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S3.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 8 Then
                Me.PB_S4.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S4.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 16 Then
                Me.PB_S5.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S5.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 32 Then
                Me.PB_S6.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S6.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 64 Then
                Me.PB_S7.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S7.BorderStyle = BorderStyle.None
            End If
            If Haupt.Ls(3) And 128 Then
                Me.PB_S8.BorderStyle = BorderStyle.Fixed3D
            Else
                Me.PB_S8.BorderStyle = BorderStyle.None
            End If
            ' Pictures come from a different word than the borders just set. A box can thus be
            ' bordered through Ls(3) while its barrier in Ls(1) is open.
            If Haupt.Ls(1) And 1 Then
                Me.PB_S1.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S1.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 2 Then
                Me.PB_S2.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S2.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 4 Then
                Me.PB_S3.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S3.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 8 Then
                Me.PB_S4.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S4.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 16 Then
                Me.PB_S5.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S5.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 32 Then
                Me.PB_S6.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S6.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 64 Then
                Me.PB_S7.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S7.Image = My.Resources.lichtschranke_offen
            End If
            If Haupt.Ls(1) And 128 Then
                Me.PB_S8.Image = My.Resources.lichtschranke_unterbrochen
            Else
                Me.PB_S8.Image = My.Resources.lichtschranke_offen
            End If
        Else
            ' Without a valid report, borders and pictures stay as last drawn and only the group
            ' texts are replaced.
            Me.LB_Zustand1.Text = "noch undefiniert"
            Me.LB_Zustand2.Text = "noch undefiniert"
        End If
    End Sub
    'Diagnose für BA 10
    Sub Betriebsart_10()
        ' Mode 10: a positive Haupt.SchliessZeit is taken as a fresh countdown. Maximum must be
        ' set before Value, because a ProgressBar throws when Value exceeds Maximum. Example:
        ' SchliessZeit(1) = 40 gives a full bar of 40 that Timer2 lowers by 1 per tick.
        If Haupt.SchliessZeit(1) > 0 Then
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = Haupt.SchliessZeit(1)
            Me.ProgressBar1.Value = Haupt.SchliessZeit(1)
            ' -1 marks the time as taken over, so later Timer1 ticks do not restart the bar.
            ' Because -1 is neither greater than nor equal to 0, the bar is then left to Timer2.
            Haupt.SchliessZeit(1) = -1
            Me.LB_Zustand1.Text = "ca.-Restzeit bis zum Öffnen:"
        ElseIf Haupt.SchliessZeit(1) = 0 Then
            Me.ProgressBar1.Visible = False
        End If
        ' When bit 8 (contact 4) of Dauer is clear, the countdown is cut to 0. On its next tick
        ' Timer2 then hides the bar and writes "Schranken offen" for group 1.
        If (Haupt.Dauer And 8) = 0 Then
            Me.ProgressBar1.Value = 0
        End If
        ' Same take-over for group 2 from SchliessZeit(2), with Maximum again set before Value and
        ' -1 marking the time as used.
        If Haupt.SchliessZeit(2) > 0 Then
            Me.ProgressBar2.Visible = True
            Me.ProgressBar2.Maximum = Haupt.SchliessZeit(2)
            Me.ProgressBar2.Value = Haupt.SchliessZeit(2)
            Haupt.SchliessZeit(2) = -1
            Me.LB_Zustand2.Text = "ca.-Restzeit bis zum Öffnen:"
        ElseIf Haupt.SchliessZeit(2) = 0 Then
            Me.ProgressBar2.Visible = False
        End If
        ' Bit 128 (contact 8) plays the same role for group 2: when it is clear, ProgressBar2
        ' drops to 0 and Timer2 hides it on its next tick.
        If (Haupt.Dauer And 128) = 0 Then
            Me.ProgressBar2.Value = 0
        End If

    End Sub
#End Region
End Class
