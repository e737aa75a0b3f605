' Holds the form's shared state (arrays for servos, speeds, switches and sensors, plus a delegate
' bound to Anzeigen) and frees designer components when the form is disposed.
Partial Public Class Haupt
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public DatenAnzeigen As IFDatenVerarbeiten = AddressOf Anzeigen
    Dim init As Boolean = True
    ''' <summary>
    ''' A bound of 12 gives 13 slots, indexes 0 to 12; each array here likewise has one more slot
    ''' than its bound.
    ''' </summary>
    Dim Servostellungen(12) As Integer

    Dim Servostellung(6) As Integer
    Dim Speed(6) As Integer
    Public Schalter(6) As Integer
    Public Taster(6) As Integer
    Public Zustand(2) As Integer
    Public SchliessZeit(2) As Integer
    Public Ls(6) As Integer
    Public Lichtschranken_okay(2) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally, so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
