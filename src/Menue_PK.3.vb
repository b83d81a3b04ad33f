Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Imports System.Drawing.Printing
Imports System.Math


Partial Public Class Menue_PK
    Inherits System.Windows.Forms.Form


    
    Private Sub bn_Grundeinstellungen_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Grundeinstellungen_OK.Click
        '
        '--- Hier werden die Informationen des CheckBoxmenuitems ausgewertet
        '    Wenn es eingeschaltet ist, geht es mit dem unteren Teil weiter
        '    Wenn nicht, sind die gelben Boxen aktiviert, die den unteren Teil wegschalten
        If AZ_Spieler > 1 Then
            ' Choosing the board game switches off worksheet printing and the time limit, disables
            ' the test and print menu items, and shows the dice picture.
            If rb_Brettspiel_ja.Checked = True Then         '--- Wuerfelspiel
                Brettspiel = True                          '     Mitteilung über das Brettspiel an das Hauptprogramm
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                ' The text of this menu item doubles as the mode flag; the speech checks compare
                ' it with "Testmodus".
                TestenToolStripMenuItem.Text = "Übungsmodus"
                TestenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False
                Zeitgrenze = False
            Else                                            '--- Kein Wuerfelspiel
                TestenToolStripMenuItem.Enabled = True
                AufgabenDruckenToolStripMenuItem.Enabled = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            End If
        Else        '--- Wenn nur ein Spieler spielen soll, werden alle Teile der Einstellungen aktiviert
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        End If
        '--- Hier wird die Chechboxmenueinformation ausgewertet, ob es sich um eine Zufallsauswahl
        '    handelt oder nicht
        If rb_zufall_ja.Checked = True Then             '--- Wahlkette durch Zufall bestimmt
            Zufallswahl = True
        Else                                            '--- Wahlkette wird verändert
            Zufallswahl = False
        End If
        '--- Ermitteln der Anzahl der Lösungsversuche
        If rb_3_Versuche.Checked = True Then            '--- 3 Lösungsversuche bei falschen Antworten
            ' True means three tries after a wrong answer, False means one.
            Aufgaben_wiederholen = True                 '    Mitteilung an das Hauptprogramm
            lb_LoesungsV.Text = "Lösungsversuche: 3"
        Else                                            '--- Nur ein Lösungsversuch bei falschen Antworten
            Aufgaben_wiederholen = False
            lb_LoesungsV.Text = "Lösungsversuche: 1"
        End If

        '--- Sprache ausstellen bei Druck und Testfahrt
        If Arbeitsblatt_drucken = True Or TestenToolStripMenuItem.Text = "Testmodus" Then
            lb_Musik.Text = "Sprache: aus"
            Musik = False
            rb_Sprache_nein.Checked = True
        Else
            If rb_Sprache_ja.Checked = True Then            '--- Lösungsempfehlungen werden akustisch ausgegeben
                lb_Musik.Text = "Sprache: ein"
                Musik = True
            Else                                            '--- Gegenteil von oben
                lb_Musik.Text = "Sprache: aus"
                Musik = False
            End If
        End If

        '-----------------------------------------------------------------------
        '--- Wahl der Kreiszahl, mit der gerechnet werden soll
        '    Eine Kennung wird später in der Aufgabenliste der Wurzelwert eingetragen, der später
        '    vom Hauptprogramm in den jeweiligen Formeln weiterverarbeitet wird
        If rb_Pi_3.Checked = True Then
            ' pi and Kennung_pi are always set together, here and in lb_Pi_Click: 1 goes with 3, 2
            ' with 3.14 and 3 with the full value. For a circle of radius 2 the area comes out as
            ' 12, 12.56 or about 12.566.
            pi = 3
            Kennung_pi = 1
            lb_Pi.Text = "p = 3"
        ElseIf rb_Pi_3_14.Checked = True Then
            pi = 3.14
            Kennung_pi = 2
            lb_Pi.Text = "p = 3,14"
        Else
            pi = 3.1415926535897931
            Kennung_pi = 3
            lb_Pi.Text = "p = 3,141..."
        End If
        '--- Ermitteln, ob leichte Aufgaben gestellt werden

        If rb_leicht.Checked = True Then
            ' False means easy and True means hard. Any state that is not easy is treated as hard
            ' and the hard button is checked.
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeit: leicht"
        Else                                                '--- Schwierige Aufgaben gestellt werden

            Schwierigkeitsgrad = True
            rb_schwierig.Checked = True
            lb_schwierig.Text = "Schwierigkeit: schwer"
        End If

        ' The task count is read from the spinner each time OK is pressed, and Aufgabenzahl and
        ' Anzahl_Aufgaben receive the same value.
        Anzahl_Aufgaben = nd_Aufgabenzahl.Value
        Aufgabenzahl = Anzahl_Aufgaben
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Aufgabenzahl.Value = Anzahl_Aufgaben
        ' Menue_aktivieren re-enables the menu items and setting labels that Menue_deaktivieren
        ' turned off when the panel opened, and it also sets LW to 13.
        Menue_aktivieren()
        If Brettspiel = True Then TestenToolStripMenuItem.Enabled = False
        gb_Grundeinstellungen.Visible = False
        ' LW is handed to the help form as Hilfekennung, so it has to follow whichever panel is
        ' showing: 10 while picking players, 53 in the settings panel, 13 in the menu.
        LW = 13
    End Sub

    ''' <summary>
    ''' This handler itself reads none of the panel's radio buttons. Einstellungen() runs only after
    ''' the panel is hidden.
    ''' </summary>
    Private Sub bn_Abbruch_Einst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Abbruch_Einst.Click
        '--- Aborechen der Anmeldung
        Menue_aktivieren()
        gb_Grundeinstellungen.Visible = False
        Einstellungen()
    End Sub

    ''' <summary>
    ''' Opening the settings disables the menu and setting labels, so nothing else changes the
    ''' settings while the panel is open. Pressing Enter triggers OK.
    ''' </summary>
    Private Sub GrundeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrundeinstellungenToolStripMenuItem.Click
        ' --- Grundeinstellungen aufrufen
        Menue_deaktivieren()
        LW = 53
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
    End Sub

    Private Sub bn_Spielerzahl_Bild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl_Bild.Click
        '--- Anzahl der Spieler ermitteln
        AZ_Spieler = gewaehlt - 1
        ' If no figure was picked, the click does nothing and the selection panel stays open.
        If AZ_Spieler = 0 Then
        Else
            If AZ_Spieler = 1 Then
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
                rb_Brettspiel_nein.Checked = True
                gb_Brettspiel.Enabled = False
            End If
            gb_Spieler_Bild.Visible = False
            ' Figures must be loaded before Mitspieler_anzeigen runs, because it reads
            ' Spielfiguren(4) to (6).
            Spieler_festlegen()                             '--- Spieler eintragen 
            Spielfiguren_laden()                            '--- Spielfiguren zuordnen 
            Mitspieler_anzeigen()                           '--- Spieler und Spielfiguren anzeigen
            ' Menue_deaktivieren switches these labels off; they are turned back on once the
            ' players are set.
            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True
            lb_Pi.Enabled = True
            ' Anfang_Spiel decides whether Grundeinstellungen is called or the menu is enabled
            ' directly.
            If Anfang_Spiel = True Then
                Grundeinstellungen()
            Else
                Menue_aktivieren()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the player count to Spielerzahl and enables the board-game choice only for two or
    ''' more players.
    ''' </summary>
    Public Sub Spieler_festlegen()
        Spielerzahl = AZ_Spieler
        '--- Hier wird festgestellt, ob es sich um eine Welwahl handelt oder unveraendert geblieben sind
        '    am Ende des Programms wieder auf den Ursprungszustand gebracht werden
        '--- Die Spieler werden in einer Liste festgehalten und je nach Geschlecht, werden für sie
        '    Figuren ausgewählt


        '--- Die Spieler werden mit festgelegten Zeichen festgehalten:
        '    m_zahl: als männliche Namen, zahl gibt die Nummer der Spielfigur an
        '    w_zahl: als weibliche Namen, zahl gibt die Nummer der Spielfogur an
        If AZ_Spieler > 1 Then
            gb_Brettspiel.Enabled = True
        Else
            gb_Brettspiel.Enabled = False
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
        End If
        ' Disabling the confirm button stops the same selection from being confirmed twice.
        bn_Spielerzahl_Bild.Enabled = False
    End Sub
    Public Sub Spielfiguren_laden()

        Dim Figur As String
        Dim z As Short
        '--- Die Spielfiguren werden in Abhaengigkeit des Geschlechtes in das Feld 1 des Arrays
        '    Spielfiguren [ ] geladen
        '    Dazu wird geprüft, ob es sich um eine zufällige Spielerauswahl handelt oder nicht
        For z = 1 To AZ_Spieler Step 1
            Select Case z
                Case 1                                              '--- Spielfiguregruppe 1 laden
                    If Eigene_Wahl = False Then
                        ' Players picked by picture use their name as the file name. Only the
                        ' direct-entry path (Eigene_Wahl True) uses the generic m_n and w_n files.
                        Figur = Spielerliste(1, 0)
                    Else
                        ' Any value other than "m" loads the w_ figure.
                        If Spielerliste(1, 1) = "m" Then                '--- Dateiname 
                            Figur = "m_1"
                        Else
                            Figur = "w_1"
                        End If
                    End If
                    ' With Eigene_Wahl False the figure file name is the player's name from
                    ' Spielerliste(1, 0). Every name set in restaurieren therefore needs both a
                    ' "<name>.jpg" and a "_<name>.jpg" file in Bilder, and Image.FromFile throws
                    ' if either is missing.
                    Spielfiguren(1) = Bitmap.FromFile(Pfad & "/Bilder/" & Figur & ".jpg")       '--- Spielfigurenelemente zuweisen
                    ' Slots 4 to 6 hold the underscore images that Mitspieler_anzeigen shows, and
                    ' slots 1 to 3 hold the plain images. Player n always uses slots n and n + 3.
                    Spielfiguren(4) = Bitmap.FromFile(Pfad & "/Bilder/_" & Figur & ".jpg")       '--- Spielfigurenelemente zuweisen
                Case 2                                              '--- Spielfiguregruppe 2 laden
                    If Eigene_Wahl = False Then
                        Figur = Spielerliste(2, 0)
                    Else
                        If Spielerliste(2, 1) = "m" Then
                            Figur = "m_2"
                        Else
                            Figur = "w_2"
                        End If
                    End If
                    Spielfiguren(2) = Bitmap.FromFile(Pfad & "/Bilder/" & Figur & ".jpg")
                    Spielfiguren(5) = Bitmap.FromFile(Pfad & "/Bilder/_" & Figur & ".jpg")
                Case 3                                              '--- Spielfiguregruppe 3 laden
                    If Eigene_Wahl = False Then
                        Figur = Spielerliste(3, 0)
                    Else
                        If Spielerliste(3, 1) = "m" Then
                            Figur = "m_3"
                        Else
                            Figur = "w_3"
                        End If
                    End If
                    Spielfiguren(3) = Bitmap.FromFile(Pfad & "/Bilder/" & Figur & ".jpg")
                    Spielfiguren(6) = Bitmap.FromFile(Pfad & "/Bilder/_" & Figur & ".jpg")
            End Select
        Next

    End Sub
    Private Sub pb_m_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_1.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        ' gewaehlt reaches 4 after the third pick, so at most three players are entered and only
        ' Spielerliste rows 1 to 3 are written.
        If gewaehlt = 4 Then Exit Sub
        pb_m_1.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        ' Disabling the box keeps the same figure from being picked twice.
        pb_m_1.Enabled = False                              '--- Wahl deaktivieren
        ' The name is stored before the label is rewritten below, so Spielerliste gets the bare
        ' name that later doubles as the image file name.
        Spielerliste(gewaehlt, 0) = lb_m_1.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_m_1.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_1.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_1.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_m_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_2.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_2.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_m_2.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_m_2.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_m_2.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_2.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_2.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_m_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_3.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_3.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_m_3.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_m_3.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_m_3.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_3.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_3.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_m_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_4.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_4.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_m_4.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_m_4.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_m_4.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_4.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_4.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_m_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_5.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_5.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_m_5.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_m_5.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_m_5.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_5.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_5.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_m_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_6.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_6.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_m_6.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_m_6.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_m_6.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_m_6.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_6.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_1.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_1.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_1.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_1.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_w_1.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_1.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_1.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_2.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_2.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_2.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_2.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_w_2.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_2.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_2.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_3.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_3.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_3.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_3.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_w_3.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_3.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_3.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_4.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_4.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_4.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_4.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_w_4.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_4.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_4.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_5.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_5.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_5.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_5.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "m"                     '--- Geschlecht eintragen
        lb_w_5.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_5.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_5.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub pb_w_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_6.Click
        Dim Figur As String                     '--- Hilfsvariable für den Namen
        Figur = ""
        If gewaehlt = 4 Then Exit Sub
        pb_w_6.BorderStyle = BorderStyle.Fixed3D            '--- Box umrahmen als Kennung
        pb_w_6.Enabled = False                              '--- Wahl deaktivieren
        Spielerliste(gewaehlt, 0) = lb_w_6.Text             '--- Name eintragen
        Spielerliste(gewaehlt, 1) = "w"                     '--- Geschlecht eintragen
        lb_w_6.ForeColor = Color.Red                        '--- Neue Farbung des Namens
        lb_w_6.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_6.Text   '--- Name und Spielerzahl in eine Zeile schreiben
        AZ_Spieler = gewaehlt
        gewaehlt = gewaehlt + 1                       '--- Getroffene Auswahl addieren
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        restaurieren()
    End Sub

    ''' <summary>
    ''' Direct-entry path: clears all three player rows, restarts counting at gewaehlt 1 and shows
    ''' the number spinner. Pressing Enter confirms via bn_Spielerzahl.
    ''' </summary>
    Private Sub Direkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_direkt.Click
        Eigene_Wahl = True
        Spielerliste(1, 0) = ""
        Spielerliste(1, 1) = ""
        Spielerliste(2, 0) = ""
        Spielerliste(2, 1) = ""
        Spielerliste(3, 0) = ""
        Spielerliste(3, 1) = ""
        AZ_Spieler = 0
        gewaehlt = 1
        gb_Spieler_Bild.Visible = False
        gb_Spieler.Visible = True
        nd_Zaehler.Enabled = True
        gb_Spieler.Visible = True
        nd_Zaehler.Visible = True
        Label1.Visible = True
        bn_Spielerzahl.Visible = True
        bn_Spielerzahl.Enabled = True
        nd_Zaehler.Focus()
        Me.AcceptButton = Me.bn_Spielerzahl
    End Sub
    ''' <summary>
    ''' Puts the picture selection back to its start state: no players, gewaehlt 1, and every figure
    ''' box enabled with its default name in black.
    ''' </summary>
    Public Sub restaurieren()
        S_Zaehler = 1
        Menue_deaktivieren()
        Eigene_Wahl = False
        AZ_Spieler = 0
        Spielerliste(1, 0) = ""
        Spielerliste(1, 1) = ""
        Spielerliste(2, 0) = ""
        Spielerliste(2, 1) = ""
        Spielerliste(3, 0) = ""
        Spielerliste(3, 1) = ""
        gewaehlt = 1
        pb_m_1.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_1.Enabled = True                              '--- Wahl deaktivieren
        pb_m_2.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_2.Enabled = True                              '--- Wahl deaktivieren
        pb_m_3.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_3.Enabled = True                              '--- Wahl deaktivieren
        pb_m_4.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_4.Enabled = True                              '--- Wahl deaktivieren
        pb_m_5.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_5.Enabled = True                              '--- Wahl deaktivieren
        pb_m_6.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_m_6.Enabled = True                              '--- Wahl deaktivieren
        pb_w_1.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_1.Enabled = True                              '--- Wahl deaktivieren
        pb_w_2.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_2.Enabled = True                              '--- Wahl deaktivieren
        pb_w_3.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_3.Enabled = True                              '--- Wahl deaktivieren
        pb_w_4.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_4.Enabled = True                              '--- Wahl deaktivieren
        pb_w_5.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_5.Enabled = True                              '--- Wahl deaktivieren
        pb_w_6.BorderStyle = BorderStyle.FixedSingle            '--- Box umrahmen als Kennung
        pb_w_6.Enabled = True                              '--- Wahl deaktivieren
        ' Once picked, these texts are read back as file names, so each must match a pair of
        ' images in Bilder.
        lb_m_1.Text = "Schlaumaus"
        lb_m_2.Text = "Mr. Big"
        lb_m_3.Text = "Mary Meister"
        lb_m_4.Text = "Einstein"
        lb_m_5.Text = "Susi Schlaukopf"
        lb_m_6.Text = "Harry Hirn"
        lb_w_1.Text = "Dr. Schlau"
        lb_w_2.Text = "Boss"
        lb_w_3.Text = "Gripsy"
        lb_w_4.Text = "Lara"
        lb_w_5.Text = "Willy Weißbart"
        lb_w_6.Text = "Chefin"
        lb_m_1.ForeColor = Color.Black
        lb_m_2.ForeColor = Color.Black
        lb_m_3.ForeColor = Color.Black
        lb_m_4.ForeColor = Color.Black
        lb_m_5.ForeColor = Color.Black
        lb_m_6.ForeColor = Color.Black
        lb_w_1.ForeColor = Color.Black
        lb_w_2.ForeColor = Color.Black
        lb_w_3.ForeColor = Color.Black
        lb_w_4.ForeColor = Color.Black
        lb_w_5.ForeColor = Color.Black
        lb_w_6.ForeColor = Color.Black
        gb_Spieler_Bild.Visible = True
        bn_Spielerzahl_Bild.Visible = True
        bn_Spielerzahl_Bild.Enabled = True
        Me.AcceptButton = bn_Spielerzahl_Bild
        LW = 10

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Help opens for whatever LW was last set to, so any new panel must set LW when it is
        ' shown.
        Lernspielhilfe.Hilfekennung = LW
        Lernspielhilfe.Show()
    End Sub

    ''' <summary>
    ''' Pairs with Menue_aktivieren, and both must list the same items.
    ''' </summary>
    Sub Menue_deaktivieren()
        LernspielToolStripMenuItem1.Enabled = False
        TestenToolStripMenuItem.Enabled = False
        EinstellungenToolStripMenuItem1.Enabled = False
        InfoToolStripMenuItem.Enabled = False
        lb_AZahl.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_Wuerfelspiel.Enabled = False
        lb_Pi.Enabled = False
    End Sub
    Sub Menue_aktivieren()
        LernspielToolStripMenuItem1.Enabled = True
        TestenToolStripMenuItem.Enabled = True
        EinstellungenToolStripMenuItem1.Enabled = True
        InfoToolStripMenuItem.Enabled = True
        lb_AZahl.Enabled = True
        lb_LoesungsV.Enabled = True
        lb_Musik.Enabled = True
        lb_schwierig.Enabled = True
        lb_Wuerfelspiel.Enabled = True
        lb_Pi.Enabled = True
        LW = 13
    End Sub
    ''' <summary>
    ''' Player 1 is always shown. Players 2 and 3 appear only when AZ_Spieler is 2 or 3, and their
    ''' images come from slots 5 and 6.
    ''' </summary>
    Public Sub Mitspieler_anzeigen()
        lb_Wer_spielt.Text = "Es spielt jetzt:"
        lb_Wer_spielt.Visible = True
        pb_Spieler_1.Visible = True
        lb_Spieler_1.Visible = True
        pb_Spieler_2.Visible = False
        lb_Spieler_2.Visible = False
        pb_Spieler_3.Visible = False
        lb_Spieler_3.Visible = False
        pb_Spieler_1.Image = Spielfiguren(4)
        lb_Spieler_1.Text = Spielerliste(1, 0)
        Select Case AZ_Spieler
            Case 2
                lb_Wer_spielt.Text = "Es spielen jetzt:"
                pb_Spieler_2.Image = Spielfiguren(5)
                lb_Spieler_2.Text = Spielerliste(2, 0)
                pb_Spieler_2.Visible = True
                lb_Spieler_2.Visible = True
                pb_Spieler_3.Visible = False
                lb_Spieler_3.Visible = False
            Case 3
                lb_Wer_spielt.Text = "Es spielen jetzt:"
                pb_Spieler_2.Image = Spielfiguren(5)
                lb_Spieler_2.Text = Spielerliste(2, 0)
                pb_Spieler_3.Image = Spielfiguren(6)
                lb_Spieler_3.Text = Spielerliste(3, 0)
                pb_Spieler_2.Visible = True
                lb_Spieler_2.Visible = True
                pb_Spieler_3.Visible = True
                lb_Spieler_3.Visible = True

        End Select
        Dim z As Integer

    End Sub


    ''' <summary>
    ''' This mirrors the board-game logic in bn_Grundeinstellungen_OK_Click. Both must switch the
    ''' same items, flags and pictures, or the label and the panel will disagree.
    ''' </summary>
    Private Sub lb_Wuerfelspiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Wuerfelspiel.Click
        Dim Altbild As Image = lb_Wuerfelspiel.Image
        If Brettspiel = True Then
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
            If AZ_Spieler = 1 Then gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            ' With fewer than two players the toggle is refused, set back to "no" and explained by
            ' a message.
            If AZ_Spieler > 1 Then
                gb_Brettspiel.Enabled = True
                rb_Brettspiel_ja.Checked = True
                Brettspiel = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                TestenToolStripMenuItem.Text = "Übungsmodus"
                Zeitgrenze = False
                TestenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False
            Else
                TestenToolStripMenuItem.Enabled = True
                AufgabenDruckenToolStripMenuItem.Enabled = True
                gb_Brettspiel.Enabled = False
                rb_Brettspiel_nein.Checked = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
                MessageBox.Show("Das Würfelspiel ist nur möglich, wenn mindestens 2 Spieler angemeldet sind")
            End If
        End If
        If Altbild IsNot Nothing AndAlso Altbild IsNot lb_Wuerfelspiel.Image Then Altbild.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles between one and three tries and keeps the radio buttons in step with
    ''' Aufgaben_wiederholen.
    ''' </summary>
    Private Sub lb_LoesungsV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_LoesungsV.Click
        If Aufgaben_wiederholen = True Then
            Aufgaben_wiederholen = False
            lb_LoesungsV.Text = "Lösungsversuche: 1"
            rb_1_Versuch.Checked = True
        Else
            rb_3_Versuche.Checked = True
            Aufgaben_wiederholen = True
            lb_LoesungsV.Text = "Lösungsversuche: 3"
        End If
    End Sub

    ''' <summary>
    ''' Speech can be switched on only when worksheet printing is off and the test item does not
    ''' read "Testmodus". Otherwise it stays off and a message says why.
    ''' </summary>
    Private Sub lb_Musik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Musik.Click
        If Musik = True Then
            lb_Musik.Text = "Sprache: aus"
            Musik = False
            rb_Sprache_nein.Checked = True
        Else
            If Arbeitsblatt_drucken = True Or TestenToolStripMenuItem.Text = "Testmodus" Then
                rb_Sprache_nein.Checked = True
                Musik = False
                lb_Musik.Text = "Sprache: aus"
                MessageBox.Show("Sprachbegleitung ist nur möglich, wenn 'Arbeitsblatt drucken' und 'Testmodus' ausgeschaltet sind")
            Else
                lb_Musik.Text = "Sprache: ein"
                Musik = True
                rb_Sprache_ja.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Difficulty uses the same toggle pattern: flag, label text and radio button change together.
    ''' </summary>
    Private Sub lb_schwierig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_schwierig.Click
        If Schwierigkeitsgrad = True Then
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeit: leicht"
            rb_leicht.Checked = True
        Else
            Schwierigkeitsgrad = True
            lb_schwierig.Text = "Schwierigkeit: schwer"
            rb_schwierig.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the same settings panel as the menu item.
    ''' </summary>
    Private Sub lb_AZahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_AZahl.Click
        Menue_deaktivieren()
        LW = 53
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
    End Sub

    Private Sub lb_Pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Pi.Click
        ' Each click moves one step through 3, 3.14, full pi and back to 3. It checks the matching
        ' radio button so the settings panel shows the same choice.
        If rb_Pi_3.Checked = True Then
            pi = 3.14
            Kennung_pi = 2
            lb_Pi.Text = "p = 3,14"
            rb_Pi_3_14.Checked = True
        ElseIf rb_Pi_3_14.Checked = True Then
            pi = 3.1415926535897931
            Kennung_pi = 3
            lb_Pi.Text = "p = 3,141..."
            rb_Pi_original.Checked = True
        Else
            pi = 3
            Kennung_pi = 1
            lb_Pi.Text = "p = 3"
            rb_Pi_3.Checked = True
        End If
    End Sub
End Class
