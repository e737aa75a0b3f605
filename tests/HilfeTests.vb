Imports System.IO
Imports Servosteuerung

Public Class HilfeTests

    <Fact>
    Public Sub Anschlussbild_zeigt_das_Bild_der_Betriebsart()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            p.Verbinden()
            p.Ui(Sub() p.Haupt.BA4.PerformClick())
            p.Anstossen(Sub() p.Haupt.BT_Bild.PerformClick())
            Dim fenster = p.Fenster(Of Bild)()
            Dim bild = p.Ui(Function() Servosteuerung.My.Resources.Resources.BA_4)
            Assert.Equal("Anschlussbild zur Betriebsart 4", p.Ui(Function() fenster.Text))
            Assert.Equal(bild.Size, p.Ui(Function() fenster.BackgroundImage.Size))
            ' The window is expected to be the image size plus 10 in width and 30 in height, so a
            ' 400 by 300 image gives a 410 by 330 window.
            Assert.Equal(New Size(bild.Width + 10, bild.Height + 30), p.Ui(Function() fenster.Size))
        End Using
    End Sub

    <Fact>
    Public Sub Anschlussbild_der_Miniplatine_in_Betriebsart_1()
        ' With the mini board the label mentions mini and the mode group is disabled; the picture
        ' window's title then names no mode, and it shows servo_mini_4.
        Using platine As New Platine(Programm.Port, mini:=True), p = Programm.Starten()
            p.Verbinden()
            Assert.Contains("mini", p.Ui(Function() p.Haupt.Label1.Text))
            Assert.False(p.Ui(Function() p.Haupt.GroupBox_BA.Enabled))
            p.Anstossen(Sub() p.Haupt.BT_Bild.PerformClick())
            Dim fenster = p.Fenster(Of Bild)()
            Assert.Equal("Anschlussbild", p.Ui(Function() fenster.Text))
            Assert.Equal(p.Ui(Function() Servosteuerung.My.Resources.Resources.servo_mini_4.Size), p.Ui(Function() fenster.BackgroundImage.Size))
        End Using
    End Sub

    <Fact>
    Public Sub Onlinehilfe_oeffnet_mit_links_die_Anleitung_der_Platine()
        Using platine As New Platine(Programm.Port, mini:=True), p = Programm.Starten()
            ' The help source setting is emptied first, so the left click opens the mini board's
            ' manual address.
            p.Ui(Sub() Servosteuerung.My.Settings.Onlinehilfe = "")
            p.Verbinden()
            ' Process.Geoeffnet is one shared list for the whole run, so each test counts from the
            ' length it finds rather than from zero.
            Dim vorher = Servosteuerung.Process.Geoeffnet.Count
            p.Klicken(p.Haupt.Button1)
            p.Warten(Function() Servosteuerung.Process.Geoeffnet.Count > vorher)
            Assert.Equal("www.hersteller.example/servoplatine_mini_bedienungsanleitung.pdf", Servosteuerung.Process.Geoeffnet.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Onlinehilfe_mit_rechts_waehlt_die_Quelle_und_speichert_sie()
        ' A small file with a PDF header is written so that the chosen path names a real file.
        Dim pdf = Path.Combine(Path.GetTempPath(), "Anleitung.pdf")
        File.WriteAllText(pdf, "%PDF-1.4")
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            Dim geoeffnet = Servosteuerung.Process.Geoeffnet
            Dim vorher = geoeffnet.Count
            p.Klicken(p.Haupt.Button1, taste:=3)
            Assert.StartsWith("Wollen Sie die Hilfe aus dem Internet laden?", p.Meldung(DialogResult.Yes))
            p.Warten(Function() geoeffnet.Count = vorher + 1)
            Assert.Equal("www.hersteller.example/Servosteuerung_Bedienungsanleitung.pdf", geoeffnet.Last())

            p.Klicken(p.Haupt.Button1, taste:=3)
            p.Meldung(DialogResult.No)
            ' Answering No opens a file dialog, found as the first form that is not Haupt; its
            ' editable combo box takes the path, and the accept button confirms it.
            Dim dialog = p.Fenster(Of Form)(Function(f) TypeOf f IsNot Servosteuerung.Haupt)
            p.Ui(Sub()
                     dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pdf
                     dialog.AcceptButton.PerformClick()
                 End Sub)
            p.Warten(Function() geoeffnet.Count = vorher + 2)
            Assert.Equal(pdf, geoeffnet.Last())
            ' Reload reads the setting back from its store, so the comparison shows the path was
            ' saved and not only held in memory.
            p.Ui(Sub() Servosteuerung.My.Settings.Reload())
            Assert.Equal(pdf, p.Ui(Function() Servosteuerung.My.Settings.Onlinehilfe))

            p.Klicken(p.Haupt.Button1, taste:=3)
            p.Meldung(DialogResult.No)
            dialog = p.Fenster(Of Form)(Function(f) TypeOf f IsNot Servosteuerung.Haupt)
            p.Ui(Sub() dialog.CancelButton.PerformClick())
            Assert.Equal("Keine Datei ausgewählt!", p.Meldung())

            ' Cancel on the first question ends everything: the count stays at two openings and
            ' the saved path is kept.
            p.Klicken(p.Haupt.Button1, taste:=3)
            p.Meldung(DialogResult.Cancel)
            Assert.Equal(vorher + 2, geoeffnet.Count)
            Assert.Equal(pdf, p.Ui(Function() Servosteuerung.My.Settings.Onlinehilfe))
        End Using
    End Sub
End Class
