' Designer-generated partial form whose constructor builds the controls and whose Dispose releases
' the components container before base disposal. Its Friend fields, arrays and controls are
' visible to other code in the same assembly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Menue_PK
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components are released only when disposing is True, meaning an explicit Dispose
        ' call; the Nothing check handles a form without a components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs whatever disposing is, so the form's own resources are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these picture boxes, and assigning a new object to
    ''' the field moves those handlers to it.
    ''' </summary>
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

    Friend Eigene_Wahl As Boolean
    ''' <summary>
    ''' VB array bounds are upper indices: Auswahl(3) has 4 elements (0 to 3), and Spielfiguren(7)
    ''' has 8.
    ''' </summary>
    Friend Auswahl(3) As String
    Friend Brettspiel As Boolean
    Friend Anfang As Short
    Friend Spielfiguren(7) As Bitmap
    Friend Ende As Short
    Friend Zaehler As Short
    Friend S_Zaehler As Short
    Friend Spielerzahl As String
    Friend AZ_Spieler As Integer
    ''' <summary>
    ''' Spielerliste(6, 1) is a 7-by-2 table of strings, indices 0..6 by 0..1.
    ''' </summary>
    Friend Spielerliste(6, 1) As String
    Friend Anzahl_Aufgaben As Short
    Friend Zeitgrenze As Boolean
    Friend Zeit As Short
    Friend Aufgaben_wiederholen As Boolean
    Friend Musik As Boolean
    Friend Zufallswahl As Boolean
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
    ''' <summary>
    ''' Druck(5, 100) holds 6 × 101 = 606 strings.
    ''' </summary>
    Friend Druck(5, 100) As String
    Friend Loesung_drucken As Boolean
    Friend Arbeitsblatt_drucken As Boolean
    Friend Bilder(10) As Bitmap
    Friend Aufforderungen(10) As String
    Friend Text_Auswertung(5) As String
    ''' <summary>
    ''' These Private fields, unlike the Friend ones, are visible only inside this class.
    ''' </summary>
    Private Bildzaehler As Short
    Private Aufgabenzahl As Short
    Private gewaehlt As Short
    Private LW As Short
    Private Anfang_Spiel As Boolean

End Class
