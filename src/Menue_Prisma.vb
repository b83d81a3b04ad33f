' Holds the start-up and settings screens of the form: choosing up to three players by figure,
' loading their pictures, and reading the basic settings into shared fields that the rest of the
' form uses. A picture click fills the next slot of Spielerliste and increments gewaehlt.
' Confirming the players runs Spieler_festlegen, Spielfiguren_laden and Mitspieler_anzeigen in
' that order, then opens the settings panel or re-enables the menu. The status labels act as
' shortcuts that toggle a single setting and keep the matching radio button in step, so the
' panel's OK handler later reads the same state. Menue_deaktivieren and Menue_aktivieren bracket
' every panel and also set LW, the value the help window receives.
Partial Public Class Menue_Prisma
    Inherits System.Windows.Forms.Form

    Private Sub bn_Grundeinstellungen_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Grundeinstellungen_OK.Click
        ' The board game needs at least two players; with one player its group box is locked and
        ' the game is forced off.
        If AZ_Spieler > 1 Then
            ' Turning the board game on also switches to practice mode and switches off worksheet
            ' printing, the file label and the time limit. The speech check below depends on that,
            ' because it reads Arbeitsblatt_drucken and the menu text.
            If rb_Brettspiel_ja.Checked Then
                Brettspiel = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                TestenToolStripMenuItem.Text = "Übungsmodus"
                TestenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False
                Zeitgrenze = False
            Else
                TestenToolStripMenuItem.Enabled = True
                AufgabenDruckenToolStripMenuItem.Enabled = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")

            End If
        Else
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        End If

        ' Each of the following blocks copies one radio group into its shared field and rewrites
        ' the matching status label, so the labels always show what was just confirmed.
        If rb_zufall_ja.Checked Then
            Zufallswahl = True
        Else
            Zufallswahl = False
        End If

        If rb_3_Versuche.Checked Then
            Aufgaben_wiederholen = True
            lb_LoesungsV.Text = "Lösungsversuche: 3"
        Else
            Aufgaben_wiederholen = False
            lb_LoesungsV.Text = "Lösungsversuche: 1"
        End If

        ' Speech is forced off while a worksheet is printed or test mode is active, whatever the
        ' radio button says. In board-game mode both were just cleared above, so there the radio
        ' button decides.
        If Arbeitsblatt_drucken Or TestenToolStripMenuItem.Text = "Testmodus" Then
            lb_Musik.Text = "Sprache: aus"
            Musik = False
            rb_Sprache_nein.Checked = True
        Else
            If rb_Sprache_ja.Checked Then
                lb_Musik.Text = "Sprache: ein"
                Musik = True
            Else
                lb_Musik.Text = "Sprache: aus"
                Musik = False
            End If
        End If

        ' Kennung_pi records the choice as 1, 2 or 3 next to the numeric pi value. If neither of
        ' the first two buttons is checked, the full-precision value is used.
        If rb_Pi_3.Checked Then
            pi = 3
            Kennung_pi = 1
            lb_Pi.Text = "p = 3"
        Else
            If rb_Pi_3_14.Checked Then
                pi = 3.14
                Kennung_pi = 2
                lb_Pi.Text = "p = 3,14"
            Else
                pi = 3.141592653589793
                Kennung_pi = 3
                lb_Pi.Text = "p = 3,141..."
            End If
        End If

        ' Any state other than "easy" counts as hard, and rb_schwierig is checked to match.
        If rb_leicht.Checked Then
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeit: leicht"
        Else
            Schwierigkeitsgrad = True
            rb_schwierig.Checked = True
            lb_schwierig.Text = "Schwierigkeit: schwer"
        End If

        ' The spinner value becomes both the task count and Aufgabenzahl. Writing it back to the
        ' spinner keeps it equal to the stored count.
        Anzahl_Aufgaben = nd_Aufgabenzahl.Value
        Aufgabenzahl = Anzahl_Aufgaben
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Aufgabenzahl.Value = Anzahl_Aufgaben

        ' Menue_aktivieren always enables the test menu item, so it has to be disabled again
        ' afterwards while the board game is on.
        Menue_aktivieren()
        If Brettspiel Then TestenToolStripMenuItem.Enabled = False
        gb_Grundeinstellungen.Visible = False

    End Sub

    ''' <summary>
    ''' Cancel hides the panel without reading the radio buttons; Einstellungen() is called before
    ''' the menu is re-enabled.
    ''' </summary>
    Private Sub bn_Abbruch_Einst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Abbruch_Einst.Click
        gb_Grundeinstellungen.Visible = False
        Einstellungen()
        Menue_aktivieren()
    End Sub

    Private Sub GrundeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrundeinstellungenToolStripMenuItem.Click
        Grundeinstellungen()
    End Sub

    ''' <summary>
    ''' Opens the settings panel modally by disabling the menu and status labels. LW = 52 is what
    ''' the help window receives while the panel is open. Enter triggers OK. Clearing Anfang_Spiel
    ''' means a later player confirmation goes straight back to the menu instead of reopening this
    ''' panel.
    ''' </summary>
    Sub Grundeinstellungen()
        Menue_deaktivieren()
        LW = 52
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
        Anfang_Spiel = False
    End Sub
    Private Sub bn_Spielerzahl_Bild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl_Bild.Click
        ' gewaehlt is the next free slot, one past the last picked figure: after two picks it is
        ' 3, so AZ_Spieler = 2. With no pick it is 1, so nothing happens and the picture panel
        ' stays open.
        AZ_Spieler = gewaehlt - 1
        If AZ_Spieler = 0 Then
            Exit Sub
        End If

        If AZ_Spieler = 1 Then
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            gb_Brettspiel.Enabled = False
        End If

        gb_Spieler_Bild.Visible = False

        ' The order matters: Spielfiguren_laden fills the image slots that Mitspieler_anzeigen
        ' then displays.
        Spieler_festlegen()
        Spielfiguren_laden()
        Mitspieler_anzeigen()
        lb_Wuerfelspiel.Enabled = True
        lb_LoesungsV.Enabled = True
        lb_Musik.Enabled = True
        lb_schwierig.Enabled = True
        lb_AZahl.Enabled = True
        lb_Pi.Enabled = True

        ' On the first start, the settings panel follows directly after choosing players; later
        ' changes only re-enable the menu.
        If Anfang_Spiel = True Then
            Grundeinstellungen()
        Else
            Menue_aktivieren()
        End If


    End Sub
    ''' <summary>
    ''' Copies the player count into Spielerzahl and unlocks the board-game choice only for two or
    ''' more players. It disables the confirm button, which stays off until restaurieren enables it
    ''' again.
    ''' </summary>
    Sub Spieler_festlegen()

        Spielerzahl = AZ_Spieler

        If AZ_Spieler > 1 Then
            gb_Brettspiel.Enabled = True
        Else
            gb_Brettspiel.Enabled = False
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
        End If
        bn_Spielerzahl_Bild.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads two pictures per player: "&lt;name&gt;.jpg" into slot k and "_&lt;name&gt;.jpg" into
    ''' slot k + 3. If a player picked the figure labelled "Boss" as player 2, Bilder/Boss.jpg goes
    ''' into slot 2 and Bilder/_Boss.jpg into slot 5. With Eigene_Wahl set, the name is built from
    ''' the stored gender flag and the player number instead, e.g. "w_2". Only players 1 to 3 have a
    ''' case; any higher k loads nothing.
    ''' </summary>
    Sub Spielfiguren_laden()
        Dim S As String
        For k As Short = 1 To AZ_Spieler
            Select Case k
                Case 1
                    If Eigene_Wahl = False Then
                        S = Spielerliste(1, 0)
                    Else
                        If Spielerliste(1, 1) = "m" Then
                            S = "m_1"
                        Else
                            S = "w_1"
                        End If
                    End If

                    Spielfiguren(1) = Image.FromFile(Pfad & "/Bilder/" & S & ".jpg")
                    Spielfiguren(4) = Image.FromFile(Pfad & "/Bilder/" & "_" & S & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then
                        S = Spielerliste(2, 0)
                    Else
                        If Spielerliste(2, 1) = "m" Then
                            S = "m_2"
                        Else
                            S = "w_2"
                        End If
                    End If

                    Spielfiguren(2) = Image.FromFile(Pfad & "/Bilder/" & S & ".jpg")
                    Spielfiguren(5) = Image.FromFile(Pfad & "/Bilder/" & "_" & S & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then
                        S = Spielerliste(3, 0)
                    Else
                        If Spielerliste(3, 1) = "m" Then
                            S = "m_3"
                        Else
                            S = "w_3"
                        End If
                    End If

                    Spielfiguren(3) = Image.FromFile(Pfad & "/Bilder/" & S & ".jpg")
                    Spielfiguren(6) = Image.FromFile(Pfad & "/Bilder/" & "_" & S & ".jpg")
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Each figure handler follows the same pattern. When gewaehlt is 4, all three slots are full
    ''' and further clicks are ignored. Otherwise the figure is stored in the next slot and marked
    ''' as taken.
    ''' </summary>
    Private Sub pb_m_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_1.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_1.BorderStyle = BorderStyle.Fixed3D
        ' Disabling the picture box stops the same figure from being picked twice.
        pb_m_1.Enabled = False
        ' The name is stored before the label gets its "Spieler n:" prefix, so Spielerliste holds
        ' the plain name that Spielfiguren_laden uses as the file name. The second column holds
        ' the "m"/"w" flag that Spielfiguren_laden reads when Eigene_Wahl is set.
        Spielerliste(gewaehlt, 0) = lb_m_1.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_m_1.ForeColor = Color.Red
        ' Chr(13) puts the player number and the name on separate lines of the label. restaurieren
        ' resets the text so the prefix does not build up.
        lb_m_1.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_1.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_2.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_2.BorderStyle = BorderStyle.Fixed3D
        pb_m_2.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_m_2.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_m_2.ForeColor = Color.Red
        lb_m_2.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_2.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_3.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_3.BorderStyle = BorderStyle.Fixed3D
        pb_m_3.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_m_3.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_m_3.ForeColor = Color.Red
        lb_m_3.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_3.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_4.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_4.BorderStyle = BorderStyle.Fixed3D
        pb_m_4.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_m_4.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_m_4.ForeColor = Color.Red
        lb_m_4.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_4.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_5.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_5.BorderStyle = BorderStyle.Fixed3D
        pb_m_5.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_m_5.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_m_5.ForeColor = Color.Red
        lb_m_5.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_5.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_6.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_m_6.BorderStyle = BorderStyle.Fixed3D
        pb_m_6.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_m_6.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_m_6.ForeColor = Color.Red
        lb_m_6.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_m_6.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_w_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_1.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_1.BorderStyle = BorderStyle.Fixed3D
        pb_w_1.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_1.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_w_1.ForeColor = Color.Red
        lb_w_1.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_1.Text
        gewaehlt = gewaehlt + 1
    End Sub

    Private Sub pb_w_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_2.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_2.BorderStyle = BorderStyle.Fixed3D
        pb_w_2.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_2.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_w_2.ForeColor = Color.Red
        lb_w_2.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_2.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_w_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_3.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_3.BorderStyle = BorderStyle.Fixed3D
        pb_w_3.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_3.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_w_3.ForeColor = Color.Red
        lb_w_3.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_3.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_w_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_4.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_4.BorderStyle = BorderStyle.Fixed3D
        pb_w_4.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_4.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_w_4.ForeColor = Color.Red
        lb_w_4.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_4.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_w_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_5.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_5.BorderStyle = BorderStyle.Fixed3D
        pb_w_5.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_5.Text
        Spielerliste(gewaehlt, 1) = "m"
        lb_w_5.ForeColor = Color.Red
        lb_w_5.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_5.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_w_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_6.Click
        Dim S As String = ""
        If gewaehlt = 4 Then
            Exit Sub
        End If

        pb_w_6.BorderStyle = BorderStyle.Fixed3D
        pb_w_6.Enabled = False
        Spielerliste(gewaehlt, 0) = lb_w_6.Text
        Spielerliste(gewaehlt, 1) = "w"
        lb_w_6.ForeColor = Color.Red
        lb_w_6.Text = "Spieler " & gewaehlt & ":" & Chr(13) & lb_w_6.Text
        ' Setting AZ_Spieler here gives the same value that bn_Spielerzahl_Bild_Click later
        ' computes as gewaehlt - 1.
        AZ_Spieler = gewaehlt
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        restaurieren()
    End Sub

    ''' <summary>
    ''' Switches from picking figures to entering players directly. All three slots are cleared and
    ''' the counters reset so no earlier picture choice carries over. The counter panel then gets
    ''' focus, and its button becomes the Enter target.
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
        Me.AcceptButton = bn_Spielerzahl
    End Sub
    ''' <summary>
    ''' Resets the figure-selection panel to its initial state: empty slots, gewaehlt back to 1,
    ''' every picture box enabled with a flat border, and every label back to its plain name in
    ''' black. The labels must be restored because the click handlers read the label text as the
    ''' player name. The confirm button that Spieler_festlegen disabled is enabled again.
    ''' </summary>
    Sub restaurieren()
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
        pb_m_1.BorderStyle = BorderStyle.FixedSingle
        pb_m_1.Enabled = True
        pb_m_2.BorderStyle = BorderStyle.FixedSingle
        pb_m_2.Enabled = True
        pb_m_3.BorderStyle = BorderStyle.FixedSingle
        pb_m_3.Enabled = True
        pb_m_4.BorderStyle = BorderStyle.FixedSingle
        pb_m_4.Enabled = True
        pb_m_5.BorderStyle = BorderStyle.FixedSingle
        pb_m_5.Enabled = True
        pb_m_6.BorderStyle = BorderStyle.FixedSingle
        pb_m_6.Enabled = True
        pb_w_1.BorderStyle = BorderStyle.FixedSingle
        pb_w_1.Enabled = True
        pb_w_2.BorderStyle = BorderStyle.FixedSingle
        pb_w_2.Enabled = True
        pb_w_3.BorderStyle = BorderStyle.FixedSingle
        pb_w_3.Enabled = True
        pb_w_4.BorderStyle = BorderStyle.FixedSingle
        pb_w_4.Enabled = True
        pb_w_5.BorderStyle = BorderStyle.FixedSingle
        pb_w_5.Enabled = True
        pb_w_6.BorderStyle = BorderStyle.FixedSingle
        pb_w_6.Enabled = True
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
    End Sub


    ''' <summary>
    ''' LW is passed to the help window as its identifier. It is 52 while the settings panel is open
    ''' and 12 after Menue_aktivieren.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        Lernspielhilfe.Hilfekennung = LW
        Lernspielhilfe.Show()
    End Sub

    ''' <summary>
    ''' Disables the menu entries and the status-label shortcuts while a panel is open, so settings
    ''' cannot be changed from two places at once.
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
    ''' <summary>
    ''' Mirrors Menue_deaktivieren and resets LW to 12. It enables the test menu item
    ''' unconditionally, so callers in board-game mode must disable it again.
    ''' </summary>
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
        LW = 12

    End Sub
    ''' <summary>
    ''' Player 1 is always shown, using the image in slot 4; the other rows are hidden first and
    ''' shown again only as the player count requires. With 2 or 3 players the heading switches to
    ''' the plural form and slots 5 and 6 are used. Any other count shows only player 1.
    ''' </summary>
    Sub Mitspieler_anzeigen()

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

    End Sub

    ''' <summary>
    ''' Toggles the board game from its status label. The old picture is kept so it can be disposed
    ''' once a new one has been loaded; Image.FromFile holds its file open until the image is
    ''' disposed.
    ''' </summary>
    Private Sub lb_Wuerfelspiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Wuerfelspiel.Click
        Dim Altbild As Image = lb_Wuerfelspiel.Image

        If Brettspiel = True Then
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem.Enabled = True
            ' With one player the group box stays locked after switching the game off.
            If AZ_Spieler = 1 Then gb_Brettspiel.Enabled = False

            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            ' Switching on is allowed only with two or more players and carries the same side
            ' effects as in the OK handler. With fewer players the game stays off and a message
            ' explains why.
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
        ' The identity check keeps the picture that is currently displayed from being disposed.
        If Altbild IsNot Nothing AndAlso Altbild IsNot lb_Wuerfelspiel.Image Then Altbild.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles between one and three solution attempts and checks the matching radio button, so the
    ''' settings panel's OK handler keeps the choice.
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
    ''' Turning speech off always works. Turning it on is refused while worksheet printing or test
    ''' mode is active, the same rule the OK handler applies.
    ''' </summary>
    Private Sub lb_Musik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Musik.Click
        If Musik = True Then
            lb_Musik.Text = "Sprache: aus"
            Musik = False
            rb_Sprache_nein.Checked = True
        Else
            If Arbeitsblatt_drucken Or TestenToolStripMenuItem.Text = "Testmodus" Then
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
    ''' Toggles the difficulty and keeps the radio buttons in step with the flag.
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
    ''' Opens the settings panel like Grundeinstellungen but leaves Anfang_Spiel unchanged.
    ''' </summary>
    Private Sub lb_AZahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_AZahl.Click
        Menue_deaktivieren()
        LW = 52
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
    End Sub

    ''' <summary>
    ''' Cycles the pi setting by the currently checked radio button: 3 goes to 3.14, 3.14 goes to
    ''' full precision, and full precision wraps back to 3. Kennung_pi follows as 1 to 2 to 3 to 1,
    ''' and the next radio button is checked so the panel shows the new choice.
    ''' </summary>
    Private Sub lb_Pi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Pi.Click
        If rb_Pi_3.Checked Then
            pi = 3.14
            Kennung_pi = 2
            lb_Pi.Text = "p = 3,14"
            rb_Pi_3_14.Checked = True
        Else
            If rb_Pi_3_14.Checked Then
                pi = 3.141592653589793
                Kennung_pi = 3
                lb_Pi.Text = "p = 3,141..."
                rb_Pi_original.Checked = True
            Else
                pi = 3
                Kennung_pi = 1
                lb_Pi.Text = "p = 3"
                rb_Pi_3.Checked = True
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_der_Grundflaeche_ToolStripMenuItem1.Click

    End Sub
End Class
