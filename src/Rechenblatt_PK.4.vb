' Poses pyramid problems on a rectangular base (the "Rechteck" branch), tracks each player's turn
' and remaining time, and writes the results into the print grid Druck. Aufgabe_Rechteck fills
' Werte with eleven quantities and shows three of them as givens. It zeroes those three, so the
' eight remaining values become Loesung(0..7), and it rewrites Bezeichnungen so that indices 3..10
' name those sought values. Loesung_in_Druckvorlage depends on that layout, so it must run after a
' task has been set up. The Kreis branches instead use Loesung(1..7). bn_Naechste_A_Click advances
' S_Zaehler or A_Zaehler before the next task is posed, and Aufgabenstellung adds the task's
' points to Form_Start.Gesamtpunktzahl.
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

    ' False:     Es wird ein Lösungsblatt gedruckt

    ' Pyramide
    ' Kreis
    '

    Sub Loesung_in_Druckvorlage(ByVal Wertung As String)
        ' Die Lösung wird in die Druckvorlage übertragen
        ' Wertung: OK = alle Eingaben waren korrekt
        Dim Lösung_Ausdruck(10) As String
        Dim i As Short
        ' Rows of Druck are indexed by task number in the second dimension, so a task number
        ' beyond that bound is not recorded at all instead of raising an index error.
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub

        ' Three print modes: "OK" prints every solution, a wrong answer on a solution sheet prints
        ' only the entries the user got right, and a worksheet prints blanks everywhere.
        If Wertung = "OK" Then
            ' alle Eingaben waren korrekt
            If Auswahl(Figur) = "Rechteck" Then     ' Rechteck
                ' Rectangle tasks have eight sought values, so Bezeichnungen(3..10) pair with
                ' Loesung(0..7), hence the offset i - 3.
                For i = 3 To 10
                    ' Keeps only the last two characters of the stored name as the symbol. A
                    ' leading space is then moved to the end, so " V" becomes "V " and every
                    ' symbol stays two characters wide in the printed line.
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(i - 3)
                Next i
            Else    ' Kreis
                ' Circle tasks store their seven solutions from Loesung(1), so i = 3..9 maps to
                ' Loesung(1..7) through i - 2.
                For i = 3 To 9
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(i - 2)
                Next i
            End If
        ElseIf Not (Arbeitsblatt_drucken) Then
            ' Falsche Lösung: Nur eigene Lösung drucken
            If Auswahl(Figur) = "Rechteck" Then
                For i = 3 To 10
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Select Case i
                        Case 3
                            ' The comparison is textual against CStr, which formats with the
                            ' current culture. An input such as "12,50" therefore counts as wrong
                            ' when CStr yields "12,5", and it gets a blank line.
                            If tb_Eingabe0.Text = CStr(Loesung(0)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(0)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 4
                            If tb_Eingabe1.Text = CStr(Loesung(1)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(1)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 5
                            If tb_Eingabe2.Text = CStr(Loesung(2)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(2)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 6
                            If tb_Eingabe3.Text = CStr(Loesung(3)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(3)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 7
                            If tb_Eingabe4.Text = CStr(Loesung(4)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(4)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 8
                            If tb_Eingabe5.Text = CStr(Loesung(5)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(5)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 9
                            If tb_Eingabe6.Text = CStr(Loesung(6)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(6)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 10
                            If tb_Eingabe7.Text = CStr(Loesung(7)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(7)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                    End Select
                Next i
            Else    ' Kreis
                ' The circle inputs start at tb_Eingabe1 and are paired with Loesung(1..7),
                ' matching the index shift used for circles above.
                For i = 3 To 9
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Select Case i
                        Case 3
                            If tb_Eingabe1.Text = CStr(Loesung(1)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(1)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 4
                            If tb_Eingabe2.Text = CStr(Loesung(2)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(2)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 5
                            If tb_Eingabe3.Text = CStr(Loesung(3)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(3)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 6
                            If tb_Eingabe4.Text = CStr(Loesung(4)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(4)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 7
                            If tb_Eingabe5.Text = CStr(Loesung(5)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(5)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 8
                            If tb_Eingabe6.Text = CStr(Loesung(6)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(6)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                        Case 9
                            If tb_Eingabe7.Text = CStr(Loesung(7)) Then
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) & " = " & Loesung(7)
                            Else
                                Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                            End If
                    End Select
                Next i
            End If
        Else
            ' Arbeitsblatt drucken: keine Lösungen
            If Auswahl(Figur) = "Rechteck" Then
                ' Worksheet mode only keeps the symbols and leaves "_______" for the pupil to fill
                ' in.
                For i = 3 To 10
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                Next i
            Else    ' Kreis
                For i = 3 To 9
                    Lösung_Ausdruck(i) = Bezeichnungen(i).Substring(Len(Bezeichnungen(i)) - 2, 2)
                    If Lösung_Ausdruck(i)(0) = " " Then Lösung_Ausdruck(i) = Lösung_Ausdruck(i).Substring(1, 1) + " "
                    Lösung_Ausdruck(i) = Lösung_Ausdruck(i) + " = " + "_______"
                Next i
            End If
        End If

        ' Appends all entries to the current cell as "symbol = value unit; ". After the fourth
        ' entry, two carriage returns and six spaces start an indented second row, and the last
        ' entry ends with a period.
        If Auswahl(Figur) = "Rechteck" Then
            ' The units come from lb_B0..lb_B7, which Aufgabe_Rechteck set in the same order as
            ' Loesung, so each value is printed beside its own unit.
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(3) + " " + lb_B0.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(4) + " " + lb_B1.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(5) + " " + lb_B2.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(6) + " " + lb_B3.Text + "; " + vbCr + vbCr + "      "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(7) + " " + lb_B4.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(8) + " " + lb_B5.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(9) + " " + lb_B6.Text + "; "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(10) + " " + lb_B7.Text + "."
        Else
            ' Circle entries use lb_B1..lb_B7 and two spaces after each semicolon, matching the
            ' one-based solution indices.
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(3) + " " + lb_B1.Text + ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(4) + " " + lb_B2.Text + ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(5) + " " + lb_B3.Text + ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(6) + " " + lb_B4.Text + ";  " + vbCr + vbCr + "      "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(7) + " " + lb_B5.Text + ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(8) + " " + lb_B6.Text + ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + Lösung_Ausdruck(9) + " " + lb_B7.Text + "."
        End If
        ' Closes the entry with an empty spacer line so the next task written to Druck starts on
        ' its own line.
        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) + vbCr + "    " + vbCr
    End Sub


    ''' <summary>
    ''' Called when the user asks for the next task. It first checks the remaining time, and only if
    ''' time is left does it reset the input focus, advance the counter and pose a new task through
    ''' Aufgaben_Stellen.
    ''' </summary>
    Private Sub bn_Naechste_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechste_A.Click
        ' wählt die nächste Aufgabe aus oder prüft die Eingabe
        Sprechen_abbrechen()
        Eingabefelder_loeschen()
        ' Hidden at once so that a quick second click cannot advance the counters twice.
        bn_Naechste_A.Visible = False       ' verhindert wiederholtes drücken der Taste
        Dim zeit_MINUTE As Integer                    ' restliche Zeit für diesen Spieler
        If Zeitgrenze Then
            ' Die restliche Zeit wird gerundet
            zeit_MINUTE = Int(Zeit_pro_Spieler(S_Zaehler) / 1000 + 0.5)
            If zeit_MINUTE <= 0 Then        ' Zeit ist abgelaufen
                ' On expiry the player is locked out and the marker removed; control passes to the
                ' 'Weiter' button, and the counters are left unchanged.
                Zeit_vorbei()
                Spielermarke_weg()
                lb_Eingabe.Text = "Bitte auf 'Weiter' drücken"
                bn_Naechster_Spieler.Visible = True         ' Button 'Weiter' sichtbar machen
                ' Selecting the button makes it the focused control, so pressing Enter triggers
                ' it.
                bn_Naechster_Spieler.Select()   ' Button 'Weiter' wählen, dass er auch mit der Enter-Taste reagiert
                Exit Sub
            End If
        End If
        ' The first field the user fills differs by figure, so focus goes to tb_Eingabe1 for
        ' circles and to tb_Eingabe3 otherwise.
        If Auswahl(Figur) = "Kreis" Then    ' Radius/Durchmesser befindet sich in der zweiten Textbox
            tb_Eingabe1.Text = ""
            tb_Eingabe1.Select()
        Else
            tb_Eingabe3.Text = ""
            tb_Eingabe3.Select()
        End If
        bn_Loesung.Visible = True           ' Button 'Lösung' sichtbar machen
        ' In board-game mode the same player keeps going with the next task (A_Zaehler). Otherwise
        ' the turn passes to the next player (S_Zaehler).
        If Not Brettspiel Then
            S_Zaehler = S_Zaehler + 1
        Else
            A_Zaehler = A_Zaehler + 1
        End If
        Aufgaben_Stellen()
    End Sub


    ''' <summary>
    ''' Ends the current player's time. Zeit_pro_Spieler and Spieler are both set to 0 for this
    ''' player, so later checks treat the player as out of the game.
    ''' </summary>
    Private Sub Zeit_vorbei()
        ' Die Zeit ist abgelaufen
        StopUhr.Reset()
        ' The message is built from the salutation, the player's name from column 0 of
        ' Spielerliste, and text entry 7.
        lb_Aufforderung.Text = Anrede + Spielerliste(S_Zaehler, 0) + Aufforderungen(7)
        Zeit_pro_Spieler(S_Zaehler) = 0
        Spieler(S_Zaehler) = 0          ' Spieler darf nicht mehr agieren
        bn_Naechste_A.Visible = False       ' verhindert wiederholtes drücken der Taste
    End Sub


    ''' <summary>
    ''' Clears the marker of the player before S_Zaehler. S_Zaehler = 1 clears lb_Prof1, and so on
    ''' up to 3. Any other value leaves all markers untouched.
    ''' </summary>
    Sub Spielermarke_weg()
        ' Die Spielermarke und die Kennung des Spielers werden gelöscht
        Select Case S_Zaehler - 1
            Case 0
                lb_Prof1.Text = ""
            Case 1
                lb_Prof2.Text = ""
            Case 2
                lb_Prof3.Text = ""
        End Select
    End Sub


    ''' <summary>
    ''' Dispatches to the setup for the selected figure, then credits the possible points
    ''' (Punktezahl * Durchlaeufe) to the current player on the start form.
    ''' </summary>
    Sub Aufgabenstellung()
        ' Auswahl der geometrischen Figur für die Aufgabenstellung
        Dim Formname As Form_Start      ' wegen Form_Start
        Select Case Auswahl(Figur)      ' Welches geometrische Körper wird bearbeitet?
            Case "Rechteck"
                Aufgabe_Rechteck()
            Case "Kreis"
                Aufgabe_Kreis()
        End Select
        If Zeitgrenze Then
            ' With a time limit, points are only credited while the task number stays within
            ' moegl_Aufgaben_Minute * Zeit. Tasks beyond that cap earn nothing.
            If A_Zaehler <= Menue_PK.moegl_Aufgaben_Minute * Zeit Then
                Formname = Form_Start
                ' Durchlaeufe was set by the figure setup just called (8 for the pyramid), so the
                ' credit scales with the number of values to find. For example, if Punktezahl were
                ' 1, a pyramid task would add 8.
                Formname.Gesamtpunktzahl(S_Zaehler) = Formname.Gesamtpunktzahl(S_Zaehler) + Punktezahl * Durchlaeufe
            End If
        Else
            Formname = Form_Start
            Formname.Gesamtpunktzahl(S_Zaehler) = Formname.Gesamtpunktzahl(S_Zaehler) + Punktezahl * Durchlaeufe
        End If
    End Sub

    ''' <summary>
    ''' Builds a random pyramid task: it computes all eleven quantities into Werte, picks three as
    ''' givens, and lays out the other eight as sought answers with their symbols and units.
    ''' </summary>
    Sub Aufgabe_Rechteck()
        ' Vorbereitung der  Aufgabe
        lb_pi.Visible = False       ' nicht benötigt

        Dim Bezeichnungs_Bausteine(10) As String
        Dim Aufgabenfelder As Boolean = False
        Dim Zaehlerv As Short           ' Variablen, die als Zähler
        Dim Lv0, Lv1 As Short           ' Schleifendurchläufe verwendet werden.

        Formelzeichen_P_laden()  ' Die Formelzeichen werden geladen
        Einheiten_P_erstellen()     ' Die Einheiten werden generiert
        ' Fixed at 1 here, so the upright pyramid picture is always the one loaded further down.
        Aufgabenart = 1                     ' Körper senkrecht dargestellt

        ' Physikalische Bezeichnungen und Formelzeichen
        Bezeichnungen_P_erstellen()     ' Alle physikalischen Begriffe und Formelzeichen erzeugen
        ' Eleven quantities minus three givens leaves eight answers, which matches the eight slots
        ' pb_Loesung0..7.
        Durchlaeufe = 8 ' Wieviel Lösungen sind insgesamt möglich? Für das Punktesystem wichtig

        ' Werte die Seiten
        Seite_a = RND.Next(7, 16)
        Werte(0) = Seite_a
        Seite_b = RND.Next(5, 11)
        Werte(1) = Seite_b

        ' die Höhe
        h_Koerper = RND.Next(5, 16)
        Werte(4) = h_Koerper

        ' der Umfang
        U = 2 * (Seite_a + Seite_b)
        Werte(2) = U

        ' die Fläche
        A = Seite_a * Seite_b
        Werte(3) = A

        ' das Volumen
        V = A * h_Koerper / 3
        Werte(5) = V

        ' h_A
        ha = Math.Sqrt((Seite_b / 2) ^ 2 + h_Koerper ^ 2)
        Werte(6) = ha

        ' h_B
        hb = Math.Sqrt((Seite_a / 2) ^ 2 + h_Koerper ^ 2)
        Werte(7) = hb

        ' s
        s = Math.Sqrt((Seite_a / 2) ^ 2 + ha ^ 2)
        Werte(8) = s

        ' den Mantel
        M = Seite_a * ha + Seite_b * hb
        Werte(9) = M

        ' die Oberfläche
        O = M + A
        Werte(10) = O

        ' Called only after all eleven Werte are set, so every later display and solution uses the
        ' values it leaves.
        Loesungen_runden()


        ' Welche Werte sollen dem Probanden gegeben werden?

        If Schwierigkeitsgrad Then
            ' Hard mode picks a side (index 0 or 1), a perimeter or area (2 or 3), and a third
            ' given from 4..10. The three indices can never coincide.
            Lv0 = RND.Next(0, 2)        ' Lv0 = 0 oder 1
            Lv1 = RND.Next(2, 4)        ' Lv1 = 2 oder 3
            Zaehlerv = RND.Next(4, 11)  ' Zaehlerv = 4 bis 10
            Select Case Zaehlerv
                ' Drawing 9 means both sides become givens and the third given is redrawn from
                ' 4..8.
                Case 9
                    Lv0 = 0
                    Lv1 = 1
                    Zaehlerv = RND.Next(4, 9)
                ' Drawing 10 selects one of four fixed triples of givens: (ha, hb, s), (h, ha,
                ' hb), (a, h, ha) or (b, h, hb).
                Case 10
                    Lv0 = RND.Next(0, 4)        ' Lv0 = 0 bis 3
                    Select Case Lv0
                        Case 0
                            Lv0 = 6
                            Lv1 = 7
                            Zaehlerv = 8
                        Case 1
                            Lv0 = 4
                            Lv1 = 6
                            Zaehlerv = 7
                        Case 2
                            Lv0 = 0
                            Lv1 = 4
                            Zaehlerv = 6
                        Case 3
                            Lv0 = 1
                            Lv1 = 4
                            Zaehlerv = 7
                    End Select
            End Select
        Else        ' Schwierigkeitsgrad leicht für schwache Schüler
            ' Easy mode always gives both sides and the height.
            Lv0 = 0
            Lv1 = 1
            Zaehlerv = 4
        End If

        pb_Aufgabe1.Image = Formelzeichen_P(Lv0)    ' die Aufgabe wird dargestellt
        lb_Aufgabe1.Text = Werte(Lv0) & " " & Einheiten(Lv0)
        pb_Aufgabe2.Image = Formelzeichen_P(Lv1)
        lb_Aufgabe2.Text = Werte(Lv1) & " " & Einheiten(Lv1)
        pb_Aufgabe3.Image = Formelzeichen_P(Zaehlerv)
        lb_Aufgabe3.Text = Werte(Zaehlerv) & " " & Einheiten(Zaehlerv)

        ' Zeroing marks the three givens, because the sorting loop below treats only values
        ' greater than 0 as sought. Since all quantities are positive, exactly eight remain.
        Werte(Lv0) = 0
        Werte(Lv1) = 0
        Werte(Zaehlerv) = 0
        Bezeichnungs_Bausteine(0) = Bezeichnungen(Lv0)
        Bezeichnungs_Bausteine(1) = Bezeichnungen(Lv1)
        Bezeichnungs_Bausteine(2) = Bezeichnungen(Zaehlerv)
        If Zaehlerv = 8 Then
            vertauschen_3()
        End If

        ' die gesuchten Werte werden sortiert
        Zaehlerv = 0
        ' Walks Werte in index order, so the answers appear in the fixed order a, b, U, A, h, V,
        ' ha, hb, s, M, O with the givens skipped. Each answer fills the next free slot 0..7.
        For Lv0 = 0 To 10
            If Werte(Lv0) > 0 Then          ' Der Wert ist nach der Zuweisung nicht 0
                Loesung(Zaehlerv) = Werte(Lv0) ' sammelt die Lösungswerte

                ' Stores the name without its last three characters in slot 3 onward, while slots
                ' 0..2 keep the full names of the givens.
                Bezeichnungs_Bausteine(Zaehlerv + 3) = Bezeichnungen(Lv0).Substring(0, Len(Bezeichnungen(Lv0)) - 3)
                Select Case Zaehlerv
                    Case 0
                        pb_Loesung0.Image = Formelzeichen_P(Lv0)
                        lb_B0.Text = Einheiten(Lv0)
                    Case 1
                        pb_Loesung1.Image = Formelzeichen_P(Lv0)
                        lb_B1.Text = Einheiten(Lv0)
                    Case 2
                        pb_Loesung2.Image = Formelzeichen_P(Lv0)
                        lb_B2.Text = Einheiten(Lv0)
                    Case 3
                        pb_Loesung3.Image = Formelzeichen_P(Lv0)
                        lb_B3.Text = Einheiten(Lv0)
                    Case 4
                        pb_Loesung4.Image = Formelzeichen_P(Lv0)
                        lb_B4.Text = Einheiten(Lv0)
                    Case 5
                        pb_Loesung5.Image = Formelzeichen_P(Lv0)
                        lb_B5.Text = Einheiten(Lv0)
                    Case 6
                        pb_Loesung6.Image = Formelzeichen_P(Lv0)
                        lb_B6.Text = Einheiten(Lv0)
                    Case 7
                        pb_Loesung7.Image = Formelzeichen_P(Lv0)
                        lb_B7.Text = Einheiten(Lv0)
                End Select
                Zaehlerv = Zaehlerv + 1
            End If
        Next

        ' Die sortierten Bezeichnungen werden übernommen

        For Zaehlerv = 0 To 10
            Bezeichnungen(Zaehlerv) = Bezeichnungs_Bausteine(Zaehlerv)
        Next

        ' Bilder

        If Bild IsNot Nothing Then pb_GeoFigur.Image = Nothing : Bild.Dispose()
        If (Aufgabenart = 1) Then   ' Pyramide wird senkrecht angezeigt
            Bild = Image.FromFile(Pfad + "/Bilder/Pyramide.jpg")
        Else    ' Pyramide wird als Netz angezeigt
            Bild = Image.FromFile(Pfad + "/Bilder/Pyramide_Netz.jpg")
        End If

        pb_GeoFigur.Image = Bild

        ' Alle drei Bilder anzeigen
        pb_Aufgabe1.Visible = True
        lb_Aufgabe1.Visible = True
        pb_Aufgabe2.Visible = True
        lb_Aufgabe2.Visible = True
        pb_Aufgabe3.Visible = True
        lb_Aufgabe3.Visible = True

        ' Werte in die Druckvorlage übertragen
        If Aufgabe_in_die_Datei Then
            Werte_in_die_Druckvorlage(lb_Aufgabe1.Text, lb_Aufgabe2.Text, lb_Aufgabe3.Text)
        End If
    End Sub

End Class
