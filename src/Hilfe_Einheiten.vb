Public Class Hilfe_Einheiten
    Dim Pfad As String                  'Definiere die Stringvariable Pfad
    Dim Kennzahl As String              'Definiere die Stringvariable Kennzahl
    Dim Bild As Image
    Dim Schwierigkeitsgrad As Boolean
    Dim Verstrichene_Zeit As Integer
    Dim Nr As Short
    Dim Pfadname As String              'Definiere die Stringvariable Pfadname
    Dim Bildname As String              'Definiere die Stringvariable Bildname
    Dim Soundzeit As Integer
    Dim Musik As Boolean
    Dim StopUhr As New Stopwatch
    '**************************************************************************
    '************************ Macht die Form sichtbar *************************

    Private Sub Hilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read at every Load, so Menue_Einheiten must set these first. Pfad has no trailing
        ' separator, e.g. "/home/mathe" gives "/home/mathe/Bilder/Hilfe_Laenge.jpg".
        Pfad = Menue_Einheiten.Pfad
        Kennzahl = Menue_Einheiten.Kennzahl
        Musik = Menue_Einheiten.Musik
        Schwierigkeitsgrad = Menue_Einheiten.Schwierigkeitsgrad

        ' Only the exact topic text, umlauts included, matches. With no matching case Bild keeps
        ' its earlier value, Nothing on first load.
        Select Case Kennzahl
            Case "Längeneinheiten"
                Me.Text = "Umrechnung von Einheiten/Längeneinheiten/Hilfe"
                ' Image.FromFile throws if the file is missing and keeps the file locked while the
                ' image is in use.
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Laenge.jpg") 'Lege die Bilddatei fest
            Case "Flächeneinheiten"
                Me.Text = "Umrechnung von Einheiten/Flächeneinheiten/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Flaeche.jpg") 'Lege die Bilddatei fest
            Case "Volumeneinheiten"
                Me.Text = "Umrechnung von Einheiten/Volumeneinheiten/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Raum.jpg") 'Lege die Bilddatei fest
            Case "Gewichtseinheiten"
                Me.Text = "Umrechnung von Einheiten/Gewichtseinheiten/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Masse.jpg") 'Lege die Bilddatei fest
            Case "Zeiteinheiten"
                Me.Text = "Umrechnung von Einheiten/Zeiteinheiten/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_zur_Zeit.jpg") 'Lege die Bilddatei fest
        End Select
        pb_hilfe.Image = Bild
        ' The box is hidden in the designer and shown only once an image is set.
        pb_hilfe.Visible = True
    End Sub
    '**************************************************************************
    '************************* Formular verlassen *****************************
    Private Sub bn_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_zurueck.Click
        Me.Close()
        Rechenblatt_Einheiten.Show()
    End Sub

    Private Sub Hilfe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        pb_hilfe.Image = Nothing
        If Bild IsNot Nothing Then Bild.Dispose()
        Bild = Nothing
    End Sub

End Class
