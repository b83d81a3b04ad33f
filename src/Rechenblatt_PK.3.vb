' Checks a pupil's step-by-step answers on a calculation sheet for a figure chosen by
' Auswahl(Figur), "Rechteck" or "Kreis". The step number Nr_Durchlauf picks which input box and
' which entry of Loesung is checked. That mapping is shifted by one for "Kreis", which never uses
' box 0. A correct answer adds points to the player's total kept on Form_Start, then either opens
' the next box and advances Nr_Durchlauf or, on the last step, counts the task as solved; a wrong
' answer is retried or leads to Ergebnis_anzeigen, which reveals all solutions. With Zeitgrenze
' set, the click handler stops StopUhr and subtracts the elapsed milliseconds from
' Zeit_pro_Spieler(S_Zaehler), and Zeit_aktualisieren resets and restarts it, so S_Zaehler indexes
' every per-player array used here.
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

#Region "Buttons"
    '####-> Löst die Kommandos beim Klingen des Lösungen-Buttons (bn_Loesung) aus
    Private Sub bn_Loesung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Loesung.Click
        ' In print mode the task goes to the print template and is replaced without checking;
        ' otherwise the current step's box is checked against its solution, and every branch
        ' except a correct last step leaves with Exit Sub.
        Dim richtige_Antwort As Double
        Dim sp As String
        Dim Uebe_Aufforderung As String
        Const Rundung As Double = 0.5
        Dim Datei_Pfad As String = ""
        Dim Ausschnitt As String = ""

        ' Datei_Pfad and Ausschnitt get a value only for "Rechteck" and "Kreis"; any other figure
        ' leaves both as empty strings.
        Select Case Auswahl(Figur)
            Case "Rechteck"
                Datei_Pfad = "Pyramide_Netz"
                Ausschnitt = "Pyramide"
            Case "Kreis"
                Datei_Pfad = "Kegel_Netz"
                Ausschnitt = "Kegel"
        End Select

        Sprechen_abbrechen()        '####-> andere Stimmen abschalten

        '####-> falls Lösungen ausgedruckt werden sollen
        If Arbeitsblatt_drucken = True Then

            ' S_Zaehler is 1 for the "falsch" entry and 2 for the "OK" entry, so the two
            ' Loesung_in_Druckvorlage calls run under different player numbers, and it is still 2
            ' when Aufgaben_Stellen builds the next task. No typed answer is read in this branch.
            S_Zaehler = 1
            Werte_in_die_Druckvorlage(lb_Aufgabe1.Text, lb_Aufgabe2.Text, lb_Aufgabe3.Text)
            Loesung_in_Druckvorlage("falsch")
            S_Zaehler = 2
            Loesung_in_Druckvorlage("OK")
            geloest(1) = geloest(1) + 1
            A_Zaehler = A_Zaehler + 1
            Aufgaben_Stellen()

            Exit Sub

        End If
        ' ###################################################################

        '_________________________Anfang der Antwortroutine__________________
        If Auswahl(Figur) = "Rechteck" Then
            ' Rechteck uses boxes 0 to 7, so step k (Nr_Durchlauf - 1) checks tb_Eingabe k against
            ' Loesung(k); e.g. Nr_Durchlauf = 3 checks tb_Eingabe2 against Loesung(2).
            Select Case Nr_Durchlauf - 1

                Case 0
                    LSG = Loesung(0)
                    sp = tb_Eingabe0.Text

                Case 1
                    LSG = Loesung(1)
                    sp = tb_Eingabe1.Text

                Case 2
                    LSG = Loesung(2)
                    sp = tb_Eingabe2.Text

                Case 3
                    LSG = Loesung(3)
                    sp = tb_Eingabe3.Text

                Case 4
                    LSG = Loesung(4)
                    sp = tb_Eingabe4.Text

                Case 5
                    LSG = Loesung(5)
                    sp = tb_Eingabe5.Text

                Case 6
                    LSG = Loesung(6)
                    sp = tb_Eingabe6.Text

                Case 7
                    LSG = Loesung(7)
                    sp = tb_Eingabe7.Text

                Case Else
                    ' A step outside 0 to 7 leaves LSG unchanged and yields a blank, which
                    ' IsNumeric rejects, so it ends in the 'no number' branch below.
                    sp = " "

            End Select

        Else

            ' Kreis skips box 0: step k checks tb_Eingabe(k + 1) against Loesung(k + 1), so
            ' Nr_Durchlauf = 1 reads tb_Eingabe1, and only steps 0 to 6 exist; Eingabe_Focus uses
            ' the same shift.
            Select Case Nr_Durchlauf - 1
                Case 0
                    LSG = Loesung(1)
                    sp = tb_Eingabe1.Text

                Case 1
                    LSG = Loesung(2)
                    sp = tb_Eingabe2.Text

                Case 2
                    LSG = Loesung(3)
                    sp = tb_Eingabe3.Text

                Case 3
                    LSG = Loesung(4)
                    sp = tb_Eingabe4.Text

                Case 4
                    LSG = Loesung(5)
                    sp = tb_Eingabe5.Text

                Case 5
                    LSG = Loesung(6)
                    sp = tb_Eingabe6.Text

                Case 6
                    LSG = Loesung(7)
                    sp = tb_Eingabe7.Text

                Case Else
                    sp = " "
            End Select

        End If

        ' Input that is not a number skips the timer block, so StopUhr keeps running and that time
        ' is charged with the next numeric answer.
        If IsNumeric(sp) Then                   'nur wenn die Eingabe auch eine Zahl enthaelt

            If Zeitgrenze = True Then
                StopUhr.Stop()
                Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
                ' Zeit_pro_Spieler holds the player's remaining milliseconds; the time since the
                ' last restart of StopUhr is taken off here.
                Zeit_pro_Spieler(S_Zaehler) -= Verstrichene_Zeit                 'von der verfügbaren Zeit abziehen

                lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " + Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))

                ' Zeit is in minutes, so Zeit * 60000 minus the remaining time is the time used so
                ' far; e.g. Zeit = 5 with 180000 ms left gives 120000 ms, shown as "2 min 0 s".
                Aufgabenzahl = " in " + Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))    'gesamte Zeit-verbrauchte Zeit

            Else
                ' Without a time limit the suffix shows the total number of tasks instead, e.g. "
                ' von 10".
                Aufgabenzahl = " von " & Anzahl_Aufgaben

            End If

            ' The entry is converted to a number and rounded to two decimals by adding 0.5 before
            ' Int: 3.456 gives Int(345.6 + 0.5) = 346, so 3.46.
            richtige_Antwort = Int(sp * 100 + Rundung) / 100 ' Auf 2 Stellen kappen um die letzte Null zu entfernen

            ' Next(0, 10) returns 0 to 9, so Komm_Richtig needs entries at indices 0 to 9 for the
            ' praise text chosen by Nr.
            Nr = RND.Next(0, 10)                  ' 10 = Anzahl Zufallsreaktionen    !! muss (kleinste Zahl) bis (Anzahl - 1) sein.

            ' Both bounds are strict: with LSG = 12.57, answers from 12.48 to 12.66 pass, while
            ' 12.45 or 12.7 count as wrong.
            If richtige_Antwort > LSG - 0.1 And richtige_Antwort < LSG + 0.1 Then 'Ergebnis passt bis auf 0,1

                ' Nr_Durchlauf counts steps from 1; once it reaches Durchlaeufe the whole task is
                ' solved, otherwise the next step is opened.
                If Nr_Durchlauf >= Durchlaeufe Then
                    ' --------------------------------Letzter Durchlauf = richtig---------------------
                    richtig()
                    Punkte_addieren()

                    ' In board-game mode the button reads "Würfelspiel" after the last task of the
                    ' round (A_Zaehler = Anzahl_Aufgaben), otherwise "Nächste Aufgabe".
                    If Brettspiel = True Then
                        geloest_Brettspiel += 1
                        If A_Zaehler = Anzahl_Aufgaben Then
                            bn_Naechste_A.Text = "Würfelspiel"
                            lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken"
                        Else
                            bn_Naechste_A.Text = "Nächste Aufgabe"
                            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken"
                        End If
                    Else
                        lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken"
                        bn_Naechste_A.Text = "Nächste Aufgabe"
                    End If

                    lb_Aufforderung.Text = "Richtig " & Spielerliste(S_Zaehler, 0) & Komm_Richtig(Nr)

                    Loesung_in_Druckvorlage("OK")

                    ' The solved count rises only here, on a correct final step, and is shown with
                    ' the suffix built above (time used or total tasks).
                    geloest(S_Zaehler) = geloest(S_Zaehler) + 1
                    lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & vbCr & geloest(S_Zaehler) & Aufgabenzahl

                    ' Hiding bn_Loesung keeps the same final answer from being checked and counted
                    ' a second time.
                    bn_Naechste_A.Visible = True
                    bn_Loesung.Visible = False
                    lb_pi.Visible = False ' will ich nicht immer sehen

                Else        '__________________ Nicht Letzter Durchlauf = richtig________________
                    ' A correct intermediate step earns the same Punktezahl as the final one,
                    ' since both call Punkte_addieren.
                    Punkte_addieren()

                    Uebe_Aufforderung = "Richtig, berechne bitte "

                    Select Case Auswahl(Figur)

                        Case "Kreis"

                            ' Step k names quantity Bezeichnungen(k + 4) and reveals the next box
                            ' with its label and picture; for Kreis that is box k + 2, one past
                            ' the box just checked.
                            Select Case Nr_Durchlauf - 1
                                Case 0
                                    Artikel = Artikel_finden(Bezeichnungen(4))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(4) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe2.Visible = True
                                    tb_Eingabe2.Select()
                                    pb_Loesung2.Visible = True
                                    lb_B2.Visible = True

                                Case 1
                                    Artikel = Artikel_finden(Bezeichnungen(5))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(5) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe3.Visible = True
                                    tb_Eingabe3.Select()
                                    pb_Loesung3.Visible = True
                                    lb_B3.Visible = True

                                Case 2
                                    Artikel = Artikel_finden(Bezeichnungen(6))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(6) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe4.Visible = True
                                    tb_Eingabe4.Select()
                                    pb_Loesung4.Visible = True
                                    lb_B4.Visible = True

                                Case 3
                                    Artikel = Artikel_finden(Bezeichnungen(7))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(7) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe5.Visible = True
                                    tb_Eingabe5.Select()
                                    pb_Loesung5.Visible = True
                                    lb_B5.Visible = True

                                Case 4
                                    Artikel = Artikel_finden(Bezeichnungen(8))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(8) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe6.Visible = True
                                    tb_Eingabe6.Select()
                                    pb_Loesung6.Visible = True
                                    lb_B6.Visible = True

                                Case 5
                                    Artikel = Artikel_finden(Bezeichnungen(9))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(9) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe7.Visible = True
                                    tb_Eingabe7.Select()
                                    pb_Loesung7.Visible = True
                                    lb_B7.Visible = True

                            End Select

                        Case Else

                            ' For Rechteck the next box is k + 1, again one past the box just
                            ' checked; step 6 opens box 7, the last one.
                            Select Case Nr_Durchlauf - 1
                                Case 0
                                    Artikel = Artikel_finden(Bezeichnungen(4))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(4) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe1.Visible = True
                                    tb_Eingabe1.Select()
                                    pb_Loesung1.Visible = True
                                    lb_B1.Visible = True

                                Case 1
                                    Artikel = Artikel_finden(Bezeichnungen(5))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(5) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe2.Visible = True
                                    tb_Eingabe2.Select()
                                    pb_Loesung2.Visible = True
                                    lb_B2.Visible = True


                                Case 2
                                    Artikel = Artikel_finden(Bezeichnungen(6))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(6) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe3.Visible = True
                                    tb_Eingabe3.Select()
                                    pb_Loesung3.Visible = True
                                    lb_B3.Visible = True

                                Case 3
                                    Artikel = Artikel_finden(Bezeichnungen(7))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(7) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe4.Visible = True
                                    tb_Eingabe4.Select()
                                    pb_Loesung4.Visible = True
                                    lb_B4.Visible = True

                                Case 4
                                    Artikel = Artikel_finden(Bezeichnungen(8))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(8) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe5.Visible = True
                                    tb_Eingabe5.Select()
                                    pb_Loesung5.Visible = True
                                    lb_B5.Visible = True

                                Case 5
                                    Artikel = Artikel_finden(Bezeichnungen(9))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(9) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe6.Visible = True
                                    tb_Eingabe6.Select()
                                    pb_Loesung6.Visible = True
                                    lb_B6.Visible = True

                                Case 6
                                    Artikel = Artikel_finden(Bezeichnungen(10))
                                    lb_Aufforderung.Text = Uebe_Aufforderung & Artikel & Bezeichnungen(10) & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                                    tb_Eingabe7.Visible = True
                                    tb_Eingabe7.Select()
                                    pb_Loesung7.Visible = True
                                    lb_B7.Visible = True

                            End Select

                    End Select

                    '###################
                    Richtig_1()
                    ' Row Nr_Durchlauf + 3 equals (Nr_Durchlauf - 1) + 4, the index used for
                    ' Bezeichnungen above, so the spoken prompt matches the named quantity; the
                    ' increment must follow, as must Eingabe_Focus's use of the new step.
                    Auffordern(Sounddatei(Nr_Durchlauf + 3, 1), Sounddatei(Nr_Durchlauf + 3, 0))
                    '###################

                    Nr_Durchlauf += 1

                    ' Resets and restarts StopUhr so the next step is timed from now; the check
                    ' above only stopped it.
                    Zeit_aktualisieren()

                    Exit Sub

                End If

            Else                                              '-------------------- Lösung ist falsch -------------------

                ' A wrong numeric answer is charged as well: its time was already subtracted
                ' above, and this restarts the clock for the next try.
                Zeit_aktualisieren()
                If Aufgaben_wiederholen = True Then
                    ' Zaehler_Falsch counts failed tries; once it is above 2 all solutions are
                    ' revealed (which also hides bn_Loesung) and it is set to 1, otherwise the
                    ' same box is reselected so the next try overwrites the wrong text.
                    If Zaehler_Falsch > 2 Then                     ' falsch 3mal hintereinander = Abbruch der Schleife
                        Ergebnis_anzeigen()                        ' Lösung anzeigen
                        Zaehler_Falsch = 1              ' Zähler vorsorglich blocken
                        Exit Sub

                    Else
                        falsch()
                        Zaehler_Falsch += 1
                        lb_Aufforderung.Text = Aufforderungen(3) & vbCr & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                        Eingabe_Focus()
                        bn_Loesung.Visible = True
                        Exit Sub
                    End If

                Else
                    ' Without repetition the first wrong answer reveals all solutions at once.
                    Ergebnis_anzeigen()
                    bn_Naechste_A.Visible = True
                    Exit Sub

                End If

            End If

        Else                         '-------------------------- Keine Zahl eingegben ----------------------

            ' Non-numeric input, including the blank from an out-of-range step, only asks for a
            ' number: nothing is scored or counted and the same box gets focus again.
            lb_Eingabe.Text = Aufforderungen(4)
            lb_Aufforderung.Text = Aufforderungen(4)
            Auffordern("Zahl", 1850)
            Eingabe_Focus()
            Exit Sub

        End If

        ' Reached only after a correct final step, since every other branch ends with Exit Sub.
        bn_Naechste_A.Select()

    End Sub
    '########################################################################################

#End Region
#Region "ausgelagerte Unterroutinen"

    '####-> Erhöft den Punktestand des jeweiligen Spielers (S_Zähler) in einem Versteck in der Form_Start

    Public Sub Punkte_addieren()
        ' Points are kept in Form_Start.Punkte, indexed by S_Zaehler, so the total outlives this
        ' form; the label then shows the new total.
        With Form_Start
            .Punkte(S_Zaehler) += Punktezahl
        End With

        lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"
    End Sub
    ' ####################################################################

    '####-> Aktualisiert die verstrichene Zeit (nur wenn Zeitgrenze aktiv)

    Public Sub Zeit_aktualisieren()
        ' Only acts with a time limit: refreshes used and remaining time from Zeit_pro_Spieler
        ' without subtracting anything, then resets StopUhr, discarding any time not yet
        ' subtracted. After a correct final step it is not called, so StopUhr stays stopped.
        If Zeitgrenze = True Then
            lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & geloest(S_Zaehler) & " in " & Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))        'gesamte Zeit-verbrauchte Zeit aktualisieren

            lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " + Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))

            StopUhr.Reset()             'stoppt die verbrauchte Zeit
            StopUhr.Start()             'startet die StopUhr neu
        End If

    End Sub
    '######################################################################

    '####-> Wandelt Tausendstelsekunden in eine Anzeige mit Minuten und Sekunden um

    Public Function Zeit_umwandeln(ByVal Zeitwert As Double) As Object
        ' Milliseconds are rounded to whole seconds by adding 0.5 before Int: 125400 gives "2 min
        ' 5 s", 59600 rounds to 60 and gives "1 min 0 s", 59400 stays "59 s". Negative values
        ' never reach the minutes branch and print as plain seconds.
        Zeitwert = Int(Zeitwert / 1000 + 0.5)
        Dim Minuten, Sekunden As Int16
        Dim Zeit_Text As String

        If Zeitwert >= 60 Then
            Minuten = Int(Zeitwert / 60)
            Sekunden = Zeitwert Mod 60
            Zeit_Text = Minuten & " min " & Sekunden & " s"
        Else
            Zeit_Text = Zeitwert & " s"
        End If

        Return Zeit_Text
    End Function
    '######################################################################

    '####-> Der aktive Spieler wird farbig hervorgehoben

    Public Sub Spieler_deaktivieren()
        ' S_Zaehler 1 to 3 turns that player's label yellow, the other two gray, and shows
        ' Spielfiguren(S_Zaehler + 3); any other value changes nothing.
        Select Case S_Zaehler - 1
            Case 0
                lb_Prof1.ForeColor = Color.Yellow
                lb_Prof2.ForeColor = Color.Gray
                lb_Prof3.ForeColor = Color.Gray
                pb_Anzeige_Sp.Image = Spielfiguren(4)
            Case 1
                lb_Prof2.ForeColor = Color.Yellow
                lb_Prof1.ForeColor = Color.Gray
                lb_Prof3.ForeColor = Color.Gray
                pb_Anzeige_Sp.Image = Spielfiguren(5)
            Case 2
                lb_Prof3.ForeColor = Color.Yellow
                lb_Prof1.ForeColor = Color.Gray
                lb_Prof2.ForeColor = Color.Gray
                pb_Anzeige_Sp.Image = Spielfiguren(6)

        End Select

    End Sub
    '######################################################################

    '####-> Aktueller Focus wechselt abhängig vom Durchlauf
    Public Sub Eingabe_Focus()

        ' Mirrors the step-to-box mapping of bn_Loesung_Click: step k focuses box k + 1 for Kreis
        ' and box k otherwise. SelectAll lets typing replace the rejected entry instead of
        ' appending to it.
        If Auswahl(Figur) = "Kreis" Then

            Select Case Nr_Durchlauf - 1

                Case 0
                    tb_Eingabe1.SelectAll()
                    tb_Eingabe1.Focus()
                Case 1
                    tb_Eingabe2.SelectAll()
                    tb_Eingabe2.Focus()
                Case 2
                    tb_Eingabe3.SelectAll()
                    tb_Eingabe3.Focus()
                Case 3
                    tb_Eingabe4.SelectAll()
                    tb_Eingabe4.Focus()
                Case 4
                    tb_Eingabe5.SelectAll()
                    tb_Eingabe5.Focus()
                Case 5
                    tb_Eingabe6.SelectAll()
                    tb_Eingabe6.Focus()
                Case 6
                    tb_Eingabe7.SelectAll()
                    tb_Eingabe7.Focus()
            End Select

        Else

            Select Case Nr_Durchlauf - 1

                Case 0
                    tb_Eingabe0.SelectAll()
                    tb_Eingabe0.Focus()
                Case 1
                    tb_Eingabe1.SelectAll()
                    tb_Eingabe1.Focus()
                Case 2
                    tb_Eingabe2.SelectAll()
                    tb_Eingabe2.Focus()
                Case 3
                    tb_Eingabe3.SelectAll()
                    tb_Eingabe3.Focus()
                Case 4
                    tb_Eingabe4.SelectAll()
                    tb_Eingabe4.Focus()
                Case 5
                    tb_Eingabe5.SelectAll()
                    tb_Eingabe5.Focus()
                Case 6
                    tb_Eingabe6.SelectAll()
                    tb_Eingabe6.Focus()
                Case 7
                    tb_Eingabe7.SelectAll()
                    tb_Eingabe7.Focus()
            End Select

        End If

    End Sub
    '#########################################################
#End Region
    '####-> Hier wird die Lösung aufgedeckt
    Public Sub Ergebnis_anzeigen()

        ' The button text here depends only on Brettspiel; A_Zaehler is not consulted.
        If Brettspiel = True Then
            bn_Naechste_A.Text = "Würfelspiel"
            lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken"
        Else
            bn_Naechste_A.Text = "Nächste Aufgabe"
            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' drücken!"
        End If

        ' The task goes into the print template as "falsch" before the solutions are shown.
        Loesung_in_Druckvorlage("falsch")
        '######## tb_Eingabe0 wird nur beim Rechteck angezeigt
        If Auswahl(Figur) = "Rechteck" Then

            tb_Eingabe0.Text = Loesung(0)
            tb_Eingabe0.Visible = True
            lb_B0.Visible = True
            pb_Loesung0.Visible = True
        End If
        '###########
        tb_Eingabe1.Text = Loesung(1)
        ' Boxes 1 to 7 are filled and shown for both figures, so every step's solution becomes
        ' visible, including steps the player never reached.
        tb_Eingabe2.Text = Loesung(2)
        tb_Eingabe3.Text = Loesung(3)
        tb_Eingabe4.Text = Loesung(4)
        tb_Eingabe5.Text = Loesung(5)
        tb_Eingabe6.Text = Loesung(6)
        tb_Eingabe7.Text = Loesung(7)
        tb_Eingabe1.Visible = True
        lb_B1.Visible = True
        pb_Loesung1.Visible = True
        '####
        tb_Eingabe2.Visible = True
        lb_B2.Visible = True
        pb_Loesung2.Visible = True
        '####
        tb_Eingabe3.Visible = True
        lb_B3.Visible = True
        pb_Loesung3.Visible = True
        '####
        tb_Eingabe4.Visible = True
        lb_B4.Visible = True
        pb_Loesung4.Visible = True
        '####
        tb_Eingabe5.Visible = True
        lb_B5.Visible = True
        pb_Loesung5.Visible = True
        '####
        tb_Eingabe6.Visible = True
        lb_B6.Visible = True
        pb_Loesung6.Visible = True
        '####
        tb_Eingabe7.Visible = True
        lb_B7.Visible = True
        pb_Loesung7.Visible = True
        '####
        tb_Eingabe3.Enabled = True      ' muss "anklickbar" sein
        bn_Naechste_A.Select()
        bn_Naechste_A.Visible = True
        '####
        lb_Aufforderung.Text = Aufforderungen(5) & vbCr & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
        ' bn_Loesung is hidden after the reveal, because the boxes now hold the solutions and
        ' checking them again would score points.
        Hinweis()
        bn_Loesung.Visible = False
        lb_pi.Visible = False
    End Sub
End Class
