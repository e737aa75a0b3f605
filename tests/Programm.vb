Imports System.Collections
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program, started as its Main starts it, on a thread of its own; Haupt is the main form
''' that My.MyApplication creates (Haupt's default instance on that thread). Every control is read
''' and used on that thread. Closing Haupt ends the program.
''' </summary>
Public NotInheritable Class Programm
    Implements IDisposable

    Public Const Port = "/dev/ttyUSB70"
    Private anwendung As Servosteuerung.My.MyApplication
    Private faden As Thread

    Public ReadOnly Property Haupt As Servosteuerung.Haupt
        Get
            Return TryCast(anwendung?.ApplicationContext?.MainForm, Servosteuerung.Haupt)
        End Get
    End Property

    ''' <summary>
    ''' Starts the program with gespeichert as the stored port (Nothing: the setting as it stands).
    ''' Returns when Haupt_Load has run to its end (its last tool tip is set) or a message is open.
    ''' </summary>
    Public Shared Function Starten(Optional gespeichert As String = Port) As Programm
        Dim p As New Programm
        p.faden = New Thread(Sub()
                                 p.anwendung = Servosteuerung.My.MyProject.Application
                                 If gespeichert IsNot Nothing Then Servosteuerung.My.Settings.comportnr = gespeichert
                                 Servosteuerung.My.MyApplication.Main(New String() {})
                             End Sub)
        p.faden.SetApartmentState(ApartmentState.STA)
        p.faden.IsBackground = True
        p.faden.Start()
        Dim ende = Date.Now.AddSeconds(20)
        While p.Haupt Is Nothing OrElse Not p.Haupt.IsHandleCreated
            If Date.Now > ende Then Throw New TimeoutException("Haupt erscheint nicht")
            Thread.Sleep(20)
        End While
        p.Warten(Function() p.Geladen OrElse p.Meldungsfenster() IsNot Nothing)
        ' A port of this machine (not one of the tests' /dev/ttyUSB links) that does not open is reported: confirmed here.
        While Not p.Geladen AndAlso p.Meldungstext() Like "/dev/tty[!U]* ist zumindest derzeit nicht verfügbar"
            p.Meldung()
            p.Warten(Function() p.Geladen OrElse p.Meldungsfenster() IsNot Nothing)
        End While
        Return p
    End Function

    Public Function Geladen() As Boolean
        Return Ui(Function() Haupt.ToolTip1.GetToolTip(Haupt.TrackBar_Speed6) <> "")
    End Function

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return DirectCast(Haupt.Invoke(f), T)
    End Function

    Public Sub Ui(a As Action)
        Haupt.Invoke(a)
    End Sub

    ''' <summary>Starts an action on the program's thread without waiting for it (it may open a modal window).</summary>
    Public Sub Anstossen(a As Action)
        Haupt.BeginInvoke(a)
    End Sub

    Public Sub Warten(bedingung As Func(Of Boolean), Optional sekunden As Integer = 10)
        Dim ende = Date.Now.AddSeconds(sekunden)
        While Not Ui(bedingung)
            If Date.Now > ende Then Throw New TimeoutException("Bedingung nicht erfüllt")
            Thread.Sleep(30)
        End While
    End Sub

    ''' <summary>Waits until the value is as expected; fails with the last value after five seconds.</summary>
    Public Sub Erwarte(Of T)(erwartet As T, wert As Func(Of T))
        Dim ende = Date.Now.AddSeconds(5)
        Do
            Try
                Assert.Equal(erwartet, Ui(wert))
                Exit Sub
            Catch ex As Xunit.Sdk.XunitException When Date.Now < ende
                Thread.Sleep(50)
            End Try
        Loop
    End Sub

    ''' <summary>The names of the pictures shown: each placeholder picture has a size of its own.</summary>
    Public Function Bilder(ParamArray felder As PictureBox()) As String()
        Dim satz = Servosteuerung.My.Resources.Resources.ResourceManager.GetResourceSet(Globalization.CultureInfo.InvariantCulture, True, True)
        Dim namen = satz.Cast(Of DictionaryEntry).Where(Function(e) TypeOf e.Value Is Bitmap).ToList()
        Return felder.Select(Function(f) CStr(namen.FirstOrDefault(Function(e) f.Image IsNot Nothing AndAlso CType(e.Value, Bitmap).Size = f.Image.Size).Key)).ToArray()
    End Function

    ''' <summary>Waits until an open window of type T has loaded and returns it.</summary>
    Public Function Fenster(Of T As Form)(Optional passt As Func(Of T, Boolean) = Nothing) As T
        Dim gesucht = Function(f As T) f.Visible AndAlso (passt Is Nothing OrElse passt(f))
        Warten(Function() Application.OpenForms.OfType(Of T).Any(gesucht))
        Return Ui(Function() Application.OpenForms.OfType(Of T).First(gesucht))
    End Function

    ''' <summary>Waits for a message box, answers it and returns its text.</summary>
    Public Function Meldung(Optional antwort As DialogResult = DialogResult.OK) As String
        Warten(Function() Meldungsfenster() IsNot Nothing)
        Dim text = Meldungstext()
        Ui(Sub() Meldungsfenster().DialogResult = antwort)
        Return text
    End Function

    ''' <summary>The text of the open message box (Mono's message box keeps it in a field of its own).</summary>
    Public Function Meldungstext() As String
        Return Ui(Function()
                      Dim fenster = Meldungsfenster()
                      Return If(fenster Is Nothing, Nothing, CStr(fenster.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(fenster)))
                  End Function)
    End Function

    Public Function Meldungsfenster() As Form
        Return Ui(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible))
    End Function

    ''' <summary>A real mouse click on the control, through the X server, as a user clicks.</summary>
    Public Sub Klicken(c As Control, Optional taste As Integer = 1, Optional x As Integer = -1)
        Dim punkt = Ui(Function() c.PointToScreen(New Point(If(x < 0, c.Width \ 2, x), c.Height \ 2)))
        Process.Start("xdotool", "mousemove " & punkt.X & " " & punkt.Y & " click " & taste).WaitForExit()
    End Sub

    ''' <summary>Chooses the port in CBComPort and clicks Öffnen; returns when the board has been read.</summary>
    Public Sub Verbinden()
        Ui(Sub() Haupt.CBComPort.SelectedItem = Port)
        Anstossen(Sub() Haupt.BT_Port.PerformClick())
        Warten(Function() Haupt.BT_Port.Enabled AndAlso Haupt.BT_Port.Text = "Schliessen" AndAlso Not Haupt.Timer1.Enabled)
        ' Timer1's last tick goes on: checking the mode's radio button sends the mode and clears the input state.
        Thread.Sleep(300)
    End Sub

    ''' <summary>Closes Haupt, which ends the program; a message still open fails the test.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Haupt Is Nothing OrElse Haupt.IsDisposed Then Exit Sub
        Dim offen = Meldungsfenster()
        Dim text = If(offen Is Nothing, Nothing, Meldung())
        Ui(Sub()
               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w IsNot Haupt).ToList()
                   f.Close()
               Next
           End Sub)
        ' Haupt is closed from the program's own message loop, once no modal window's loop runs inside it.
        Warten(Function() New StackTrace().GetFrames().Count(Function(f) f.GetMethod().Name = "RunLoop") = 1)
        Ui(Sub() Haupt.Close())
        If Not faden.Join(10000) Then Throw New TimeoutException("Das Programm endet nicht")
        If text IsNot Nothing Then Throw New Exception("Unerwartete Meldung: " & text)
    End Sub
End Class
