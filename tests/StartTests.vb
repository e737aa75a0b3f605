Imports System.Diagnostics
Imports System.IO.Ports

Public Class StartTests

    <Fact>
    Public Sub Start_listet_die_Ports_und_waehlt_den_gespeicherten()
        Using platine As New Platine(Programm.Port), p = Programm.Starten()
            ' GetPortNames gives no fixed order, and the test expects the combo box to list the
            ' same names in ascending order.
            Dim erwartet = SerialPort.GetPortNames().OrderBy(Function(n) n).ToList()
            Assert.True(p.Ui(Function() p.Haupt.Visible))
            Assert.Equal(erwartet, p.Ui(Function() p.Haupt.CBComPort.Items.Cast(Of String).ToList()))
            Assert.Equal(Programm.Port, p.Ui(Function() p.Haupt.CBComPort.SelectedItem))
        End Using
    End Sub

    <Fact>
    Public Sub Start_meldet_einen_defekten_Port_nur_bis_der_gespeicherte_gefunden_ist()
        ' Dangling links appear as port names but do not open. ttyUSB69 sorts before the stored
        ' ttyUSB70 and ttyUSB79 after it, so only 69 is to be reported; Starten confirms only
        ' messages about ports outside /dev/ttyU, so this one is left open for the test.
        Process.Start("ln", "-sf /nicht/da /dev/ttyUSB69").WaitForExit()
        Process.Start("ln", "-sf /nicht/da /dev/ttyUSB79").WaitForExit()
        Try
            Using platine As New Platine(Programm.Port), p = Programm.Starten()
                Assert.Equal("/dev/ttyUSB69 ist zumindest derzeit nicht verfügbar", p.Meldung())
                p.Warten(AddressOf p.Geladen)
                Assert.Null(p.Meldungsfenster())
                Assert.Equal(Programm.Port, p.Ui(Function() p.Haupt.CBComPort.SelectedItem))
                Assert.Contains("/dev/ttyUSB79", p.Ui(Function() p.Haupt.CBComPort.Items.Cast(Of String).ToList()))
            End Using
        Finally
            ' The links are removed in Finally, so later tests list the same ports whatever
            ' happened here.
            Process.Start("rm", "-f /dev/ttyUSB69 /dev/ttyUSB79").WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub Start_meldet_einen_gespeicherten_Port_der_fehlt()
        Using p = Programm.Starten("/dev/ttyUSB68")
            Assert.Equal("Der angegebene Com-Port /dev/ttyUSB68 ist nicht verfügbar! Bitte anderen wählen!", p.Meldung())
            p.Warten(AddressOf p.Geladen)
            Assert.Null(p.Ui(Function() p.Haupt.CBComPort.SelectedItem))
        End Using
    End Sub

    <Fact>
    Public Sub Portwahl_wird_gespeichert_und_beim_naechsten_Start_vorgewaehlt()
        Using platine As New Platine(Programm.Port)
            ' An empty stored port preselects nothing, and choosing a port writes it to the
            ' setting.
            Using p = Programm.Starten("")
                Assert.Null(p.Ui(Function() p.Haupt.CBComPort.SelectedItem))
                p.Ui(Sub() p.Haupt.CBComPort.SelectedItem = Programm.Port)
                Assert.Equal(Programm.Port, p.Ui(Function() Servosteuerung.My.Settings.comportnr))
            End Using
            ' Nothing keeps the setting as the first run left it in this process.
            Using p = Programm.Starten(Nothing)
                Assert.Equal(Programm.Port, p.Ui(Function() p.Haupt.CBComPort.SelectedItem))
            End Using
        End Using
    End Sub
End Class
