''' <summary>
''' A diagnostic window that shows the current state of six inputs held in the shared arrays
''' Haupt.Schalter or Haupt.Taster as images in the picture boxes PB_S1 to PB_S6. On load it sets
''' the window title, and in mode 2 also the label, from Haupt.Betriebsart. Timer1 then polls those
''' arrays on every tick. It compares each entry with the value it last displayed and swaps a
''' picture only when that value has changed. Mode 1 maps each switch to an open or closed image,
''' and every other mode maps each button pair to one of five images.
''' </summary>
Public Class Frm_Diagnose
    ''' <summary>
    ''' Holds the last displayed value of each switch; only indices 1 to 6 are used, so index 0 of
    ''' this seven-element array stays unused. Entries start at 0, so a switch whose value is still
    ''' 0 on the first tick matches the cache and keeps the picture set in the designer.
    ''' </summary>
    Dim Schalter_alt(6) As Integer
    ''' <summary>
    ''' Holds the last displayed code of each button pair, indexed 1 to 6 like Schalter_alt. A pair
    ''' still at 0 on the first tick equals the initial cache, so Taster_Neutral is not assigned
    ''' until the code first changes and returns to 0.
    ''' </summary>
    Dim Taster_alt(6) As Integer
    Private Sub Frm_Diagnose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.favicon
        ' Only modes 1 and 2 change the captions; any other value keeps the designer text, while
        ' the tick handler would still use the button-pair branch for it.
        Select Case Haupt.Betriebsart
            Case 1
                Me.Text = "Zustand der 6 Dauerkontakte"
            Case 2
                Label1.Text = "Taster-Paare"
                Me.Text = "Zustand der 6 Taster-Paare"
        End Select
    End Sub
    Private Sub Frm_Diagnose_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposes the form as soon as it is closed, so showing the window again needs a new
        ' instance.
        MyBase.Dispose()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Processes pending window messages before the state is read on each tick.
        System.Windows.Forms.Application.DoEvents()
        ' The mode is read again on every tick, so a change of Haupt.Betriebsart while the window
        ' is open switches the branch used here, but the captions set on load stay as they are.
        If Haupt.Betriebsart = 1 Then
            ' Example: Schalter(1) changes from 0 to 2, so it differs from the cache, the cache
            ' becomes 2 and the closed image is shown. On later ticks the values match and the
            ' image is left alone.
            If Haupt.Schalter(1) <> Schalter_alt(1) Then
                Schalter_alt(1) = Haupt.Schalter(1)
                ' Only the value 2 counts as closed; every other value, including 0 and 1, shows
                ' the open image.
                If Schalter_alt(1) = 2 Then
                    PB_S1.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S1.Image = My.Resources.schalter_offen
                End If
            End If
            ' Switches 2 to 6 repeat the same compare, cache and update steps, each with its own
            ' picture box.
            If Haupt.Schalter(2) <> Schalter_alt(2) Then
                Schalter_alt(2) = Haupt.Schalter(2)
                If Schalter_alt(2) = 2 Then
                    PB_S2.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S2.Image = My.Resources.schalter_offen
                End If
            End If
            If Haupt.Schalter(3) <> Schalter_alt(3) Then
                Schalter_alt(3) = Haupt.Schalter(3)
                If Schalter_alt(3) = 2 Then
                    PB_S3.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S3.Image = My.Resources.schalter_offen
                End If
            End If
            If Haupt.Schalter(4) <> Schalter_alt(4) Then
                Schalter_alt(4) = Haupt.Schalter(4)
                If Schalter_alt(4) = 2 Then
                    PB_S4.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S4.Image = My.Resources.schalter_offen
                End If
            End If
            If Haupt.Schalter(5) <> Schalter_alt(5) Then
                Schalter_alt(5) = Haupt.Schalter(5)
                If Schalter_alt(5) = 2 Then
                    PB_S5.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S5.Image = My.Resources.schalter_offen
                End If
            End If
            If Haupt.Schalter(6) <> Schalter_alt(6) Then
                Schalter_alt(6) = Haupt.Schalter(6)
                If Schalter_alt(6) = 2 Then
                    PB_S6.Image = My.Resources.schalter_geschlossen
                Else
                    PB_S6.Image = My.Resources.schalter_offen
                End If
            End If
        Else
            ' Codes 0 to 4 each select one image. A code outside that range is still stored in the
            ' cache but leaves the picture unchanged, so the old image stays until a code from 0
            ' to 4 arrives.
            If Haupt.Taster(1) <> Taster_alt(1) Then
                Taster_alt(1) = Haupt.Taster(1)
                Select Case Taster_alt(1)
                    Case 0
                        PB_S1.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S1.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S1.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S1.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S1.Image = My.Resources.Taster_ao_bo
                End Select
            End If
            ' Pairs 2 to 6 repeat the same pattern as pair 1, each on its own picture box.
            If Haupt.Taster(2) <> Taster_alt(2) Then
                Taster_alt(2) = Haupt.Taster(2)
                Select Case Taster_alt(2)
                    Case 0
                        PB_S2.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S2.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S2.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S2.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S2.Image = My.Resources.Taster_ao_bo
                End Select
            End If
            If Haupt.Taster(3) <> Taster_alt(3) Then
                Taster_alt(3) = Haupt.Taster(3)
                Select Case Taster_alt(3)
                    Case 0
                        PB_S3.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S3.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S3.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S3.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S3.Image = My.Resources.Taster_ao_bo
                End Select
            End If
            If Haupt.Taster(4) <> Taster_alt(4) Then
                Taster_alt(4) = Haupt.Taster(4)
                Select Case Taster_alt(4)
                    Case 0
                        PB_S4.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S4.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S4.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S4.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S4.Image = My.Resources.Taster_ao_bo
                End Select
            End If
            If Haupt.Taster(5) <> Taster_alt(5) Then
                Taster_alt(5) = Haupt.Taster(5)
                Select Case Taster_alt(5)
                    Case 0
                        PB_S5.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S5.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S5.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S5.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S5.Image = My.Resources.Taster_ao_bo
                End Select
            End If
            If Haupt.Taster(6) <> Taster_alt(6) Then
                Taster_alt(6) = Haupt.Taster(6)
                Select Case Taster_alt(6)
                    Case 0
                        PB_S6.Image = My.Resources.Taster_Neutral
                    Case 1
                        PB_S6.Image = My.Resources.Taster_ag_bg
                    Case 2
                        PB_S6.Image = My.Resources.Taster_ag_bo
                    Case 3
                        PB_S6.Image = My.Resources.Taster_ao_bg
                    Case 4
                        PB_S6.Image = My.Resources.Taster_ao_bo
                End Select
            End If
        End If
    End Sub
End Class
