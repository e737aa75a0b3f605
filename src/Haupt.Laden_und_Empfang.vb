' Opens the main form by finding a usable serial port for the servo controller, and then reads
' text lines coming back from it. The load handler lists the port names and probes each one by
' opening it. It preselects the saved port and ends the program if no port opens. DataReceived
' runs off the UI thread: it collects the incoming pieces, cuts them into lines ending in CR LF
' and hands each line to the UI thread through Invoke. Anzeigen reads the shared field IFDATEN and
' writes the values it finds into shared arrays, controls and flags such as Antwort, Antwort_Ende,
' Meldung_okay and Betriebsbereit, where other code of the form can read them.
Imports System.IO.Ports

Partial Public Class Haupt
    Inherits System.Windows.Forms.Form

    Private Sub Haupt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Global.Servosteuerung.My.Resources.Resources.favicon
        ' The saved port name is matched exactly against each name returned below. An empty
        ' setting matches nothing and leads to no error message later.
        comport = My.Settings.comportnr
        ArbeitsVerzeichnis = My.Settings.ArbeitsVerzeichnis
        CBComPort.Items.Clear()
        'Ermitteln der verfügbaren COM-Ports (dieser ist dann logischerweise der richtige Anschluss zur Servosteuerung)
        Dim varAnzCOMPorts As Integer
        Dim hatPort As Boolean = False
        Dim strArray As String() = SerialPort.GetPortNames()
        ' After sorting, the loop counter equals the combo box index. Each name is added before
        ' the open attempt, so Counter stays a valid SelectedIndex even when earlier ports failed
        ' to open.
        Array.Sort(strArray)

        varAnzCOMPorts = strArray.Length
        For Counter As Integer = 0 To varAnzCOMPorts - 1
            CBComPort.Items.Add(strArray(Counter))
            ' Reusing SerialPort1 for probing works because each successful Open is followed by
            ' Close, leaving the port closed for the next name.
            SerialPort1.PortName = strArray(Counter)
            Try
                SerialPort1.Open()          'Hat der USB-Adapter evt. einen Defekt, ist aber in der Liste vorhanden
                If comport = strArray(Counter) Then
                    ' The saved port is preselected only if it actually opened, because this line
                    ' is reached only after Open succeeded.
                    CBComPort.SelectedIndex = Counter
                    hatPort = True
                End If
                SerialPort1.Close()

            Catch ex As Exception
                ' The message appears only until the saved port has been matched, so failures on
                ' ports that sort after it stay silent. Each failure lowers the count of usable
                ' ports. With 3 ports of which 2 fail, 1 remains.
                If hatPort = False Then MsgBox(SerialPort1.PortName & " ist zumindest derzeit nicht verfügbar", MsgBoxStyle.Information, "Auswahl der Verbindung zur Servosteuerung")
                varAnzCOMPorts = varAnzCOMPorts - 1
            End Try
        Next
        If hatPort = False Then
            ' Zero means no listed port could be opened, and that includes having no ports at all.
            ' End then terminates the whole application.
            If varAnzCOMPorts = 0 Then
                MsgBox("Der USB-Adapter ist nicht installiert." & vbNewLine &
                    "Bitte zunächst die Verbindung herstellen" & vbNewLine &
                    "und dann das Programm neu starten.", MsgBoxStyle.Critical, "Verbindung zur Servosteuerung")
                End
            Else
                ' With usable ports present but none matching, the user is warned only when a port
                ' name was actually saved.
                If comport <> "" Then
                    MsgBox("Der angegebene Com-Port " & comport & " ist nicht verfügbar! Bitte anderen wählen!", MsgBoxStyle.Critical, "Fehler")
                End If
            End If
        End If
        ' Tooltips are set for the port, servo, speed, timing and operating-mode controls, with
        ' one entry per control.
        ToolTip1.SetToolTip(CBComPort, "Wähle den Anschluss der Servosteuerung aus")
        ToolTip1.SetToolTip(BT_Port, "Öffne oder schließe die Verbindung zur Servosteuerung")
        ToolTip1.SetToolTip(BT_Servo, "Einstellen der Servopositionen")
        ToolTip1.SetToolTip(RB_11, "Auswahl der Stellung 1 des Servos 1")
        ToolTip1.SetToolTip(RB_12, "Auswahl der Stellung 2 des Servos 1")
        ToolTip1.SetToolTip(RB_21, "Auswahl der Stellung 1 des Servos 2")
        ToolTip1.SetToolTip(RB_22, "Auswahl der Stellung 2 des Servos 2")
        ToolTip1.SetToolTip(RB_31, "Auswahl der Stellung 1 des Servos 3")
        ToolTip1.SetToolTip(RB_32, "Auswahl der Stellung 2 des Servos 3")
        ToolTip1.SetToolTip(RB_41, "Auswahl der Stellung 1 des Servos 4")
        ToolTip1.SetToolTip(RB_42, "Auswahl der Stellung 2 des Servos 4")
        ToolTip1.SetToolTip(RB_51, "Auswahl der Stellung 1 des Servos 5")
        ToolTip1.SetToolTip(RB_52, "Auswahl der Stellung 2 des Servos 5")
        ToolTip1.SetToolTip(RB_61, "Auswahl der Stellung 1 des Servos 6")
        ToolTip1.SetToolTip(RB_62, "Auswahl der Stellung 2 des Servos 6")
        ToolTip1.SetToolTip(TrackBar1, "Position 1 oder 2 des Servos 1")
        ToolTip1.SetToolTip(TrackBar2, "Position 1 oder 2 des Servos 2")
        ToolTip1.SetToolTip(TrackBar3, "Position 1 oder 2 des Servos 3")
        ToolTip1.SetToolTip(TrackBar4, "Position 1 oder 2 des Servos 4")
        ToolTip1.SetToolTip(TrackBar5, "Position 1 oder 2 des Servos 5")
        ToolTip1.SetToolTip(TrackBar6, "Position 1 oder 2 des Servos 6")
        ToolTip1.SetToolTip(BT_S1, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 1 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_S2, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 2 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_S3, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 3 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_S4, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 4 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_S5, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 5 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_S6, "Speichern der aktuellen Servoposition und der" & vbNewLine & "Geschwindigkeit des Servos 6 in der Servosteuerung")
        ToolTip1.SetToolTip(BT_Bild, "Anzeigen des Anschlussschemas der aktuellen Betriebsart")
        ToolTip1.SetToolTip(BT_Diagnose, "Analyse der Eingänge")
        ToolTip1.SetToolTip(BA1, "Weichen oder Signale stellen" & vbNewLine & "Auswahl der Servostellung mit Ein-/Aus-Schaltern")
        ToolTip1.SetToolTip(BA2, "Weichen oder Signale stellen" & vbNewLine & "Auswahl der Servostellung mit Tastern")
        ToolTip1.SetToolTip(BA3, "Zwei Bahnübergänge mit Ein-/Aus-Schaltern steuern")
        ToolTip1.SetToolTip(BA4, "Zwei Bahnübergänge mit Tastern steuern" & vbNewLine & "Mit Kontaktgleisen ist auch eine Automatik möglich")
        ToolTip1.SetToolTip(BA5, "Zwei zweigleisige Bahnübergänge mit je 4 Lichtschranken steuern")
        ToolTip1.SetToolTip(BA6, "Zwei eingleisige Bahnübergänge mit je 4 Lichtschranken steuern")
        ToolTip1.SetToolTip(BA7, "Zwei eingleisige Bahnübergänge mit je 2 Lichtschranken steuern")
        ToolTip1.SetToolTip(BA8, "Zwei eingleisige Bahnübergänge mit je 4 Kontaktgleisen steuern")
        ToolTip1.SetToolTip(BA9, "Zwei eingleisige Bahnübergänge mit je 2 Kontaktgleisen steuern")
        ToolTip1.SetToolTip(BA10, "Zwei eingleisige Bahnübergänge mit Tastern Zeit-abhängig steuern")
        ToolTip1.SetToolTip(TrackBar_Speed1, "Geschwindigkeit des Servos 1")
        ToolTip1.SetToolTip(TrackBar_Speed2, "Geschwindigkeit des Servos 2")
        ToolTip1.SetToolTip(TrackBar_Speed3, "Geschwindigkeit des Servos 3")
        ToolTip1.SetToolTip(TrackBar_Speed4, "Geschwindigkeit des Servos 4")
        ToolTip1.SetToolTip(TrackBar_Speed5, "Geschwindigkeit des Servos 5")
        ToolTip1.SetToolTip(TrackBar_Speed6, "Geschwindigkeit des Servos 6")
    End Sub


    ''' <summary>
    ''' Runs on the serial port's worker thread, not the UI thread. Text arrives in arbitrary
    ''' pieces, so it collects in Empfangspuffer; a partial line stays there until a later event
    ''' brings its CR LF.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' ReadExisting returns whatever is buffered at the moment, which can be part of a line,
        ' one line or several lines.
        Empfangspuffer += SerialPort1.ReadExisting()
        ' Removes at most two leading CR or LF characters, once per event. For example, a buffer
        ' of vbNewLine & "Speed..." becomes "Speed...". Separators that sit between lines are
        ' removed by the loop below instead.
        If Empfangspuffer.Length > 0 Then If Asc(Empfangspuffer) = 13 Or Asc(Empfangspuffer) = 10 Then Empfangspuffer = Mid(Empfangspuffer, 2) 'entferne führende Carriage Return LineFeed
        If Empfangspuffer.Length > 0 Then If Asc(Empfangspuffer) = 13 Or Asc(Empfangspuffer) = 10 Then Empfangspuffer = Mid(Empfangspuffer, 2)
        ' A single event may carry several complete lines, so the loop runs until no CR LF is left
        ' in the buffer.
        While InStr(Empfangspuffer, vbNewLine) > 0
            ' Mid is 1-based. With Empfangspuffer = "Speed:1:20" & vbNewLine & "We", IFDATEN becomes
            ' "Speed:1:20" and Empfangspuffer keeps "We" for the next event.
            IFDATEN = Mid(Empfangspuffer, 1, InStr(Empfangspuffer, vbNewLine) - 1) 'Den ersten Satz rausfischen
            ' The +2 skips both characters of the CR LF separator.
            Empfangspuffer = Mid(Empfangspuffer, InStr(Empfangspuffer, vbNewLine) + 2)
            ' Invoke is synchronous: this thread waits until the UI call returns, so IFDATEN is
            ' not overwritten by the next line before it has been handled.
            Me.Invoke(DatenAnzeigen)
        End While
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once for each received line. Every check below is independent, so one
    ''' line can trigger several of them; "Servosteuerung mini" sets both Antwort and MiniVersion.
    ''' Fields are split at ":". Val gives 0 for non-numeric text instead of throwing, so only a
    ''' missing field or an invalid index or control value reaches a Catch.
    ''' </summary>
    Private Sub Anzeigen()
        TB_kommunikation.AppendText(IFDATEN)
        TB_kommunikation.AppendText(vbNewLine)
        TB_kommunikation.ScrollToCaret()
        ' "Betriebsart:3" gives Datenfelder(1) = "3" and Betriebsart = 3. A line with no colon
        ' throws on the index and shows the message.
        If IFDATEN.StartsWith("Betriebsart:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                Betriebsart = Val(Datenfelder(1))
                Debug.Print("Betriebsart:" & Betriebsart)
            Catch ex As Exception
                MsgBox("Parameter 'Modus' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Servosteuerung") Then
            ' Antwort records that the controller has answered with its identification line.
            Antwort = True
            Label1.Text = IFDATEN
        End If
        ' Matches "mini" anywhere in the line. The flag is only ever set here and never cleared.
        If IFDATEN.Contains("mini") Then MiniVersion = True
        If IFDATEN.StartsWith("Version") Then
            Firmware = IFDATEN
            ' The version is appended to the text set by the identification line, so the result
            ' depends on that line having arrived first.
            Label1.Text = Label1.Text & " " & IFDATEN
        End If
        ' Marks the end of the controller's transmission and clears init.
        If IFDATEN.StartsWith("Ende") Then Antwort_Ende = True : init = False 'Kommunikation ist beendet
        If IFDATEN.StartsWith("Speed") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Speed:2:15" stores Speed(2) = 15, then sets label 2 to "15" and its track bar
                ' to 15. The array is written before the Select, so even servo numbers handled by
                ' Case Else are stored if the index is in range. A value outside the track bar's
                ' Minimum..Maximum throws and shows the message after the label has already
                ' changed.
                Speed(Val(Datenfelder(1))) = Val(Datenfelder(2))
                Select Case CInt(Val(Datenfelder(1)))
                    Case 1
                        Label_Speed1.Text = Datenfelder(2)
                        TrackBar_Speed1.Value = Val(Datenfelder(2))
                    Case 2
                        Label_Speed2.Text = Datenfelder(2)
                        TrackBar_Speed2.Value = Val(Datenfelder(2))
                    Case 3
                        Label_Speed3.Text = Datenfelder(2)
                        TrackBar_Speed3.Value = Val(Datenfelder(2))
                    Case 4
                        Label_Speed4.Text = Datenfelder(2)
                        TrackBar_Speed4.Value = Val(Datenfelder(2))
                    Case 5
                        Label_Speed5.Text = Datenfelder(2)
                        TrackBar_Speed5.Value = Val(Datenfelder(2))
                    Case 6
                        Label_Speed6.Text = Datenfelder(2)
                        TrackBar_Speed6.Value = Val(Datenfelder(2))
                    Case Else : MsgBox("das ist aber ein komisches Servo!?")
                End Select
            Catch ex As Exception
                MsgBox("Parameter 'Speed' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wartezeit1") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' The number goes to the label first and then reaches the track bar through the
                ' label's text.
                LB_Wartezeit1.Text = Val(Datenfelder(1))
                TB_WZ1.Value = LB_Wartezeit1.Text
            Catch ex As Exception
                MsgBox("Parameter 'Wartezeit1' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wartezeit2") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                LB_Wartezeit2.Text = Val(Datenfelder(1))
                TB_WZ2.Value = LB_Wartezeit2.Text
            Catch ex As Exception
                MsgBox("Parameter 'Wartezeit2' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Blinkfrequenz") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' The track bar is set before the label, so an out-of-range value leaves the label
                ' unchanged.
                TrackBar_Blinkfrequenz.Value = Val(Datenfelder(1))
                Label_Blinkfrequenz.Text = CInt(Val(Datenfelder(1)))
            Catch ex As Exception
                MsgBox("Parameter 'Blinkfrequenz' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        ' These prefixes include the colon, so only the exact parameter names match.
        If IFDATEN.StartsWith("Wz_faktor1:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                LB_Zeit1.Text = Val(Datenfelder(1))
                TrackBar_Zeit1.Value = LB_Zeit1.Text
            Catch ex As Exception
                MsgBox("Parameter 'Wz_faktor1' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wz_faktor2:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                LB_Zeit2.Text = Val(Datenfelder(1))
                TrackBar_Zeit2.Value = LB_Zeit2.Text
            Catch ex As Exception
                MsgBox("Parameter 'Wz_faktor2' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wz_faktor3:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                LB_Zeit3.Text = Val(Datenfelder(1))
                TrackBar_Zeit3.Value = LB_Zeit3.Text
            Catch ex As Exception
                MsgBox("Parameter 'Wz_faktor3' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wert:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Wert:index:value" stores a stored servo position by index. An index outside the
                ' array bounds throws and shows the message.
                Servostellungen(Val(Datenfelder(1))) = Val(Datenfelder(2))
                Debug.Print(Servostellungen(Val(Datenfelder(1))))
            Catch ex As Exception
                MsgBox("Parameter 'Servostellungen' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Servo:") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Servo:n:x:v" takes the position v from the fourth field and ignores the third.
                ' The servo number n is then passed on for further processing.
                Servostellung(Val(Datenfelder(1))) = Val(Datenfelder(3))
                Debug.Print(IFDATEN)
                Servostellungen_Verarbeiten(Val(Datenfelder(1)))
            Catch ex As Exception
                MsgBox("Parameter 'Servostellung' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Betriebsbereit") Then Betriebsbereit = True
        If IFDATEN.StartsWith("Schalter") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Schalter:n:0" stores 2. Any other state text, even "1", stores 1.
                If Datenfelder(2) = "0" Then Schalter(Val(Datenfelder(1))) = 2 Else Schalter(Val(Datenfelder(1))) = 1
            Catch ex As Exception
                MsgBox("Parameter 'Schalter' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Taster") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' Two-character codes map "00"→1, "01"→2, "10"→3, "11"→4. Any other code leaves
                ' Taster(n) unchanged without a message.
                If Datenfelder(2) = "00" Then Taster(Val(Datenfelder(1))) = 1
                If Datenfelder(2) = "10" Then Taster(Val(Datenfelder(1))) = 3 ' Für Minimodus entsprechend nur die ersten 8 Taster
                If Datenfelder(2) = "01" Then Taster(Val(Datenfelder(1))) = 2
                If Datenfelder(2) = "11" Then Taster(Val(Datenfelder(1))) = 4
            Catch ex As Exception
                MsgBox("Parameter 'Taster' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Dauer") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' Meldung_okay is set only after Dauer was parsed without an exception, so it
                ' serves as an acknowledgement that other code can wait for.
                Dauer = Val(Datenfelder(1))
                Meldung_okay = True 'Die Daten wurden vom µC ordnungsgemäß entgegengenommen
            Catch ex As Exception
                MsgBox("Parameter 'Dauer' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Zustand") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Zustand:n:v" stores state v for index n.
                Zustand(Val(Datenfelder(1))) = Val(Datenfelder(2))
            Catch ex As Exception
                MsgBox("Parameter 'Zustand' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Wzeit") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' "Wzeit:n:v" goes into SchliessZeit(n).
                SchliessZeit(Val(Datenfelder(1))) = Val(Datenfelder(2))
            Catch ex As Exception
                MsgBox("Parameter 'Schließzeit' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        If IFDATEN.StartsWith("Ls") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' Like Dauer, a parsed "Ls:n:v" value also sets the Meldung_okay acknowledgement.
                Ls(Val(Datenfelder(1))) = Val(Datenfelder(2))
                Meldung_okay = True 'Die Daten wurden vom µC ordnungsgemäß entgegengenommen
            Catch ex As Exception
                MsgBox("Parameter 'Lichtschranke' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
        ' StartsWith compares case-sensitively here, so "ls_okay" lines do not also match the "Ls"
        ' check above.
        If IFDATEN.StartsWith("ls_okay") Then
            Try
                Datenfelder = IFDATEN.Split(":")
                ' The two flags come from the second and fourth fields, as in
                ' "ls_okay:True:x:False". Text that cannot be converted to Boolean throws and
                ' shows the message.
                Lichtschranken_okay(1) = CType(Datenfelder(1), Boolean)
                Lichtschranken_okay(2) = CType(Datenfelder(3), Boolean)
            Catch ex As Exception
                MsgBox("Parameter 'Lichtschranke_okay' wurde nicht richtig übertragen", , "Datenübertragung")
            End Try
        End If
    End Sub

End Class
