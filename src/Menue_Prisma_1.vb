' Runs the start menu of the prism exercises: on load it reads texts, pictures and sound timings
' from folders under Pfad, fills in default settings and plays a short title slideshow. It then
' walks the user through entering players, choosing base shapes (rectangle, triangle, circle) and
' options such as time limit, test mode, worksheet printing and task count. The chosen values go
' into shared fields such as Auswahl, Zeitgrenze, Anzahl_Aufgaben and Spielerliste.
' Zum_Rechenblatt then hides this menu and opens either Spielbrett or Rechenblatt_Prisma. Most
' dialogs are group boxes that disable the menu while shown and re-enable it from their OK
' handler.
Imports VB = Microsoft.VisualBasic
Imports System.Media
Imports System.IO


Partial Public Class Menue_Prisma

    Inherits System.Windows.Forms.Form


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pfad must be copied from the start form first, because every file load below builds its
        ' path from it and fails without it.
        Pfad = Form_Start.Pfad
        pb_UA.BackgroundImage = Image.FromFile(Pfad + "/Bilder/KTH_Titel_1.jpg")   'UA = Übungsaufgaben
        Aufforderungen_laden()
        Bilder_laden()
        Texte_laden()
        ' Fills only column 0 (sound paths) of Sound_und_Laenge. Soundzeiten_laden fills column 1
        ' with the matching durations.
        Sound_und_Laenge_definieren()   ' Bezeichnung der Soundateien und der Bilder mit den Unbekannten
        Soundzeiten_laden()
        gewaehlt = 1
        ' Auswahl(0) holds the number of chosen base shapes and Auswahl(1..) their names, so 0
        ' here means nothing is chosen yet.
        Auswahl(1) = ""
        Auswahl(0) = 0
        ' Ende = 0 is the "no base shape chosen" state that LernspielStarten checks before
        ' allowing a start.
        Ende = 0
        Zeitgrenze = False
        Zeit = 1   ' Defaultzeit jedes Spielers beim Spielen
        AZ_Spieler = 1   ' Ein Spieler ist voreingestellt
        moegl_Aufgaben_Minute = 1
        ' The level spinner shows five times the tasks-per-minute value; bn_Level_Click divides by
        ' 5 to get it back (1 gives 5).
        nd_Level.Value = 5 * moegl_Aufgaben_Minute
        Einstellungen()
        Bildzaehler = 1
        ' Timer2 is a one-shot delay: its first tick starts Timer1, which runs the title picture
        ' sequence.
        Timer2.Enabled = True
        Eigene_Wahl = True
        restaurieren()  ' Gb Spieler wird aufgerufen
        Menue_deaktivieren()
        LW = 1
        ' These summary labels stay disabled until player entry is finished in
        ' Weiter_mit_Spielereingabe.
        lb_Wuerfelspiel.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_AZahl.Enabled = False
        lb_Pi.Enabled = False
        Anfang_Spiel = True
        gb_Spieler_Bild.Visible = True

    End Sub

    ''' <summary>
    ''' Resets every menu option to its default and mirrors each value in its radio button and
    ''' summary label, so the fields and the display agree.
    ''' </summary>
    Sub Einstellungen()
        ' Einstellungen des Menues
        Anzahl_Aufgaben = 10
        Aufgabenzahl = Anzahl_Aufgaben
        nd_Aufgabenzahl.Value = 10
        lb_AZahl.Text = "Aufgabenzahl: 10"
        ' While worksheet printing is on, the board game setting is left alone, because printing
        ' requires the board game off and keeps its group disabled.
        If Not Arbeitsblatt_drucken Then
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad + "/Bilder/Kein_Wuerfelspiel.jpg")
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
        'Kreiszahl
        Kennung_pi = 1
        pi = 3
        rb_Pi_3.Checked = True
        lb_Pi.Text = "p = 3"
        'LösungsVersuche:
        Aufgaben_wiederholen = True
        rb_3_Versuche.Checked = True
        lb_LoesungsV.Text = "Lösungsversuche: 3"
        'Sprache
        rb_Sprache_nein.Checked = True
        lb_Musik.Text = "Sprache: nein"
        Musik = False

    End Sub

    Private Sub LernspielStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LernspielStartenToolStripMenuItem.Click
        ' Ende stays 0 until bn_Einstellung_Click has stored at least one base shape.
        If Ende = 0 Then
            MessageBox.Show("Du musst vor dem Starten der Übungen mindestens eine Grundfläche des Prismas (Rechteck, Dreieck, Kreis) auswählen! Klicke dazu auf 'Auswahl der Grundfläche'!")
        ElseIf Zeitgrenze Then
            zeitwahl()
        Else
            Zeitgrenze = False
            ' Aufgabenzahl is the remembered task count; it is copied back because Anzahl_Aufgaben
            ' may have been changed by a previous run.
            Anzahl_Aufgaben = Aufgabenzahl
            Zum_Rechenblatt()
        End If
    End Sub

    Private Sub Auswahl_der_Grundflaeche_StripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_der_Grundflaeche_ToolStripMenuItem1.Click
        Menue_deaktivieren()
        gb_Einstellungen.Text = "Grundfläche"
        ' Ticks the boxes for the shapes already stored in Auswahl, so reopening the dialog shows
        ' the previous choice.
        Auswahl_herstellen()
        CheckBox1.Text = "Rechteck"
        CheckBox2.Text = "Dreieck"
        CheckBox3.Text = "Kreis"
        gb_Einstellungen.Visible = True
        CheckBox2.Focus()
        Me.AcceptButton = Me.bn_Einstellung
    End Sub

    Private Sub Grundeinstellungen_1_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grundeinstellungen_1_ToolStripMenuItem.Click
        Menue_deaktivieren()
        LW = 52
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = Me.bn_Grundeinstellungen_OK
    End Sub

    Private Sub bn_Einstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Einstellung.Click
        gb_Einstellungen.Visible = False
        lb_Info1.Visible = False
        lb_Info2.Visible = False
        ' Übernahme der Wahl
        Zaehler = 1
        Einstellungen_Prisma()
        ' Zaehler ends one past the last stored shape, so this is the count. For example, with
        ' Dreieck and Kreis ticked, Auswahl(1) = "Dreieck", Auswahl(2) = "Kreis", Zaehler = 3 and
        ' Ende = 2.
        Ende = Zaehler - 1
        ' If no box was ticked, Rechteck is forced as the single shape, so a start is always
        ' possible after this dialog.
        If Ende = 0 Then
            CheckBox1.Checked = True
            Auswahl(Zaehler) = "Rechteck"
            Ende = 1
        End If
        ' Stores the count in slot 0. Old names beyond it remain in the array but are ignored,
        ' because Auswahl_herstellen only loops up to this count.
        Auswahl(0) = Ende
        gb_Start.Visible = True
        Me.AcceptButton = Me.bn_LSP_Start
    End Sub

    Private Sub bn_LSP_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_LSP_Start.Click
        gb_Start.Visible = False
        If rb_Start_ja.Checked Then
            If Zeitgrenze = True Then
                zeitwahl()
            Else    ' = Standardwahl 1 Minute
                Zeitgrenze = False
                Anzahl_Aufgaben = Aufgabenzahl
                Menue_aktivieren()
                Zum_Rechenblatt()
            End If
        Else
            ' Choosing "no" just resets the radio buttons to "yes" for the next time; the menu is
            ' reactivated below in either case.
            rb_Start_ja.Checked = True
            rb_Start_nein.Checked = False
        End If
        Menue_aktivieren()
    End Sub

    Private Sub SpielerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpielerToolStripMenuItem.Click
        If Arbeitsblatt_drucken Then
            MessageBox.Show("Bitte vorher 'Arbeitsblatt drucken' ausschalten!")
            Exit Sub
        End If
        ' LW is set to a numeric code before restaurieren runs; the same variable receives other
        ' codes elsewhere in this form.
        LW = 10
        restaurieren()
    End Sub


    Sub zeitwahl()
        Menue_deaktivieren()
        ' A timed run turns speech off, and the label is updated to match.
        Musik = False
        lb_Musik.Text = "Sprache: aus"
        Zeitgrenze = True
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = True
        nd_Zeitwahl.Focus()
        AcceptButton = bn_Zeitwahl
    End Sub

    Private Sub bn_Spieler_ein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spieler_ein.Click
        ' An empty name only puts the focus back into the text box; nothing is stored and the
        ' counter does not move.
        If tb_SNamen.Text = "" Then
            tb_SNamen.Select()
        Else
            Dim n1 As String
            n1 = Anfangsbuchstabe_gross(tb_SNamen.Text)
            ' Column 0 of the current player's row holds the name; pb_m or pb_w later fills column
            ' 1 with the gender.
            Spielerliste(S_Zaehler, 0) = n1
            bn_Spieler_ein.Enabled = False
            tb_SNamen.Enabled = False
            ' Shows the gender pictures. Their click handlers advance to the next player, so the
            ' name button stays disabled until then.
            mw_sichtbar()
        End If
    End Sub

    ''' <summary>
    ''' Capitalises the first character by subtracting 32 from its character code when the code is
    ''' at least that of "a". For example, "anna" starts with 97, which becomes 65, giving "Anna";
    ''' "Anna" is left unchanged. The caller only passes non-empty text, because Substring(0, 1)
    ''' fails on an empty string.
    ''' </summary>
    Function Anfangsbuchstabe_gross(ByVal N As String) As String
        Dim A1 As Char
        A1 = N.Substring(0, 1)
        If Asc(A1) > Asc("a") - 1 Then
            A1 = Chr(Asc(A1) - 32)
        End If
        ' Len(N) - 1 keeps the remainder; a one-letter name gives an empty remainder, so "b"
        ' becomes "B".
        N = A1 & N.Substring(1, Len(N) - 1)
        Anfangsbuchstabe_gross = N
    End Function

    Private Sub pb_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m.Click
        Spielerliste(S_Zaehler, 1) = "m"
        Weiter_mit_Spielereingabe()
    End Sub

    Private Sub pb_w_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w.Click
        Spielerliste(S_Zaehler, 1) = "w"
        Weiter_mit_Spielereingabe()
    End Sub

    Private Sub Weiter_mit_Spielereingabe()
        mw_unsichtbar()
        ' The last player is done once the counter equals the chosen player count. The counter is
        ' then reset to 1 so later code starts with the first player.
        If S_Zaehler = Spielerzahl Then    ' und Namenübergabe
            gb_Spieler.Visible = False
            Unsichtbar_1()
            S_Zaehler = 1
            Spielfiguren_laden()
            Mitspieler_anzeigen()
            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True
            lb_Pi.Enabled = True
            ' On the first run the basic settings dialog follows player entry; later runs return
            ' straight to the menu.
            If Anfang_Spiel Then
                Grundeinstellungen()
            Else
                Menue_aktivieren()
            End If
        Else
            tb_SNamen.Enabled = True
            bn_Spieler_ein.Enabled = True
            bn_Spieler_ein.Focus()
            ' Otherwise the form prepares entry for the next player and shows that player's
            ' number.
            S_Zaehler += 1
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

    Private Sub bn_Anzahl_Aufgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Anzahl_Aufgaben.Click
        ' Anzahl_Aufgaben and Aufgabenzahl both receive the value. The start handlers copy
        ' Aufgabenzahl back into Anzahl_Aufgaben before every run.
        Anzahl_Aufgaben = nd_Anzahl_Aufgaben.Value
        Aufgabenzahl = Anzahl_Aufgaben
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Anzahl_Aufgaben.Value = Aufgabenzahl
        Menue_aktivieren()
        gb_Anzahl_Aufgaben.Visible = False
    End Sub

    Private Sub bn_Zeitwahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Zeitwahl.Click
        ' The chosen minutes are kept in Zeit, and the spinner is reset to 1 for the next time the
        ' dialog opens.
        Zeit = nd_Zeitwahl.Value
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = False
        Menue_aktivieren()
        Zum_Rechenblatt()
    End Sub

    Private Sub bn_Spielerzahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl.Click
        AZ_Spieler = nd_Zaehler.Value
        Spielerzahl = AZ_Spieler
        ' The count spinner and button are locked so the player count cannot change while names
        ' are being entered.
        bn_Spielerzahl.Enabled = False
        gb_Spieler.BackgroundImage = Nothing
        tb_SNamen.Enabled = True
        tb_SNamen.Select()
        nd_Zaehler.Enabled = False

        Spieler_feststellen()
    End Sub

    Private Sub Spieler_feststellen()
        ' Inhalte übergeben
        tb_SNamen.Text = ""
        S_Zaehler = 1
        Dim e1, n1 As String
        ' Picks singular or plural wording; Chr(13) splits the prompt over two lines in the label.
        If Spielerzahl = 1 Then
            n1 = " Mathematiker der"
            e1 = " noch dazu lernen will.  Gib bitte dei-" & _
                Chr(13) & " nen Namen ein:"
        Else
            n1 = " Mathematiker, die"
            e1 = " noch dazu lernen wollen. Gebt bitte" _
                       & Chr(13) & " euere Namen ein:"
        End If
        lb_Spielerzahl.Text = " OK, es gibt also " & Spielerzahl & n1 & Chr(13) & e1
        lb_Spielerzahl.Visible = True
        lb_Professor.Text = "Professor " & S_Zaehler
        lb_Professor.Visible = True
        tb_SNamen.Visible = True
        bn_Spieler_ein.Visible = True
        bn_Spieler_ein.Enabled = True
        tb_SNamen.Select()
        Me.AcceptButton = Me.bn_Spieler_ein
    End Sub

    ''' <summary>
    ''' Appends the name of each ticked shape at Auswahl(Zaehler) in the fixed order rectangle,
    ''' triangle, circle. The caller must set Zaehler first.
    ''' </summary>
    Sub Einstellungen_Prisma()
        If CheckBox1.Checked Then
            Auswahl(Zaehler) = "Rechteck"
            Zaehler = Zaehler + 1
        End If
        If CheckBox2.Checked Then
            Auswahl(Zaehler) = "Dreieck"
            Zaehler = Zaehler + 1
        End If
        If CheckBox3.Checked Then
            Auswahl(Zaehler) = "Kreis"
            Zaehler = Zaehler + 1
        End If
    End Sub

    Sub Zeitwahl_weg()
        gb_Zeit.Visible = False
        nd_Zeitwahl.Value = 1
    End Sub

    Private Sub Unsichtbar_1()
        lb_Spielerzahl.Visible = False
        lb_Professor.Visible = False
        tb_SNamen.Visible = False
        bn_Spieler_ein.Visible = False
    End Sub


    Private Sub ÜberDasLernspielToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberDasLernspielToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info1.Visible = True
    End Sub

    Sub Checkboxen_zuruecksetzen()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
    End Sub

    Private Sub bn_Alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Alle.Click
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
    End Sub

    Private Sub Zum_Rechenblatt()
        ' Rows 1 to 3 and columns 1 to 100 of Druck are emptied, so a new run starts without print
        ' entries from the previous run.
        Dim Z_Druck, S_Druck As Int16
        For Z_Druck = 1 To 3
            For S_Druck = 1 To 100
                Druck(Z_Druck, S_Druck) = ""
            Next S_Druck
        Next Z_Druck
        Me.Hide()
        If Brettspiel Then
            Spielbrett.Show()
            Spielbrett.Text = "Berechnungen an Prismen, Würfelspiel"
        Else
            ' Closing before showing means the sheet does not simply reappear in the state left by
            ' a previous run.
            Rechenblatt_Prisma.Close()
            Rechenblatt_Prisma.Show()
        End If
        Rechenblatt_Prisma.Text = "Geometrie/Grundlagen: Berechnungen an Prismen / Übungen"

    End Sub

    Private Sub WeitereProdukteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereProdukteToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info2.Visible = True
    End Sub

    ''' <summary>
    ''' Only ticks boxes and never unticks them; Checkboxen_zuruecksetzen clears them. With
    ''' Auswahl(0) = 0 the loop does not run.
    ''' </summary>
    Sub Auswahl_herstellen()
        Dim l, f As Int16
        l = Auswahl(0)
        For f = 1 To l
            Select Case Auswahl(f)
                Case "Rechteck"
                    CheckBox1.Checked = True
                Case "Dreieck"
                    CheckBox2.Checked = True
                Case "Kreis"
                    CheckBox3.Checked = True
            End Select
        Next f
    End Sub

    Private Sub MathematischeEinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Checkboxen_zuruecksetzen()
    End Sub

    Private Sub BeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem1.Click
        ' Closes this menu and shows the start form again.
        Close()
        Form_Start.Show()
    End Sub

    Private Sub lb_Info1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info1.Click
        MenuStrip1.Enabled = True
        lb_Info1.Visible = False
    End Sub

    Private Sub lb_Info2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Info2.Click
        MenuStrip1.Enabled = True
        lb_Info2.Visible = False
    End Sub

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

    Sub Soundzeiten_laden()
        Dim Z, ZZ, K100 As Int16
        ZZ = 4
        Z = 0
        ' The file is read as fixed-width fields: four characters from offsets 0, 5, 10 and so on
        ' up to 45, so each value is followed by one separator character. The ten values need at
        ' least 49 characters, or Substring throws.
        Soundzeiten = File.ReadAllText(Pfad + "/Sound/Soundzeiten.txt")
        For K100 = 1 To 10
            Sound_und_Laenge(K100, 1) = Soundzeiten.Substring(Z, ZZ)
            Z = Z + 5
        Next K100
        lb_Info1.Text = File.ReadAllText(Pfad + "/Texte/Prisma_Info_1.txt")
        lb_Info2.Text = File.ReadAllText(Pfad + "/Texte/Prisma_Info_2.txt")
    End Sub

    Private Sub LevelEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelEinstellenToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        gb_Level.Visible = True
        nd_Level.Focus()
        AcceptButton = bn_Level
    End Sub

    Private Sub bn_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Level.Click
        Dim eingabe As Int16
        eingabe = nd_Level.Value
        ' Reverses the factor 5 used in Form1_Load; an input of 10 gives 2 tasks per minute.
        moegl_Aufgaben_Minute = eingabe / 5
        nd_Level.Value = eingabe
        gb_Level.Visible = False
        MenuStrip1.Enabled = True
    End Sub

    Private Sub TestenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestenToolStripMenuItem.Click
        ' The test mode is refused while printing or the board game is active, and the handler
        ' ends without changing anything.
        If Arbeitsblatt_drucken Or Brettspiel Then
            MessageBox.Show("Testmodus nur möglich bei ausgeschaltetem 'Würfelspiel' und ausgeschateter Funktion 'Arbeitsblatt drucken'!")
            Exit Sub
        End If
        ' The menu item's caption doubles as the mode flag. It shows the mode that a click will
        ' switch to, so "Übungsmodus" means the test mode is currently off.
        If TestenToolStripMenuItem.Text = "Übungsmodus" Then
            TestenToolStripMenuItem.Text = "Testmodus"
            ' The test mode always runs with a time limit, no speech and no board game, and the
            ' board game group is locked.
            Zeitgrenze = True
            Musik = False
            lb_Musik.Text = "Sprache: aus"
            rb_Sprache_nein.Checked = True
            gb_Brettspiel.Enabled = False
            Brettspiel = False
            rb_Brettspiel_nein.Checked = True
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad + "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            TestenToolStripMenuItem.Text = "Übungsmodus"
            Zeitgrenze = False
            ' The board game group is unlocked again only when there is more than one player.
            If AZ_Spieler > 1 Then
                gb_Brettspiel.Enabled = True
            End If
        End If

    End Sub

    Private Sub AufgabenDruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenDruckenToolStripMenuItem.Click
        ' Worksheet printing is allowed only for a single player; otherwise the handler ends
        ' without changing anything.
        If AZ_Spieler > 1 Then
            MessageBox.Show("Arbeitsblatt drucken ist nur möglich bei einem Mitspieler!")
            Exit Sub
        End If
        ' The checked state of the menu item is the toggle; Arbeitsblatt_drucken follows it.
        If AufgabenDruckenToolStripMenuItem.Checked Then
            AufgabenDruckenToolStripMenuItem.Checked = False
            Arbeitsblatt_drucken = False
            lb_Datei.Visible = False
            gb_Brettspiel.Enabled = True
            Loesung_drucken = False
            LW = 12 ' SC_Eingabekoordinaten
        Else
            AufgabenDruckenToolStripMenuItem.Checked = True
            ' Printing switches off the time limit, speech, test mode and board game, because
            ' Einstellungen and TestenToolStripMenuItem_Click check this flag.
            Arbeitsblatt_drucken = True
            lb_Datei.Visible = True
            Zeitgrenze = False
            Musik = False
            lb_Musik.Text = "Sprache: nein"
            rb_Sprache_nein.Checked = True
            TestenToolStripMenuItem.Text = "Übungsmodus"
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad + "/Bilder/Kein_Wuerfelspiel.jpg")
            LW = 14 ' Druckeinstellungen
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Titelbild As Image
        Titelbild = Image.FromFile(Pfad + "/Bilder/KTH_Titel_Pr_" & Bildzaehler & ".jpg")
        ' The previous background picture is disposed before being replaced, so each file handle
        ' from Image.FromFile is released.
        If pb_UA.BackgroundImage IsNot Nothing Then pb_UA.BackgroundImage.Dispose()
        pb_UA.BackgroundImage = Titelbild
        Bildzaehler = Bildzaehler + 1
        ' When the counter passes 4, the picture box is emptied, the last picture is disposed and
        ' the timer stops, so the sequence runs only once.
        If Bildzaehler > 4 Then
            pb_UA.BackgroundImage = Nothing
            Titelbild.Dispose()
            Timer1.Enabled = False
        Else

        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer1.Enabled = True
        Timer2.Enabled = False
    End Sub

    Sub Texte_laden()
        Dim z As Short
        For z = 1 To 5
            ' The texts are stored at indices 1 to 5 to match their file numbers.
            Text_Auswertung(z) = File.ReadAllText(Pfad + "/Texte/Auswertung_" & z & ".txt")
        Next
    End Sub
    Sub Aufforderungen_laden()
        Dim z As Int16
        For z = 1 To 7
            ' Seven prompt texts are stored at indices 1 to 7, matching their file numbers.
            Aufforderungen(z) = File.ReadAllText(Pfad + "/Texte/Aufforderung_" & z & ".txt")
        Next
    End Sub

    Sub Bilder_laden()
        Dim z As Int16
        For z = 1 To 8
            Bilder(z) = Image.FromFile(Pfad + "/Bilder/sprechen_" & z & ".jpg")
        Next
        ' Slot 9 follows the eight speaking pictures and holds the hint picture.
        Bilder(9) = Image.FromFile(Pfad + "/Bilder/Hinweis.jpg")
    End Sub

End Class
