Public Class Infobox

    Private Sub Infobox_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.favicon
        Label1.Text = "Programmname: " & My.Application.Info.Title
        Label2.Text = "Herausgeber: Max Mustermann"
        Label3.Text = "Kontakt: kontakt@servohilfe.example"
        Label4.Text = My.Application.Info.Copyright
        Label5.Text = "Beschreibung: " & My.Application.Info.Description
        Label6.Text = "Speicherort: " & My.Application.Info.DirectoryPath
        If My.Application.IsNetworkDeployed = True Then
            Label7.Text = "Version: " & My.Application.Deployment.CurrentVersion.ToString
        Else
            ' Without network deployment, the executable's last write time stands in as the
            ' version.
            Label7.Text = "Version: " & FileDateTime(Application.ExecutablePath)
        End If

    End Sub

    ''' <summary>
    ''' A form shown with ShowDialog is only hidden on close. Disposing it here makes the next
    ''' default-instance access build a fresh form, so Load runs again.
    ''' </summary>
    Private Sub Infobox_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
