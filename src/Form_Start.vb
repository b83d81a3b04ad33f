''' <summary>
''' Loads the start pictures, player and feedback pictures and two info texts from folders under the
''' current directory, then plays a two-stage start animation. Timer_Anfang fires once and hands
''' over to Timer_Start, which shows the problem pictures; Timer_Start then hands Bildzaehler to
''' Timer_Startbild for the title frames, which finally enables the menu. Each topic menu item hides
''' this form, sets Kennung and Dateiname, and shows that topic's menu form. The info labels disable
''' the menu while visible and re-enable it when clicked.
''' </summary>
Public Class Form_Start
    '-----------------------------------------------------------------------------------------------
    Friend Pfad As String
    Friend Dateiname As String
    Friend Eigene_Wahl As Boolean
    Friend AZ_Spieler As Short                  'Nummer des gerade an der Reihe befindlichen Mitspielers
    Friend Sprechbilder(8) As Bitmap
    Friend Spielfiguren(6) As Bitmap            'Spielfiguren von der Disp. Kamera
    Friend Mitspieler(5, 3) As Bitmap           'Mädchen und Jungs, mit Sprechblase und ohne
    ''' <summary>
    ''' Bilder_laden fills indices 1 to 8 with the sprechen pictures, 9 with Hinweis, 10 with
    ''' Richtig and 11 with Falsch; index 0 stays Nothing.
    ''' </summary>
    Friend Bilder(11) As Bitmap ' Zeiger auf Mitspieler, Hinweis, richtig, falsch usw.
    Friend Spielerliste(3, 1) As String      'Eintrag in der Rangliste (Name der Geschlecht)
    Friend Musik As Boolean                 'Wenn .true., wird Musik eingeschaltet

    Friend S_Zaehler As Short                'zum zählen im Lernmodus und Spiel - gewinnt
    Friend Anzahl_Fragen As Short
    Friend Brettspiel As Boolean
    Friend Kennung As Short
    Friend Punkte(3) As Integer
    Friend Gesamtpunktzahl(3) As Integer
    '--------------------------------------------------------------------------------------------   
    Dim Bildzaehler As Short                          ' zum Laden der Startanimation
    Dim Titelbilder(10) As Bitmap                     '11 Bilder
    Dim Laufwerk_aktuell, Laufwerk As String
    ''' <summary>
    ''' Only indices 0 to 5 are loaded; the rest stay Nothing.
    ''' </summary>
    Dim Startbilder(11) As Bitmap
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim I As Short
        ' Every file path is built from the working directory, so starting the program from
        ' another folder makes the FromFile and ReadAllText calls below throw.
        Pfad = CurDir()

        Startbilder(0) = Image.FromFile(Pfad & "/Sound/Tafel.jpg")
        For I = 1 To 5
            Startbilder(I) = Image.FromFile(Pfad & "/Sound/Problem_" & I & ".jpg")
        Next I
        lb_Info1.Text = System.IO.File.ReadAllText(Pfad & "/Texte/PPK_Info_1.txt")
        lb_Info2.Text = System.IO.File.ReadAllText(Pfad & "/Texte/PPK_Info_2.txt")
        ' Both loaders need Pfad set first; Bilder_laden also fills Titelbilder, which
        ' Timer_Startbild reads later.
        Mitspieler_laden()
        Bilder_laden()
        Bildzaehler = 1
        pb_Start.Image = Startbilder(0)

        pb_Start.Visible = True
        pb_Start.Image = Startbilder(1)
        ' Starts the timer chain; the menu stays unusable until Timer_Startbild finishes.
        Timer_Anfang.Enabled = True
    End Sub

    Private Sub Einheiten_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einheiten_ToolStripMenuItem.Click
        Me.Hide()
        ' Each topic sets its own Kennung (1, 4, 5 or 6 here) together with Dateiname before its
        ' menu form is shown.
        Kennung = 1
        Dateiname = "Einheitenumrechnung"
        Menue_Einheiten.Show()
    End Sub

    Private Sub Prisma_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prisma_ToolStripMenuItem.Click
        Me.Hide()
        Kennung = 4
        Dateiname = "Prismen"
        Menue_Prisma.Show()
    End Sub

    Private Sub Pyramide_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pyramide_ToolStripMenuItem.Click
        Me.Hide()
        Kennung = 5
        Dateiname = "Pyramide_Kegel"
        Menue_PK.Show()
    End Sub

    Private Sub VolumenMasseUndDichteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumenMasseUndDichteToolStripMenuItem.Click
        Me.Hide()
        Kennung = 6
        Dateiname = "Volumen_Masse_und_Dichte"
        Menue_MDV.Show()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        End
    End Sub

    Private Sub Timer_Anfang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Anfang.Tick
        ' Runs only once, as a delay before the picture sequence begins.
        Timer_Anfang.Enabled = False        'beendet werden, um nach dem Start das Feld in seiner Grundstellung zu haben.
        Timer_Start.Enabled = True
    End Sub


    Private Sub Timer_Start_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Start.Tick
        ' Successive ticks show Startbilder(1) to Startbilder(5); the sound plays only for frames
        ' 3, 4 and 5.
        pb_Start.Image = Startbilder(Bildzaehler)
        If Bildzaehler > 2 Then
            My.Computer.Audio.Play(Pfad & "/Sound/Wischen.wav", AudioPlayMode.Background)
        End If
        Bildzaehler = Bildzaehler + 1
        ' After frame 5 the counter reaches 6, which ends this stage.
        If Bildzaehler = 6 Then
            Timer_Start.Enabled = False
            ' Stopping at 6 resets the counter to 1, so the title animation starts at
            ' Titelbilder(1) and shows frames 1 to 10.
            Bildzaehler = 1
            Timer_Startbild.Enabled = True
        End If

    End Sub

    Private Sub Timer_Startbild_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Startbild.Tick
        ' Each tick sets the interval to 20 ms, so only the first title frame waits for the
        ' interval set in the designer.
        Timer_Startbild.Interval = 20
        pb_Start.Image = Titelbilder(Bildzaehler)
        Bildzaehler = Bildzaehler + 1
        ' In the tick that shows Titelbilder(10) the counter reaches 11, so the picture box is
        ' cleared and the menu is enabled in that same tick.
        If Bildzaehler = 11 Then
            pb_Start.Image = Nothing
            MenuStrip1.Enabled = True
            Timer_Startbild.Enabled = False
        End If
    End Sub
    Public Sub Mitspieler_laden()
        Dim A As Short
        ' Index 0 of the first dimension is never loaded; players are numbered 1 to 3.
        For A = 1 To 3
            Mitspieler(A, 0) = Bitmap.FromFile(Pfad & "/Bilder/m_" & A & ".jpg")       'Junge
            Mitspieler(A, 1) = Bitmap.FromFile(Pfad & "/Bilder/w_" & A & ".jpg")       'Mädchen
            Mitspieler(A, 2) = Bitmap.FromFile(Pfad & "/Bilder/_m_" & A & ".jpg")      'Sprechblase Junge
            Mitspieler(A, 3) = Bitmap.FromFile(Pfad & "/Bilder/_w_" & A & ".jpg")      'Sprechblase Mädchen
        Next A
    End Sub
    Public Sub Bilder_laden()
        Dim X As Short
        For X = 1 To 8
            ' Bilder(1) to Bilder(8) and Sprechbilder(1) to Sprechbilder(8) come from the same
            ' files but are separate Bitmap objects, because each FromFile call creates a new
            ' image.
            Bilder(X) = Bitmap.FromFile(Pfad & "/Bilder/sprechen_" & X & ".jpg")
        Next X
        Bilder(9) = Bitmap.FromFile(Pfad & "/Bilder/Hinweis.jpg")
        Bilder(10) = Bitmap.FromFile(Pfad & "/Bilder/Richtig.jpg")
        Bilder(11) = Bitmap.FromFile(Pfad & "/Bilder/Falsch.jpg")
        'Titelbilder für die Anfangsanimation:
        For X = 1 To 10
            Titelbilder(X) = Bitmap.FromFile(Pfad & "/Bilder/Titel" & X & ".jpg")
        Next X
        For X = 1 To 8
            Sprechbilder(X) = Bitmap.FromFile(Pfad & "/Bilder/sprechen_" & X & ".jpg")
        Next X
    End Sub
    Private Sub lb_Info1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info1.Click
        ' Re-enables the menu that UeberDasLernspielToolStripMenuItem_Click disabled while this
        ' text was shown.
        MenuStrip1.Enabled = True
        lb_Info1.Visible = False
    End Sub

    Private Sub lb_Info2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info2.Click
        MenuStrip1.Enabled = True
        lb_Info2.Visible = False
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Hilfekennung is set before Show so the help form reads the value for this caller.
        Lernspielhilfe.Hilfekennung = 0
        Lernspielhilfe.Show()
    End Sub
    Private Sub UeberDasLernspielToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UeberDasLernspielToolStripMenuItem.Click
        MenuStrip1.Enabled = False          'ausschalten, da sonst die Anzeige durch anklicken verschwindet
        lb_Info1.Visible = True
    End Sub

    Private Sub WeitereProdukteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereProdukteToolStripMenuItem.Click
        ' Disabled for the same reason as with lb_Info1; clicking lb_Info2 enables it again.
        MenuStrip1.Enabled = False
        lb_Info2.Visible = True
    End Sub

End Class
