' Stand-in: SerialPort.DataReceived for Mono.
' Mono's SerialPort never raises DataReceived: nothing calls its internal OnDataReceived. This
' watcher does what the .NET Framework's event thread does for the main form's SerialPort1: while
' the port is open and bytes wait, it raises the event on its own thread, one event at a time, so
' that Haupt.SerialPort1_DataReceived runs as written. Built into the program only where the
' platform lacks it (see src/Servosteuerung.vbproj).
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Namespace My
    Partial Friend Class MyApplication
        Private Sub Datenempfang_starten(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim kontext = ApplicationContext
            Dim beobachter As New Thread(Sub() Datenempfang_beobachten(kontext))
            beobachter.IsBackground = True
            beobachter.Start()
        End Sub

        Private Shared Sub Datenempfang_beobachten(kontext As ApplicationContext)
            Dim ausloesen = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic,
                                                          Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
            Dim ereignis = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic,
                                                    Nothing, New Object() {SerialData.Chars}, Nothing)
            Do
                Thread.Sleep(10)
                Dim hauptfenster = TryCast(kontext.MainForm, Global.Servosteuerung.Haupt)
                If hauptfenster Is Nothing Then Continue Do
                If hauptfenster.IsDisposed Then Exit Do
                Try
                    If hauptfenster.SerialPort1.IsOpen AndAlso hauptfenster.SerialPort1.BytesToRead > 0 Then
                        ausloesen.Invoke(hauptfenster.SerialPort1, {ereignis})
                    End If
                Catch ex As Exception
                    ' Port closed or form disposed meanwhile: as on the event thread, nothing more happens.
                End Try
            Loop
        End Sub
    End Class
End Namespace
