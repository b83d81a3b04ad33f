' Manages the menu form's player-selection and basic-settings panels, keeping module-level flags
' such as AZ_Spieler, Brettspiel, Musik, Aufgaben_wiederholen and Schwierigkeitsgrad in step with
' radio buttons and clickable status labels. Players are picked by clicking up to three picture
' boxes: each click writes a name and tag into the next Spielerliste row and advances gewaehlt.
' bn_Spielerzahl_Bild_Click then derives the player count, loads the figure images and shows the
' roster. The settings OK handler reads the radio buttons back into the flags, while each
' status-label handler toggles one flag directly and sets the matching radio button so both views
' agree. Menue_deaktivieren and Menue_aktivieren bracket the panels, and LW switches between 52
' and 15 for the help window.
Partial Public Class Menue_MDV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the settings panel's radio buttons into the shared flags, refreshes the status
    ''' labels, then closes the panel. The board-game block runs first because it may clear
    ''' Arbeitsblatt_drucken and reset the test menu text, and the speech check below reads both.
    ''' </summary>
    Private Sub bn_Grundeinstellungen_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Grundeinstellungen_OK.Click

        ' The board game needs at least two players. With one or zero players, the board-game
        ' group is disabled and forced to "nein", whatever the radio showed.
        If AZ_Spieler > 1 Then
            gb_Brettspiel.Enabled = True
            If rb_Brettspiel_ja.Checked = True Then
                Brettspiel = True
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Wuerfelspiel.jpg")
                ' Turning the board game on puts the test menu back to practice mode, turns off
                ' worksheet printing and Zeitgrenze, and locks both menu items, so the modes
                ' cannot be combined.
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
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
            gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        End If
        If rb_Kopfrechnen_ja.Checked = True Then
            Kopfrechnen = True
        Else
            Kopfrechnen = False
        End If
        If rb_zufall_ja.Checked = True Then
            Zufallswahl = True
        Else
            Zufallswahl = False
        End If
        If rb_3_Versuche.Checked = True Then
            Aufgaben_wiederholen = True
            lb_LoesungsV.Text = "Lösungsversuche: 3"
        Else
            Aufgaben_wiederholen = False
            lb_LoesungsV.Text = "Lösungsversuche: 1"
        End If
        ' Speech is forced off while worksheet printing or test mode is active, and the radio is
        ' reset so the panel matches. Otherwise the user's radio choice is used.
        If Arbeitsblatt_drucken = True Or TestenToolStripMenuItem.Text = "Testmodus" Then
            lb_Musik.Text = "Sprache: aus"
            Musik = False
            rb_Sprache_nein.Checked = True
        Else
            If rb_Sprache_ja.Checked = True Then
                lb_Musik.Text = "Sprache: ein"
                Musik = True
            Else
                lb_Musik.Text = "Sprache: aus"
                Musik = False
            End If
        End If
        ' Any state other than rb_leicht checked counts as hard. rb_schwierig is checked
        ' explicitly so the group never ends up with neither button selected.
        If rb_leicht.Checked = True Then
            Schwierigkeitsgrad = False
            lb_schwierig.Text = "Schwierigkeitsgrad: leicht"
        Else
            Schwierigkeitsgrad = True
            rb_schwierig.Checked = True
            lb_schwierig.Text = "Schwierigkeitsgrad: schwer"
        End If
        ' nd_Aufgabenzahl.Value is a Decimal and is converted implicitly on assignment. Writing it
        ' back makes the control show the value as stored.
        Anzahl_Aufgaben = nd_Aufgabenzahl.Value
        lb_AZahl.Text = "Aufgabenzahl: " & CStr(Anzahl_Aufgaben)
        nd_Aufgabenzahl.Value = Anzahl_Aufgaben
        Aufgabenzahl = Anzahl_Aufgaben
        ' Menue_aktivieren re-enables TestenToolStripMenuItem unconditionally, so the next line
        ' must run after it to keep test mode locked while the board game is on.
        Menue_aktivieren()
        If Brettspiel = True Then TestenToolStripMenuItem.Enabled = False
        gb_Grundeinstellungen.Visible = False

    End Sub

    ''' <summary>
    ''' Closes the settings panel without reading the radio buttons; Einstellungen is called before
    ''' the menu is re-enabled.
    ''' </summary>
    Private Sub bn_Abbruch_Einst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Abbruch_Einst.Click
        gb_Grundeinstellungen.Visible = False
        Einstellungen()
        Menue_aktivieren()

    End Sub

    ''' <summary>
    ''' Opens the settings panel with the menu locked. Enter triggers the OK handler, and LW is set
    ''' after Menue_deaktivieren so the help window receives 52 while the panel is open.
    ''' </summary>
    Private Sub GrundeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrundeinstellungenToolStripMenuItem.Click
        Menue_deaktivieren()
        gb_Grundeinstellungen.Visible = True
        AcceptButton = bn_Grundeinstellungen_OK
        LW = 52
    End Sub

    ''' <summary>
    ''' Finishes picture-based player selection. gewaehlt starts at 1 and each pick adds 1, so two
    ''' picks leave gewaehlt = 3 and AZ_Spieler = 2.
    ''' </summary>
    Private Sub bn_Spielerzahl_Bild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Spielerzahl_Bild.Click

        AZ_Spieler = gewaehlt - 1

        ' With no player picked, nothing happens and the selection panel stays open.
        If AZ_Spieler = 0 Then
        Else
            ' A single player cannot use the board game, so it is switched off here before the
            ' roster is built.
            If AZ_Spieler = 1 Then
                Brettspiel = False
                lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
                rb_Brettspiel_nein.Checked = True
                gb_Brettspiel.Enabled = False
            End If

            gb_Spieler_Bild.Visible = False
            ' The order matters: Spieler_festlegen fixes the count, Spielfiguren_laden fills
            ' Spielfiguren, and Mitspieler_anzeigen reads those images.
            Spieler_festlegen()
            Spielfiguren_laden()

            Mitspieler_anzeigen()

            MenuStrip1.Enabled = True
            lb_Wuerfelspiel.Enabled = True
            lb_LoesungsV.Enabled = True
            lb_Musik.Enabled = True
            lb_schwierig.Enabled = True
            lb_AZahl.Enabled = True
            ' On the first game start the basic settings follow directly; later selections just
            ' unlock the menu.
            If Anfang_Spiel = True Then
                Grundeinstellungen()
            Else
                Menue_aktivieren()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies AZ_Spieler into Spielerzahl and enables the board-game group only for two or more
    ''' players. It also disables the confirm button so the selection cannot be applied twice.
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
    ''' Loads two images per player. Player n gets the plain file in Spielfiguren(n) and the
    ''' "_"-prefixed file in Spielfiguren(n + 3), so player 2 uses slots 2 and 5.
    ''' </summary>
    Sub Spielfiguren_laden()
        Dim spieler As String
        For n As Short = 1 To AZ_Spieler
            Select Case n
                Case 1
                    ' For picked pictures, the file name is the stored label name, for example
                    ' "Boss" gives "Boss.jpg". With Eigene_Wahl the generic m_n or w_n is used,
                    ' and any tag other than "m", including an empty one, selects w_n.
                    If Eigene_Wahl = False Then
                        spieler = Spielerliste(1, 0)
                    ElseIf Spielerliste(1, 1) = "m" Then
                        spieler = "m_1"
                    Else : spieler = "w_1"
                    End If
                    Spielfiguren(1) = Image.FromFile(Pfad & "/Bilder/" & spieler & ".jpg")
                    Spielfiguren(4) = Image.FromFile(Pfad & "/Bilder/_" & spieler & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then
                        spieler = Spielerliste(2, 0)
                    ElseIf Spielerliste(2, 1) = "m" Then
                        spieler = "m_2"
                    Else : spieler = "w_2"
                    End If
                    Spielfiguren(2) = Image.FromFile(Pfad & "/Bilder/" & spieler & ".jpg")
                    Spielfiguren(5) = Image.FromFile(Pfad & "/Bilder/_" & spieler & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then
                        spieler = Spielerliste(3, 0)
                    ElseIf Spielerliste(3, 1) = "m" Then
                        spieler = "m_3"
                    Else : spieler = "w_3"
                    End If
                    Spielfiguren(3) = Image.FromFile(Pfad & "/Bilder/" & spieler & ".jpg")
                    Spielfiguren(6) = Image.FromFile(Pfad & "/Bilder/_" & spieler & ".jpg")
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Picture-pick handler. The guard stops at gewaehlt = 4, so at most rows 1 to 3 of
    ''' Spielerliste are filled. The box is disabled so it cannot be picked twice.
    ''' </summary>
    Private Sub pb_m_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_1.Click

        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_1.BorderStyle = BorderStyle.Fixed3D
            pb_m_1.Enabled = False
            ' The name is stored before the label text is prefixed, so Spielerliste keeps the bare
            ' name used for image files and the roster.
            Spielerliste(gewaehlt, 0) = lb_m_1.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_m_1.ForeColor = Color.Red
            ' Chr(13) puts the player number on its own line above the name; the red colour marks
            ' the pick until restaurieren resets it.
            lb_m_1.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_1.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence as pb_m_1_Click, tagging the row "m".
    ''' </summary>
    Private Sub pb_m_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_2.Click

        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_2.BorderStyle = BorderStyle.Fixed3D
            pb_m_2.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_m_2.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_m_2.ForeColor = Color.Red
            lb_m_2.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_2.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub


    ''' <summary>
    ''' Same pick sequence, tagging the row "w".
    ''' </summary>
    Private Sub pb_m_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_3.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_3.BorderStyle = BorderStyle.Fixed3D
            pb_m_3.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_m_3.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_m_3.ForeColor = Color.Red
            lb_m_3.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_3.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "m".
    ''' </summary>
    Private Sub pb_m_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_4.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_4.BorderStyle = BorderStyle.Fixed3D
            pb_m_4.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_m_4.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_m_4.ForeColor = Color.Red
            lb_m_4.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_4.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "w".
    ''' </summary>
    Private Sub pb_m_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_5.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_5.BorderStyle = BorderStyle.Fixed3D
            pb_m_5.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_m_5.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_m_5.ForeColor = Color.Red
            lb_m_5.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_5.Text
            gewaehlt = gewaehlt + 1
        End If

    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "m".
    ''' </summary>
    Private Sub pb_m_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_m_6.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_m_6.BorderStyle = BorderStyle.Fixed3D
            pb_m_6.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_m_6.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_m_6.ForeColor = Color.Red
            lb_m_6.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_m_6.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "m".
    ''' </summary>
    Private Sub pb_w_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_1.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_w_1.BorderStyle = BorderStyle.Fixed3D
            pb_w_1.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_1.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_w_1.ForeColor = Color.Red
            lb_w_1.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_1.Text
            gewaehlt = gewaehlt + 1
        End If

    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "m".
    ''' </summary>
    Private Sub pb_w_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_2.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_w_2.BorderStyle = BorderStyle.Fixed3D
            pb_w_2.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_2.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_w_2.ForeColor = Color.Red
            lb_w_2.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_2.Text
            gewaehlt = gewaehlt + 1
        End If

    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "w".
    ''' </summary>
    Private Sub pb_w_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_3.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_w_3.BorderStyle = BorderStyle.Fixed3D
            pb_w_3.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_3.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_w_3.ForeColor = Color.Red
            lb_w_3.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_3.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "w".
    ''' </summary>
    Private Sub pb_w_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_4.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_w_4.BorderStyle = BorderStyle.Fixed3D
            pb_w_4.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_4.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_w_4.ForeColor = Color.Red
            lb_w_4.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_4.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "m".
    ''' </summary>
    Private Sub pb_w_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_5.Click
        Dim spielname As String = ""
        If gewaehlt = 4 Then
        Else
            pb_w_5.BorderStyle = BorderStyle.Fixed3D
            pb_w_5.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_5.Text
            Spielerliste(gewaehlt, 1) = "m"
            lb_w_5.ForeColor = Color.Red
            lb_w_5.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_5.Text
            gewaehlt = gewaehlt + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pick sequence, tagging the row "w". Unlike the other pick handlers, it also writes the
    ''' current slot into AZ_Spieler before advancing gewaehlt.
    ''' </summary>
    Private Sub pb_w_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_w_6.Click
        Dim spielname As String = ""

        If gewaehlt = 4 Then
        Else
            pb_w_6.BorderStyle = BorderStyle.Fixed3D
            pb_w_6.Enabled = False
            Spielerliste(gewaehlt, 0) = lb_w_6.Text
            Spielerliste(gewaehlt, 1) = "w"
            lb_w_6.ForeColor = Color.Red
            lb_w_6.Text = "Spieler " & CStr(gewaehlt) & ":" & Chr(13) & lb_w_6.Text
            AZ_Spieler = gewaehlt
            gewaehlt = gewaehlt + 1
        End If
    End Sub
    ''' <summary>
    ''' Restarts player selection from scratch through restaurieren.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        restaurieren()

    End Sub

   
    ''' <summary>
    ''' Switches to entering the player count directly. Eigene_Wahl makes Spielfiguren_laden use
    ''' generic images, and the Spielerliste rows and counters are cleared so no earlier picks
    ''' remain.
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

        ' Enter now confirms the numeric count instead of the picture selection.
        AcceptButton = bn_Spielerzahl

    End Sub

    ''' <summary>
    ''' Returns the picture-selection panel to its initial state. It locks the menu, clears the
    ''' three Spielerliste rows and resets gewaehlt to 1 so the next pick fills row 1.
    ''' </summary>
    Sub restaurieren()

        S_Zaehler = 1

        Menue_deaktivieren()

        unsichtbar1()

        Eigene_Wahl = False

        AZ_Spieler = 0

        Spielerliste(1, 0) = ""
        Spielerliste(1, 1) = ""

        Spielerliste(2, 0) = ""
        Spielerliste(2, 1) = ""

        Spielerliste(3, 0) = ""
        Spielerliste(3, 1) = ""

        gewaehlt = 1
        ' Every picture box gets its border back and is enabled again, undoing the Fixed3D and
        ' disabled state set by the pick handlers.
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

        ' The label texts are restored because the pick handlers prefixed them with "Spieler n:".
        ' These exact texts later become Spielerliste names and image file names.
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
        ' Enter again triggers bn_Spielerzahl_Bild_Click.
        AcceptButton = bn_Spielerzahl_Bild

    End Sub
    ''' <summary>
    ''' Passes the current LW value to Lernspielhilfe before showing it, so the help window reflects
    ''' whichever panel last set LW.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        Lernspielhilfe.Hilfekennung = LW
        Lernspielhilfe.Show()

    End Sub
    ''' <summary>
    ''' Locks the main menu entries and the clickable status labels while a panel is open, so their
    ''' handlers cannot change flags in the middle of editing.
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

    End Sub

    ''' <summary>
    ''' Reverses Menue_deaktivieren and resets LW to 15. It also enables TestenToolStripMenuItem,
    ''' which callers may have to disable again afterwards.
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
        LW = 15
    End Sub

    ''' <summary>
    ''' Shows the current players from Spielfiguren slots 4 to 6 and the Spielerliste names. Players
    ''' 2 and 3 are hidden first, so any AZ_Spieler other than 2 or 3 shows only player 1.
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

        ' Case 2 and Case 3 also switch the heading to the plural form.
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
    ''' Toggles the board game from its status label, applying the same side effects as the settings
    ''' OK handler. The old image is kept so it can be released after the swap.
    ''' </summary>
    Private Sub lb_Wuerfelspiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_Wuerfelspiel.Click
        Dim Altbild As Image = lb_Wuerfelspiel.Image
        If Brettspiel = True Then
            TestenToolStripMenuItem.Enabled = True
            AufgabenDruckenToolStripMenuItem1.Enabled = True
            ' When the board game is turned off, the group stays enabled with two or more players
            ' so it can be turned back on.
            If AZ_Spieler = 1 Then gb_Brettspiel.Enabled = False
            rb_Brettspiel_nein.Checked = True
            Brettspiel = False
            lb_Wuerfelspiel.Image = Image.FromFile(Pfad & "/Bilder/Kein_Wuerfelspiel.jpg")
        Else
            ' Turning the board game on is refused with a message for fewer than two players, and
            ' the flag is forced off.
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

        ' Image.FromFile keeps the file open until Dispose, so the replaced image is released. The
        ' identity check avoids disposing the image the label still shows.
        If Altbild IsNot Nothing AndAlso Altbild IsNot lb_Wuerfelspiel.Image Then Altbild.Dispose()
    End Sub
    ''' <summary>
    ''' Toggles between one and three solution attempts. The radio is updated too, because the
    ''' settings OK handler re-reads rb_3_Versuche and would otherwise undo the change.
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
    ''' Toggles speech. Turning it off always works; turning it on is refused while worksheet
    ''' printing or test mode is active, the same rule the settings OK handler applies.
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
    ''' Toggles the difficulty, where False is easy and True is hard, and mirrors it to the radio
    ''' pair so the settings panel does not reverse it.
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
    ''' Opens the same settings panel as the Grundeinstellungen menu item, with the same LW value
    ''' and default button.
    ''' </summary>
    Private Sub lb_AZahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb_AZahl.Click
        Menue_deaktivieren()
        LW = 52
        gb_Grundeinstellungen.Visible = True
        AcceptButton = bn_Grundeinstellungen_OK
    End Sub


End Class
