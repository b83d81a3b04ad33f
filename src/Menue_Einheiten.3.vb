' Runs the main menu of the unit-conversion exercises. On load it takes the base path from
' Form_Start, fills the sound table and its lengths, loads the info texts, resets all settings and
' starts a delayed title animation. Players are entered one at a time into Spielerliste: first the
' count, then a name, then a boy/girl picture. After that the basic-settings dialog or the menu is
' enabled. Checked unit categories go into Auswahl_Umrechnung with their count in slot 0, and Ende
' mirrors that count so starting is refused while it is 0. Starting goes through the time-limit
' dialog when Zeitgrenze is set, and otherwise opens the board game or the exercise sheet.
Imports System.IO
Partial Public Class Menue_Einheiten
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pfad must be set first, because the title image, the sound table and the info texts are all
    ''' loaded from paths built on it. Arbeitsblatt_drucken is cleared before Einstellungen runs, so
    ''' the board-game defaults are always applied at startup. Ende = 0 marks that no unit category
    ''' has been chosen yet. Timer2 only delays the start of the title animation in Timer1. The
    ''' summary labels stay disabled until the first round of player entry finishes in
    ''' Weiter_mit_Spielereingabe.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Pfad = Form_Start.Pfad


        pb_Einheiten.BackgroundImage = Image.FromFile(Pfad & "/Bilder/KTH_Titel_1.jpg")

        Sound_und_Laenge_definieren()

        Soundzeiten_laden()

        AZ_Spieler = 1

        Arbeitsblatt_drucken = False

        Zeitgrenze = False

        Zeit = 1
        gewaehlt = 1

        Einstellungen()

        Bildzaehler = 1

        moegl_Aufgaben_Minute = 4

        Ende = 0

        Timer2.Enabled = True
        Eigene_Wahl = True
        restaurieren()

        Menue_deaktivieren()

        LW = 1

        Anfang_Spiel = True
        lb_Wuerfelspiel.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_AZahl.Enabled = False


        gb_Spieler_Bild.Visible = True


    End Sub


    ''' <summary>
    ''' Resets the task count, random choice, difficulty, solution attempts and speech to their
    ''' defaults, keeping each flag, radio button and summary label in step. The board-game part is
    ''' skipped while worksheet printing is on, because printing mode keeps the board game switched
    ''' off and its controls disabled.
    ''' </summary>
    Sub Einstellungen()

        Anzahl_Aufgaben = 10
        Aufgabenzahl = 10
        nd_Aufgabenzahl.Value = 10
        lb_AZahl.Text = "Aufgabenzahl: 10"
        If Arbeitsblatt_drucken = False Then
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            gb_Brettspiel.Enabled = True
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
        End If

        Zufallswahl = False
        rb_zufall_nein.Checked = True

        Schwierigkeitsgrad = False
        rb_leicht.Checked = True
        lb_schwierig.Text = "Schwierigkeitsgrad: leicht"


        Aufgaben_wiederholen = True
        rb_3_Versuche.Checked = True
        lb_LoesungsV.Text = "Lösungsversuche: 3"


        rb_Sprache_nein.Checked = True
        lb_Musik.Text = "Sprache: nein"
        Musik = False

    End Sub


    ''' <summary>
    ''' Opens the unit-selection box. Auswahl_Umrechnung_herstellen first re-checks the boxes stored
    ''' from the previous confirmation. It only sets boxes to checked and never clears them, so
    ''' earlier choices carry over.
    ''' </summary>
    Private Sub Einheitenwahl_1_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Einheitenwahl_1_ToolStripMenuItem1.Click


        Menue_deaktivieren()
        Auswahl_Umrechnung_herstellen()

        gb_Einstellungen.Text = "Einheitenumrechnung"

        CheckBox1.Text = "Längeneinheiten"
        CheckBox2.Text = "Flächeneinheiten"
        CheckBox3.Text = "Volumeneinheiten"
        CheckBox4.Text = "Gewichtseinheiten (Masse)"
        CheckBox5.Text = "Zeiteinheiten"
        CheckBox4.Visible = True
        CheckBox5.Visible = True

        gb_Einstellungen.Visible = True

        CheckBox2.Focus()

        AcceptButton = bn_Einstellung

    End Sub


    ''' <summary>
    ''' Ende holds the number of chosen categories from bn_Einstellung_Click, so 0 means nothing has
    ''' been selected yet. With a time limit the time dialog starts the exercises after it is
    ''' confirmed. Without one, the task count is copied from Aufgabenzahl and the exercises start
    ''' at once.
    ''' </summary>
    Private Sub LernspielStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LernspielStartenToolStripMenuItem.Click
        If Ende = 0 Then
            MessageBox.Show("Du musst vor dem Start der Übungen mindestens eine Einheit auswählen. Klicke dazu vor dem Start der Übungen auf 'Auswahl der Einheiten'!")
        Else

            If Zeitgrenze = True Then
                zeitwahl()

            Else

                Zeitgrenze = False
                Anzahl_Aufgaben = Aufgabenzahl
                Zum_Rechenblatt_Umrechnung()
            End If
        End If

    End Sub

    Private Sub Grundeinstellungen_1_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grundeinstellungen_1_ToolStripMenuItem.Click

        Grundeinstellungen()
    End Sub

    ''' <summary>
    ''' Setting Anfang_Spiel to False means later player entries return straight to the menu instead
    ''' of opening this dialog again.
    ''' </summary>
    Sub Grundeinstellungen()

        Menue_deaktivieren()

        LW = 51

        gb_Grundeinstellungen.Visible = True

        AcceptButton = bn_Grundeinstellungen_OK

        Anfang_Spiel = False

    End Sub
    ''' <summary>
    ''' Zaehler starts at 1 so Einstellungen_Maßumrechnung fills the slots from 1 upward, leaving
    ''' slot 0 for the count. For example, with the length and volume boxes checked, slot 1 gets
    ''' "Längeneinheiten", slot 2 gets "Volumeneinheiten", Zaehler ends at 3, and Ende and slot 0
    ''' become 2.
    ''' </summary>
    Private Sub bn_Einstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Einstellung.Click

        gb_Einstellungen.Visible = False

        Zaehler = 1
        Einstellungen_Maßumrechnung()
        Ende = Zaehler - 1
        Auswahl_Umrechnung(0) = Ende

        gb_Start.Visible = True
        AcceptButton = bn_LSP_Start


    End Sub

    ''' <summary>
    ''' Choosing "no" only resets the radio buttons so that "yes" is preselected next time. In every
    ''' case the menu is enabled again when the handler finishes.
    ''' </summary>
    Private Sub bn_LSP_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_LSP_Start.Click


        gb_Start.Visible = False

        If rb_Start_ja.Checked = True Then

            If Zeitgrenze = True Then
                zeitwahl()


            Else
                Menue_aktivieren()

                Zeitgrenze = False

                Anzahl_Aufgaben = Aufgabenzahl
                Zum_Rechenblatt_Umrechnung()

            End If

        Else

            rb_Start_ja.Checked = True
            rb_Start_nein.Checked = False

        End If

        Menue_aktivieren()


    End Sub

    ''' <summary>
    ''' The player count can only be changed while worksheet printing is off, because printing only
    ''' works with a single player.
    ''' </summary>
    Private Sub Spielerzahl_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spielerzahl_ToolStripMenuItem.Click

        If Arbeitsblatt_drucken Then
            MessageBox.Show("Bitte vorher 'Arbeitsblatt drucken' ausschalten!")
        Else

            LW = 10
            restaurieren()


        End If

    End Sub

    ''' <summary>
    ''' A timed round forces speech off. The round itself starts only from bn_Zeitwahl_Click, after
    ''' the time has been chosen.
    ''' </summary>
    Sub zeitwahl()

        Menue_deaktivieren()

        rb_Sprache_nein.Checked = True
        Musik = False
        lb_Musik.Text = "Sprache: aus"


        lb_Zeitwahl.Visible = True
        Zeitgrenze = True
        nd_Zeitwahl.Visible = True
        bn_Zeitwahl.Visible = True
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = True
        nd_Zeitwahl.Focus()

        AcceptButton = bn_Zeitwahl

    End Sub


    ''' <summary>
    ''' An empty name just puts the focus back into the text box. Otherwise the name is stored with
    ''' a capital first letter in column 0 of the current player's row. Name entry stays locked
    ''' until the boy/girl picture is clicked.
    ''' </summary>
    Private Sub bn_Spieler_ein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spieler_ein.Click

        If tb_SNamen.Text = "" Then
            tb_SNamen.Select()
        Else

            Dim Zs As String

            Zs = Anfangsbuchstabe_gross(tb_SNamen.Text)

            Spielerliste(S_Zaehler, 0) = Zs
            bn_Spieler_ein.Enabled = False
            tb_SNamen.Enabled = False


            mw_sichtbar()

        End If

    End Sub

    ''' <summary>
    ''' Turns the first character into an upper-case letter by shifting its code down by 32 when the
    ''' code is above 96. For example, "anna" starts with code 97, which becomes 65, giving "Anna".
    ''' The caller only passes non-empty text, which Substring(0, 1) needs.
    ''' </summary>
    Function Anfangsbuchstabe_gross(ByVal N As String) As String

        Dim NN As Char
        NN = N.Substring(0, 1)

        If Asc(NN) > 96 Then
            NN = Chr(Asc(NN) - 32)
        End If

        N = NN & N.Substring(1, Len(N) - 1)

        Anfangsbuchstabe_gross = N

    End Function

    ''' <summary>
    ''' Column 1 of the player's row holds the gender code "m" or "w".
    ''' </summary>
    Private Sub pb_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m.Click

        Spielerliste(S_Zaehler, 1) = "m"
        Weiter_mit_Spielereingabe()


    End Sub

    Private Sub pb_w_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w.Click

        Spielerliste(S_Zaehler, 1) = "w"
        Weiter_mit_Spielereingabe()

    End Sub

    ''' <summary>
    ''' When S_Zaehler reaches Spielerzahl, every player has been entered. The entry controls are
    ''' hidden, the figures are loaded, the counter goes back to 1 and the summary labels are
    ''' enabled. Otherwise the counter moves to the next player and the name box is cleared for the
    ''' next entry.
    ''' </summary>
    Private Sub Weiter_mit_Spielereingabe()

        mw_unsichtbar()


        tb_SNamen.Enabled = True

        If S_Zaehler = Spielerzahl Then

            gb_Spieler.Visible = False

            MenuStrip1.Enabled = True


            unsichtbar1()

            Spielfiguren_laden()

            S_Zaehler = 1
            Mitspieler_anzeigen()

            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True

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
            AcceptButton = bn_Spieler_ein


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

    ''' <summary>
    ''' Zeit takes the chosen value before the exercise sheet opens. The control is then reset to 1
    ''' for the next use.
    ''' </summary>
    Private Sub bn_Zeitwahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Zeitwahl.Click

        Zeit = nd_Zeitwahl.Value

        Menue_aktivieren()
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = False
        Zum_Rechenblatt_Umrechnung()


    End Sub

    ''' <summary>
    ''' The chosen count is stored in both AZ_Spieler and Spielerzahl. The count control and its
    ''' button are locked until name entry begins.
    ''' </summary>
    Private Sub bn_Spielerzahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl.Click

        gb_Spieler.BackgroundImage = Nothing

        AZ_Spieler = nd_Zaehler.Value
        Spielerzahl = AZ_Spieler
        bn_Spielerzahl.Enabled = False

        Spieler_feststellen()

    End Sub
    ''' <summary>
    ''' The wording changes between singular and plural depending on the player count. Chr(13)
    ''' breaks the label text into separate lines.
    ''' </summary>
    Private Sub Spieler_feststellen()

        Dim s As String
        Dim s1 As String


        tb_SNamen.Text = ""
        S_Zaehler = 1

        If Spielerzahl = 1 Then
            s = " Mathematiker der"
            s1 = " noch dazu lernen will.  Gib bitte dei-" & Chr(13) & " nen Namen ein:"
        Else
            s = " Mathematiker, die"
            s1 = " noch dazu lernen wollen. Gebt bitte" & Chr(13) & " euere Namen ein:"
        End If


        lb_Spielerzahl.Text = " OK, es gibt also " & Spielerzahl & s & Chr(13) & s1
        lb_Spielerzahl.Visible = True
        lb_Professor.Text = "Professor " & S_Zaehler
        lb_Professor.Visible = True
        tb_SNamen.Visible = True
        bn_Spieler_ein.Enabled = True
        bn_Spieler_ein.Visible = True
        tb_SNamen.Select()
        nd_Zaehler.Enabled = False




        AcceptButton = bn_Spieler_ein


    End Sub

    ''' <summary>
    ''' Each checked box adds its category name at the current Zaehler position and then advances
    ''' Zaehler. The order is always length, area, volume, weight, time, and unchecked categories
    ''' leave no gap.
    ''' </summary>
    Sub Einstellungen_Maßumrechnung()

        If CheckBox1.Checked = True Then
            Auswahl_Umrechnung(Zaehler) = "Längeneinheiten"
            Zaehler = Zaehler + 1
        End If
        If CheckBox2.Checked = True Then
            Auswahl_Umrechnung(Zaehler) = "Flächeneinheiten"
            Zaehler = Zaehler + 1
        End If

        If CheckBox3.Checked = True Then
            Auswahl_Umrechnung(Zaehler) = "Volumeneinheiten"
            Zaehler = Zaehler + 1
        End If

        If CheckBox4.Checked = True Then
            Auswahl_Umrechnung(Zaehler) = "Gewichtseinheiten"
            Zaehler = Zaehler + 1
        End If

        If CheckBox5.Checked = True Then
            Auswahl_Umrechnung(Zaehler) = "Zeiteinheiten"
            Zaehler = Zaehler + 1
        End If

    End Sub

    Sub Zeitwahl_weg()

        gb_Zeit.Visible = False
        nd_Zeitwahl.Value = 1

    End Sub


    Sub unsichtbar1()

        lb_Spielerzahl.Visible = False
        lb_Professor.Visible = False
        tb_SNamen.Visible = False
        bn_Spieler_ein.Visible = False
    End Sub

    Private Sub LSP_Info_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LSP_Info_ToolStripMenuItem.Click

        MenuStrip1.Enabled = False
        lb_Info1.Visible = True

    End Sub

    Private Sub bn_Alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Alle.Click

        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True

    End Sub


    ''' <summary>
    ''' Clears all print slots from (1,1) to (5,100) before any exercises are generated. Then it
    ''' hides the menu and opens either the board game or the exercise sheet. The sheet is closed
    ''' before it is shown, so the form's default instance is recreated and starts fresh.
    ''' </summary>
    Sub Zum_Rechenblatt_Umrechnung()
        Dim i As Int16
        Dim j As Int16


        For i = 1 To 5
            For j = 1 To 100
                Druck(i, j) = ""
            Next
        Next


        Menue_aktivieren()
        Me.Hide()

        If Brettspiel = True Then

            Spielbrett.Show()
            Spielbrett.Text = "Einheitenumrechnung, Würfelspiel"

        Else

            Rechenblatt_Einheiten.Close()
            Rechenblatt_Einheiten.Show()


        End If

        Rechenblatt_Einheiten.Text = "Mathematik/Grundlagen: Einheitenumrechnung / Übungen"

    End Sub

    Private Sub Produkt_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Produkt_ToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info2.Visible = True

    End Sub
    ''' <summary>
    ''' Slot 0 holds the count of stored entries, so the loop reads slots 1 to that count and checks
    ''' the matching box. With a count of 0 the loop does nothing.
    ''' </summary>
    Sub Auswahl_Umrechnung_herstellen()

        Dim Endez As Int16
        Dim i As Int16
        Dim Ppz As String

        Endez = Auswahl_Umrechnung(0)

        For i = 1 To Endez


            Ppz = Auswahl_Umrechnung(i)

            Select Case Ppz

                Case "Längeneinheiten"
                    CheckBox1.Checked = True
                Case "Flächeneinheiten"
                    CheckBox2.Checked = True
                Case "Volumeneinheiten"
                    CheckBox3.Checked = True
                Case "Gewichtseinheiten"
                    CheckBox4.Checked = True
                Case "Zeiteinheiten"
                    CheckBox5.Checked = True


            End Select


        Next


    End Sub

    ''' <summary>
    ''' Closing the menu returns control to the start form.
    ''' </summary>
    Private Sub Ende_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ende_ToolStripMenuItem.Click
        Me.Close()
        Form_Start.Show()
    End Sub

    ''' <summary>
    ''' The info labels act like simple modal panels. The menu stays disabled while a label is
    ''' showing, and clicking the label closes it again.
    ''' </summary>
    Private Sub lb_Info1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info1.Click
        MenuStrip1.Enabled = True
        lb_Info1.Visible = False
    End Sub

    Private Sub lb_Info2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info2.Click
        MenuStrip1.Enabled = True
        lb_Info2.Visible = False

    End Sub

    Private Sub LevelEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelEinstellenToolStripMenuItem.Click

        Menue_deaktivieren()
        gb_Level.Visible = True
        nd_Level.Focus()
        AcceptButton = bn_Level


    End Sub

    ''' <summary>
    ''' The level is turned into possible tasks per minute by dividing by 5. For example, a level of
    ''' 20 gives 4, which is also the value set on load.
    ''' </summary>
    Private Sub bn_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Level.Click
        Dim Lev As Int16

        gb_Level.Visible = False
        Lev = nd_Level.Value
        moegl_Aufgaben_Minute = Lev / 5
        nd_Level.Value = Lev
        Menue_aktivieren()

    End Sub

    ''' <summary>
    ''' Fills column 0 of rows 1 to 10 with sound paths relative to Pfad. Column 1 is filled by
    ''' Soundzeiten_laden.
    ''' </summary>
    Sub Sound_und_Laenge_definieren()

        Sound_und_Laenge(1, 0) = "/Sound/Richtig1.wav"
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


    ''' <summary>
    ''' Reads ten fields of 4 characters each, starting 5 characters apart (offsets 0, 5, ..., 45).
    ''' This matches one separator character between fields, so the file needs at least 49
    ''' characters. Field n becomes the length entry for sound n.
    ''' </summary>
    Sub Soundzeiten_laden()

        Dim Startzeit As Int16
        Dim Zaehlen As Int16
        Dim Laenge As Int16

        Laenge = 4
        Startzeit = 0


        Soundzeiten = File.ReadAllText(Pfad & "/Sound/Soundzeiten.txt")

        For Zaehlen = 1 To 10

            Sound_und_Laenge(Zaehlen, 1) = Soundzeiten.Substring(Startzeit, Laenge)
            Startzeit = Startzeit + 5

        Next


        lb_Info1.Text = File.ReadAllText(Pfad & "/Texte/Einheiten_Info_1.txt")
        lb_Info2.Text = File.ReadAllText(Pfad & "/Texte/Einheiten_Info_2.txt")


    End Sub


    ''' <summary>
    ''' The menu text shows the current mode. Switching to test mode sets the time limit, turns
    ''' speech off and turns the board game off. Switching back clears the time limit, and the board
    ''' game is only allowed again when there is more than one player.
    ''' </summary>
    Private Sub TestenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestenToolStripMenuItem.Click


        If Arbeitsblatt_drucken Or Brettspiel = True Then

            MessageBox.Show("Testmodus nur möglich bei ausgeschaltetem 'Würfelspiel' und ausgeschateter Funktion 'Arbeitsblatt drucken'!")

        Else

            If TestenToolStripMenuItem.Text = "Übungsmodus" Then

                TestenToolStripMenuItem.Text = "Testmodus"


                Zeitgrenze = True


                Musik = False
                lb_Musik.Text = "Sprache: aus"

                rb_Sprache_nein.Checked = True

                rb_Sprache_nein.Checked = True

                gb_Brettspiel.Enabled = False
                Brettspiel = False
                rb_Brettspiel_nein.Checked = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")

            Else

                TestenToolStripMenuItem.Text = "Übungsmodus"
                Zeitgrenze = False
                If AZ_Spieler > 1 Then
                    gb_Brettspiel.Enabled = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each tick shows the next title picture and disposes the one it replaces, so the first tick
    ''' also frees the image set on load. In the tick that moves Bildzaehler past 4, the picture box
    ''' is emptied and the timer stops.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim bild As Image
        bild = Image.FromFile(Pfad & "/Bilder/KTH_Titel_Maß_" & Bildzaehler & ".jpg")
        If pb_Einheiten.BackgroundImage IsNot Nothing Then pb_Einheiten.BackgroundImage.Dispose()
        pb_Einheiten.BackgroundImage = bild
        Bildzaehler = Bildzaehler + 1

        If Bildzaehler > 4 Then

            pb_Einheiten.BackgroundImage = Nothing
            bild.Dispose()
            Timer1.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' A one-shot delay: the first tick hands over to Timer1 and switches itself off.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer1.Enabled = True
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Printing is only for a single player. The checked state toggles the mode. Turning printing
    ''' on also forces off the time limit, speech, test mode and the board game, and locks their
    ''' controls until printing is turned off again.
    ''' </summary>
    Private Sub AufgabenDruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenDruckenToolStripMenuItem1.Click


        If AZ_Spieler > 1 Then

            MessageBox.Show("Arbeitsblatt drucken ist nur möglich bei einem Mitspieler!")

        Else


            If AufgabenDruckenToolStripMenuItem1.Checked = True Then
                LW = 11


                AufgabenDruckenToolStripMenuItem1.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False

                gb_Brettspiel.Enabled = True

                TestenToolStripMenuItem.Enabled = True

            Else

                LW = 14


                AufgabenDruckenToolStripMenuItem1.Checked = True
                Arbeitsblatt_drucken = True
                lb_Datei.Visible = True
                Zeitgrenze = False

                Musik = False
                lb_Musik.Text = "Sprache: nein"

                rb_Sprache_nein.Checked = True

                Zeitgrenze = False


                TestenToolStripMenuItem.Text = "Übungsmodus"
                TestenToolStripMenuItem.Enabled = False

                gb_Brettspiel.Enabled = False

                rb_Brettspiel_nein.Checked = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")


            End If

        End If

    End Sub

End Class
