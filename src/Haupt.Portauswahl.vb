' Copies the COM port chosen in the combo box into the application settings each time the
' selection changes.
Option Strict Off
Option Explicit On


Partial Public Class Haupt
    Inherits System.Windows.Forms.Form


    Private Sub CBComPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBComPort.SelectedIndexChanged
        ' Also fires when code sets the index, so the setting follows programmatic selections too.
        My.Settings.comportnr = CBComPort.SelectedItem
    End Sub 'CBComPort_SelectedIndexChanged

End Class
