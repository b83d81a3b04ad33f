' Declares a Windows Forms window and the state it keeps between events: counters, player lists,
' timing values, bitmaps and per-task figures such as sides, heights, volume and area. The
' constructor only builds the designer controls, and Dispose releases the designer components
' before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend A_Zaehler As Int16
    Friend S_Zaehler As Int16
    Friend Arbeitsblatt_drucken As Boolean
    Friend Anzahl_Aufgaben As Integer
    Friend Musik As Boolean
    Friend geloest_Brettspiel As Int16
    ''' <summary>
    ''' In VB the number is the upper bound, so this holds four entries, indexes 0 to 3.
    ''' </summary>
    Friend geloest_save(3) As Int16
    Friend Brettspiel As Boolean

    ''' <summary>
    ''' The seed is only the millisecond part of the clock, from 0 to 999, so two forms created in
    ''' the same millisecond draw the same number sequence.
    ''' </summary>
    Private RND As New System.Random(Now.Millisecond)
    Private Bild As Bitmap
    Private Rechenart As Int16
    Private aufgabe As String

    Private Spielfiguren(6) As Bitmap
    Private Anfang As Int16
    Private Ende As Int16
    Private Spielerzahl As String
    Private AZ_Spieler As Integer
    ''' <summary>
    ''' Seven rows, indexes 0 to 6, each with two string columns, indexes 0 and 1.
    ''' </summary>
    Private Spielerliste(6, 1) As String
    Private Zeitgrenze As Boolean
    Private Zeit As Long
    Private Figur As Int16
    Private Aufgaben_wiederholen As Boolean
    Private Loesung(9) As Double
    Private LSG As Double

    ''' <summary>
    ''' Starts at 1 rather than 0, so the first count seen is already 1.
    ''' </summary>
    Private Zaehler_Falsch As Int16 = 1
    Friend geloest(6) As Int16
    Private Sound_und_Laenge(10, 1) As String
    Private ungeloest As String
    Private Zeit_pro_Spieler(6) As Integer
    Private Spieler(6) As Int16
    Private Zeit_zu_Ende As Int16
    Private OP_Zeichen As String
    Private Pfad As String
    Private Zufallswahl As Boolean
    Private Komm_Richtig(9) As String
    Private Auswahl(3) As String
    Private Schwierigkeitsgrad As Boolean

    Private pi As Double
    Private Kennung_pi As Short
    Private Seite_a As Double
    Private Seite_b As Double
    Private Seite_c As Double
    Private Seite_d As Double
    Private h_Koerper As Double
    Private V As Double
    Private M As Double
    Private O As Double
    Private ha As Double
    Private hb As Double
    Private s As Double
    Private U As Double
    Private A As Double

    Private Aufgabenart As Int16
    Private Eigene_Wahl As Boolean
    Private Durchlaeufe As Int16
    Private Nr_Durchlauf As Int16
    Private Aufgabenzahl As String
    Private Kennzahl As String
    Private bearbeitet(6) As Int16
    Private Bildzaehler As Int16
    Private Nr As Int16
    Private BWNr As Int16
    Private Pfadname As String

    ''' <summary>
    ''' Four rows of 101 entries each, 404 strings in total.
    ''' </summary>
    Private Druck(3, 100) As String
    Private Bildname As String
    Private Soundzeit As Int32
    Private Verstrichene_Zeit As Integer
    Private Anrede As String
    Private Anrede1 As String
    Private Artikel As String
    Private Punktezahl As Int16
    Private Aufgabe_in_die_Datei As Boolean

    Private Textaufgaben As Boolean
    ''' <summary>
    ''' A new Stopwatch is stopped and reads zero until it is started.
    ''' </summary>
    Private StopUhr As New System.Diagnostics.Stopwatch
    Private Testwert As Short = 0

    Private Formelzeichen_P(10) As Bitmap
    Private Formelzeichen_K(9) As Bitmap
    Private Werte(10) As Double
    Private Einheiten(10) As String
    Private Bezeichnungen(10) As String
    Private Sounddatei(10, 1) As String
    Private Bilder(10) As Bitmap
    Private Aufforderungen(10) As String

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the call when no designer components were ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on both paths, whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class
