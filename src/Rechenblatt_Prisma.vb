' Holds the state and controls of a Windows Forms window, declared as a designer-generated partial
' class. The fields keep counters, random values, arrays sized for up to seven players, timing
' data and text tables, and other code in the class shares them. Friend fields can also be set
' from elsewhere in the assembly. The constructor builds the controls through InitializeComponent,
' and Dispose releases the component container before the base form cleans up.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One As clause covers every name in the list, so both counters are Short.
    ''' </summary>
    Friend A_Zaehler, S_Zaehler As Short
    Friend Arbeitsblatt_drucken As Boolean
    Friend Anzahl_Aufgaben As Integer
    Friend Musik As Boolean
    Friend geloest_Brettspiel As Short
    ''' <summary>
    ''' VB array bounds give the highest index, so geloest_save has four slots (0 to 3) and geloest
    ''' has seven (0 to 6).
    ''' </summary>
    Friend geloest_save(3) As Short
    Friend geloest(6) As Short
    Friend Brettspiel As Boolean
    ''' <summary>
    ''' The seed is Now.Millisecond, which only runs from 0 to 999, so two instances created in the
    ''' same millisecond draw identical sequences.
    ''' </summary>
    Dim RND As New Random(Now.Millisecond)
    Dim Bild As Bitmap
    Dim Spielfiguren(6) As Bitmap
    Dim aufgabe As String
    Dim Eigene_Wahl As Boolean
    Dim Anfang, Ende As Short
    Dim Spielerzahl As String
    Dim AZ_Spieler As Integer
    ''' <summary>
    ''' Seven rows by two columns, matching the seven-slot player arrays such as Spieler and
    ''' Zeit_pro_Spieler.
    ''' </summary>
    Dim Spielerliste(6, 1) As String
    Dim Zeitgrenze As Boolean
    Dim Zeit As Long
    Dim Figur As Short
    Dim Aufgaben_wiederholen As Boolean
    Dim Loesung(5) As Double
    Dim LSG As Double
    ''' <summary>
    ''' Starts at 1 rather than 0, so any count kept here is one ahead of the number of wrong
    ''' answers unless other code resets it first.
    ''' </summary>
    Dim Zaehler_Falsch As Short = 1
    Dim ungeloest As String
    ''' <summary>
    ''' Eleven rows of two string columns.
    ''' </summary>
    Dim Sound_und_Laenge(10, 1) As String
    Dim Zeit_pro_Spieler(6) As Integer
    Dim Spieler(6) As Short
    Dim Zeit_zu_Ende As Short
    Dim OP_Zeichen As String
    Dim Pfad As String
    Dim Komm_Richtig(9) As String
    Dim Auswahl(3) As String
    Dim Schwierigkeitsgrad As Boolean
    Dim pi As Double
    Dim Kennung_pi As Short
    ''' <summary>
    ''' All eight names are Single because the trailing As applies to the whole list, unlike h
    ''' below, which is Short.
    ''' </summary>
    Dim Seite_a, Seite_b, Seite_c, Seite_d, h_Koerper, V, M, O As Single
    Dim h As Short
    Dim U, A As Single
    Dim Aufgabenart As Short
    Dim Durchlaeufe As Short
    Dim Nr_Durchlauf As Short
    Dim Aufgabenzahl As String
    Dim Kennzahl As String
    Dim Bildzaehler As Short
    Dim Nr As Short
    Dim BWNr As Short
    Dim Pfadname As String
    ''' <summary>
    ''' Four rows by 101 columns, so indices 0 to 100 are valid in the second dimension.
    ''' </summary>
    Dim Druck(3, 100) As String
    Dim Bildname As String
    Dim Punktezahl As Short
    Dim Zufallswahl As Boolean
    Dim Soundzeit As Integer
    Dim bearbeitet(6) As Short
    Dim Verstrichene_Zeit As Integer
    Dim Anrede As String
    Dim Anrede1 As String
    Dim Aufgabe_in_die_Datei As Boolean
    Dim Sounddatei(5, 1) As String
    ''' <summary>
    ''' A new Stopwatch is stopped and reads zero until Start is called.
    ''' </summary>
    Dim StopUhr As New System.Diagnostics.Stopwatch
    Dim Testwert As Short = 0
    Dim Loesungstext(5) As String
    Dim Anweisungen(6) As String
    Dim Bilder(10) As Bitmap
    Dim Aufforderungen(10) As String

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every WithEvents control field
    ''' below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Vom Windows Form Designer generierter Code "
    'Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; on the finalizer path
        ' disposing is False and they are left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs in both paths so the base Form always frees its own handle.
        MyBase.Dispose(disposing)
    End Sub
    'Erforderlich für den Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and reassigning a field moves
    ''' those handlers to the new instance.
    ''' </summary>
    Friend WithEvents bn_Loesung As System.Windows.Forms.Button
    Friend WithEvents lb_Eingabe As System.Windows.Forms.Label
    Friend WithEvents lb_Aufforderung As System.Windows.Forms.Label
    Friend WithEvents bn_Naechste_A As System.Windows.Forms.Button
    Friend WithEvents lb_Geloeste_Aufgaben As System.Windows.Forms.Label
    Friend WithEvents Noch_im_Rennen As System.Windows.Forms.Label
    Friend WithEvents bn_Naechster_Spieler As System.Windows.Forms.Button
    Friend WithEvents pb_Aufforderung As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Hinweis As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Prof1 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof2 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof3 As System.Windows.Forms.Label
    Friend WithEvents lb_Zeitanzeige As System.Windows.Forms.Label
    Friend WithEvents bn_Auswertung As System.Windows.Forms.Button
    Friend WithEvents pb_Auswertung As System.Windows.Forms.PictureBox
    Friend WithEvents pb_GeoFigur As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Aufgabe As System.Windows.Forms.Label
    Friend WithEvents bn_Hilfe As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tb_Eingabe1 As System.Windows.Forms.TextBox
    Friend WithEvents tb_Eingabe4 As System.Windows.Forms.TextBox
    Friend WithEvents lb_Loesung1 As System.Windows.Forms.Label
    Friend WithEvents lb_Loesung4 As System.Windows.Forms.Label
    Friend WithEvents lb_B4 As System.Windows.Forms.Label
    Friend WithEvents lb_B2 As System.Windows.Forms.Label
    Friend WithEvents lb_B1 As System.Windows.Forms.Label
    Friend WithEvents lb_pi As System.Windows.Forms.Label
    Friend WithEvents tb_Eingabe2 As System.Windows.Forms.TextBox
    Friend WithEvents lb_Loesung2 As System.Windows.Forms.Label
    Friend WithEvents gb_Aufgabe As System.Windows.Forms.GroupBox
    Friend WithEvents lb_B3 As System.Windows.Forms.Label
    Friend WithEvents lb_Loesung3 As System.Windows.Forms.Label
    Friend WithEvents tb_Eingabe3 As System.Windows.Forms.TextBox
    Friend WithEvents lb_B5 As System.Windows.Forms.Label
    Friend WithEvents lb_Loesung5 As System.Windows.Forms.Label
    Friend WithEvents tb_Eingabe5 As System.Windows.Forms.TextBox
    Friend WithEvents lb_B0 As System.Windows.Forms.Label
    Friend WithEvents lb_Loesung0 As System.Windows.Forms.Label
    Friend WithEvents tb_Eingabe0 As System.Windows.Forms.TextBox
    Friend WithEvents pb_Anzeige_Sp As System.Windows.Forms.PictureBox
    Friend WithEvents bn_Programmhilfe As System.Windows.Forms.Button
    Friend WithEvents gb_Ende As System.Windows.Forms.GroupBox
    Friend WithEvents bn_Schluss As System.Windows.Forms.Button
    Friend WithEvents rb_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ja As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Ende As System.Windows.Forms.Button
    Friend WithEvents lb_Punkte As System.Windows.Forms.Label
    Friend WithEvents bn_Sprache As System.Windows.Forms.Button

#End Region
End Class
