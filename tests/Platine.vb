Imports System.Diagnostics
Imports System.IO
Imports System.Threading

''' <summary>
''' The controller stand-in (stubs/board) on a port of its own, started as a user starts it: what it
''' prints is collected, what a test writes to its input goes to the program as report lines.
''' </summary>
Public NotInheritable Class Platine
    Implements IDisposable

    Public Shared ReadOnly Wurzel As String = Verzeichnis_suchen()
    Public ReadOnly Port As String
    Private ReadOnly prozess As Process
    Private ReadOnly ausgabe As New List(Of String)

    Public Sub New(port As String, Optional mini As Boolean = False)
        Me.Port = port
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(Wurzel, "stubs/board/bin/Release/net48/Servoboard.exe") & """ " & port & If(mini, " --mini", ""))
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        start.RedirectStandardOutput = True
        prozess = Process.Start(start)
        AddHandler prozess.OutputDataReceived, Sub(s, e)
                                                    If e.Data Is Nothing Then Exit Sub
                                                    SyncLock ausgabe
                                                        ausgabe.Add(e.Data)
                                                    End SyncLock
                                                End Sub
        prozess.BeginOutputReadLine()
        Warten_auf(" an " & port)
    End Sub

    ''' <summary>The commands the stand-in has received since the last call, in order, once it has printed nothing for a while.</summary>
    Public Function Befehle() As List(Of String)
        Dim anzahl = -1
        While anzahl <> ausgabe.Count
            anzahl = ausgabe.Count
            Thread.Sleep(250)
        End While
        SyncLock ausgabe
            Dim liste = ausgabe.Where(Function(z) z.StartsWith("empfangen: ")).Select(Function(z) z.Substring(11)).ToList()
            ausgabe.Clear()
            Return liste
        End SyncLock
    End Function

    ''' <summary>Waits until the stand-in prints a line that contains the text.</summary>
    Public Sub Warten_auf(text As String)
        Dim ende = Date.Now.AddSeconds(10)
        Do
            SyncLock ausgabe
                If ausgabe.Any(Function(z) z.Contains(text)) Then Exit Sub
            End SyncLock
            If Date.Now > ende Then Throw New TimeoutException("Der Stand-in hat nicht ausgegeben: " & text & vbLf & String.Join(vbLf, ausgabe))
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Types a report line into the stand-in, which sends it to the program.</summary>
    Public Sub Melden(zeile As String)
        prozess.StandardInput.WriteLine(zeile)
        prozess.StandardInput.Flush()
    End Sub

    ''' <summary>Stops the stand-in's process: the port stays and opens, but nothing answers.</summary>
    Public Sub Anhalten()
        Process.Start("kill", "-STOP " & prozess.Id).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-CONT " & prozess.Id).WaitForExit()
        prozess.StandardInput.Close()
        If Not prozess.WaitForExit(5000) Then prozess.Kill()
    End Sub

    Private Shared Function Verzeichnis_suchen() As String
        Dim ordner = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(ordner, "stubs"))
            ordner = Path.GetDirectoryName(ordner.TrimEnd("/"c))
        End While
        Return ordner
    End Function
End Class
