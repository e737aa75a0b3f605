Imports System.Threading
Imports System.IO.Ports
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Haupt
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BA3 As System.Windows.Forms.RadioButton
    Friend WithEvents BA2 As System.Windows.Forms.RadioButton
    Friend WithEvents BA1 As System.Windows.Forms.RadioButton
    Friend WithEvents BT_Bild As System.Windows.Forms.Button
    Friend WithEvents GB_WZ1 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_WZ1 As System.Windows.Forms.Button
    Friend WithEvents TB_WZ1 As System.Windows.Forms.TrackBar
    Friend WithEvents GB_WZ2 As System.Windows.Forms.GroupBox
    Friend WithEvents BT_WZ2 As System.Windows.Forms.Button
    Friend WithEvents TB_WZ2 As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_Speed1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Speed1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar_Speed2 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_Speed2 As System.Windows.Forms.Label
    Friend WithEvents Label_Speed3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Speed3 As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Speed4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Speed4 As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Speed5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Speed5 As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Speed6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Speed6 As System.Windows.Forms.TrackBar
    Friend WithEvents GBox_Blinkfrequenz As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Blinkfrequenz As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Blinkfrequenz As System.Windows.Forms.TrackBar
    Friend WithEvents GBox_Zeit1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Zeit1 As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Zeit1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label_Blinkfrequenz As System.Windows.Forms.Label
    Friend WithEvents GBox_Zeit2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Zeit2 As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Zeit2 As System.Windows.Forms.TrackBar
    Friend WithEvents GBox_Zeit3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Zeit3 As System.Windows.Forms.Button
    Friend WithEvents TrackBar_Zeit3 As System.Windows.Forms.TrackBar
    Friend WithEvents BT_Debug As System.Windows.Forms.Button
    Friend WithEvents PB_Info As System.Windows.Forms.PictureBox
    Friend WithEvents BT_Diagnose As System.Windows.Forms.Button
    Friend WithEvents LB_Wartezeit1 As System.Windows.Forms.Label
    Friend WithEvents LB_Wartezeit2 As System.Windows.Forms.Label
    Friend WithEvents LB_Zeit1 As System.Windows.Forms.Label
    Friend WithEvents LB_Zeit2 As System.Windows.Forms.Label
    Friend WithEvents LB_Zeit3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

#Region "Globale Variablen"
    ''' <summary>
    ''' IFDATEN starts as Nothing rather than an empty string. VB concatenation, Len and comparison
    ''' with "" treat Nothing as empty, but calling String instance methods on it throws.
    ''' </summary>
    Dim IFDATEN As String      'Variable nimmt alle vom Interface empfangenen Daten auf.
    Dim Empfangspuffer As String 'Sammelt die Zeichen vom Interface, bis eine Zeile vollständig ist.
    Dim comport As String      'Kennung des Schnittstellenports, an dem die Interface verbunden ist.
    Dim ArbeitsVerzeichnis As String
    ''' <summary>
    ''' Array enthält die Felder der zuletzt empfangenen Zeile.
    ''' </summary>
    ''' <remarks></remarks>
    Dim Datenfelder() As String
    Dim Antwort As Boolean
    Dim Firmware As String 'Bezeichnung der Firmware des Servocontrollers
    'Erstellung der Property, um Datenübertragung im Fenster Testbetrieb zu beobachten.
    Public Betriebsart As Integer
    Dim Betriebsart_alt As Integer
    Dim Zeit As Integer
    Dim DatenEingelesen As Boolean
    Dim Antwort_Ende As Boolean
    Dim Betriebsbereit As Boolean       'Die Variable wird passend zu dem Zustand des Betriebsbereit-Buttons gesetzt.
    Dim Servos_einstellen As Boolean
    Dim debugg As Boolean   'Variable, die angibt, ob Daten in das Debugg-Feld geschrieben werden oder nicht
    Public Dauer As Integer
    Public Meldung_okay As Boolean
    ''' <summary>
    ''' Jetzt holds the default Date value until it is first assigned. A time difference taken
    ''' against it before then measures from that default, not from program start.
    ''' </summary>
    Dim Jetzt As Date                   'Variable für "aktuell" (Soll z.B. Zeitpunkt des Empfangs einer Nachricht (Lichtschranke) sein.
    Public MiniVersion As Boolean       'Variable, um festzustellen, ob es sich um die Minicontroller-Version handelt.
    ''' <summary>
    ''' Being Const, both manual sources are fixed at compile time, so pointing the online help
    ''' elsewhere needs a rebuild.
    ''' </summary>
    Const Onlinehilfe_Quelle_gross As String = "www.hersteller.example/Servosteuerung_Bedienungsanleitung.pdf"       'Globale Variable, um die Datei des PDFs für die Onlinehilfe auszulesen.
    Const Onlinehilfe_Quelle_mini As String = "www.hersteller.example/servoplatine_mini_bedienungsanleitung.pdf"    'Onlinehilfe für die Minicontroller-Version.
#End Region
End Class
