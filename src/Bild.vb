''' <summary>
''' Dialog for the wiring diagram of the current mode. BT_Bild sets its size, title and
''' BackgroundImage before showing it.
''' </summary>
Public Class Bild
    Inherits System.Windows.Forms.Form
End Class
