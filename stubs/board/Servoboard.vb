' Stand-in: the servo controller board and its USB serial adapter, a device that can't be had here.
' It opens a pseudo-terminal and links it under a name that SerialPort.GetPortNames lists
' (default /dev/ttyUSB0; a link in /dev needs root). When Servosteuerung opens the port and keeps
' it open, it answers as the board does: greeting ("mini" in it when started with --mini), version,
' then all it has stored, "Ende" and "Betriebsbereit", each line ending in CR LF. It takes the
' program's commands (Betri, Servo, Test, Speed, Blink, Warte, Wzeit, each ending in CR), prints
' each one and keeps what it sets for the next connection. Each line typed on its input it sends
' to the program as a report line of the board (Schalter:1:0, Dauer:15, Ls:1:129, ...).
' End of input (Ctrl+D) or Ctrl+C removes the link and ends it.
' Use: mono Servoboard.exe [port] [--mini]
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

Module Servoboard
    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(pfad As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function close(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(fd As Integer, puffer As Byte(), anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(fd As Integer, puffer As Byte(), anzahl As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function poll(<[In], Out> fds As PollFd(), anzahl As UInteger, wartezeit As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function symlink(ziel As String, pfad As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlink(pfad As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function readlink(pfad As String, puffer As Byte(), groesse As IntPtr) As IntPtr
    End Function

    <StructLayout(LayoutKind.Sequential)> Private Structure PollFd
        Public fd As Integer
        Public events As Short
        Public revents As Short
    End Structure

    Const O_RDWR = 2, O_NOCTTY = &H100, POLLIN = 1, POLLHUP = 16

    Dim master As Integer
    Dim port As String = "/dev/ttyUSB0"
    Dim mini As Boolean
    Dim verbunden As Boolean
    Dim schreiben As New Object

    ' Was die Platine gespeichert hat; Werte innerhalb der Bereiche der Schieberegler des Programms.
    Dim Betriebsart As Integer = 1
    Dim Speed() As Integer = {0, 20, 20, 20, 20, 20, 20}
    Dim Wartezeit() As Integer = {0, 50, 50}
    Dim Blinkfrequenz As Integer = 100
    Dim Wz_faktor() As Integer = {0, 10, 10, 10}
    Dim Wert() As Integer = {0, 62030, 63030, 62030, 63030, 62030, 63030, 62030, 63030, 62030, 63030, 62030, 63030}
    Dim Stellung() As Integer = {0, 1, 1, 1, 1, 1, 1}

    Function Main(args As String()) As Integer
        For Each arg In args
            If arg = "--mini" Then mini = True Else port = arg
        Next
        master = posix_openpt(O_RDWR Or O_NOCTTY)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then
            Console.Error.WriteLine("Kein Pseudo-Terminal: Fehler " & Marshal.GetLastWin32Error())
            Return 1
        End If
        Dim slave = Marshal.PtrToStringAnsi(ptsname(master))
        ' Einmal öffnen und schließen: danach meldet poll POLLHUP, solange das Programm den Port nicht offen hat.
        close(open(slave, O_RDWR Or O_NOCTTY))
        If readlink(port, New Byte(255) {}, New IntPtr(256)).ToInt64() >= 0 Then unlink(port)
        If symlink(slave, port) <> 0 Then
            Console.Error.WriteLine(port & " lässt sich nicht anlegen (Fehler " & Marshal.GetLastWin32Error() & ")")
            Return 1
        End If
        AddHandler Console.CancelKeyPress, Sub() unlink(port)
        Console.WriteLine("Servosteuerung" & If(mini, " mini", "") & " (Stand-in) an " & port & " (" & slave & ")")
        Dim platine As New Thread(AddressOf Platine_betreiben)
        platine.IsBackground = True
        platine.Start()
        Dim zeile = Console.ReadLine()
        While zeile IsNot Nothing
            Senden(zeile)
            zeile = Console.ReadLine()
        End While
        unlink(port)
        Return 0
    End Function

    Sub Platine_betreiben()
        Dim fds() As PollFd = {New PollFd With {.fd = master, .events = POLLIN}}
        Dim puffer(4095) As Byte
        Dim eingang As New StringBuilder
        Do
            fds(0).revents = 0
            poll(fds, 1, 20)
            If (fds(0).revents And POLLHUP) <> 0 Then
                If verbunden Then Console.WriteLine("Port geschlossen")
                verbunden = False
                eingang.Clear()
                Thread.Sleep(20)
                Continue Do
            End If
            If Not verbunden Then
                ' Erst antworten, wenn der Port offen bleibt: beim Programmstart wird jeder Port nur kurz geprüft.
                Thread.Sleep(300)
                fds(0).revents = 0
                poll(fds, 1, 0)
                If (fds(0).revents And POLLHUP) <> 0 Then Continue Do
                verbunden = True
                Console.WriteLine("Port geöffnet")
                Melden()
                Continue Do
            End If
            If (fds(0).revents And POLLIN) <> 0 Then
                Dim n = read(master, puffer, New IntPtr(puffer.Length)).ToInt32()
                If n <= 0 Then Continue Do
                eingang.Append(Encoding.ASCII.GetString(puffer, 0, n))
                Dim ende = eingang.ToString().IndexOf(vbCr)
                While ende >= 0
                    Befehl(eingang.ToString(0, ende))
                    eingang.Remove(0, ende + 1)
                    ende = eingang.ToString().IndexOf(vbCr)
                End While
            End If
        Loop
    End Sub

    Sub Melden()
        Senden("Servosteuerung" & If(mini, " mini", "") & " (Stand-in)")
        Senden("Version 1.0")
        Senden("Betriebsart:" & Betriebsart)
        For i = 1 To 6
            Senden("Speed:" & i & ":" & Speed(i))
        Next
        Senden("Wartezeit1:" & Wartezeit(1))
        Senden("Wartezeit2:" & Wartezeit(2))
        Senden("Blinkfrequenz:" & Blinkfrequenz)
        For i = 1 To 3
            Senden("Wz_faktor" & i & ":" & Wz_faktor(i))
        Next
        For i = 1 To 12
            Senden("Wert:" & i & ":" & Wert(i))
        Next
        For i = 1 To 6
            Senden("Servo:" & i & ":" & Wert(2 * i - 2 + Stellung(i)) & ":" & Stellung(i))
        Next
        Senden("Ende")
        Senden("Betriebsbereit")
    End Sub

    ''' <summary>
    ''' A command is a five-letter keyword, a two-character channel and a value, separated by ":",
    ''' for example "Servo:03:62100" or "Warte: 1:50   ".
    ''' </summary>
    Sub Befehl(text As String)
        text = text.Trim(ChrW(10), ChrW(13), " "c)
        If text = "" Then Exit Sub
        Console.WriteLine("empfangen: " & text)
        Dim teile = text.Split(":"c)
        Try
            Dim kanal = CInt(teile(1).Trim())
            Dim zahl = CInt(teile(2).Trim())
            Select Case teile(0).Trim()
                Case "Betri"
                    ' 11 ist die Servo-Einstellung; sie wird nicht gespeichert.
                    If zahl >= 1 And zahl <= 10 Then Betriebsart = zahl
                Case "Servo" : Wert(kanal) = zahl
                Case "Test" : Stellung(kanal) = zahl
                Case "Speed" : Speed(kanal) = zahl
                Case "Blink" : Blinkfrequenz = zahl
                Case "Warte" : Wartezeit(kanal) = zahl
                Case "Wzeit" : Wz_faktor(kanal) = zahl
                Case Else : Console.WriteLine("unbekannter Befehl")
            End Select
        Catch ex As Exception
            Console.WriteLine("unverständlicher Befehl")
        End Try
    End Sub

    Sub Senden(zeile As String)
        SyncLock schreiben
            If Not verbunden Then
                Console.WriteLine("nicht gesendet, der Port ist nicht offen: " & zeile)
                Exit Sub
            End If
            Dim daten = Encoding.ASCII.GetBytes(zeile & vbCrLf)
            write(master, daten, New IntPtr(daten.Length))
        End SyncLock
    End Sub
End Module
