' Manages the serial link to the servo controller, the startup handshake and manual servo
' adjustment on the main form. Opening a port waits up to one second for Antwort to become True.
' It then shows a transfer animation while Timer1 and a second wait loop watch for Betriebsbereit.
' Once it is set, the servo positions and the operating mode are loaded into the controls. The
' handlers share form-level state (Antwort, Betriebsbereit, Betriebsart, Servostellung,
' Servostellungen, Speed, Servos_einstellen) and send fixed-format commands ending in vbCr through
' seriell_schreiben.
Partial Public Class Haupt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the connection: an open port is closed and the form reset, otherwise the selected
    ''' port is opened and the handshake runs; with the port closed and no port selected, nothing
    ''' happens.
    ''' </summary>
    Private Sub BT_Port_Click(sender As System.Object, e As System.EventArgs) Handles BT_Port.Click
        Dim position As Point
        If SerialPort1.IsOpen Then
            'Port war offen
            'also Schliessen
            BT_Port.Text = "Öffnen"
            ' Errors from Close are swallowed so the UI reset below always runs.
            Try
                SerialPort1.Close()
            Catch
            End Try
            CBComPort.Enabled = True
            Label1.Text = "Version unbekannt"
            TB_kommunikation.Text = ""
            ' Clearing these flags makes the next open start the handshake from scratch instead of
            ' seeing old results.
            Antwort = False
            DatenEingelesen = False
            Antwort_Ende = False
            PB_Uebertragung.Visible = False
            Timer1.Enabled = False
            BT_Servo.Enabled = False
            Servos_einstellen = False
            BT_Servo.Text = "Servos einstellen"
            ' Servos_einstellen was just set False, so Servos_aktiv stops Timer2 and disables
            ' GroupBox1 to GroupBox6.
            Servos_aktiv()
            Betriebsbereit = False
            Parameter_Einstellen_enabled(False)
        ElseIf CBComPort.SelectedItem IsNot Nothing Then
            ' Port war zu
            ' also Oeffnen
            BT_Port.Enabled = False
            ' BT_Port stays disabled during the handshake, so it cannot be clicked again while
            ' DoEvents runs. It is re-enabled on the no-answer path or by Timer1.
            BT_Port.Text = "Schliessen"
            SerialPort1.PortName = CStr(CBComPort.SelectedItem)
            CBComPort.Enabled = False
            ' Servos_inaktiv clears Betriebsbereit, so the seven-second wait below cannot end
            ' early on a value left from an earlier connection.
            Servos_inaktiv()
            init = True
            BT_WZ1.Enabled = False
            BT_WZ2.Enabled = False
            Button_Blinkfrequenz.Enabled = False
            Button_Zeit1.Enabled = False
            Button_Zeit2.Enabled = False
            Button_Zeit3.Enabled = False
            ' If Open fails, only a message is shown and execution still continues into the wait
            ' loop.
            Try
                SerialPort1.Open()
                SerialPort1.DtrEnable = True
                SerialPort1.RtsEnable = True
            Catch
                MsgBox(SerialPort1.PortName + " funktioniert nicht!")
            End Try

            ' Polls for up to 1000 ms while DoEvents keeps processing events; the loop ends early
            ' as soon as Antwort becomes True.
            Dim d As Date = Date.Now
            While Not (Antwort Or Date.Now.Subtract(d).TotalMilliseconds > 1000)
                Application.DoEvents()
            End While

            ' With no answer in time, the port is closed and the button and port list return to
            ' their closed state.
            If Antwort = False Then
                Timer2.Enabled = False
                LB_Betriebsbereit.Text = "Servos einschalten"
                LB_Betriebsbereit.Visible = False
                MsgBox("Die Servosteuerung hat nicht auf " + CStr(CBComPort.SelectedItem) + " geantwortet!" + vbNewLine + "Bitte an den richtigen Port anschliessen", MsgBoxStyle.Critical)
                SerialPort1.Close()
                CBComPort.Enabled = True
                BT_Port.Enabled = True
                BT_Port.Text = "Öffnen"
            Else
                PB_Uebertragung.Image = My.Resources.Uebertragung1
                ' Centres the picture by fixed offsets, e.g. a form 800 by 600 gives (300, 250).
                ' CInt rounds halves to even, so a width of 801 gives 300.5, which becomes 300.
                position.X = CInt(Me.Width / 2 - 100)
                position.Y = CInt(Me.Height / 2 - 50)
                PB_Uebertragung.Location = position
                PB_Uebertragung.Visible = True
                PB_Uebertragung.BringToFront()
                ' Zeit is reset so that Timer1's timeout of more than 60 ticks counts from this
                ' point.
                Zeit = 0
                Timer1.Enabled = True

                d = Date.Now
                ' Waits up to 7000 ms for Betriebsbereit; Timer1 ticks during DoEvents and
                ' animates the picture meanwhile.
                While Not (Betriebsbereit Or Date.Now.Subtract(d).TotalMilliseconds > 7000)
                    Application.DoEvents()
                End While
                ' If the seven seconds pass first, the picture stays visible and Timer1 keeps
                ' running. It keeps going until Timer1 itself sees Betriebsbereit or times out.
                If Betriebsbereit Then PB_Uebertragung.Visible = False
                BT_Servo.Enabled = True
                Parameter_Einstellen_enabled(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick advances the animation and checks the timeout. Once Betriebsbereit is set, it
    ''' loads the servo and mode settings into the controls.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Static keeps z across ticks; with the wrap below the images run 1, 2, 3, 4, 1, and so
        ' on.
        Static z As Integer
        z += 1
        Zeit += 1
        ' The timeout is reached on the 61st tick; its length in seconds depends on
        ' Timer1.Interval. The rest of this tick still runs after the timer is disabled.
        If Zeit > 60 Then
            Timer1.Enabled = False
            PB_Uebertragung.Visible = False
            Timer1.Enabled = False

            BT_Port.Enabled = True
            ' In Betriebsart 5 only a warning is shown; in every other mode the form is closed
            ' after the message.
            If Betriebsart = 5 Then
                MsgBox("Die Datenübertragung vom Lichtcomputer ist abgebrochen!" + vbNewLine + _
                       "Sind die Lichtschranken alle funktionstüchtig?" + vbNewLine + _
                       "Bitte auch alle Verbindungen überprüfen und ggfs. das Programm" + vbNewLine + _
                       "neustarten oder die Betriebsart wechseln.", MsgBoxStyle.Critical, "Fehler")
            Else
                MsgBox("Die Datenübertragung vom Lichtcomputer ist abgebrochen!" + vbNewLine + _
                       "Bitte alle Verbindungen überprüfen und das Programm neustarten.", MsgBoxStyle.Critical, "Fehler")
                Close()
            End If
        End If
        If z = 5 Then z = 1
        Select Case z
            Case 1
                PB_Uebertragung.Image = My.Resources.Uebertragung1
            Case 2
                PB_Uebertragung.Image = My.Resources.Uebertragung2
            Case 3
                PB_Uebertragung.Image = My.Resources.Uebertragung3
            Case 4
                PB_Uebertragung.Image = My.Resources.Uebertragung4
        End Select
        ' Copies all six servo settings into the controls and checks the radio button for the
        ' current mode; the timer stops here, so this runs once per connection.
        If Betriebsbereit = True Then
            For i As Integer = 1 To 6
                Servostellungen_Verarbeiten(i)
            Next
            Timer1.Enabled = False
            PB_Uebertragung.Visible = False
            BT_Port.Enabled = True
            Parameter_Einstellen_enabled(True)
            Select Case Betriebsart
                Case 1
                    BA1.Checked = True
                Case 2
                    BA2.Checked = True
                Case 3
                    BA3.Checked = True
                Case 4
                    BA4.Checked = True
                Case 5
                    BA5.Checked = True
                Case 6
                    BA6.Checked = True
                Case 7
                    BA7.Checked = True
                Case 8
                    BA8.Checked = True
                Case 9
                    BA9.Checked = True
                Case 10
                    BA10.Checked = True
                ' Any Betriebsart outside 1 to 10, including 11, which
                ' Parameter_Einstellen_enabled does handle, ends up in this message box.
                Case Else
                    MsgBox("unn nu?")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Handling ValueChanged as well means the label also updates when code assigns Value. The
    ''' label shows the value minus 61530, e.g. 62030 gives "500"; the same offset applies to all
    ''' six servos.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar1.ValueChanged
        LB_Stellung1.Text = CStr(TrackBar1.Value - 61530)
    End Sub

    Private Sub TrackBar2_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar2.ValueChanged
        LB_Stellung2.Text = CStr(TrackBar2.Value - 61530)
    End Sub

    Private Sub TrackBar3_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar3.Scroll, TrackBar3.ValueChanged
        LB_Stellung3.Text = CStr(TrackBar3.Value - 61530)
    End Sub

    Private Sub TrackBar4_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar4.ValueChanged
        LB_Stellung4.Text = CStr(TrackBar4.Value - 61530)
    End Sub

    Private Sub TrackBar5_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar5.Scroll, TrackBar5.ValueChanged
        LB_Stellung5.Text = CStr(TrackBar5.Value - 61530)
    End Sub

    Private Sub TrackBar6_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar6.Scroll, TrackBar6.ValueChanged
        LB_Stellung6.Text = CStr(TrackBar6.Value - 61530)

    End Sub

    ''' <summary>
    ''' Servo n uses Servostellungen index 2n-1 when Servostellung(n) is 1 and index 2n for any
    ''' other value; e.g. servo 3 in position 2 uses index 6.
    ''' </summary>
    Public Sub Servostellungen_Verarbeiten(Servonummer As Integer)
        Select Case Servonummer
            Case 1
                ' Changing Checked can raise the RB_x1 CheckedChanged handlers, which assign the
                ' same TrackBar value again and send a Test command. A value outside the
                ' TrackBar's Minimum to Maximum makes the assignment throw
                ' ArgumentOutOfRangeException.
                If Servostellung(1) = 1 Then
                    RB_11.Checked = True
                    TrackBar1.Value = Servostellungen(1)
                Else
                    RB_12.Checked = True
                    TrackBar1.Value = Servostellungen(2)
                End If
            Case 2
                If Servostellung(2) = 1 Then
                    RB_21.Checked = True
                    TrackBar2.Value = Servostellungen(3)
                Else
                    RB_22.Checked = True
                    TrackBar2.Value = Servostellungen(4)
                End If
            Case 3
                If Servostellung(3) = 1 Then
                    RB_31.Checked = True
                    TrackBar3.Value = Servostellungen(5)
                Else
                    RB_32.Checked = True
                    TrackBar3.Value = Servostellungen(6)
                End If
            Case 4
                If Servostellung(4) = 1 Then
                    RB_41.Checked = True
                    TrackBar4.Value = Servostellungen(7)
                Else
                    RB_42.Checked = True
                    TrackBar4.Value = Servostellungen(8)
                End If
            Case 5
                If Servostellung(5) = 1 Then
                    RB_51.Checked = True
                    TrackBar5.Value = Servostellungen(9)
                Else
                    RB_52.Checked = True
                    TrackBar5.Value = Servostellungen(10)
                End If
            Case 6
                If Servostellung(6) = 1 Then
                    RB_61.Checked = True
                    TrackBar6.Value = Servostellungen(11)
                Else
                    RB_62.Checked = True
                    TrackBar6.Value = Servostellungen(12)
                End If
            Case Else
                MsgBox("OHOH")
        End Select

    End Sub

    ''' <summary>
    ''' Stores the slider value in slot 01 for position 1 or slot 02 for position 2. It then sends
    ''' two Test commands so that the last one is the selected position, and finally sends the
    ''' speed.
    ''' </summary>
    Private Sub BT_S1_Click(sender As System.Object, e As System.EventArgs) Handles BT_S1.Click
        If RB_11.Checked Then
            ' The Servo value is sent unpadded. The Test commands are padded with spaces to the
            ' same 14 characters as the other commands.
            seriell_schreiben("Servo:01:" & TrackBar1.Value & vbCr)
            seriell_schreiben("Test :01:2    " + vbCr)
            seriell_schreiben("Test :01:1    " + vbCr)
        Else
            seriell_schreiben("Servo:02:" & TrackBar1.Value & vbCr)
            seriell_schreiben("Test :01:1    " + vbCr)
            seriell_schreiben("Test :01:2    " + vbCr)

        End If
        Application.DoEvents()
        ' PadRight(5) fills the speed field to a fixed width, e.g. Speed(1) = 30 gives
        ' "Speed:01:30   ".
        seriell_schreiben("Speed:01:" + CStr(Speed(1)).PadRight(5) + vbCr)
    End Sub

    ''' <summary>
    ''' Same sequence for servo 2, using slots 03 and 04.
    ''' </summary>
    Private Sub BT_S2_Click(sender As System.Object, e As System.EventArgs) Handles BT_S2.Click
        If RB_21.Checked Then
            seriell_schreiben("Servo:03:" & TrackBar2.Value & vbCr)
            seriell_schreiben("Test :02:2    " + vbCr)
            seriell_schreiben("Test :02:1    " + vbCr)
        Else
            seriell_schreiben("Servo:04:" & TrackBar2.Value & vbCr)
            seriell_schreiben("Test :02:1    " + vbCr)
            seriell_schreiben("Test :02:2    " + vbCr)
        End If
        Application.DoEvents()
        seriell_schreiben("Speed:02:" + CStr(Speed(2)).PadRight(5) + vbCr)
    End Sub

    ''' <summary>
    ''' Same sequence for servo 3, using slots 05 and 06.
    ''' </summary>
    Private Sub BT_S3_Click(sender As System.Object, e As System.EventArgs) Handles BT_S3.Click
        If RB_31.Checked Then
            seriell_schreiben("Servo:05:" & TrackBar3.Value & vbCr)
            seriell_schreiben("Test :03:2    " + vbCr)
            seriell_schreiben("Test :03:1    " + vbCr)
        Else
            seriell_schreiben("Servo:06:" & TrackBar3.Value & vbCr)
            seriell_schreiben("Test :03:1    " + vbCr)
            seriell_schreiben("Test :03:2    " + vbCr)
        End If
        Application.DoEvents()
        seriell_schreiben("Speed:03:" + CStr(Speed(3)).PadRight(5) + vbCr)
    End Sub

    ''' <summary>
    ''' Same sequence for servo 4, using slots 07 and 08.
    ''' </summary>
    Private Sub BT_S4_Click(sender As System.Object, e As System.EventArgs) Handles BT_S4.Click
        If RB_41.Checked Then
            seriell_schreiben("Servo:07:" & TrackBar4.Value & vbCr)
            seriell_schreiben("Test :04:2    " + vbCr)
            seriell_schreiben("Test :04:1    " + vbCr)
        Else
            seriell_schreiben("Servo:08:" & TrackBar4.Value & vbCr)
            seriell_schreiben("Test :04:1    " + vbCr)
            seriell_schreiben("Test :04:2    " + vbCr)
        End If
        Application.DoEvents()
        seriell_schreiben("Speed:04:" + CStr(Speed(4)).PadRight(5) + vbCr)
    End Sub

    ''' <summary>
    ''' Same sequence for servo 5, using slots 09 and 10; the Debug.Print lines only run in builds
    ''' that define DEBUG.
    ''' </summary>
    Private Sub BT_S5_Click(sender As System.Object, e As System.EventArgs) Handles BT_S5.Click
        If RB_51.Checked Then
            seriell_schreiben("Servo:09:" & TrackBar5.Value & vbCr)
            Debug.Print("Servo:09:" & TrackBar5.Value)
            seriell_schreiben("Test :05:2    " + vbCr)
            seriell_schreiben("Test :05:1    " + vbCr)
        Else
            seriell_schreiben("Servo:10:" & TrackBar5.Value & vbCr)
            Debug.Print("Servo:10:" & TrackBar5.Value)

            seriell_schreiben("Test :05:1    " + vbCr)
            seriell_schreiben("Test :05:2    " + vbCr)

        End If
        Application.DoEvents()
        seriell_schreiben("Speed:05:" + CStr(Speed(5)).PadRight(5) + vbCr)
    End Sub

    ''' <summary>
    ''' Same sequence for servo 6, using slots 11 and 12.
    ''' </summary>
    Private Sub BT_S6_Click(sender As System.Object, e As System.EventArgs) Handles BT_S6.Click
        If RB_61.Checked Then
            seriell_schreiben("Servo:11:" & TrackBar6.Value & vbCr)
            seriell_schreiben("Test :06:2    " + vbCr)
            seriell_schreiben("Test :06:1    " + vbCr)

        Else
            seriell_schreiben("Servo:12:" & TrackBar6.Value & vbCr)
            seriell_schreiben("Test :06:1    " + vbCr)
            seriell_schreiben("Test :06:2    " + vbCr)
        End If
        Application.DoEvents()
        seriell_schreiben("Speed:06:" + CStr(Speed(6)).PadRight(5) + vbCr)

    End Sub

    ''' <summary>
    ''' Runs both when RB_11 is checked and when it is unchecked, so selecting either radio button
    ''' of the pair reloads the stored position. It also sends the matching Test command.
    ''' </summary>
    Private Sub RB_11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_11.CheckedChanged
        If RB_11.Checked Then
            ' Assigning Value raises TrackBar1's ValueChanged, which updates LB_Stellung1 through
            ' the handler above.
            TrackBar1.Value = Servostellungen(1)
            seriell_schreiben("Test :01:1    " + vbCr)
        Else
            TrackBar1.Value = Servostellungen(2)
            seriell_schreiben("Test :01:2    " + vbCr)

        End If
    End Sub

    ''' <summary>
    ''' Same as RB_11 for servo 2, using Servostellungen indices 3 and 4.
    ''' </summary>
    Private Sub RB_21_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_21.CheckedChanged
        If RB_21.Checked Then
            TrackBar2.Value = Servostellungen(3)
            seriell_schreiben("Test :02:1    " + vbCr)
        Else
            TrackBar2.Value = Servostellungen(4)
            seriell_schreiben("Test :02:2    " + vbCr)
        End If
    End Sub

    ''' <summary>
    ''' Same for servo 3, using indices 5 and 6.
    ''' </summary>
    Private Sub RB_31_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_31.CheckedChanged
        If RB_31.Checked Then
            TrackBar3.Value = Servostellungen(5)
            seriell_schreiben("Test :03:1    " + vbCr)
        Else
            TrackBar3.Value = Servostellungen(6)
            seriell_schreiben("Test :03:2    " + vbCr)
        End If
    End Sub

    ''' <summary>
    ''' Same for servo 4, using indices 7 and 8.
    ''' </summary>
    Private Sub RB_41_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_41.CheckedChanged
        If RB_41.Checked Then
            TrackBar4.Value = Servostellungen(7)
            seriell_schreiben("Test :04:1    " + vbCr)
        Else
            TrackBar4.Value = Servostellungen(8)
            seriell_schreiben("Test :04:2    " + vbCr)
        End If
    End Sub

    ''' <summary>
    ''' Same for servo 5, using indices 9 and 10.
    ''' </summary>
    Private Sub RB_51_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_51.CheckedChanged
        If RB_51.Checked Then
            TrackBar5.Value = Servostellungen(9)
            seriell_schreiben("Test :05:1    " + vbCr)
        Else
            TrackBar5.Value = Servostellungen(10)
            seriell_schreiben("Test :05:2    " + vbCr)
        End If
    End Sub

    ''' <summary>
    ''' Same for servo 6, using indices 11 and 12.
    ''' </summary>
    Private Sub RB_61_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_61.CheckedChanged
        If RB_61.Checked Then
            TrackBar6.Value = Servostellungen(11)
            seriell_schreiben("Test :06:1    " + vbCr)
        Else
            TrackBar6.Value = Servostellungen(12)
            seriell_schreiben("Test :06:2    " + vbCr)
        End If

    End Sub

    ''' <summary>
    ''' Entering setting mode saves the current Betriebsart and switches the controller to mode 11.
    ''' Leaving it sends the saved mode back, e.g. a saved 3 becomes "Betri:00:3    ".
    ''' </summary>
    Private Sub BT_Servo_Click(sender As System.Object, e As System.EventArgs) Handles BT_Servo.Click
        If Servos_einstellen = False Then
            Servos_einstellen = True
            BT_Servo.Text = "Servo-Einstellung fertig"
            Betriebsart_alt = Betriebsart
            seriell_schreiben("Betri:00:11   " + vbCr)
            ' The mode and parameter controls are locked while in setting mode, so Betriebsart_alt
            ' cannot go stale before it is sent back.
            Parameter_Einstellen_enabled(False)
        Else
            Servos_einstellen = False
            BT_Servo.Text = "Servos einstellen"
            seriell_schreiben("Betri:00:" + CStr(Betriebsart_alt).PadRight(5) + vbCr)
            Parameter_Einstellen_enabled(True)
        End If
        ' The six servo group boxes can only be used while setting mode is on.
        GroupBox1.Enabled = Servos_einstellen
        GroupBox2.Enabled = Servos_einstellen
        GroupBox3.Enabled = Servos_einstellen
        GroupBox4.Enabled = Servos_einstellen
        GroupBox5.Enabled = Servos_einstellen
        GroupBox6.Enabled = Servos_einstellen


    End Sub

    ''' <summary>
    ''' Appends one dot per tick as a waiting indicator until Betriebsbereit lets Servos_aktiv stop
    ''' the timer.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        LB_Betriebsbereit.Text = LB_Betriebsbereit.Text + "."
        If Betriebsbereit Then Servos_aktiv()
    End Sub

    ''' <summary>
    ''' Resets the label text so the dots start fresh next time. The group boxes follow
    ''' Servos_einstellen, so they stay disabled unless setting mode is on.
    ''' </summary>
    Public Sub Servos_aktiv()
        Timer2.Enabled = False
        LB_Betriebsbereit.Text = "Servos einschalten"
        LB_Betriebsbereit.Visible = False
        GroupBox1.Enabled = Servos_einstellen
        GroupBox2.Enabled = Servos_einstellen
        GroupBox3.Enabled = Servos_einstellen
        GroupBox4.Enabled = Servos_einstellen
        GroupBox5.Enabled = Servos_einstellen
        GroupBox6.Enabled = Servos_einstellen

    End Sub
    ''' <summary>
    ''' Starts the waiting indicator and clears Betriebsbereit, which both wait loops and Timer1
    ''' check.
    ''' </summary>
    Public Sub Servos_inaktiv()
        Timer2.Enabled = True
        LB_Betriebsbereit.Visible = True
        Betriebsbereit = False

    End Sub

    ''' <summary>
    ''' Each mode is tested separately. If no BA button is checked, the dialog opens with whatever
    ''' image and title it last had.
    ''' </summary>
    Private Sub BT_Bild_Click(sender As System.Object, e As System.EventArgs) Handles BT_Bild.Click
        If BA1.Checked Then
            If MiniVersion Then
                ' The form is sized from the image plus 10 pixels of width and 30 of height, e.g.
                ' a 600 by 400 image gives a 610 by 430 form.
                My.Forms.Bild.Height = My.Resources.servo_mini_4.Height + 30
                My.Forms.Bild.Width = My.Resources.servo_mini_4.Width + 10
                My.Forms.Bild.BackgroundImage = My.Resources.servo_mini_4
                My.Forms.Bild.Text = "Anschlussbild"
            Else
                My.Forms.Bild.Height = My.Resources.BA_1.Height + 30
                My.Forms.Bild.Width = My.Resources.BA_1.Width + 10
                My.Forms.Bild.BackgroundImage = My.Resources.BA_1
                My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 1"

            End If
        End If
        If BA2.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_2.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_2.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_2
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 2"
        End If
        If BA3.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_3.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_3.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_3
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 3"
        End If
        If BA4.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_4.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_4.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_4
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 4"
        End If
        If BA5.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_5.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_5.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_5
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 5"
        End If
        If BA6.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_6.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_6.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_6
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 6"
        End If
        If BA7.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_7.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_7.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_7
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 7"
        End If
        If BA8.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_8.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_8.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_8
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 8"
        End If
        If BA9.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_9.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_9.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_9
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 9"
        End If
        If BA10.Checked Then
            My.Forms.Bild.Height = My.Resources.BA_10.Height + 30
            My.Forms.Bild.Width = My.Resources.BA_10.Width + 10
            My.Forms.Bild.BackgroundImage = My.Resources.BA_10
            My.Forms.Bild.Text = "Anschlussbild zur Betriebsart 10"
        End If
        ' ShowDialog blocks this handler until the picture window is closed.
        My.Forms.Bild.ShowDialog()
    End Sub

    ''' <summary>
    ''' Speed is only updated on Scroll, not on ValueChanged, so Value set by code does not reach
    ''' the Speed array that BT_S1 to BT_S6 send.
    ''' </summary>
    Private Sub TrackBar_Speed1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed1.Scroll
        Label_Speed1.Text = CStr(TrackBar_Speed1.Value)
        Speed(1) = TrackBar_Speed1.Value

    End Sub

    Private Sub TrackBar_Speed2_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed2.Scroll
        Label_Speed2.Text = CStr(TrackBar_Speed2.Value)
        Speed(2) = TrackBar_Speed2.Value
    End Sub

    Private Sub TrackBar_Speed3_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed3.Scroll
        Label_Speed3.Text = CStr(TrackBar_Speed3.Value)
        Speed(3) = TrackBar_Speed3.Value

    End Sub

    Private Sub TrackBar_Speed4_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed4.Scroll
        Label_Speed4.Text = CStr(TrackBar_Speed4.Value)
        Speed(4) = TrackBar_Speed4.Value

    End Sub

    Private Sub TrackBar_Speed5_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed5.Scroll
        Label_Speed5.Text = CStr(TrackBar_Speed5.Value)
        Speed(5) = TrackBar_Speed5.Value

    End Sub

    Private Sub TrackBar_Speed6_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar_Speed6.Scroll
        Label_Speed6.Text = CStr(TrackBar_Speed6.Value)
        Speed(6) = TrackBar_Speed6.Value
    End Sub

    ''' <summary>
    ''' Enables or disables the parameter controls according to aktiv and the current Betriebsart.
    ''' MiniVersion keeps the mode group disabled regardless of aktiv.
    ''' </summary>
    Private Sub Parameter_Einstellen_enabled(aktiv As Boolean)
        If Not MiniVersion Then
            GroupBox_BA.Enabled = aktiv
        Else
            GroupBox_BA.Enabled = False
        End If
        BT_Bild.Enabled = aktiv
        BT_Diagnose.Enabled = aktiv
        ' Modes 1, 2 and 11 disable all six groups even when aktiv is True. For other values
        ' outside 1 to 11, these groups are left as they were.
        Select Case Betriebsart
            Case 1, 2
                GBox_Blinkfrequenz.Enabled = False
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            Case 3, 4, 5
                GBox_Blinkfrequenz.Enabled = aktiv
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            ' e.g. Betriebsart 7 with aktiv True enables the blink frequency, WZ1 and WZ2 groups,
            ' while Zeit1 to Zeit3 stay disabled.
            Case 6, 7, 8, 9
                GBox_Blinkfrequenz.Enabled = aktiv
                GB_WZ1.Enabled = aktiv
                GB_WZ2.Enabled = aktiv
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            ' Mode 10 is the only mode that enables the three time groups.
            Case 10
                GBox_Blinkfrequenz.Enabled = aktiv
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = aktiv
                GBox_Zeit2.Enabled = aktiv
                GBox_Zeit3.Enabled = aktiv
            Case 11
                GBox_Blinkfrequenz.Enabled = False
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
        End Select
    End Sub

End Class
