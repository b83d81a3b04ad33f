' Runs the question-and-answer part of a geometry arithmetic exercise form. On load it copies its
' settings, player list, pictures and sounds from Menue_PK and resets the per-player counters. It
' then calls Aufgaben_Stellen, which picks the next active player and the next figure, builds the
' prompt and shows the matching input fields. Aufgaben_Stellen is re-entered recursively whenever
' a round of players or the list of active players runs out. A_Zaehler counts tasks and S_Zaehler
' counts players; together they decide when the session ends in Brettspiel_starten or
' Spiel_vorbei.
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

#Region "Daten für alle Dateien festlegen"

#End Region

#Region "Daten für diese Datei festlegen "

#End Region

#Region "Aufgaben stellen"

    ''' <summary>
    ''' Load handler: all shared settings must be copied here before the counters are set up,
    ''' because Aufgaben_Stellen at the end reads them immediately.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

#Region "Daten übermitteln"

        Pfad = Menue_PK.Pfad
        Kommentare_laden()
        pi = Menue_PK.pi
        Kennung_pi = Menue_PK.Kennung_pi
        Punktezahl = 5
        ' Kennung_pi selects which approximation text is shown; values other than 1 to 3 leave the
        ' label unchanged.
        Select Case Kennung_pi
            Case 1
                lb_pi.Text = "p = 3"
            Case 2
                lb_pi.Text = "p = 3,14"
            Case 3
                lb_pi.Text = "p = 3,141..."
        End Select
        ' Copies entries 1 to 10 of the picture, prompt and sound tables; index 0 is not copied.
        For i As Short = 1 To 10
            Bilder(i) = Menue_PK.Bilder(i)
            Aufforderungen(i) = Menue_PK.Aufforderungen(i)
            Sound_und_Laenge(i, 0) = Menue_PK.Sound_und_Laenge(i, 0)
            Sound_und_Laenge(i, 1) = Menue_PK.Sound_und_Laenge(i, 1)
        Next

        ' Auswahl(0) becomes Ende, the upper bound for Figur, and Auswahl(1) to Auswahl(3) are
        ' compared as figure names ("Kreis", "Rechteck") later on.
        Auswahl(0) = Menue_PK.Auswahl(0)
        For i As Short = 1 To 3
            Auswahl(i) = Menue_PK.Auswahl(i)
        Next
        Eigene_Wahl = Menue_PK.Eigene_Wahl
        Brettspiel = Menue_PK.Brettspiel
        Zufallswahl = Menue_PK.Zufallswahl
        Schwierigkeitsgrad = Menue_PK.Schwierigkeitsgrad
        Spielerzahl = Menue_PK.Spielerzahl
        AZ_Spieler = Menue_PK.AZ_Spieler

        Arbeitsblatt_drucken = Menue_PK.Arbeitsblatt_drucken
        ' Worksheet mode and writing tasks to the file are set as exact opposites.
        If Arbeitsblatt_drucken = True Then
            Aufgabe_in_die_Datei = False
        Else
            Aufgabe_in_die_Datei = True
        End If
        Zeitgrenze = Menue_PK.Zeitgrenze
        Zeit = Menue_PK.Zeit
        If Brettspiel = False Then
            S_Zaehler = 1
        End If
        Aufgaben_wiederholen = Menue_PK.Aufgaben_wiederholen
        Musik = Menue_PK.Musik
        If Musik = True Then
            bn_Sprache.Text = "Sprache aus"
        Else
            bn_Sprache.Text = "Sprache ein"
        End If
        geloest_Brettspiel = 0

#End Region

#Region "Figuren, Spielerliste, Zählvariable festlegen"

        Ende = Auswahl(0)

        lb_Prof1.Text = ""
        lb_Prof2.Text = ""
        lb_Prof3.Text = ""

        lb_Prof1.Visible = True
        lb_Prof2.Visible = True
        lb_Prof3.Visible = True
        ' All three player slots are reset, whatever AZ_Spieler is, so counters left from an
        ' earlier session never carry over; Druck is cleared for 100 entries per player.
        For i As Short = 1 To 3
            Spielerliste(i, 0) = Menue_PK.Spielerliste(i, 0)
            Spielerliste(i, 1) = Menue_PK.Spielerliste(i, 1)
            geloest(i) = 0
            bearbeitet(i) = 0
            Form_Start.Gesamtpunktzahl(i) = 0
            Form_Start.Punkte(i) = 0
            For j As Short = 1 To 100
                Druck(i, j) = ""
            Next
        Next
        Spielfiguren_laden()
        pb_Anzeige_Sp.Image = Spielfiguren(4)

        ' Spieler(i) = i marks each player as active with a nonzero entry; Spielende_feststellen
        ' relies on these entries. The first player's name is highlighted in yellow.
        For i As Short = 1 To AZ_Spieler
            Spieler(i) = i

            Select Case i
                Case 1
                    lb_Prof1.Text = Spielerliste(i, 0)
                    lb_Prof1.ForeColor = Color.Yellow
                Case 2
                    lb_Prof2.Text = Spielerliste(i, 0)
                Case 3
                    lb_Prof3.Text = Spielerliste(i, 0)
            End Select
        Next

        Bildzaehler = 1
        A_Zaehler = 1 'Zähler für Durchgänge
        S_Zaehler = 1 'Zähler für Spieler
        BWNr = 1 'Zähler aktuelles Brettwort
        Zeit_zu_Ende = 1
        ' Zeit is taken as minutes and converted to milliseconds, e.g. Zeit = 5 gives 5 * 60 *
        ' 1000 = 300000 per player. The task limit of 10000 is set so high that time, not the
        ' count, ends the session.
        If Zeitgrenze = True Then 'Verschiedene Annahmen beachten
            For i As Short = 1 To AZ_Spieler
                Zeit_pro_Spieler(i) = Zeit * 60 * 1000
            Next
            'Zahl der gestellten Aufgaben, bis Zeit abläuft
            Anzahl_Aufgaben = 10000
            lb_Zeitanzeige.Visible = True
            bn_Hilfe.Visible = False
        Else
            ' A board-game turn asks exactly one task. Help is hidden in board-game and timed
            ' modes.
            If Brettspiel = True Then
                Anzahl_Aufgaben = 1 'Einzelne Aufgabe aus Figur
                bn_Hilfe.Visible = False
            Else
                Anzahl_Aufgaben = Menue_PK.Anzahl_Aufgaben
            End If
            lb_Zeitanzeige.Visible = False
            bn_Hilfe.Visible = Not Brettspiel
        End If
        ' In sequential mode Aufgaben_Stellen adds 1 to Figur before use, so this draw fixes the
        ' first figure shown; in random mode it is drawn again.
        Figur = RND.Next(0, Ende) 'Zunächst Bild anzeigen

#End Region

        Aufgaben_Stellen()

    End Sub
    ''' <summary>
    ''' Returns True only when the Spieler entries of all AZ_Spieler players add up to zero. For
    ''' example, entries 1, 0, 3 sum to 4 and give False. The local Zeit_zu_Ende here is separate
    ''' from the form's field.
    ''' </summary>
    Function Spielende_feststellen()
        '******************************************************
        ' Test, ob alle Spieler mit der Zeit zu Ende gekommen sind
        '******************************************************
        Dim Zeit_zu_Ende As Short = 0
        Dim Test As Boolean = False
        For i As Short = 1 To AZ_Spieler
            Zeit_zu_Ende = Zeit_zu_Ende + Spieler(i)
        Next
        If Zeit_zu_Ende = 0 Then
            Test = True
        End If
        Return Test
    End Function
    ''' <summary>
    ''' Sets up one task for the current player, or advances the round or ends the session. Fields
    ''' are cleared and the per-task counters reset first, so no input from the previous task stays
    ''' visible.
    ''' </summary>
    Sub Aufgaben_Stellen()

        Eingabefelder_loeschen() 'Eingabefelder absuchen und alle löschen
        Zaehler_Falsch = 1
        Nr_Durchlauf = 1
        bn_Naechste_A.Visible = False
        lb_Aufforderung.Text = ""

        If Arbeitsblatt_drucken = True Then
            lb_Eingabe.Text = "'OK' oder 'Nächste Aufgabe'"
            bn_Naechste_A.Visible = True
        Else
            lb_Eingabe.Text = "Bitte Ergebnis eingeben"
            bn_Naechste_A.Visible = False
        End If

        ' Three outcomes: ask a task, start the next round, or end the session once A_Zaehler
        ' passes Anzahl_Aufgaben.
        If A_Zaehler <= Anzahl_Aufgaben Then
            If S_Zaehler <= AZ_Spieler Then
                If Zeitgrenze = True Then
                    ' In timed mode, players whose Spieler entry is 0 are skipped. Running past
                    ' the last player either ends the game or re-enters this method, where
                    ' S_Zaehler > AZ_Spieler leads to the round-advance branch.
                    While Spieler(S_Zaehler) = 0
                        S_Zaehler = S_Zaehler + 1
                        If S_Zaehler > AZ_Spieler Then
                            If Spielende_feststellen() Then
                                Spiel_vorbei()
                            Else
                                Aufgaben_Stellen()
                            End If
                            Exit Sub
                        End If
                    End While 'Ende Spieler deaktivieren
                End If
                lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"

                If AZ_Spieler > 1 Then 'Ein anderer Spieler ist an der Reihe
                    Spieler_deaktivieren()
                End If

                If Spielerliste(S_Zaehler, 1) = "m" Then
                    Anrede = "Lieber "
                    Anrede1 = " lieber "
                Else
                    Anrede = "Liebe "
                    Anrede1 = " liebe "
                End If

                If Zeitgrenze = True Then

#Region "Bei Zeitheptathlon noch verbleibende Zeit berechnen und ausgeben"

                    ' ungeloest shows the time already used, which is the total minus what
                    ' remains; e.g. 300000 total and 120000 left shows 180000 ms converted.
                    bearbeitet(S_Zaehler) += 1
                    ungeloest = " in " + Zeit_umwandeln((Zeit * 60 * 1000) - Zeit_pro_Spieler(S_Zaehler))
                    lb_Zeitanzeige.Text = ((Anrede & Spielerliste(S_Zaehler, 0) & ": noch ") + Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler)))
                    ' The stopwatch restarts for each task, so it measures only the current
                    ' player's current task.
                    StopUhr.Reset()
                    StopUhr.Start()

#End Region

                Else
                    ungeloest = " von " & Anzahl_Aufgaben
                End If

                ' Figur always ends in 1..Ende. In sequential mode it wraps around: with Ende = 3,
                ' Figur goes 3 → 1.
                If Zufallswahl = True Then
                    Figur = RND.Next(1, Ende + 1)
                Else
                    Figur = Figur + 1
                    If Figur > Ende Then
                        Figur = 1
                    End If
                End If

                Nr_Durchlauf = 1

                Aufgabenstellung()

                If Arbeitsblatt_drucken = True Then

#Region "Aufgaben für Druck auswählen"

                    ' Worksheet mode counts chosen tasks in geloest(1), whatever player is
                    ' current.
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & " in die Druckvorlage oder nicht?" & vbCr & "('OK' oder 'Nächste Aufgabe')"
                    lb_Geloeste_Aufgaben.Text = "Gewählte Aufgaben: " & vbCr & (geloest(1)) & ungeloest

#End Region

                Else

#Region "Aufgabe anzeigen "

                    lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & vbCr & (geloest(S_Zaehler)) & ungeloest
                    Artikel = Artikel_finden(Bezeichnungen(3))

                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & ": Bitte berechne " & Artikel & Bezeichnungen(3) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                    Auffordern(Sounddatei(3, 1), Sounddatei(3, 0))

#End Region

                End If

                ' A circle uses input field 1 and any other figure uses field 0.
                If Auswahl(Figur) = "Kreis" Then
                    tb_Eingabe1.Visible = True
                    pb_Loesung1.Visible = True
                    lb_B1.Visible = True
                Else
                    tb_Eingabe0.Visible = True
                    pb_Loesung0.Visible = True
                    lb_B0.Visible = True
                End If

                If Arbeitsblatt_drucken = True Then

#Region "Lösungen für Drucken eintragen"

                    ' In worksheet mode the solutions are written into disabled fields 1 to 7, so
                    ' they show but cannot be edited. Field 0 is filled only for a rectangle.
                    If Auswahl(Figur) = "Rechteck" Then
                        pb_Loesung0.Visible = True
                        tb_Eingabe0.Enabled = False
                        tb_Eingabe0.Text = Loesung(0)
                    End If

                    pb_Loesung1.Visible = True
                    tb_Eingabe1.Enabled = False
                    tb_Eingabe1.Visible = True
                    tb_Eingabe1.Text = Loesung(1)
                    lb_B1.Visible = True

                    pb_Loesung2.Visible = True
                    tb_Eingabe2.Enabled = False
                    tb_Eingabe2.Visible = True
                    tb_Eingabe2.Text = Loesung(2)
                    lb_B2.Visible = True

                    pb_Loesung3.Visible = True
                    tb_Eingabe3.Enabled = False
                    tb_Eingabe3.Visible = True
                    tb_Eingabe3.Text = Loesung(3)
                    lb_B3.Visible = True


                    pb_Loesung4.Visible = True
                    tb_Eingabe4.Enabled = False
                    tb_Eingabe4.Visible = True
                    tb_Eingabe4.Text = Loesung(4)
                    lb_B4.Visible = True

                    pb_Loesung5.Visible = True
                    tb_Eingabe5.Enabled = False
                    tb_Eingabe5.Visible = True
                    tb_Eingabe5.Text = Loesung(5)
                    lb_B5.Visible = True

                    pb_Loesung6.Visible = True
                    tb_Eingabe6.Enabled = False
                    tb_Eingabe6.Visible = True
                    tb_Eingabe6.Text = Loesung(6)
                    lb_B6.Visible = True

                    pb_Loesung7.Visible = True
                    tb_Eingabe7.Enabled = False
                    tb_Eingabe7.Visible = True
                    tb_Eingabe7.Text = Loesung(7)
                    lb_B7.Visible = True

#End Region

                Else

#Region "Cursor auf Eingabefeld platzieren"

                    ' Puts the cursor in the same field that was made visible above.
                    If Auswahl(Figur) = "Kreis" Then
                        tb_Eingabe1.Select()
                    Else
                        tb_Eingabe0.Select()
                    End If

#End Region

                End If
            Else
                ' End of a round: the player counter wraps to 1, except in a board game. The task
                ' counter advances only outside worksheet mode; the method is then re-entered to
                ' ask the next task.
                If Brettspiel = False Then S_Zaehler = 1
                If Arbeitsblatt_drucken = False Then
                    A_Zaehler = A_Zaehler + 1
                End If
                Aufgaben_Stellen()
                Exit Sub
            End If
        Else
            ' No tasks are left: a board game goes back to the board, and any other mode ends the
            ' game.
            If Brettspiel = True Then
                Brettspiel_starten()
            Else
                Spiel_vorbei()
            End If
            Exit Sub
        End If

        ' The recursive calls and the game-end paths exit before this line.
        bn_Loesung.Visible = True

    End Sub

#End Region

End Class
