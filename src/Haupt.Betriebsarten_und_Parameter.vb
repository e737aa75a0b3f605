' Lets the user choose one of ten operating modes and set blink frequency, two wait times and
' three times, and sends each choice to the light computer as a fixed-width text command over
' SerialPort1 through seriell_schreiben. Moving a trackbar mirrors its value into a label and,
' once init is False, enables the matching send button; clicking the button sends that label or
' trackbar value and disables the button again until the next change. A mode change enables only
' the parameter groups that mode uses and clears the shared Schalter, Taster, Zustand,
' SchliessZeit, Dauer and Meldung_okay state. The debug toggle, diagnosis dialogs and help-source
' selection are also handled here.
Imports System.IO

Partial Public Class Haupt
    Inherits System.Windows.Forms.Form



    Public Delegate Sub IFDatenVerarbeiten()

    ''' <summary>
    ''' Derives Betriebsart from the first checked BA control, BA1 before BA10; if none is checked,
    ''' Betriebsart keeps its previous value and that value is sent again.
    ''' </summary>
    Private Sub Betriebsart_Click(sender As Object, e As EventArgs) Handles BA10.Click, BA9.Click, BA8.Click, BA7.Click, BA6.Click,
        BA5.Click, BA4.Click, BA3.Click, BA2.Click, BA1.Click
        Debug.Print("Init: " & init)
        If BA1.Checked Then
            Betriebsart = 1
        ElseIf BA2.Checked Then
            Betriebsart = 2
        ElseIf BA3.Checked Then
            Betriebsart = 3
        ElseIf BA4.Checked Then
            Betriebsart = 4
        ElseIf BA5.Checked Then
            Betriebsart = 5
        ElseIf BA6.Checked Then
            Betriebsart = 6
        ElseIf BA7.Checked Then
            Betriebsart = 7
        ElseIf BA8.Checked Then
            Betriebsart = 8
        ElseIf BA9.Checked Then
            Betriebsart = 9
        ElseIf BA10.Checked Then
            Betriebsart = 10
        End If

        ' Modes 1 and 2 use no parameters, 3 to 5 only the blink frequency, 6 to 9 blink plus both
        ' wait times, and 10 blink plus the three times; any other value leaves the groups
        ' unchanged.
        Select Case Betriebsart
            Case 1, 2
                GBox_Blinkfrequenz.Enabled = False
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            Case 3, 4, 5
                GBox_Blinkfrequenz.Enabled = True
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            Case 6, 7, 8, 9
                GBox_Blinkfrequenz.Enabled = True
                GB_WZ1.Enabled = True
                GB_WZ2.Enabled = True
                GBox_Zeit1.Enabled = False
                GBox_Zeit2.Enabled = False
                GBox_Zeit3.Enabled = False
            Case 10
                GBox_Blinkfrequenz.Enabled = True
                GB_WZ1.Enabled = False
                GB_WZ2.Enabled = False
                GBox_Zeit1.Enabled = True
                GBox_Zeit2.Enabled = True
                GBox_Zeit3.Enabled = True
        End Select

        Debug.Print("Betriebsart gewechselt:" & Betriebsart)
        ' Command layout is a five-character tag, colon, two-character index, colon, value padded
        ' to five characters, then CR; mode 7 gives "Betri:00:7    " and mode 10 gives
        ' "Betri:00:10   ".
        seriell_schreiben("Betri:00:" & Betriebsart.ToString.PadRight(5) & vbCr)
    End Sub

    ''' <summary>
    ''' Also handles ValueChanged, so values set in code update the label too; the init check keeps
    ''' such changes from enabling the send button.
    ''' </summary>
    Private Sub TrackBar_Blinkfrequenz_Scroll(sender As Object, e As EventArgs) Handles _
        TrackBar_Blinkfrequenz.Scroll, TrackBar_Blinkfrequenz.ValueChanged

        Label_Blinkfrequenz.Text = TrackBar_Blinkfrequenz.Value

        If init = False Then
            Button_Blinkfrequenz.Enabled = True
        End If
    End Sub

    Private Sub Button_Blinkfrequenz_Click(sender As Object, e As EventArgs) Handles _
        Button_Blinkfrequenz.Click

        ' Sends the label text, which holds the trackbar value as set by the handler above.
        seriell_schreiben("Blink:00:" & Label_Blinkfrequenz.Text.PadRight(5) & vbCr)
        Button_Blinkfrequenz.Enabled = False
    End Sub

    ''' <summary>
    ''' Each click flips debugg, shows or hides the communication text box and switches the form
    ''' between 1126 and 839 pixels wide; the image shows what the next click will do.
    ''' </summary>
    Private Sub BT_Debug_Click(sender As Object, e As EventArgs) Handles BT_Debug.Click
        If debugg = False Then
            debugg = True
            TB_kommunikation.Visible = True
            BT_Debug.Image = My.Resources.debug_aus
            Me.Width = 1126
        Else
            debugg = False
            TB_kommunikation.Visible = False
            BT_Debug.Image = My.Resources.debug_ein
            Me.Width = 839
        End If
    End Sub

    Private Sub PB_Info_Click(sender As Object, e As EventArgs) Handles PB_Info.Click
        Infobox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the text unchanged, then busy-waits at least 50 ms so that commands sent back to back
    ''' reach the device spaced apart. Returns True on success.
    ''' </summary>
    Public Function seriell_schreiben(ByVal Ausgabetext As String) As Boolean
        Const m_Millisekunden = 50

        Try
            SerialPort1.Write(Ausgabetext)
            Debug.Print(Ausgabetext)

            Jetzt = DateTime.Now
            ' DoEvents keeps the window responsive during the wait, which also means other event
            ' handlers, including ones that call this method, can run before it returns.
            Do Until DateTime.Now.Subtract(Jetzt).TotalMilliseconds > m_Millisekunden
                Application.DoEvents()
            Loop
            Return True
        Catch ex As Exception
            ' Any exception from the write or the wait shows the message and then ends the whole
            ' process with End.
            MsgBox("Die Verbindung zum Lichtcomputer wurde unterbrochen, Programm muss beendet werden", MsgBoxStyle.Critical, "Lichtcomputer ")
            End
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Runs each time any BA control changes its Checked state and sends a mode command for every
    ''' one that is checked at that moment, then resets the shared state.
    ''' </summary>
    Private Sub BA_CheckedChanged(sender As Object, e As EventArgs) Handles BA10.CheckedChanged, BA9.CheckedChanged,
            BA8.CheckedChanged, BA7.CheckedChanged, BA6.CheckedChanged, BA5.CheckedChanged, BA4.CheckedChanged, BA3.CheckedChanged,
        BA2.CheckedChanged, BA1.CheckedChanged
        Debug.Print("Init: " & init)
        If BA1.Checked Then
            seriell_schreiben("Betri:00:1    " & vbCr)

        End If
        If BA2.Checked Then
            seriell_schreiben("Betri:00:2    " & vbCr)
        End If
        If BA3.Checked Then
            seriell_schreiben("Betri:00:3    " & vbCr)
        End If
        If BA4.Checked Then
            seriell_schreiben("Betri:00:4    " & vbCr)
        End If
        If BA5.Checked Then
            seriell_schreiben("Betri:00:5    " & vbCr)
        End If
        If BA6.Checked Then
            seriell_schreiben("Betri:00:6    " & vbCr)
        End If
        If BA7.Checked Then
            seriell_schreiben("Betri:00:7    " & vbCr)
        End If
        If BA8.Checked Then
            seriell_schreiben("Betri:00:8    " & vbCr)
        End If
        If BA9.Checked Then
            seriell_schreiben("Betri:00:9    " & vbCr)
        End If
        If BA10.Checked Then
            seriell_schreiben("Betri:00:10   " & vbCr)
        End If

        ' Initialisierung aller Variablen  (Zustände,Taster/Schalter...)
        For i = 1 To 6
            ' Only indices 1 to 6 are cleared, so both arrays need an upper bound of at least 6;
            ' index 0 is left as it is.
            Schalter(i) = 0
            Taster(i) = 0
        Next

        Dauer = 0
        ' Only indices 1 and 2 of Zustand and SchliessZeit are reset.
        Zustand(1) = 0
        Zustand(2) = 0
        SchliessZeit(1) = 0
        SchliessZeit(2) = 0
        Meldung_okay = False
    End Sub

    Private Sub BT_Diagnose_Click(sender As Object, e As EventArgs) Handles BT_Diagnose.Click
        ' Modes 1 and 2 use Frm_Diagnose, modes 3 to 10 use Diagnose2; any other value opens
        ' nothing.
        Select Case Betriebsart
            Case 1, 2
                Frm_Diagnose.ShowDialog()
            Case 3, 4, 5, 6, 7, 8, 9, 10
                Diagnose2.ShowDialog()
        End Select
    End Sub

    Private Sub BT_WZ1_Click(sender As Object, e As EventArgs) Handles BT_WZ1.Click
        ' The index field is space-padded to two characters, so wait time 1 with value 30 becomes
        ' "Warte: 1:30   " followed by CR.
        seriell_schreiben("Warte: 1:" & TB_WZ1.Value.ToString.PadRight(5) & vbCr)
        BT_WZ1.Enabled = False
    End Sub

    Private Sub TB_WZ1_Scroll(sender As Object, e As EventArgs) Handles _
        TB_WZ1.Scroll, TB_WZ1.ValueChanged

        LB_Wartezeit1.Text = TB_WZ1.Value

        If init = False Then
            BT_WZ1.Enabled = True
        End If
    End Sub

    Private Sub BT_WZ2_Click(sender As Object, e As EventArgs) Handles BT_WZ2.Click
        seriell_schreiben("Warte: 2:" & TB_WZ2.Value.ToString.PadRight(5) & vbCr)
        BT_WZ2.Enabled = False
    End Sub

    Private Sub TB_WZ2_Scroll(sender As Object, e As EventArgs) Handles _
        TB_WZ2.Scroll, TB_WZ2.ValueChanged

        LB_Wartezeit2.Text = TB_WZ2.Value

        If init = False Then
            BT_WZ2.Enabled = True
        End If
    End Sub

    Private Sub TrackBar_Zeit1_Scroll(sender As Object, e As EventArgs) Handles _
        TrackBar_Zeit1.Scroll, TrackBar_Zeit1.ValueChanged

        LB_Zeit1.Text = TrackBar_Zeit1.Value

        If init = False Then
            Button_Zeit1.Enabled = True
        End If
    End Sub

    Private Sub Button_Zeit1_Click(sender As Object, e As EventArgs) Handles Button_Zeit1.Click
        ' Same layout as the wait-time commands, with tag "Wzeit" and index 1, 2 or 3 per time.
        seriell_schreiben("Wzeit: 1:" & LB_Zeit1.Text.PadRight(5) & vbCr)
        Button_Zeit1.Enabled = False
    End Sub

    Private Sub TrackBar_Zeit2_Scroll(sender As Object, e As EventArgs) Handles _
        TrackBar_Zeit2.Scroll, TrackBar_Zeit2.ValueChanged

        LB_Zeit2.Text = TrackBar_Zeit2.Value

        If init = False Then
            Button_Zeit2.Enabled = True
        End If
    End Sub

    Private Sub Button_Zeit2_Click(sender As Object, e As EventArgs) Handles Button_Zeit2.Click
        seriell_schreiben("Wzeit: 2:" & LB_Zeit2.Text.PadRight(5) & vbCr)
        Button_Zeit2.Enabled = False
    End Sub

    Private Sub TrackBar_Zeit3_Scroll(sender As Object, e As EventArgs) Handles _
        TrackBar_Zeit3.Scroll, TrackBar_Zeit3.ValueChanged

        LB_Zeit3.Text = TrackBar_Zeit3.Value

        If init = False Then
            Button_Zeit3.Enabled = True
        End If
    End Sub

    Private Sub Button_Zeit3_Click(sender As Object, e As EventArgs) Handles Button_Zeit3.Click
        seriell_schreiben("Wzeit: 3:" & LB_Zeit3.Text.PadRight(5) & vbCr)
        Button_Zeit3.Enabled = False
    End Sub

    Private Sub Onlinehilfe_MouseDown(sender As Object, e As MouseEventArgs) Handles Button1.MouseDown
        ' Sets and saves a default source on first use, picking the mini or full source by
        ' MiniVersion.
        If My.Settings.Onlinehilfe = "" Then
            If MiniVersion Then
                My.Settings.Onlinehilfe = Onlinehilfe_Quelle_mini
            Else

                My.Settings.Onlinehilfe = Onlinehilfe_Quelle_gross
            End If
            My.Settings.Save()


        End If

        ' A left click always resets the setting in memory to the default source for this version
        ' and opens it, without saving.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
            Debug.Print("links")
            If MiniVersion Then
                My.Settings.Onlinehilfe = Onlinehilfe_Quelle_mini
            Else

                My.Settings.Onlinehilfe = Onlinehilfe_Quelle_gross
            End If
            Process.Start(My.Settings.Onlinehilfe)

        ElseIf Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            Debug.Print("rechts")

            ' A right click lets the user choose: Yes saves and opens the default source, No lets
            ' the user pick a local PDF, Cancel changes nothing.
            Select Case MsgBox("Wollen Sie die Hilfe aus dem Internet laden?" & vbCrLf & "Mit 'Nein' kann ein Pfad zu einer lokalen Datei festgelegt werden.", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Quelle der Onlinehilfe bestimmen")
                Case MsgBoxResult.Yes
                    If MiniVersion Then
                        My.Settings.Onlinehilfe = Onlinehilfe_Quelle_mini
                    Else

                        My.Settings.Onlinehilfe = Onlinehilfe_Quelle_gross
                    End If
                    My.Settings.Save()
                    Process.Start(My.Settings.Onlinehilfe)
                Case MsgBoxResult.No
                    Dim openFileDialog1 As New OpenFileDialog

                    openFileDialog1.Filter = "pdf files (*.pdf)|*.pdf|All files (*.*)|*.*"
                    openFileDialog1.FilterIndex = 1
                    openFileDialog1.RestoreDirectory = True

                    If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Debug.Print(openFileDialog1.FileName)
                        Dim info As New FileInfo(openFileDialog1.FileName)

                        ' The chosen file is stored and opened only if it exists and its extension
                        ' equals ".pdf"; otherwise nothing is saved and nothing opens.
                        If My.Computer.FileSystem.FileExists(openFileDialog1.FileName) And info.Extension = ".pdf" Then
                            My.Settings.Onlinehilfe = openFileDialog1.FileName
                            My.Settings.Save()
                            Process.Start(My.Settings.Onlinehilfe)
                        End If
                    Else
                        MsgBox("Keine Datei ausgewählt!", MsgBoxStyle.Information, "Quelle für Onlinehilfe auswählen")
                    End If
                Case MsgBoxResult.Cancel

            End Select


        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
End Class
