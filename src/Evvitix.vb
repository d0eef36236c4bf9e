''' <summary>
''' Lizenzanforderung für Mitarbeiter: zeigt und sendet wie Lizenz die BIOS-ID und die PC-UUID,
''' ohne den Spendenteil.
''' </summary>
Public Class Evvitix
    Inherits Lizenz

    Private Sub Evvitix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Lizenzanforderung für Mitarbeiter"
        Label1.Visible = False
        TextBox1.Visible = False
        PayPalbutton.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label8.Visible = False
        Label11.Visible = False
    End Sub
End Class
