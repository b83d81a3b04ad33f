<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menue_Prisma
    Inherits System.Windows.Forms.Form

    Friend Eigene_Wahl As Boolean
    Friend Auswahl(3) As String
    Friend Brettspiel As Boolean
    Friend Anfang As Short
    Friend Spielfiguren(7) As Bitmap
    Friend Ende As Short
    Friend Zaehler As Short
    Friend S_Zaehler As Short
    Friend Spielerzahl As String
    Friend AZ_Spieler As Integer
    Friend Spielerliste(6, 1) As String
    Friend Anzahl_Aufgaben As Short
    Friend Zeitgrenze As Boolean
    Friend Zeit As Short
    Friend Aufgaben_wiederholen As Boolean
    Friend Musik As Boolean
    Friend geloest(6) As Short
    Friend bearbeitet(6) As Short
    Friend Schwierigkeitsgrad As Boolean
    Friend pi As Double
    Friend Kennung_pi As Short
    Friend Kennzahl As String
    Friend Pfad As String
    Friend moegl_Aufgaben_Minute As Double
    Friend Sound_und_Laenge(10, 1) As String
    Friend Soundzeiten As String
    Friend Aufgabentexte(10, 2) As String
    Friend Druck(5, 100) As String
    Friend Loesung_drucken As Boolean
    Friend Arbeitsblatt_drucken As Boolean
    Friend Text_Auswertung(5) As String
    Friend Bilder(10) As Bitmap
    Friend Aufforderungen(10) As String
    Friend Zufallswahl As Boolean
    Private Bildzaehler As Short
    Private Aufgabenzahl As Short
    Private gewaehlt As Short
    Private LW As Short
    Private Anfang_Spiel As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pb_w_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_4 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m_1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Mitspieler As System.Windows.Forms.Label
End Class
