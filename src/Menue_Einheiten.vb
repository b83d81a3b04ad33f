' Declares the designer-generated part of a Windows Forms form: menu items, group boxes, buttons,
' number spinners, labels, picture boxes, check boxes and two timers, plus a block of Friend
' fields holding game settings, player data, sound data and print data. The constructor calls
' InitializeComponent, which creates the controls. Until that call, every WithEvents control field
' is Nothing. Dispose releases the designer's component container and then the form itself. The
' Friend fields are reachable from other code in the same assembly, so other forms can read and
' set these values directly.
Imports System.Drawing.Printing
Imports System.Media
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Menue_Einheiten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization.
        ' The components container stays Nothing when the form holds no non-visual components, so
        ' both conditions guard the call.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not components existed, so the form's window handle and
        ' child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handlers can attach to these menu items through Handles clauses.
    ''' Reassigning a field moves that binding to the new object.
    ''' </summary>
    Friend WithEvents ÜbungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Kleines1x1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Kleines1x1DivisionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Großes1x1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Großes1x1DivisionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MusikuntermalungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeitgrenzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LösungsversucheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These items repeat the captions of the earlier set but carry a numeric suffix. They are
    ''' separate objects, so a handler bound to one does not fire for the other.
    ''' </summary>
    Friend WithEvents ÜbungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmrechnungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpielerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Anzahl_der_AufgabenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchwierigkeitToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown returns its Value as Decimal, so assigning it to the Short fields below
    ''' needs a conversion that can overflow if Maximum exceeds Short's range.
    ''' </summary>
    Friend WithEvents nd_Zaehler As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bn_Spielerzahl As System.Windows.Forms.Button
    Friend WithEvents lb_Spielerzahl As System.Windows.Forms.Label
    Friend WithEvents lb_Professor As System.Windows.Forms.Label
    Friend WithEvents bn_Spieler_ein As System.Windows.Forms.Button
    Friend WithEvents tb_SNamen As System.Windows.Forms.TextBox
    Friend WithEvents lb_Zeitwahl As System.Windows.Forms.Label
    Friend WithEvents nd_Zeitwahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents bn_Zeitwahl As System.Windows.Forms.Button
    Friend WithEvents gb_Spieler As System.Windows.Forms.GroupBox
    Friend WithEvents gb_Zeit As System.Windows.Forms.GroupBox
    Friend WithEvents MusikToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Wuerfelspiel As System.Windows.Forms.Label
    Friend WithEvents lb_AZahl As System.Windows.Forms.Label
    Friend WithEvents lb_LoesungsV As System.Windows.Forms.Label
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberDasLernspielToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeitereProdukteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Info1 As System.Windows.Forms.Label
    Friend WithEvents gb_Einstellungen As System.Windows.Forms.GroupBox
    Friend WithEvents bn_Einstellung As System.Windows.Forms.Button
    Friend WithEvents lb_Einstellungen As System.Windows.Forms.Label
    Friend WithEvents lb_schwierig As System.Windows.Forms.Label
    Friend WithEvents SchwierigkeitsgradToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Five check boxes are declared, numbered 1 to 5. Their Checked states are independent unless
    ''' code links them.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents bn_Alle As System.Windows.Forms.Button
    Friend WithEvents lb_Info2 As System.Windows.Forms.Label
    Friend WithEvents BeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Musik As System.Windows.Forms.Label
    Friend WithEvents lb_mw As System.Windows.Forms.Label
    Friend WithEvents pb_w As System.Windows.Forms.PictureBox
    Friend WithEvents pb_m As System.Windows.Forms.PictureBox
    Friend WithEvents AufgabenwahlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pb_Einheiten As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so Tick handlers can touch these controls
    ''' directly. They do not fire while that thread is blocked.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

    Friend WithEvents Lernspiel_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einheitenwahl_1_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_m_3 As System.Windows.Forms.Label
    Friend WithEvents lb_m_2 As System.Windows.Forms.Label
    Friend WithEvents lb_m_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six picture boxes exist per prefix (pb_w_1..6 and pb_m_1..6), which is one fewer than the
    ''' seven rows of Spielerliste.
    ''' </summary>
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

    'Variablendeklaration
    Friend Brettspiel As Boolean
    ''' <summary>
    ''' A VB array bound is the highest index, so each of these three arrays holds six strings,
    ''' indices 0 to 5.
    ''' </summary>
    Friend Auswahl_Umrechnung(5) As String

    Friend Auswahl_UundA(5) As String

    Friend Auswahl_Pythagoras(5) As String
    Friend Anfang As Short
    Friend Eigene_Wahl As Boolean
    Friend Ende As Short
    ''' <summary>
    ''' This array holds eight Bitmap slots, indices 0 to 7. Each slot is Nothing until assigned.
    ''' </summary>
    Friend Spielfiguren(7) As Bitmap
    Friend Zaehler As Short
    Friend S_Zaehler As Short

    Friend Spielerzahl As String
    Friend AZ_Spieler As Integer
    ''' <summary>
    ''' The array is two-dimensional with 7 rows (0..6) and 2 columns (0..1). For example,
    ''' Spielerliste(3, 1) is the second column of the fourth row.
    ''' </summary>
    Friend Spielerliste(6, 1) As String
    Friend Anzahl_Aufgaben As Short
    Friend Zeitgrenze As Boolean
    Friend Zufallswahl As Boolean
    Friend Zeit As Short
    Friend Anfang_Spiel As Boolean
    Friend Aufgaben_wiederholen As Boolean
    Friend Musik As Boolean
    ''' <summary>
    ''' geloest and bearbeitet both have upper bound 6, matching the first dimension of
    ''' Spielerliste. Code indexing them by the same row number stays in range for rows 0 to 6.
    ''' </summary>
    Friend geloest(6) As Short
    Friend Schwierigkeitsgrad As Boolean
    Friend pi As Single
    Friend Kennzahl As String

    Friend bearbeitet(6) As Short
    Friend moegl_Aufgaben_Minute As Double
    ''' <summary>
    ''' This table holds 11 rows by 2 columns of strings. Every cell starts as Nothing rather than
    ''' an empty string.
    ''' </summary>
    Friend Sound_und_Laenge(10, 1) As String
    Friend Soundzeiten As String
    ''' <summary>
    ''' This table holds 6 by 101 strings. Writing row 6 or column 101 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Friend Druck(5, 100) As String
    Friend Loesung_drucken As Boolean
    Friend Arbeitsblatt_drucken As Boolean
    Friend Pfad As String
    ''' <summary>
    ''' These four counters are Private, unlike the Friend fields, so only this class can read or
    ''' change them. All start at 0.
    ''' </summary>
    Private Bildzaehler As Short
    Private Aufgabenzahl As Short
    Private gewaehlt As Short
    Private LW As Short

    ''' <summary>
    ''' InitializeComponent must run before any control field is used. Accessing a control before
    ''' this call throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
