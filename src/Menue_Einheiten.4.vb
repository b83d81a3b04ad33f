' Handles choosing players and confirming the basic game settings on this form. Clicking a picture
' box files that character into the next row of Spielerliste and advances the shared counter
' gewaehlt. bn_Spielerzahl_Bild then turns that counter into AZ_Spieler, loads each player's two
' figure images and shows who is playing. The settings panel gb_Grundeinstellungen copies its
' radio buttons and task count into shared flags and mirrors them into status labels. Those labels
' also toggle single flags directly, keeping the radios in step so panel, labels and flags agree.
' Menue_deaktivieren and Menue_aktivieren bracket each panel, and LW is passed to the help window.
Partial Public Class Menue_Einheiten
    Inherits Form

    ''' <summary>
    ''' Commits the settings panel. The board-game choice is honoured only with more than one
    ''' player; with fewer, the group is disabled and forced to "no". Turning it on switches off
    ''' worksheet printing and the test menu, which also affects the speech check further down.
    ''' </summary>
    Private Sub bn_Grundeinstellungen_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Grundeinstellungen_OK.Click

        If AZ_Spieler > 1 Then
            gb_Brettspiel.Enabled = True
            If rb_Brettspiel_ja.Checked Then
                Brettspiel = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                ' The caption becomes "Übungsmodus", so the "Testmodus" text test below cannot
                ' force speech off while the board game is on.
                TestenToolStripMenuItem.Text = "Übungsmodus"
                TestenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem1.Enabled = False
                AufgabenDruckenToolStripMenuItem1.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False
                Zeitgrenze = False
            Else
                TestenToolStripMenuItem.Enabled = True
                AufgabenDruckenToolStripMenuItem1.Enabled = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            End If
        Else
            ' One player: re-enables the test and print menus that an earlier board-game choice
            ' may have disabled, and resets the radio so the panel reopens showing "no".
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        End If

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
        ' Speech is forced off whenever worksheet printing is on or the test menu reads
        ' "Testmodus". The radio is reset as well, so the panel shows the same state next time it
        ' opens.
        If Arbeitsblatt_drucken = True Or TestenToolStripMenuItem.Text = "Testmodus" Then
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
        ' Anything other than rb_leicht counts as hard, and rb_schwierig is checked explicitly so
        ' the radio pair stays consistent with the flag.
        If rb_leicht.Checked Then
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeitsgrad: leicht"
        Else
            Schwierigkeitsgrad = True
            rb_schwierig.Checked = True
            lb_schwierig.Text = "Schwierigkeitsgrad: schwer"
        End If
        ' Convert.ToInt16 rounds the Decimal to the nearest even whole number, e.g. 12.5 becomes
        ' 12 and 13.5 becomes 14. A value outside the Int16 range would throw OverflowException.
        ' Writing the result back on the next lines makes the control show the stored count.
        Anzahl_Aufgaben = Convert.ToInt16(nd_Aufgabenzahl.Value)
        lb_AZahl.Text = "Aufgabenzahl: " & Anzahl_Aufgaben
        nd_Aufgabenzahl.Value = Anzahl_Aufgaben
        Aufgabenzahl = Anzahl_Aufgaben
        ' The panel is hidden before the menus are re-enabled, so no toggle label can change a
        ' flag while the panel is still visible.
        gb_Grundeinstellungen.Visible = False
        ' Menue_aktivieren enables TestenToolStripMenuItem unconditionally, so the following line
        ' must run after it to disable the menu again for the board game.
        Call Menue_aktivieren()
        If Brettspiel Then TestenToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Cancel reads none of the panel's controls into the shared flags; Einstellungen runs before
    ''' the menus return.
    ''' </summary>
    Private Sub bn_Abbruch_Einst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Abbruch_Einst.Click
        gb_Grundeinstellungen.Visible = False
        Call Einstellungen()
        Call Menue_aktivieren()

    End Sub

    ''' <summary>
    ''' LW stays 51 until Menue_aktivieren sets it back to 11, so help opened while the panel is
    ''' visible receives 51. AcceptButton lets Enter confirm the panel.
    ''' </summary>
    Private Sub GrundeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrundeinstellungenToolStripMenuItem.Click
        Call Menue_deaktivieren()
        LW = 51
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK

    End Sub

    ''' <summary>
    ''' gewaehlt is the next free row, so it is one past the number of picks, e.g. three picks leave
    ''' gewaehlt at 4, giving AZ_Spieler 3. With no pick the result is 0, and the handler exits with
    ''' the selection panel still open.
    ''' </summary>
    Private Sub bn_Spielerzahl_Bild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl_Bild.Click

        AZ_Spieler = gewaehlt - 1
        If AZ_Spieler = 0 Then Exit Sub
        ' A single player cannot play the board game, so it is switched off and its group locked
        ' before the players are set up.
        If AZ_Spieler = 1 Then
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
            rb_Brettspiel_nein.Checked = True
            gb_Brettspiel.Enabled = False
        End If
        gb_Spieler_Bild.Visible = False
        ' Order matters: Spieler_festlegen copies the count, Spielfiguren_laden fills
        ' Spielfiguren, and only then can Mitspieler_anzeigen show those images.
        Call Spieler_festlegen()
        Call Spielfiguren_laden()
        Call Mitspieler_anzeigen()
        lb_Wuerfelspiel.Enabled = True
        lb_LoesungsV.Enabled = True
        lb_Musik.Enabled = True
        lb_schwierig.Enabled = True
        lb_AZahl.Enabled = True
        ' Anfang_Spiel decides whether Grundeinstellungen follows or the menus are simply
        ' re-enabled.
        If Anfang_Spiel Then
            Call Grundeinstellungen()
        Else
            Call Menue_aktivieren()
        End If
    End Sub

    ''' <summary>
    ''' Copies the count into Spielerzahl and enables the board-game group only for two or more
    ''' players. It then disables the confirm button so the count cannot be committed twice until
    ''' restaurieren enables it again.
    ''' </summary>
    Sub Spieler_festlegen()
        Spielerzahl = AZ_Spieler
        If AZ_Spieler > 1 Then
            gb_Brettspiel.Enabled = True

        Else
            gb_Brettspiel.Enabled = False
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True

        End If
        bn_Spielerzahl_Bild.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads two images per player, into slot s and slot s+3; the second comes from the same name
    ''' with a leading underscore. Without Eigene_Wahl the file name is the picked character's text;
    ''' with it, a generic name comes from the gender column. Example: player 2 with "m" under own
    ''' choice loads Bilder/m_2.jpg into Spielfiguren(2) and Bilder/_m_2.jpg into Spielfiguren(5). A
    ''' missing file makes Image.FromFile throw.
    ''' </summary>
    Sub Spielfiguren_laden()
        Dim Bild As String
        ' Only cases 1 to 3 exist, so a larger AZ_Spieler would leave further slots unloaded.
        For s As Short = 1 To AZ_Spieler
            Select Case s
                Case 1
                    If Eigene_Wahl = False Then
                        Bild = Spielerliste(1, 0)
                    Else
                        If Spielerliste(1, 1) = "m" Then
                            Bild = "m_1"
                        Else
                            Bild = "w_1"
                        End If
                    End If
                    Spielfiguren(1) = Image.FromFile(Pfad & "/Bilder/" & Bild & ".jpg")
                    Spielfiguren(4) = Image.FromFile(Pfad & "/Bilder/_" & Bild & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then
                        Bild = Spielerliste(2, 0)
                    Else
                        If Spielerliste(2, 1) = "m" Then
                            Bild = "m_2"
                        Else
                            Bild = "w_2"
                        End If
                    End If
                    Spielfiguren(2) = Image.FromFile(Pfad & "/Bilder/" & Bild & ".jpg")
                    Spielfiguren(5) = Image.FromFile(Pfad & "/Bilder/_" & Bild & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then
                        Bild = Spielerliste(3, 0)
                    Else
                        If Spielerliste(3, 1) = "m" Then
                            Bild = "m_3"
                        Else
                            Bild = "w_3"
                        End If
                    End If
                    Spielfiguren(3) = Image.FromFile(Pfad & "/Bilder/" & Bild & ".jpg")
                    Spielfiguren(6) = Image.FromFile(Pfad & "/Bilder/_" & Bild & ".jpg")
            End Select
        Next s
    End Sub

    ''' <summary>
    ''' Every picture handler follows one pattern. It ignores clicks once gewaehlt reaches 4, so at
    ''' most three rows fill. It presses and disables the box so a figure cannot be picked twice. It
    ''' then stores the name and a gender code in row gewaehlt.
    ''' </summary>
    Private Sub pb_m_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_1.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_1.BorderStyle = BorderStyle.Fixed3D
        pb_m_1.Enabled = False

        ' The name is stored before the label gains its "Spieler n:" prefix, because
        ' Spielfiguren_laden uses this text as an image file name.
        Spielerliste(gewaehlt, 0) = lb_m_1.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_m_1.ForeColor = Color.Red
        lb_m_1.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_1.Text
        ' The incremented counter is what bn_Spielerzahl_Bild later turns into the player count.
        gewaehlt = gewaehlt + 1

    End Sub

    ''' <summary>
    ''' Same pattern as pb_m_1_Click, storing this label's text and the code "m".
    ''' </summary>
    Private Sub pb_m_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_2.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub
        pb_m_2.BorderStyle = BorderStyle.Fixed3D
        pb_m_2.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_m_2.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_m_2.ForeColor = Color.Red
        lb_m_2.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_2.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_3.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_m_3.BorderStyle = BorderStyle.Fixed3D
        pb_m_3.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_m_3.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_m_3.ForeColor = Color.Red
        lb_m_3.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_3.Text

        gewaehlt = gewaehlt + 1
    End Sub

    ''' <summary>
    ''' Same pattern; row gewaehlt receives lb_m_4's text and the code "m".
    ''' </summary>
    Private Sub pb_m_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_4.Click
        Dim Frau As String = ""

        If gewaehlt = 4 Then Exit Sub

        pb_m_4.BorderStyle = BorderStyle.Fixed3D
        pb_m_4.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_m_4.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_m_4.ForeColor = Color.Red
        lb_m_4.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_4.Text
        gewaehlt = gewaehlt + 1

    End Sub

    Private Sub pb_m_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_5.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_m_5.BorderStyle = BorderStyle.Fixed3D
        pb_m_5.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_m_5.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_m_5.ForeColor = Color.Red
        lb_m_5.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_5.Text

        gewaehlt = gewaehlt + 1
    End Sub

    Private Sub pb_m_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_6.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_m_6.BorderStyle = BorderStyle.Fixed3D
        pb_m_6.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_m_6.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_m_6.ForeColor = Color.Red
        lb_m_6.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_m_6.Text

        gewaehlt = gewaehlt + 1
    End Sub

    ''' <summary>
    ''' Same pattern for the first box of the second row of characters.
    ''' </summary>
    Private Sub pb_w_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_1.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_1.BorderStyle = BorderStyle.Fixed3D
        pb_w_1.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_1.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_w_1.ForeColor = Color.Red
        lb_w_1.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_1.Text

        gewaehlt = gewaehlt + 1
    End Sub

    Private Sub pb_w_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_2.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_2.BorderStyle = BorderStyle.Fixed3D
        pb_w_2.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_2.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_w_2.ForeColor = Color.Red
        lb_w_2.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_2.Text

        gewaehlt = gewaehlt + 1
    End Sub

    Private Sub pb_w_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_3.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_3.BorderStyle = BorderStyle.Fixed3D
        pb_w_3.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_3.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_w_3.ForeColor = Color.Red
        lb_w_3.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_3.Text

        gewaehlt = gewaehlt + 1
    End Sub

    ''' <summary>
    ''' Same pattern; row gewaehlt receives lb_w_4's text and the code "w".
    ''' </summary>
    Private Sub pb_w_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_4.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_4.BorderStyle = BorderStyle.Fixed3D
        pb_w_4.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_4.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_w_4.ForeColor = Color.Red
        lb_w_4.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_4.Text

        gewaehlt = gewaehlt + 1
    End Sub

    Private Sub pb_w_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_5.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_5.BorderStyle = BorderStyle.Fixed3D
        pb_w_5.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_5.Text
        Spielerliste(gewaehlt, 1) = "m"

        lb_w_5.ForeColor = Color.Red
        lb_w_5.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_5.Text

        gewaehlt = gewaehlt + 1
    End Sub

    ''' <summary>
    ''' Same pattern, with one extra step setting AZ_Spieler.
    ''' </summary>
    Private Sub pb_w_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_6.Click
        Dim Frau As String = ""
        If gewaehlt = 4 Then Exit Sub

        pb_w_6.BorderStyle = BorderStyle.Fixed3D
        pb_w_6.Enabled = False

        Spielerliste(gewaehlt, 0) = lb_w_6.Text
        Spielerliste(gewaehlt, 1) = "w"

        lb_w_6.ForeColor = Color.Red
        lb_w_6.Text = "Spieler " & gewaehlt & ":" & vbCr & lb_w_6.Text

        ' bn_Spielerzahl_Bild later recomputes AZ_Spieler as gewaehlt - 1, which after the
        ' increment below gives this same number.
        AZ_Spieler = gewaehlt

        gewaehlt = gewaehlt + 1
    End Sub

    ''' <summary>
    ''' Resets the whole picture selection so the players can be chosen again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call restaurieren()
    End Sub

    ''' <summary>
    ''' Switches to own-choice mode: the three rows and both counters are cleared, so
    ''' Spielfiguren_laden later uses the generic m_ or w_ images. The picture panel gives way to
    ''' the numeric counter, and Enter triggers bn_Spielerzahl.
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
    ''' Returns the form to picture selection with the menus locked. The counters and Spielerliste
    ''' are cleared, and all twelve boxes are unpressed and re-enabled. The labels get back their
    ''' default names and black colour, and Enter triggers bn_Spielerzahl_Bild.
    ''' </summary>
    Sub restaurieren()
        S_Zaehler = 1
        Call Menue_deaktivieren()
        Call unsichtbar1()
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

        ' Restoring the texts removes the "Spieler n:" prefixes. These texts become image file
        ' names in Spielfiguren_laden when Eigene_Wahl is off.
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
        ' The confirm button is re-enabled here because Spieler_festlegen disabled it after the
        ' last confirmation.
        gb_Spieler_Bild.Visible = True
        bn_Spielerzahl_Bild.Visible = True
        bn_Spielerzahl_Bild.Enabled = True
        Me.AcceptButton = bn_Spielerzahl_Bild
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        If gb_Spieler_Bild.Visible = True Then
        Else
        End If
        ' LW is 51 while the settings panel is open and 11 after Menue_aktivieren, and the help
        ' window receives whichever value is current.
        Lernspielhilfe.Hilfekennung = LW
        Lernspielhilfe.Show()
    End Sub

    ''' <summary>
    ''' Locks the four top menus and the five status labels, so no toggle can change a flag while a
    ''' panel is open.
    ''' </summary>
    Sub Menue_deaktivieren()
        Lernspiel_ToolStripMenuItem1.Enabled = False
        TestenToolStripMenuItem.Enabled = False
        Einstellungen_ToolStripMenuItem.Enabled = False
        Info_ToolStripMenuItem.Enabled = False
        lb_AZahl.Enabled = False
        lb_LoesungsV.Enabled = False
        lb_Musik.Enabled = False
        lb_schwierig.Enabled = False
        lb_Wuerfelspiel.Enabled = False
    End Sub

    ''' <summary>
    ''' Counterpart of Menue_deaktivieren. It enables the test menu regardless of Brettspiel, so
    ''' callers with the board game on must disable it again afterwards. It also resets LW to 11.
    ''' </summary>
    Sub Menue_aktivieren()
        Lernspiel_ToolStripMenuItem1.Enabled = True
        TestenToolStripMenuItem.Enabled = True
        Einstellungen_ToolStripMenuItem.Enabled = True
        Info_ToolStripMenuItem.Enabled = True
        lb_AZahl.Enabled = True
        lb_LoesungsV.Enabled = True
        lb_Musik.Enabled = True
        lb_schwierig.Enabled = True
        lb_Wuerfelspiel.Enabled = True
        LW = 11
    End Sub

    ''' <summary>
    ''' Player 1 is always shown, using the underscore image in slot 4; the Select adds players 2
    ''' and 3 for counts of 2 and 3 and switches the heading to plural. Spielfiguren_laden must have
    ''' run first, or the slots hold no images.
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
    ''' Toggles the board game from its status label with the same rules as the OK handler. With
    ''' fewer than two players it stays off and a message explains why.
    ''' </summary>
    Private Sub lb_Wuerfelspiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Wuerfelspiel.Click
        Dim Altbild As Image = lb_Wuerfelspiel.Image
        If Brettspiel = True Then
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
            If AZ_Spieler = 1 Then
                gb_Brettspiel.Enabled = False
            End If
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            If AZ_Spieler > 1 Then
                gb_Brettspiel.Enabled = True
                rb_Brettspiel_ja.Checked = True
                Brettspiel = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                TestenToolStripMenuItem.Text = "Übungsmodus"
                Zeitgrenze = False
                TestenToolStripMenuItem.Enabled = False
                AufgabenDruckenToolStripMenuItem1.Enabled = False
                AufgabenDruckenToolStripMenuItem1.Checked = False
                Arbeitsblatt_drucken = False
                lb_Datei.Visible = False
            Else
                TestenToolStripMenuItem.Enabled = True
                AufgabenDruckenToolStripMenuItem1.Enabled = True
                gb_Brettspiel.Enabled = False
                rb_Brettspiel_nein.Checked = True
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
                MessageBox.Show("Das Würfelspiel ist nur möglich, wenn mindestens 2 Spieler angemeldet sind")
            End If
        End If
        ' Image.FromFile keeps the file open until the image is disposed, so the replaced picture
        ' is released; it is disposed only if it was actually replaced.
        If Altbild IsNot Nothing AndAlso Altbild IsNot lb_Wuerfelspiel.Image Then Altbild.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles between one and three attempts, keeping the label text and radio pair in step with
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
    ''' Turning speech off always succeeds. Turning it on is refused under the same printing or
    ''' "Testmodus" condition the OK handler uses.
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
    ''' Toggles the difficulty, keeping the label text and radio pair in step with
    ''' Schwierigkeitsgrad.
    ''' </summary>
    Private Sub lb_schwierig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_schwierig.Click
        If Schwierigkeitsgrad = True Then
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeitsgrad: leicht"
            rb_leicht.Checked = True
        Else
            Schwierigkeitsgrad = True
            lb_schwierig.Text = "Schwierigkeitsgrad: schwer"
            rb_schwierig.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking the task-count label opens the settings panel exactly like the menu item, including
    ''' LW 51 and the Enter key.
    ''' </summary>
    Private Sub lb_AZahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_AZahl.Click
        Call Menue_deaktivieren()
        LW = 51
        gb_Grundeinstellungen.Visible = True
        Me.AcceptButton = bn_Grundeinstellungen_OK
    End Sub

End Class
