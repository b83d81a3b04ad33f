' Main menu for the mass, volume and density exercises. It loads the sounds, texts and images the
' exercise forms use into shared arrays, then walks the user through entering players, basic
' settings and which quantity is sought, and finally hands over to the exercise sheet or the board
' game. Most of the flow runs through group boxes that are shown one at a time while MenuStrip1 is
' disabled, and the confirm button of each sets the next AcceptButton. Module-level flags such as
' Zeitgrenze, Brettspiel, Arbeitsblatt_drucken and Musik are set here and decide which form opens
' and how. Ende stays 0 until a sought quantity has been confirmed, and starting is refused until
' then.
Partial Public Class Menue_MDV
    Inherits System.Windows.Forms.Form
#Region "Formular"

#End Region
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every resource path below is built from Pfad, so it must be copied from the start form
        ' before any of the loaders run.
        Pfad = Form_Start.Pfad
        pb_Pythagoras.BackgroundImage = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/KTH_Titel_1.jpg")
        Call Soundzeiten_laden()
        Call Aufforderungen_laden()
        Call Bilder_laden()
        Call Texte_laden()
        Call Sound_und_Laenge_definieren()

        ' Start state: no worksheet printing, no time limit, and Ende = 0, so a start is blocked
        ' until the user picks the sought quantity.
        Arbeitsblatt_drucken = False
        gewaehlt = 1
        Zeitgrenze = False
        Zeit = 1
        Anfang_Spiel = True
        Ende = 0
        Bildzaehler = 1
        ' Same value bn_Level_Click gives for level 10 (10 / 5 = 2).
        moegl_Aufgaben_Minute = 2
        ' Timer2 fires once and only switches on Timer1, so the title animation begins after one
        ' Timer2 interval.
        Timer2.Enabled = True
        Eigene_Wahl = True
        Call Einstellungen()
        Call restaurieren()
        LW = 1
        ' Menu and the summary labels stay disabled until all players are entered;
        ' Weiter_mit_Spielereingabe enables them again.
        Call Menue_deaktivieren()
        lb_Wuerfelspiel.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_AZahl.Enabled = False
        gb_Spieler_Bild.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the task count, random choice, mental arithmetic, difficulty, attempts and speech
    ''' options, and shows each value in its summary label.
    ''' </summary>
    Public Sub Einstellungen()
        Anzahl_Aufgaben = 10
        Aufgabenzahl = 10
        nd_Aufgabenzahl.Value = 10
        lb_AZahl.Text = "Aufgabenzahl: 10"
        ' Board game controls are only reset while worksheet printing is off, because printing
        ' mode keeps the board game locked off.
        If Not Arbeitsblatt_drucken Then
            Brettspiel = False
            lb_Wuerfelspiel.Image = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            gb_Brettspiel.Enabled = True
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
        End If
        Zufallswahl = False
        rb_zufall_nein.Checked = True
        Kopfrechnen = False
        rb_Kopfrechnen_nein.Checked = True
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

    Private Sub LernspielStartenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LernspielStartenToolStripMenuItem.Click
        ' Ende counts the quantities chosen in bn_Einstellung_Click; 0 means none was ever
        ' confirmed.
        If Ende = 0 Then
            MessageBox.Show("Du musst vor dem Starten der Übungen die gesuchte Größe auswählen! Klicke dazu vor dem Starten auf 'Gesuchte Größe'!")
        ElseIf Zeitgrenze Then
            ' With a time limit the user is first asked for the minutes, and bn_Zeitwahl_Click
            ' then opens the sheet.
            Call zeitwahl()
        Else
            Zeitgrenze = False
            ' Anzahl_Aufgaben is reloaded from Aufgabenzahl before every start, so the chosen
            ' count applies again on each new run.
            Anzahl_Aufgaben = Aufgabenzahl
            Call Zum_Rechenblatt_Dichte()
        End If
    End Sub

    Private Sub Gesuchte_Groesse_ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gesuchte_GroesseToolStripMenuItem1.Click
        Call Menue_deaktivieren()
        ' Only checks boxes for stored choices and never clears any, so boxes ticked earlier stay
        ' ticked.
        Call Auswahl_Dichte_herstellen()                        ' die zuletzt gewählte Einstellung wird angezeigt
        gb_Einstellungen.Text = "Masse, Volumen und Dichte"
        gb_Einstellungen.Visible = True
        CheckBox2.Focus()
        Me.AcceptButton = bn_Einstellung
    End Sub

    Private Sub Grundeinstellungen1_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grundeinstellungen1_ToolStripMenuItem.Click
        Call Grundeinstellungen()
    End Sub

    Sub Grundeinstellungen()
        Call Menue_deaktivieren()
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
        ' Anfang_Spiel = False makes the end of player entry return to the menu instead of
        ' reopening these settings.
        LW = 52
        Anfang_Spiel = False
    End Sub

    Private Sub bn_Einstellung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Einstellung.Click
        gb_Einstellungen.Visible = False
        lb_Info1.Visible = False
        lb_Info2.Visible = False
        ' Zaehler must start at 1 because Einstellungen_Dichte writes from slot 1 on; slot 0 holds
        ' the count.
        Zaehler = 1
        Call Einstellungen_Dichte()
        ' Nothing ticked falls back to Masse alone, so Ende is never left at 0 once this button is
        ' pressed.
        If Not CheckBox1.Checked And Not CheckBox2.Checked And Not CheckBox3.Checked Then
            CheckBox1.Checked = True
            Ende = 1
            Auswahl_Dichte(1) = "Masse"
            Auswahl_Dichte(0) = 1
        Else
            ' Zaehler ends one past the last slot written. Example: Volumen and Dichte ticked fill
            ' slots 1 and 2, Zaehler becomes 3, so Ende = 2.
            Ende = Zaehler - 1
            Auswahl_Dichte(0) = Ende
        End If
        gb_Start.Visible = True
        Me.AcceptButton = bn_LSP_Start
    End Sub

    Private Sub bn_LSP_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_LSP_Start.Click
        gb_Start.Visible = False
        ' "No" only resets the radio buttons to "yes" for next time and returns to the menu
        ' without starting.
        If rb_Start_ja.Checked Then
            If Zeitgrenze Then
                Call zeitwahl()
            Else
                Zeitgrenze = False
                Anzahl_Aufgaben = Aufgabenzahl
                Call Zum_Rechenblatt_Dichte()
            End If
        Else
            rb_Start_ja.Checked = True
            rb_Start_nein.Checked = False
        End If
        Call Menue_aktivieren()
    End Sub

    Private Sub SpielerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpielerToolStripMenuItem1.Click
        If Arbeitsblatt_drucken Then
            MessageBox.Show("Bitte vorher 'Arbeitsblatt drucken' ausschalten!")
        Else
            ' Re-entering players is refused in printing mode, which allows only one player.
            LW = 10
            Call restaurieren()
        End If
    End Sub

    Private Sub Anzahl_der_AufgabenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call unsichtbar1()
        Call unsichtbar2()
        MenuStrip1.Enabled = False
        gb_Spieler.Visible = False
        gb_Anzahl_Aufgaben.Visible = True
        lb_Anzahl_Aufgaben.Visible = True
        nd_Anzahl_Aufgaben.Visible = True
        bn_Anzahl_Aufgaben.Visible = True
        nd_Anzahl_Aufgaben.Focus()
        Me.AcceptButton = bn_Anzahl_Aufgaben
    End Sub

    ''' <summary>
    ''' Opening the time dialog forces speech off and sets Zeitgrenze, so timed runs never use
    ''' speech.
    ''' </summary>
    Sub zeitwahl()
        Call unsichtbar2()
        MenuStrip1.Enabled = False
        rb_Sprache_nein.Checked = True
        Musik = False
        lb_Musik.Text = "Sprache: aus"
        lb_Zeitwahl.Visible = True
        Zeitgrenze = True
        nd_Zeitwahl.Visible = True
        bn_Zeitwahl.Visible = True
        ' The minutes field always starts at 1 and is reset again after it has been read.
        nd_Zeitwahl.Value = 1
        gb_Zeit.Visible = True
        nd_Zeitwahl.Focus()
        Me.AcceptButton = bn_Zeitwahl
    End Sub

    Private Sub AufgabenDruckenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufgabenDruckenToolStripMenuItem1.Click
        ' Printing mode needs a single player; the menu entry's check mark holds the on/off state.
        If AZ_Spieler > 1 Then
            MessageBox.Show("Arbeitsblatt drucken ist nur möglich bei einem Mitspieler!")
        ElseIf AufgabenDruckenToolStripMenuItem1.Checked Then
            Arbeitsblatt_drucken = False
            AufgabenDruckenToolStripMenuItem1.Checked = False
            lb_Datei.Visible = False
            gb_Brettspiel.Enabled = True
            TestenToolStripMenuItem.Enabled = True
            LW = 15
        Else
            ' Turning printing on switches off time limit, speech and board game, and disables
            ' test mode and the board game group.
            Arbeitsblatt_drucken = True
            lb_Datei.Visible = True
            Zeitgrenze = False
            Musik = False
            lb_Musik.Text = "Sprache: nein"
            rb_Sprache_nein.Checked = True
            AufgabenDruckenToolStripMenuItem1.Checked = True
            TestenToolStripMenuItem.Text = "Übungsmodus"
            TestenToolStripMenuItem.Enabled = False
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            LW = 14
        End If
    End Sub

    Private Sub bn_Spieler_ein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spieler_ein.Click
        ' An empty name is not accepted; focus returns to the text box.
        If tb_SNamen.Text = "" Then
            tb_SNamen.Select()
        Else
            Dim N As String = Anfangsbuchstabe_gross(tb_SNamen.Text)
            ' Column 0 of the row for the current player holds the name; column 1 gets the gender
            ' once a picture is clicked.
            Spielerliste(S_Zaehler, 0) = N
            bn_Spieler_ein.Enabled = False
            tb_SNamen.Enabled = False
            Call mw_sichtbar()
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the first character by shifting its code down by 32 when the code is above 96,
    ''' e.g. "anna": 'a' (97) becomes 'A' (65), giving "Anna". The caller rejects empty names before
    ''' this is reached.
    ''' </summary>
    Function Anfangsbuchstabe_gross(ByVal N As String) As String
        Dim A As Char
        A = N.Substring(0, 1)
        If Asc(A) > 96 Then A = Chr(Asc(A) - 32)
        ' For a one-letter name Substring(1, 0) is empty, so the result is just the capitalized
        ' letter.
        N = A & N.Substring(1, Len(N) - 1)
        Return N
    End Function

    Private Sub pb_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m.Click
        ' Gender picture clicks store "m" or "w" and then move on to the next player or finish
        ' entry.
        Spielerliste(S_Zaehler, 1) = "m"
        Call Weiter_mit_Spielereingabe()
    End Sub

    Private Sub pb_w_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w.Click
        Spielerliste(S_Zaehler, 1) = "w"
        Call Weiter_mit_Spielereingabe()
    End Sub

    Private Sub Weiter_mit_Spielereingabe()
        Call mw_unsichtbar()
        tb_SNamen.Enabled = True
        ' Entry ends when the counter reaches the number chosen in bn_Spielerzahl_Click; otherwise
        ' the counter advances to the next player.
        If S_Zaehler = Spielerzahl Then
            gb_Spieler.Visible = False
            Call unsichtbar1()
            Call Spielfiguren_laden()
            ' S_Zaehler is set back to 1 after the pieces are loaded, before the players are
            ' shown.
            S_Zaehler = 1
            Call Mitspieler_anzeigen()
            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True
            ' On first entry the basic settings follow directly; later re-entries return straight
            ' to the menu.
            If Anfang_Spiel Then
                Call Grundeinstellungen()
            Else
                Call Menue_aktivieren()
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

    Private Sub bn_Anzahl_Aufgaben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Anzahl_Aufgaben.Click
        ' Both counts are set together; Aufgabenzahl is the lasting value copied back into
        ' Anzahl_Aufgaben at each start.
        Anzahl_Aufgaben = Convert.ToInt16(nd_Anzahl_Aufgaben.Value)
        Aufgabenzahl = Anzahl_Aufgaben
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Anzahl_Aufgaben.Value = Anzahl_Aufgaben
        gb_Anzahl_Aufgaben.Visible = False
        MenuStrip1.Enabled = True
    End Sub

    Private Sub bn_Zeitwahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Zeitwahl.Click
        ' Zeit holds the chosen minutes for the timed run; the field goes back to 1 for the next
        ' dialog.
        Zeit = Convert.ToInt16(nd_Zeitwahl.Value)
        nd_Zeitwahl.Value = 1
        MenuStrip1.Enabled = True
        gb_Zeit.Visible = False
        Call Zum_Rechenblatt_Dichte()
    End Sub


    Private Sub bn_Spielerzahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl.Click
        gb_Spieler.BackgroundImage = Nothing
        ' AZ_Spieler is also checked by printing and test mode; Spielerzahl bounds the name entry
        ' loop.
        AZ_Spieler = Convert.ToInt32(nd_Zaehler.Value)
        Spielerzahl = AZ_Spieler
        bn_Spielerzahl.Enabled = False
        Call Spieler_feststellen()
    End Sub

    Private Sub Spieler_feststellen()
        tb_SNamen.Text = ""
        S_Zaehler = 1
        Dim p1, p2 As String
        ' Single-line If: both statements after Then belong to the one-player case and both after
        ' Else to the plural case, so the prompt agrees in number.
        If Spielerzahl = 1 Then p1 = " Mathematiker der" : p2 = " noch dazu lernen will.  Gib bitte dei-" & vbCr & " nen Namen ein:" Else p1 = " Mathematiker, die" : p2 = " noch dazu lernen wollen. Gebt bitte" & vbCr & " euere Namen ein:"
        lb_Spielerzahl.Text = " OK, es gibt also " & Spielerzahl & p1 & vbCr & p2
        lb_Spielerzahl.Visible = True

        lb_Professor.Text = "Professor " & S_Zaehler
        lb_Professor.Visible = True
        tb_SNamen.Visible = True
        bn_Spieler_ein.Enabled = True
        bn_Spieler_ein.Visible = True
        tb_SNamen.Select()
        nd_Zaehler.Enabled = False
        Me.AcceptButton = bn_Spieler_ein
    End Sub

    ''' <summary>
    ''' Appends each ticked quantity to Auswahl_Dichte from slot Zaehler on, in the fixed order
    ''' Masse, Volumen, Dichte, leaving Zaehler one past the last entry.
    ''' </summary>
    Sub Einstellungen_Dichte()
        If CheckBox1.Checked Then
            Auswahl_Dichte(Zaehler) = "Masse"
            Zaehler = Zaehler + 1
        End If
        If CheckBox2.Checked Then
            Auswahl_Dichte(Zaehler) = "Volumen"
            Zaehler = Zaehler + 1
        End If
        If CheckBox3.Checked Then
            Auswahl_Dichte(Zaehler) = "Dichte"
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

    ''' <summary>
    ''' Hides the time box and the name entry controls shown by Spieler_feststellen.
    ''' </summary>
    Sub unsichtbar1()
        gb_Zeit.Visible = False
        lb_Spielerzahl.Visible = False
        lb_Professor.Visible = False
        tb_SNamen.Visible = False
        bn_Spieler_ein.Visible = False
    End Sub

    ''' <summary>
    ''' Hides all dialog group boxes so a newly opened one is the only one showing.
    ''' </summary>
    Sub unsichtbar2()
        gb_Anzahl_Aufgaben.Visible = False
        gb_Spieler.Visible = False
        gb_Zeit.Visible = False
        gb_Einstellungen.Visible = False
    End Sub

    Private Sub ÜberDasLernspielToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberDasLernspielToolStripMenuItem.Click
        Call unsichtbar2()
        MenuStrip1.Enabled = False
        ' The info label closes itself on click in lb_Info1_Click, which also enables the menu
        ' again.
        lb_Info1.Visible = True
    End Sub

    Private Sub bn_Alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Alle.Click
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
    End Sub

    Sub Zum_Rechenblatt_Dichte()
        ' Clears all 5 × 100 print slots for the worksheet so text from the previous run cannot
        ' show up on the new sheet.
        Dim i, g As Int16
        'hier werden die Druckfelder für das Arbeitsblatt ausgelöscht
        For i = 1 To 5
            For g = 1 To 100
                Druck(i, g) = ""
            Next g
        Next i
        Me.Hide()
        ' Brettspiel decides between the board game and the plain exercise sheet.
        If Brettspiel Then
            Spielbrett.Show()
            Spielbrett.Text = "Masse, Volumen und Dichte, Würfelspiel"
        Else
            ' The sheet is closed before it is shown, so each start opens it anew instead of
            ' bringing back the open one.
            Rechenblatt_MDV.Close()
            Rechenblatt_MDV.Show()
        End If
        Rechenblatt_MDV.Text = "Mathematik/Grundlagen: Masse, Volumen und Dichte / Übungen"
    End Sub

    Private Sub WeitereProdukteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereProdukteToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        lb_Info2.Visible = True
    End Sub

    Sub Auswahl_Dichte_herstellen()
        Dim i As Int16
        ' Slot 0 gives how many names follow; each name maps back to its checkbox.
        For i = 1 To Auswahl_Dichte(0)
            Select Case Auswahl_Dichte(i)
                Case "Masse"
                    CheckBox1.Checked = True
                Case "Volumen"
                    CheckBox2.Checked = True
                Case "Dichte"
                    CheckBox3.Checked = True
            End Select
        Next i
    End Sub

    Private Sub LevelEinstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelEinstellenToolStripMenuItem.Click
        MenuStrip1.Enabled = False
        gb_Level.Visible = True
        nd_Level.Focus()           'hier wird das Zahlenzeld markiert
        Me.AcceptButton = bn_Level 'Enter führt Button aus
    End Sub

    Private Sub bn_Level_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Level.Click
        gb_Level.Visible = False
        Dim Level As Int16 = Convert.ToInt16(nd_Level.Value)
        ' Level is divided by 5 to get tasks possible per minute, e.g. level 10 gives 2 and level
        ' 15 gives 3.
        moegl_Aufgaben_Minute = Level / 5 'wegen Bearbeitungszeiten

        nd_Level.Value = Level
        MenuStrip1.Enabled = True
    End Sub

    Private Sub BeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem1.Click
        ' Returning to the start form after closing this menu.
        Me.Close()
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


    ''' <summary>
    ''' Column 0 holds the relative path of each of the ten "correct" sounds; Soundzeiten_laden
    ''' fills column 1 with their lengths.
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

    Sub Soundzeiten_laden()
        ' Each length is read as 4 characters, and fields start every 5 characters (one
        ' separator), at offsets 0, 5, …, 45.
        Dim A, i As Int16 : i = 4 : A = 0
        ' The file needs at least 49 characters for the ten fields; a shorter text makes Substring
        ' throw.
        Soundzeiten = System.IO.File.ReadAllText(Pfad & "/Sound/Soundzeiten.txt")
        For i2 As Int16 = 1 To 10
            Sound_und_Laenge(i2, 1) = Soundzeiten.Substring(A, i)
            A = A + 5
        Next i2
        lb_Info1.Text = System.IO.File.ReadAllText(Pfad & "/Texte/Dichte_Info_1.txt")
        lb_Info2.Text = System.IO.File.ReadAllText(Pfad & "/Texte/Dichte_Info_2.txt")
    End Sub

    Sub Aufforderungen_laden()
        ' Prompts are numbered 1 to 7 and filled into slots 1 to 7.
        For ii As Int16 = 1 To 7
            Aufforderungen(ii) = System.IO.File.ReadAllText(Pfad & "/Texte/Aufforderung_" & ii & ".txt")
        Next ii
    End Sub

    Sub Texte_laden()
        For ii As Int16 = 1 To 5
            Text_Auswertung(ii) = System.IO.File.ReadAllText(Pfad & "/Texte/Auswertung_" & ii & ".txt")
        Next ii
    End Sub

    Sub Bilder_laden()
        ' Eight speaking images go into slots 1 to 8 of Bilder.
        For ii As Int16 = 1 To 8
            Bilder(ii) = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/sprechen_" & ii & ".jpg")
        Next ii
    End Sub

    Private Sub TestenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestenToolStripMenuItem.Click
        ' Test mode is refused while the board game or worksheet printing is on.
        If Arbeitsblatt_drucken Or Brettspiel Then
            MessageBox.Show("Testmodus nur möglich bei ausgeschaltetem 'Würfelspiel' und ausgeschateter Funktion 'Arbeitsblatt drucken'!")
        ElseIf TestenToolStripMenuItem.Text = "Übungsmodus" Then
            TestenToolStripMenuItem.Text = "Testmodus"
            Zeitgrenze = True
            Musik = False
            lb_Musik.Text = "Sprache: aus"
            rb_Sprache_nein.Checked = True
            rb_Sprache_nein.Checked = True
            gb_Brettspiel.Enabled = False
            Brettspiel = False
            lb_Wuerfelspiel.Image = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            lb_Wuerfelspiel.Image = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            TestenToolStripMenuItem.Text = "Übungsmodus"
            Zeitgrenze = False
            ' Going back to practice mode re-enables the board game only with more than one
            ' player.
            If AZ_Spieler > 1 Then gb_Brettspiel.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim IMG As System.Drawing.Image = System.Drawing.Bitmap.FromFile(Pfad & "/Bilder/KTH_Titel_Dichte_" & Bildzaehler & ".jpg")
        ' The previous frame is disposed before replacement so its bitmap is released.
        If pb_Pythagoras.BackgroundImage IsNot Nothing Then pb_Pythagoras.BackgroundImage.Dispose()
        pb_Pythagoras.BackgroundImage = IMG
        Bildzaehler = Bildzaehler + 1
        ' On the tick that loads frame 4 the counter reaches 5, so the picture is cleared and
        ' disposed right away and the timer stops; frames 1 to 3 each stay for a full interval.
        If Bildzaehler > 4 Then
            pb_Pythagoras.BackgroundImage = Nothing
            IMG.Dispose()
            lb_LoesungsV.Visible = True
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' One-shot delay: Timer2 starts the animation and disables itself so it never fires again.
        Timer1.Enabled = True
        Timer2.Enabled = False
    End Sub


End Class
