' Stand-in: the opener of the online help (browser or PDF viewer), a host program.
' Under Mono here every Process.Start of the manual's web address or of a .pdf throws
' Win32Exception and the program ends. Haupt's own Process.Start calls reach this class instead
' (a type of the root namespace comes before the imported System.Diagnostics), built in only where
' the platform fails them (see src/Servosteuerung.vbproj). It opens nothing: it records and prints
' what it was asked to open.
Public Class Process
    Public Shared ReadOnly Geoeffnet As New List(Of String)

    Public Shared Function Start(ziel As String) As System.Diagnostics.Process
        SyncLock Geoeffnet
            Geoeffnet.Add(ziel)
        End SyncLock
        Console.WriteLine("Öffnen: " & ziel)
        Return Nothing
    End Function
End Class
