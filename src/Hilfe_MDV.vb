''' <summary>
''' Shows the density help picture from the Bilder folder under Menue_MDV's path, and hides the form
''' on the back button.
''' </summary>
Public Class Hilfe_MDV
    Dim Pfad As String

    Private Sub Hilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Pfad = Menue_MDV.Pfad
        Me.Text = "Masse, Dichte und Volumen/Hilfe"
        pb_hilfe.Image = Image.FromFile(Pfad & "/Bilder/Hilfe_Dichte.jpg") 'Lege die Bilddatei fest
        pb_hilfe.Visible = True
        bn_zurueck.Enabled = True
    End Sub

    Private Sub bn_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_zurueck.Click
        ' Hiding keeps this instance, so a later Show does not raise Load again and the picture
        ' stays loaded.
        Me.Hide()
    End Sub

End Class
