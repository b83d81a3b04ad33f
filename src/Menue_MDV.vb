' Declares a designer-marked partial Windows Forms form class. Its controls are all declared
' WithEvents, so handler methods in the class can bind to them with Handles clauses. Its Friend
' fields form a block of settings and state that any code in the same assembly can read and write.
' The constructor runs InitializeComponent first. Dispose releases the components container only
' on an explicit dispose, then always passes control to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Menue_MDV
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is Friend WithEvents, so any code in the assembly can reach it. When one of
    ''' these fields is reassigned, the runtime moves any Handles-bound handlers from the old
    ''' control to the new one.
    ''' </summary>
    Friend WithEvents AufgabenDruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Datei As System.Windows.Forms.Label
    Friend WithEvents LevelEinstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Level As System.Windows.Forms.GroupBox
    Friend WithEvents nd_Level As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lb_Level As System.Windows.Forms.Label
    Friend WithEvents bn_Level As System.Windows.Forms.Button
    Friend WithEvents GrundeinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Grundeinstellungen As System.Windows.Forms.GroupBox
    Friend WithEvents gb_Sprache As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Sprache_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Sprache_ja As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Abbruch_Einst As System.Windows.Forms.Button
    Friend WithEvents gb_Schwierigkeitsgrad As System.Windows.Forms.GroupBox
    Friend WithEvents rb_schwierig As System.Windows.Forms.RadioButton
    Friend WithEvents rb_leicht As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Grundeinstellungen_OK As System.Windows.Forms.Button
    Friend WithEvents gb_Brettspiel As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Brettspiel_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Brettspiel_ja As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Loesungsversuche As System.Windows.Forms.GroupBox
    Friend WithEvents rb_3_Versuche As System.Windows.Forms.RadioButton
    Friend WithEvents rb_1_Versuch As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Aufgabenreihenfolge As System.Windows.Forms.GroupBox
    Friend WithEvents rb_zufall_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_zufall_ja As System.Windows.Forms.RadioButton
    Friend WithEvents nd_Aufgabenzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb_Aufgabenzahl As System.Windows.Forms.Label
    Friend WithEvents gb_Kopfrechnen As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Kopfrechnen_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Kopfrechnen_ja As System.Windows.Forms.RadioButton
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Wer_spielt As System.Windows.Forms.Label
    Friend WithEvents pb_Spieler_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Spieler_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Spieler_1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Spieler_3 As System.Windows.Forms.Label
    Friend WithEvents lb_Spieler_2 As System.Windows.Forms.Label
    Friend WithEvents lb_Spieler_1 As System.Windows.Forms.Label
    Friend WithEvents gb_Start As System.Windows.Forms.GroupBox
    Friend WithEvents bn_LSP_Start As System.Windows.Forms.Button
    Friend WithEvents rb_Start_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Start_ja As System.Windows.Forms.RadioButton
    Friend WithEvents Gesuchte_GroesseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LernspielStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Spieler_Bild As System.Windows.Forms.GroupBox
    Friend WithEvents pb_direkt As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bn_Spielerzahl_Bild As System.Windows.Forms.Button
    Friend WithEvents lb_w_6 As System.Windows.Forms.Label
    Friend WithEvents lb_w_5 As System.Windows.Forms.Label
    Friend WithEvents lb_w_4 As System.Windows.Forms.Label
    Friend WithEvents lb_w_3 As System.Windows.Forms.Label
    Friend WithEvents lb_w_2 As System.Windows.Forms.Label
    Friend WithEvents lb_w_1 As System.Windows.Forms.Label
    Friend WithEvents lb_m_6 As System.Windows.Forms.Label
    Friend WithEvents lb_m_5 As System.Windows.Forms.Label
    Friend WithEvents lb_m_4 As System.Windows.Forms.Label
    Friend WithEvents lb_m_3 As System.Windows.Forms.Label
    Friend WithEvents lb_m_2 As System.Windows.Forms.Label
    Friend WithEvents lb_m_1 As System.Windows.Forms.Label
    Friend WithEvents pb_w_6 As System.Windows.Forms.PictureBox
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

    ''' <summary>
    ''' VB array bounds are upper indices, not lengths: Auswahl_Dichte(5) holds six strings, indices
    ''' 0 through 5, each Nothing until assigned.
    ''' </summary>
    Friend Auswahl_Dichte(5) As String
    Friend Eigene_Wahl As Boolean
    Friend Anfang As Short
    Friend Brettspiel As Boolean
    Friend Ende As Short
    ''' <summary>
    ''' Eight Bitmap slots, indices 0 to 7, all Nothing until code fills them.
    ''' </summary>
    Friend Spielfiguren(7) As Bitmap
    ''' <summary>
    ''' Bildzaehler, Aufgabenzahl, gewaehlt, LW and Anfang_Spiel are Private, unlike the surrounding
    ''' Friend fields. Only code inside this class, including its other partial parts, can use them.
    ''' </summary>
    Private Bildzaehler As Short
    Friend Zaehler As Short
    Friend Kopfrechnen As Boolean
    Friend S_Zaehler As Short
    Friend Spielerzahl As String
    Friend AZ_Spieler As Integer
    ''' <summary>
    ''' Two-dimensional, 7 rows by 2 columns (indices 0 to 6 and 0 to 1), giving 14 string slots in
    ''' all.
    ''' </summary>
    Friend Spielerliste(6, 1) As String
    Friend Anzahl_Aufgaben As Short
    Private Aufgabenzahl As Short
    Private gewaehlt As Short
    Private LW As Short
    Friend Zeitgrenze As Boolean
    Friend Zeit As Short
    Friend Zufallswahl As Boolean
    Friend Aufgaben_wiederholen As Boolean
    Friend Musik As Boolean
    ''' <summary>
    ''' bearbeitet and geloest each have seven Short elements, indices 0 to 6, the same count as the
    ''' rows of Spielerliste. Short limits each element to the range -32768 to 32767.
    ''' </summary>
    Friend bearbeitet(6) As Short
    Friend geloest(6) As Short
    ''' <summary>
    ''' Druck spans 6 by 101 strings, indices 0 to 5 by 0 to 100, which is 606 slots.
    ''' </summary>
    Friend Druck(5, 100) As String
    Friend Schwierigkeitsgrad As Boolean
    ''' <summary>
    ''' pi is a Single, so any value stored here keeps only about seven significant decimal digits.
    ''' </summary>
    Friend pi As Single
    Private Anfang_Spiel As Boolean
    Friend Pfad As String
    Friend Kennzahl As String
    Friend moegl_Aufgaben_Minute As Double
    Friend Loesung_drucken As Boolean
    ''' <summary>
    ''' 11 rows by 2 columns of strings, indices 0 to 10 and 0 to 1.
    ''' </summary>
    Friend Sound_und_Laenge(10, 1) As String
    Friend Soundzeiten As String
    Friend Arbeitsblatt_drucken As Boolean
    ''' <summary>
    ''' Bilder and Aufforderungen both hold 11 items, indices 0 to 10. Text_Auswertung below holds
    ''' six, indices 0 to 5.
    ''' </summary>
    Friend Bilder(10) As Bitmap
    Friend Aufforderungen(10) As String
    Friend Text_Auswertung(5) As String

    ''' <summary>
    ''' Public parameterless constructor. The WithEvents control fields are Nothing until assigned,
    ''' so InitializeComponent has to run before any code here touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. On the finalizer path other managed
        ' objects may already be finalized, so the container is left alone. The Nothing check
        ' covers a form whose container was never assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whatever the value of disposing, so the base Form always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
