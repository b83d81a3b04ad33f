' Runs the start menu for the pyramid-and-cone exercises: on load it reads pictures, prompts,
' evaluation texts and sound timings from folders under Pfad, sets default options and plays a
' short title animation through two timers. Players are then entered one by one with a name and a
' gender choice, after which the base surfaces, the task count, the level, test mode or worksheet
' printing are chosen through menu panels. Shared fields such as Auswahl, Ende, Zeitgrenze,
' Anzahl_Aufgaben and Brettspiel carry these choices. Zum_Rechenblatt finally hides this form and
' opens either the board-game form or the exercise form.
Partial Public Class Menue_PK
    Inherits System.Windows.Forms.Form

#Region "Austausch mit 1. Formular"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pfad must be copied before anything else, because every loader below builds its file
        ' paths from it.
        Pfad = Form_Start.Pfad
        pb_UA.BackgroundImage = Image.FromFile(Pfad & "/Bilder/KTH_Titel_1.jpg")
        Texte_laden()
        Aufforderungen_laden()
        Bilder_laden()
        Sound_und_Laenge_definieren()
        Soundzeiten_laden()
        Arbeitsblatt_drucken = False
        gewaehlt = 1                        'Entscheidung darüber, welches Lernprogramm sichtbar ist
        ' Einstellungen ends by enabling the menu, so the Menue_deaktivieren call further down has
        ' to come after it to keep the menu locked until the players are entered.
        Einstellungen()
        AZ_Spieler = 1                      'Aufgabenzeiger bei mehreren Spielern
        Zeitgrenze = False
        Zeit = 1
        Anfang_Spiel = True                 'Unterscheidung, ob die gewünschte Einstellung vorher gemacht werden soll (ja) oder einfach so übernommen wird (nein)
        ' Ende = 0 means no base surface has been chosen yet; the start menu item refuses to begin
        ' while it stays 0.
        Ende = 0
        moegl_Aufgaben_Minute = 1
        ' Gives 5 here; bn_Level_Click divides the spinner value by 5 again, so both sides agree
        ' on a start value of 1.
        nd_Level.Value = 5 * moegl_Aufgaben_Minute
        Bildzaehler = 1
        Timer2.Enabled = True               'Bilder- und Texteinspielung
        Eigene_Wahl = True                      'Unterscheidung, ob die Einstellungen von "Auswahl der Grundfläche" durch das Menü oder den Programmablaufablauf verlangt werden
        Menue_deaktivieren()
        ' These status labels stay disabled until Weiter_mit_Spielereingabe has taken the last
        ' player.
        lb_Wuerfelspiel.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_AZahl.Enabled = False
        lb_Pi.Enabled = False
        restaurieren()                      'Grundeinstellungen
        gb_Spieler_Bild.Visible = True
    End Sub

#End Region

#Region "0. Einstellungen zu Beginn bzw. vor Beginn des Programms"

    Sub Einstellungen()                    'Grundeinstellungen vor Programmbeginn
        Anzahl_Aufgaben = 10
        Aufgabenzahl = Anzahl_Aufgaben   'damit Anzahl_Aufgaben nicht überschrieben wird bei Vergrößerung durch Wiederholung
        nd_Aufgabenzahl.Value = 10
        lb_AZahl.Text = "Aufgabenzahl: 10"
        ' While worksheet printing is on, the board-game options are left untouched, because that
        ' mode sets its own.
        If Not Arbeitsblatt_drucken Then    'Arbeitsblatt_drucken besitzt selbst Einstellungen 
            Brettspiel = False              'kein Brettspiel ohne SpielerNamen Eingabe
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            gb_Brettspiel.Enabled = True
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
        End If
        Zufallswahl = False
        rb_zufall_nein.Checked = True
        Schwierigkeitsgrad = False
        rb_leicht.Checked = True
        lb_schwierig.Text = "Schwiergkeit: leicht"
        Kennung_pi = 1
        pi = 3
        rb_Pi_3.Checked = True
        lb_Pi.Text = "p = 3"
        Aufgaben_wiederholen = True
        rb_3_Versuche.Checked = True
        lb_LoesungsV.Text = "Lösungsversuche: 3"
        rb_Sprache_nein.Checked = True
        lb_Musik.Text = "Sprache: nein"
        Musik = False
        Menue_aktivieren()
    End Sub

    Private Sub LernspielStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LernspielStartenToolStripMenuItem.Click
        ' Ende counts the ticked surfaces and is only set once bn_Einstellung_Click has run, so
        ' starting before that just shows a notice.
        If Ende = 0 Then
            MessageBox.Show("Du musst vor dem Starten der Übungen mindestens eine Grundfläche der Pyramide auswählen (Rechteck, Kreis)! Klicke dazu auf 'Auswahl der Grundfläche'!")
        Else
            ' With a time limit the time panel opens first and bn_Zeitwahl_Click moves on to the
            ' exercises; without one the chosen task count is restored and the exercises open at
            ' once.
            If Zeitgrenze Then
                zeitwahl()
            Else
                Zeitgrenze = False
                Anzahl_Aufgaben = Aufgabenzahl
                Zum_Rechenblatt()
            End If
        End If
    End Sub

#End Region

#Region "1. Einstellungen nach dem Starten des Programms (Auswahl und Grundeinstellungen...)"

    Private Sub Auswahl_der_Grundfläche_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_der_Grundfläche_ToolStripMenuItem1.Click
        gb_Einstellungen.Text = "Grundfläche"
        Menue_deaktivieren()
        ' Re-ticks the surfaces stored in Auswahl from an earlier choice; boxes are never unticked
        ' here, so they keep any tick they already had.
        Auswahl_herstellen()
        CheckBox1.Text = "Rechteck"
        CheckBox3.Text = "Kreis"
        gb_Einstellungen.Visible = True
        CheckBox3.Focus()
        Me.AcceptButton = bn_Einstellung
    End Sub

    Private Sub Grundeinstellungen_1_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grundeinstellungen_1_ToolStripMenuItem.Click
        Grundeinstellungen()
    End Sub

    Sub Grundeinstellungen()                     'Grundeinstellungen ohne Menü
        Menue_deaktivieren()
        ' LW gets a fixed value for each menu state; this one belongs to the base-settings panel.
        LW = 53
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
        ' Weiter_mit_Spielereingabe calls this method only while Anfang_Spiel is True, so clearing
        ' it here makes later player rounds reopen the menu instead.
        Anfang_Spiel = False                    'muß auf False gesetzt werden, weil sonst Grundeinstellung als Bedingung immer erfüllt
    End Sub

    Private Sub bn_Einstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Einstellung.Click
        gb_Einstellungen.Visible = False
        lb_Info1.Visible = False
        lb_Info2.Visible = False
        ' Zaehler is the next free slot in Auswahl, starting at 1 because slot 0 holds the count.
        Zaehler = 1
        Einstellungen_PK()
        ' Both boxes ticked: Auswahl(1) = "Rechteck", Auswahl(2) = "Kreis", Zaehler ends at 3 and
        ' Ende = 2.
        Ende = Zaehler - 1
        If Ende = 0 Then    'kein Ankreuzen ist auch möglich zu Übungszwecken vom Lehrer
            CheckBox1.Checked = True    'Mathematiker fehlt sonst ohne Pyramide, also immer mindestens 1
            Auswahl(Zaehler) = "Rechteck"
            Ende = 1
        End If
        ' Auswahl(0) stores the number of entries, which Auswahl_herstellen later reads back as
        ' its loop bound.
        Auswahl(0) = Ende
        gb_Start.Visible = True
        Me.AcceptButton = bn_LSP_Start
    End Sub

    Private Sub bn_LSP_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_LSP_Start.Click
        gb_Start.Visible = False
        Menue_aktivieren()
        If rb_Start_ja.Checked Then         'Start LSP
            If Zeitgrenze Then
                zeitwahl()
            Else                                                   'ohne Zeitwahl
                Zeitgrenze = False
                Anzahl_Aufgaben = Aufgabenzahl
                Zum_Rechenblatt()
            End If
        Else
            ' Answering "nein" keeps the user at the menu and sets the choice back to "ja" for the
            ' next time the panel opens.
            rb_Start_ja.Checked = True
            rb_Start_nein.Checked = False
        End If
    End Sub

    Private Sub SpielerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpielerToolStripMenuItem1.Click
        ' Changing the players is blocked while worksheet printing is on, since printing only
        ' works with one player.
        If Arbeitsblatt_drucken Then
            MessageBox.Show("Bitte vorher 'Arbeitsblatt drucken' ausschalten!")
            Exit Sub
        End If
        restaurieren()
    End Sub

    Private Sub Anzahl_der_AufgabenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuStrip1.Enabled = False
        gb_Spieler.Visible = False
        gb_Anzahl_Aufgaben.Visible = True
        lb_Anzahl_Aufgaben.Visible = True
        nd_Anzahl_Aufgaben.Visible = True
        nd_Anzahl_Aufgaben.Select()
        bn_Anzahl_Aufgaben.Visible = True
        nd_Anzahl_Aufgaben.Focus()
        Me.AcceptButton = bn_Anzahl_Aufgaben
    End Sub

    Sub zeitwahl()
        Menue_deaktivieren()
        ' Musik gets the number 0 here, while other places assign False; both switch speech off.
        Musik = 0                                'weil zu leise für Spieler
        lb_Musik.Text = "Sprache: aus"
        lb_Zeitwahl.Visible = True
        Zeitgrenze = True
        nd_Zeitwahl.Visible = True
        bn_Zeitwahl.Visible = True
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = True
        nd_Zeitwahl.Focus()
        Me.AcceptButton = bn_Zeitwahl
    End Sub

    Private Sub bn_Spieler_ein_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spieler_ein.Click
        ' An empty name is rejected by putting the cursor back into the box; nothing is stored.
        If tb_SNamen.Text = "" Then
            tb_SNamen.Select()          'zurückspringen zum Ort des Geschehens, da leer
            Exit Sub
        End If
        Dim g As String = Anfangsbuchstabe_gross(tb_SNamen.Text)
        ' Column 0 of Spielerliste holds the name for the current player number, column 1 gets "m"
        ' or "w" from the picture clicked next.
        Spielerliste(S_Zaehler, 0) = g
        bn_Spieler_ein.Enabled = False
        tb_SNamen.Enabled = False
        ' The name box stays locked until a gender picture is clicked, so every player gets both
        ' entries in turn.
        mw_sichtbar()
    End Sub

    Function Anfangsbuchstabe_gross(ByVal N As String) As String
        Dim a As Char = N.Substring(0, 1)
        ' Only the first character is changed: a code above 96 is lowered by 32, so "anna" becomes
        ' "Anna" as 'a' (97) turns into 'A' (65); a name of one character leaves an empty
        ' remainder.
        If Asc(a) > 96 Then a = Chr(Asc(a) - 32)        'über 96 heisst kleiner Buchstabe
        N = a & N.Substring(1, Len(N) - 1)
        Return N
    End Function

    Private Sub pb_m_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m.Click
        Spielerliste(S_Zaehler, 1) = "m"
        Weiter_mit_Spielereingabe()
    End Sub

    Private Sub pb_w_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w.Click
        Spielerliste(S_Zaehler, 1) = "w"
        Weiter_mit_Spielereingabe()
    End Sub

    Private Sub Weiter_mit_Spielereingabe()
        mw_unsichtbar()
        tb_SNamen.Enabled = True
        ' Example with Spielerzahl = 2: after player 1 the counter moves to 2 and the name entry
        ' reopens; after player 2 the panel closes and the counter is set back to 1 for the next
        ' round.
        If S_Zaehler = Spielerzahl Then
            gb_Spieler.Visible = False
            unsichtbar1()
            S_Zaehler = 1
            Spielfiguren_laden()
            Mitspieler_anzeigen()
            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True
            lb_Pi.Enabled = True
            ' Only the first round after loading leads straight into the base settings; later
            ' rounds just give the menu back.
            If Anfang_Spiel Then
                Grundeinstellungen()
            Else
                Menue_aktivieren()
            End If
        Else
            bn_Spieler_ein.Enabled = True
            bn_Spieler_ein.Focus()
            S_Zaehler = S_Zaehler + 1
            lb_Professor.Text = "Professor " & S_Zaehler
            tb_SNamen.Text = ""
            tb_SNamen.Select()
            Me.AcceptButton = bn_Spieler_ein
        End If
    End Sub

    Sub mw_sichtbar()
        lb_mw.Visible = True
        pb_m.Visible = True
        pb_w.Visible = True
    End Sub

    Sub mw_unsichtbar()
        lb_mw.Visible = False
        pb_m.Visible = False
        pb_w.Visible = False
    End Sub

    Sub unsichtbar1()
        gb_Zeit.Visible = False
        lb_Spielerzahl.Visible = False
        lb_Professor.Visible = False
        tb_SNamen.Visible = False
        bn_Spieler_ein.Visible = False
    End Sub

    Private Sub bn_Anzahl_Aufgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Anzahl_Aufgaben.Click
        ' Both fields get the new value: Anzahl_Aufgaben is used for the running round, while
        ' Aufgabenzahl keeps the chosen count for later starts.
        Anzahl_Aufgaben = nd_Anzahl_Aufgaben.Value
        Aufgabenzahl = Anzahl_Aufgaben
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Anzahl_Aufgaben.Value = Anzahl_Aufgaben
        gb_Anzahl_Aufgaben.Visible = False
        MenuStrip1.Enabled = True
    End Sub

    Private Sub bn_Zeitwahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Zeitwahl.Click
        ' The chosen minutes go into Zeit, and the spinner goes back to 1 so the next time choice
        ' starts from 1 again.
        Zeit = nd_Zeitwahl.Value
        Menue_aktivieren()
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = False
        Zum_Rechenblatt()
    End Sub

    Private Sub bn_Spielerzahl_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl.Click
        gb_Spieler.BackgroundImage = Nothing
        ' AZ_Spieler keeps the player count as well, and the printing and test-mode handlers use
        ' it to check whether more than one player takes part.
        AZ_Spieler = nd_Zaehler.Value
        Spielerzahl = AZ_Spieler
        bn_Spielerzahl.Enabled = False
        Spieler_feststellen()
    End Sub

    Private Sub Spieler_feststellen()
        tb_SNamen.Text = ""                                     'für spätere Spieler, die holen neuen Namen
        S_Zaehler = 1
        Dim a, b As String
        ' Only the wording changes with the player count: singular text for one player, plural
        ' text otherwise.
        If Spielerzahl = 1 Then
            b = " Mathematiker der"
            a = " noch dazu lernen will.  Gib bitte dei-" & vbCr & " nen Namen ein:"
        Else
            b = " Mathematiker, die"
            a = " noch dazu lernen wollen. Gebt bitte" & vbCr & " euere Namen ein:"
        End If
        lb_Spielerzahl.Text = " OK, es gibt also " & Spielerzahl & b & vbCr & a
        lb_Spielerzahl.Visible = True
        lb_Professor.Text = "Professor " & S_Zaehler
        lb_Professor.Visible = True
        tb_SNamen.Visible = True
        bn_Spieler_ein.Enabled = True
        bn_Spieler_ein.Visible = True
        ' The player-count spinner stays locked while names are being entered, so Spielerzahl
        ' cannot change in the middle of the loop.
        nd_Zaehler.Enabled = False
        tb_SNamen.Select()
        Me.AcceptButton = bn_Spieler_ein
    End Sub


#End Region

#Region "Grundfläche (Rechteck, Kreis)"

    ''' <summary>
    ''' Fills Auswahl from slot Zaehler on in a fixed order, rectangle before circle, and leaves
    ''' Zaehler one past the last entry.
    ''' </summary>
    Sub Einstellungen_PK()
        If CheckBox1.Checked Then
            Auswahl(Zaehler) = "Rechteck"
            Zaehler = Zaehler + 1
        End If
        If CheckBox3.Checked Then
            Auswahl(Zaehler) = "Kreis"
            Zaehler = Zaehler + 1
        End If
    End Sub

    Sub Zeitwahl_weg()
        gb_Zeit.Visible = False
        lb_Zeitwahl.Visible = False
        nd_Zeitwahl.Visible = False
        bn_Zeitwahl.Visible = False
        nd_Zeitwahl.Value = 1
    End Sub
#End Region

#Region "Hilfe mit Checkboxen rückgängig machen..."

    Private Sub ÜberDasLernspielToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberDasLernspielToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info1.Visible = True
    End Sub

    Sub Checkboxen_zuruecksetzen()
        CheckBox1.Checked = False
        CheckBox3.Checked = False
    End Sub

    Private Sub bn_Alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Alle.Click
        CheckBox1.Checked = True
        CheckBox3.Checked = True
    End Sub

    Private Sub Zum_Rechenblatt()

        'Danach folgen die Berechnungen
        For k As Int16 = 1 To 3
            For j As Int16 = 1 To 100
                Druck(k, j) = ""
            Next
        Next

        ' This form only hides, so it stays in memory for the next round.
        Me.Hide()
        If Brettspiel Then
            Spielbrett.Show()
            Spielbrett.Text = "Berechnungen an Pyramide und Kegel, Würfelspiel"
        Else
            ' Closing before showing makes the default instance of the exercise form start anew
            ' instead of reusing its previous state.
            Rechenblatt_PK.Close()
            Rechenblatt_PK.Show()
        End If
        ' The title of the exercise form is set after either branch.
        Rechenblatt_PK.Text = "Geometrie/Grundlagen: Berechnungen an Pyramide und Kegel / Übungen"
    End Sub

#End Region

#Region "Produktberatung..."


    Private Sub WeitereProdukteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereProdukteToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info2.Visible = True
    End Sub

#End Region

#Region "Auswahl herstellen (Grundheinstellung La...w...g) "

    Sub Auswahl_herstellen()
        ' Auswahl(0) holds the number of stored surfaces, written by bn_Einstellung_Click; with a
        ' count of 0 the loop does not run.
        Dim lf As Int16 = Auswahl(0)
        For j As Int16 = 1 To lf
            Select Case Auswahl(j)
                Case "Rechteck"
                    CheckBox1.Checked = True
                Case "Kreis"
                    CheckBox3.Checked = True
            End Select
        Next
    End Sub

#End Region

#Region "Menupunkt Checkboxen löschen"

    Private Sub MathematischeEinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Checkboxen_zuruecksetzen()
    End Sub

#End Region

#Region "Menü Beenden"

    Private Sub BeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem1.Click
        ' After this form closes, control goes back to the start form.
        Me.Close()
        Form_Start.Show()
    End Sub

#End Region

#Region "Fenster Info-1 und Info-2 verschwinden lassen"

    Private Sub lb_Info1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info1.Click
        MenuStrip1.Enabled = True
        lb_Info1.Visible = False
    End Sub


    Private Sub lb_Info2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuStrip1.Enabled = True
        lb_Info2.Visible = False
    End Sub

    Private Sub lb_Info2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info2.Click
        lb_Info2.Visible = False
        MenuStrip1.Enabled = True
    End Sub

#End Region

#Region "LW: Soundzeiten von Txt-Datei einlesen"
    Public Sub Sound_und_Laenge_definieren()
        ' Slot 0 of each row holds a path relative to Pfad; slot 1 is filled by Soundzeiten_laden.
        Sound_und_Laenge(1, 0) = "/Sound/Richtig1.wav"           'Musik und Länge wird gebraucht, wenn richtig eingesessen wird, außer 1. Versuch
        Sound_und_Laenge(2, 0) = "/Sound/Richtig2.wav"
        Sound_und_Laenge(3, 0) = "/Sound/Richtig3.wav"
        Sound_und_Laenge(4, 0) = "/Sound/Richtig4.wav"
        Sound_und_Laenge(5, 0) = "/Sound/Richtig5.wav"
        Sound_und_Laenge(6, 0) = "/Sound/Richtig6.wav"
        Sound_und_Laenge(7, 0) = "/Sound/Richtig7.wav"
        Sound_und_Laenge(8, 0) = "/Sound/Richtig8.wav"
        Sound_und_Laenge(9, 0) = "/Sound/Richtig9.wav"
        Sound_und_Laenge(10, 0) = "/Sound/Richtig10.wav"
    End Sub

    Public Sub Soundzeiten_laden()
        Dim i As Int16
        Dim Laufvariable As Int16 = 4
        Dim Position As Int16 = 0
        Soundzeiten = System.IO.File.ReadAllText(Pfad & "/Sound/Soundzeiten.txt")
        For i = 1 To 10
            ' Reads 4 characters from each block of 5 in the file, so entry 1 comes from positions
            ' 0 to 3, entry 3 from 10 to 13 and entry 10 from 45 to 48; the file needs at least 49
            ' characters or Substring throws.
            Sound_und_Laenge(i, 1) = Soundzeiten.Substring(Position, Laufvariable)
            Position = Position + 5
        Next
        lb_Info1.Text = System.IO.File.ReadAllText(Pfad & "/Texte/PK_Info_1.txt")
        lb_Info2.Text = System.IO.File.ReadAllText(Pfad & "/Texte/PK_Info_2.txt")
    End Sub

#End Region

#Region "Level einstellen und Menüpunkt 'Testen'"

    Private Sub LevelEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelEinstellenToolStripMenuItem.Click
        Menue_deaktivieren()
        gb_Level.Visible = True
        nd_Level.Focus()
        Me.AcceptButton = bn_Level
    End Sub

    Private Sub bn_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Level.Click
        gb_Level.Visible = False
        Dim Zahl_Level As Int16 = nd_Level.Value
        ' The level spinner works in steps of 5 per task per minute, so a level of 10 gives 2 and
        ' the starting level of 5 gives 1.
        moegl_Aufgaben_Minute = Zahl_Level / 5
        nd_Level.Value = Zahl_Level
        Menue_aktivieren()
    End Sub

    Private Sub TestenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestenToolStripMenuItem.Click
        ' Test mode cannot be switched while the board game or worksheet printing is on.
        If Arbeitsblatt_drucken Or Brettspiel Then
            MessageBox.Show("Testmodus nur möglich bei ausgeschaltetem 'Würfelspiel' und ausgeschateter Funktion 'Arbeitsblatt drucken'!")
        Else
            ' The menu text holds the mode state: while it shows "Übungsmodus" a click switches to
            ' test mode with a time limit, no speech and the board game switched off and locked.
            If TestenToolStripMenuItem.Text = "Übungsmodus" Then
                TestenToolStripMenuItem.Text = "Testmodus"
                Zeitgrenze = True
                Musik = 0
                lb_Musik.Text = "Sprache: aus"
                rb_Sprache_nein.Checked = True
                rb_Sprache_nein.Checked = True
                gb_Brettspiel.Enabled = False
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
                rb_Brettspiel_nein.Checked = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            Else
                TestenToolStripMenuItem.Text = "Übungsmodus"
                ' Back in practice mode the time limit is cleared, and the board-game panel is
                ' only unlocked again when more than one player takes part.
                Zeitgrenze = 0
                If AZ_Spieler > 1 Then gb_Brettspiel.Enabled = True
            End If
        End If
    End Sub
#End Region

#Region "Aufgaben drucken"
    Private Sub AufgabenDruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenDruckenToolStripMenuItem.Click
        ' Worksheet printing requires a single player, the count stored by bn_Spielerzahl_Click.
        If AZ_Spieler > 1 Then
            MessageBox.Show("Arbeitsblatt drucken ist nur möglich bei einem Mitspieler!")
            Exit Sub
        End If
        ' The checked state of the menu item is the toggle: a ticked item is switched off here and
        ' the handler returns.
        If AufgabenDruckenToolStripMenuItem.Checked Then
            LW = 13
            Arbeitsblatt_drucken = False
            AufgabenDruckenToolStripMenuItem.Checked = False
            lb_Datei.Visible = False
            Loesung_drucken = False
            Exit Sub
        End If
        ' Switching printing on forces no time limit, no speech and practice mode, so it cannot
        ' run together with test mode.
        LW = 14
        AufgabenDruckenToolStripMenuItem.Checked = True
        Arbeitsblatt_drucken = True
        lb_Datei.Visible = True
        Zeitgrenze = False
        Musik = False
        lb_Musik.Text = "Sprache: nein"
        rb_Sprache_nein.Checked = True
        TestenToolStripMenuItem.Text = "Übungsmodus"

    End Sub


#End Region

#Region "Timer 1: Zeit bis zum Titelbild"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Bildzaehler runs from 1, as set on load, and picks the next numbered title picture.
        Dim Bild As Drawing.Image = Image.FromFile(Pfad & "/Bilder/KTH_Titel_Pyr_" & Bildzaehler & ".jpg")
        ' Disposing the picture shown so far frees the memory and file behind it before it is
        ' replaced; on the first tick this is the title picture loaded on form load.
        If pb_UA.BackgroundImage IsNot Nothing Then pb_UA.BackgroundImage.Dispose()
        pb_UA.BackgroundImage = Bild
        Bildzaehler = Bildzaehler + 1
        ' On the tick that loads picture 4 the counter reaches 5, so that picture is removed again
        ' in the same tick, the box is left empty and the timer stops.
        If Bildzaehler > 4 Then
            pb_UA.BackgroundImage = Nothing
            Bild.Dispose()
            Timer1.Enabled = False
        End If

    End Sub
#End Region

#Region "Timer 2: Beginn des Titelbildes und der Texteinspielung"
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Timer2 fires only once: it starts the picture sequence of Timer1 and switches itself
        ' off.
        Timer1.Enabled = True
        Timer2.Enabled = False
    End Sub
#End Region

#Region "Aufforderungen laden"

    Sub Aufforderungen_laden()                          'Texte bilden, bevor frei oder unfrei entschieden wird wegen Übergabe der Parameter an Screen
        ' Fills slots 1 to 7 from numbered text files; slot 0 is not used.
        For i_ As Int16 = 1 To 7
            Aufforderungen(i_) = System.IO.File.ReadAllText(Pfad & "/Texte/Aufforderung_" & i_ & ".txt")
        Next
    End Sub

#End Region

#Region "Bilder für Spieler laden"

    Sub Bilder_laden()
        ' Loads the eight numbered player pictures into slots 1 to 8.
        For i_ As Int16 = 1 To 8
            Bilder(i_) = Image.FromFile(Pfad & "/Bilder/sprechen_" & i_ & ".jpg")
        Next
    End Sub

#End Region

#Region "Texte für Auswertung laden"

    Sub Texte_laden()
        ' Reads the five evaluation texts into slots 1 to 5 of Text_Auswertung.
        For i As Int16 = 1 To 5
            Text_Auswertung(i) = System.IO.File.ReadAllText(Pfad & "/Texte/Auswertung_" & i & ".txt")
        Next
    End Sub

#End Region

End Class
