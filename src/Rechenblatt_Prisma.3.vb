Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the next task for the current player or ends the round. It calls itself to skip
    ''' players and to move on to the next task.
    ''' </summary>
    Public Sub Aufgaben_Stellen()                  'in diesem Unterprogramm wird zunächst eine neue Aufgabe erzeugt, die Lösung berechnet
        'und die Eingabefelder für die Lösung angezeigt

        Eingabefelder_loeschen()        'zu Beginn einer jeden Aufgabe werden alle Eingabefelder gesperrt
        ' Starts at 1 so that, with Aufgaben_wiederholen on, the first two wrong entries raise it
        ' to 2 and 3 and only the third wrong entry reveals the solution.
        Zaehler_Falsch = 1                      'falls die Aufgabe falsch beantwortet wird, wird der ZaehlerFalsch auf 1 gesetzt, um 
        '2mal eine Ergebniseingabe zu ermöglichen
        Nr_Durchlauf = 1        'bei jeder neuen Aufgabe wird der Durchlaefe auf 1 gesetzt, z.B. um die richtige Zeichnung bei der Konstruktion
        '                       anzusprechen

        bn_Naechste_A.Visible = False
        lb_Aufforderung.Text = ""

        If Arbeitsblatt_drucken = True Then
            lb_Eingabe.Text = "'OK' oder 'Nächste Aufgabe'"  'Aufforderung zur Eingabe
            bn_Naechste_A.Visible = True
        Else
            lb_Eingabe.Text = A_Zaehler & ". Aufgabe. Bitte Ergebnis eingeben"
            bn_Naechste_A.Visible = False
        End If

        ' Once A_Zaehler exceeds Anzahl_Aufgaben the round ends: board-game mode goes on to the
        ' dice game, otherwise the game is over.
        If A_Zaehler <= Anzahl_Aufgaben Then

            ' Past the last player, the else branch wraps back to player 1 (not in board-game
            ' mode), moves on to the next task except when printing, and calls itself again.
            If S_Zaehler <= AZ_Spieler Then         ' man kann durch Klick den Lösungsschritt,
                'übergehen; dann wird der S_Zaehler erhöht, Bei einer weiteren Lösung durch Klick würde bei ausgehendem S_Zaehler = AZ_Spieler eine Fehlermeldung angezeigt, deshalb ist die Bedingung eingebaut, also die nächste Aufgabe, siehe else- Zweig

                ' Players whose Spieler entry is 0 are skipped. Once the counter passes
                ' AZ_Spieler, the game either ends or Aufgaben_Stellen runs again and its wrap
                ' branch handles the counter. The Exit Sub stops this call from indexing past the
                ' last player.
                If Zeitgrenze = True Then
                    'falls in der Uhr keine Zeit mehr vorhanden ist, wird er Spieler deaktiviert und die nächste Aufgabe kommt
                    Do While Spieler(S_Zaehler) = 0       'also bei Zeitüberschreitung; wie bei 'falschem' Spieler
                        S_Zaehler = S_Zaehler + 1
                        If S_Zaehler > AZ_Spieler Then
                            If Spielende_feststellen() Then
                                Spiel_vorbei()
                            Else
                                Aufgaben_Stellen()
                            End If
                            Exit Sub
                        End If
                    Loop
                End If
                lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"

                ' With one player there is nothing to highlight.
                If AZ_Spieler > 1 Then Spieler_deaktivieren()

                ' "m" in column 1 of Spielerliste picks the male salutation; column 0 is the name.
                If Spielerliste(S_Zaehler, 1) = "m" Then
                    Anrede = "Lieber "                'es soll immer ein anderer Spieler drankommen; hier wird die Anrede und der Sound
                    Anrede1 = " lieber "                     'gestartet
                Else
                    Anrede = "Liebe "
                    Anrede1 = " liebe "
                End If

                If Arbeitsblatt_drucken = True Then
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & " in die Druckvorlage oder nicht?" & Chr(13) & "('OK' oder 'Nächste Aufgabe')"
                End If

                If Zeitgrenze = True Then
                    bearbeitet(S_Zaehler) += 1                      'der Anzeigetext in der Uhr
                    ' Time used is the full allowance minus the rest. With Zeit = 5 (300000 ms)
                    ' and 180000 ms left, this shows " in 2 min 0 s".
                    ungeloest = " in " & Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))
                    lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))                      'uhr beginnt
                    ' Reset before Start so the stopwatch measures only this task;
                    ' bn_Loesung_Click subtracts its reading from the player's remaining time.
                    StopUhr.Reset()
                    StopUhr.Start()
                Else
                    ungeloest = " von " & Anzahl_Aufgaben
                End If

                If Arbeitsblatt_drucken = True Then
                    ' In print mode only geloest(1) is counted, whatever S_Zaehler is.
                    lb_Geloeste_Aufgaben.Text = "Gewählte Aufgaben: " & Chr(13) & geloest(1) & ungeloest
                Else
                    lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & Chr(13) & geloest(S_Zaehler) & ungeloest
                End If

                If Zufallswahl = True Then
                    ' Random.Next excludes its upper bound, so Figur lies in 1 to Ende.
                    Figur = RND.Next(1, Ende + 1)
                Else                                                     'das nacheinander Anbieten aller Spielfiguren
                    ' Cycles 1, 2, ..., Ende, 1; a Figur of 0 at the start gives 1 first.
                    Figur = Figur + 1
                    If Figur > Ende Then Figur = 1
                End If

                Nr_Durchlauf = 1
                Aufgabenstellung()           'fuer diese Spielfigur die Zahlenwerte erzeugen, z.B. Seitenlaengen, Grundlinie oder Umfang aus Radius abgeleitet

                Dim Zaehler As Short
                ' Rounded to two places for display and the worksheet. Math.Round rounds a
                ' midpoint to the even digit, so 0.125 becomes 0.12.
                For Zaehler = 0 To 5                          'die Lösungen (je 6 strings) füllen
                    Loesungstext(Zaehler) = Math.Round(Loesung(Zaehler), 2)
                Next

                If Arbeitsblatt_drucken = True Then
                    ' Only the cylinder has the step 0 field; for the other figures, fields 1 to 5
                    ' are the steps.
                    If Auswahl(Figur) = "Kreis" Then                       'siehe entsprechend Unterprogramm
                        lb_Loesung0.Visible = True  'hier für die 1. Aufgabe eine Ausnahme: tb_Eingabe0 wird angezeigt, 
                        tb_Eingabe0.Enabled = False  'und zwar, weil für die 1. Aufgabe eine Konstruktion fällig ist
                        tb_Eingabe0.Visible = True
                        tb_Eingabe0.Text = Loesungstext(0)
                        lb_B0.Visible = True
                    End If
                    lb_Loesung1.Visible = True                  'Loesung wird angezeigt
                    tb_Eingabe1.Enabled = False
                    tb_Eingabe1.Visible = True                   'Eingabefeld wird angezeigt
                    tb_Eingabe1.Text = Loesungstext(1)
                    lb_B1.Visible = True                        'die entsprechenden Dateinamen werden angezeigt

                    lb_Loesung2.Visible = True                  'Loesung wird angezeigt
                    tb_Eingabe2.Enabled = False
                    tb_Eingabe2.Visible = True                   'Eingabefeld wird angezeigt
                    tb_Eingabe2.Text = Loesungstext(2)
                    lb_B2.Visible = True                        'die entsprechenden Dateinamen werden angezeigt


                    lb_Loesung3.Visible = True                  'Loesung wird angezeigt
                    tb_Eingabe3.Enabled = False
                    tb_Eingabe3.Visible = True                   'Eingabefeld wird angezeigt
                    tb_Eingabe3.Text = Loesungstext(3)
                    lb_B3.Visible = True                        'die entsprechenden Dateinamen werden angezeigt


                    lb_Loesung4.Visible = True                  'Loesung wird angezeigt
                    tb_Eingabe4.Enabled = False
                    tb_Eingabe4.Visible = True                   'Eingabefeld wird angezeigt
                    tb_Eingabe4.Text = Loesungstext(4)
                    lb_B4.Visible = True                        'die entsprechenden Dateinamen werden angezeigt


                    lb_Loesung5.Visible = True                  'Loesung wird angezeigt
                    tb_Eingabe5.Enabled = False
                    tb_Eingabe5.Visible = True                   'Eingabefeld wird angezeigt
                    tb_Eingabe5.Text = Loesungstext(5)
                    lb_B5.Visible = True                        'die entsprechenden Dateinamen werden angezeigt

                Else
                    If Auswahl(Figur) = "Kreis" Then                       'siehe entsprechend Unterprogramm
                        lb_Aufforderung.Text = A_Zaehler & ". Aufgabe, Berechne bitte " & Anweisungen(0) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesprochen
                        ' Column 1 of Sounddatei holds the sound name; column 0 goes through CInt,
                        ' so it must be convertible to Integer.
                        Auffordern(Sounddatei(0, 1), CInt(Sounddatei(0, 0)))
                        lb_Loesung0.Visible = True                  'Loesung wird angezeigt
                        lb_B0.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                        tb_Eingabe0.Visible = True                   'Eingabefeld wird angezeigt
                        tb_Eingabe0.Select()              'Cursor wird ins Eingabefeld gesetzt
                    Else
                        lb_Aufforderung.Text = A_Zaehler & ". Aufgabe, Berechne bitte " & Anweisungen(1) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesprochen
                        Auffordern(Sounddatei(1, 1), CInt(Sounddatei(1, 0)))
                        lb_Loesung1.Visible = True                  'Loesung wird angezeigt
                        lb_B1.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                        tb_Eingabe1.Visible = True                   'Eingabefeld wird angezeigt
                        tb_Eingabe1.Select()              'Cursor wird ins Eingabefeld gesetzt
                    End If
                End If

            Else

                ' In board-game mode the counter stays past AZ_Spieler. When not printing, the
                ' following calls keep coming here and raise A_Zaehler until the round ends and
                ' the dice game starts.
                If Brettspiel = False Then S_Zaehler = 1

                ' In print mode bn_Loesung_Click advances A_Zaehler itself.
                If Arbeitsblatt_drucken = False Then A_Zaehler += 1
                Aufgaben_Stellen()
                Exit Sub
            End If

        Else          '(AnzahlAufgaben erreicht)
            If Brettspiel = True Then
                Brettspiel_starten()
            Else
                Spiel_vorbei()
            End If
            Exit Sub
        End If
        ' The recursive call and the game-end paths exit before this line.
        bn_Loesung.Visible = True            'in allen Faellen soll die Schaltflaeche zum Loesungen aufrufen sichtbar sein

    End Sub

    ''' <summary>
    ''' In print mode a click takes the task into the worksheet and creates the next one. Otherwise
    ''' it checks the entry for the current step, moves to the next step on a right answer, and
    ''' handles wrong or non-numeric entries.
    ''' </summary>
    Private Sub bn_Loesung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Loesung.Click

        Dim Eingabewert As Double
        Dim Eingabe As String
        Dim Netzbild As String = ""
        Dim Koerperbild As String = ""

        ' Netzbild (the net) and Koerperbild (the solid) are pictures loaded from Pfad\Bilder below;
        ' Image.FromFile throws if one is missing. Unknown figures use the Prisma_R pictures.
        Select Case Auswahl(Figur)        'die 5 Angaben die Konstruktionen aufrufen
            Case "Rechteck"
                Netzbild = "Prisma_R_Netz"
                Koerperbild = "Prisma_R"
            Case "Dreieck"
                Netzbild = "Prisma_D_Netz"
                Koerperbild = "Prisma_D"
            Case "Kreis"
                Netzbild = "Zylinder_Netz"
                Koerperbild = "Zylinder"
            Case Else
                Netzbild = "Prisma_R_Netz"
                Koerperbild = "Prisma_R"
        End Select

        Sprechen_abbrechen()

        If Arbeitsblatt_drucken = True Then

            S_Zaehler = 1
            Werte_in_die_Druckvorlage()
            Loesung_in_Druckvorlage("falsch")
            ' S_Zaehler is left at 2 here. With a single player, the Aufgaben_Stellen call below
            ' then goes through its wrap branch, which sets it back to 1 unless Brettspiel is on.
            ' That branch does not advance A_Zaehler again, because that already happens below.
            S_Zaehler = 2
            Loesung_in_Druckvorlage("OK")
            geloest(1) += 1
            A_Zaehler += 1
            Aufgaben_Stellen()    'die nächste Aufgabe wird erzeugt
        Else

            lb_Eingabe.Text = A_Zaehler & ". Aufgabe. Bitte Ergebnis eingeben"

            If Auswahl(Figur) = "Kreis" Then                'damit wird preProzess abgeschaltet

                ' For the cylinder, step n reads Loesung(n) and tb_Eingabe n, including the extra
                ' step 0. The other figures start at step 1, so there step n maps to Loesung(n +
                ' 1). Eingabe_Focus and the prompt code use the same mapping and must change with
                ' it.
                Select Case Nr_Durchlauf - 1    'Eingabe als Prozess-Merker; hier ist beim Kreis preProzess aufrufbar
                    Case 0                      'Ergebnis holen
                        LSG = Loesung(0)
                        Eingabe = tb_Eingabe0.Text  'Eingabewert aus der Eingabebox holen
                    Case 1
                        LSG = Loesung(1)
                        Eingabe = tb_Eingabe1.Text
                    Case 2
                        LSG = Loesung(2)
                        Eingabe = tb_Eingabe2.Text
                    Case 3
                        LSG = Loesung(3)
                        Eingabe = tb_Eingabe3.Text
                    Case 4
                        LSG = Loesung(4)
                        Eingabe = tb_Eingabe4.Text
                    Case 5
                        LSG = Loesung(5)
                        Eingabe = tb_Eingabe5.Text
                    ' Any other step leaves Eingabe blank, which fails IsNumeric and leads to the
                    ' not-a-number branch; LSG keeps its previous value.
                    Case Else
                        Eingabe = " "
                End Select

            Else                                        'preProzess nicht aufrufbar

                Select Case Nr_Durchlauf - 1    'preProzess nicht aufrufbar, da Nr_Durchlauf nicht veraendert wird
                    Case 0                      'Ergebnis holen
                        LSG = Loesung(1)
                        Eingabe = tb_Eingabe1.Text  'Eingabewert aus der Eingabebox holen
                    Case 1
                        LSG = Loesung(2)
                        Eingabe = tb_Eingabe2.Text
                    Case 2
                        LSG = Loesung(3)
                        Eingabe = tb_Eingabe3.Text
                    Case 3
                        LSG = Loesung(4)
                        Eingabe = tb_Eingabe4.Text
                    Case 4
                        LSG = Loesung(5)
                        Eingabe = tb_Eingabe5.Text
                    Case Else
                        Eingabe = " "
                End Select

            End If

            ' IsNumeric and the conversion to Eingabewert both follow the current culture, so
            ' under a German setting "2,5" is read as 2.5.
            If IsNumeric(Eingabe) = True Then
                If Zeitgrenze = True Then                       'Zeitanzeige neu berechnen und aufrufen
                    StopUhr.Stop()                              'die wirklich vergangene Zeit ist die Differenz aus gesamter Zeit und 
                    ' CInt rounds the elapsed milliseconds and overflows only past about 24.8
                    ' days.
                    Verstrichene_Zeit = CInt(StopUhr.ElapsedMilliseconds)
                    Zeit_pro_Spieler(S_Zaehler) = Zeit_pro_Spieler(S_Zaehler) - Verstrichene_Zeit 'Gesamtzeit eines Spielers abzüglich der verstrichenen Zeit
                    'verstrichener Zeit (für einzelne Aufgabe)(
                    lb_Zeitanzeige.Text = Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))
                    'hier wird die bis zum Ende des Durchlaufes rest-verbliebene Zeit angezeigt
                    Aufgabenzahl = " in " & Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler)) 'nur das ist gueltig, denn nur der Rest wird 
                    'angebucht, alle anderen gehen verloren !?
                Else
                    Aufgabenzahl = " von " & Anzahl_Aufgaben
                    'hier wird die Aufgabenzahl gesammelt angezeigt, laufend, also 'nach dem Durchlauf', also zum OK
                End If

                Eingabewert = Eingabe                       ' der String wird in eine Zahl umgewandelt, dann geht der Vergleich - einfach so
                ' Both bounds are exclusive. For LSG = 12.34, any entry above 12.29 and below
                ' 12.39 counts, so the solution rounded to two places always passes.
                If Eingabewert > LSG - 0.05 And Eingabewert < LSG + 0.05 Then   'richtige Antwort, auch wenn es zwischen 0,95 und 1,05 liegt, ist ja OK
                    ' Random.Next(0, 10) gives 0 to 9, so Komm_Richtig needs at least ten entries.
                    Nr = RND.Next(0, 10)
                    ' Points are also given for every correct intermediate step below, not only
                    ' for the last one.
                    If Nr_Durchlauf >= Durchlaeufe Then
                        lb_Aufforderung.Text = "Richtig " & Spielerliste(S_Zaehler, 0) & Komm_Richtig(Nr)         'Antwort fuer den Spieler
                        richtig()                                           'hier kommt ein Sound
                        Punkte_addieren()

                        If Brettspiel = True Then
                            geloest_Brettspiel += 1
                            ' On the last task of a board-game round the button leads to the dice
                            ' game.
                            If A_Zaehler = Anzahl_Aufgaben Then
                                bn_Naechste_A.Text = "Würfelspiel"
                                lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken"
                            Else
                                bn_Naechste_A.Text = "Nächste Aufgabe"
                                lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken"
                            End If
                        Else
                            bn_Naechste_A.Text = "Nächste Aufgabe"
                            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken"
                        End If

                        Loesung_in_Druckvorlage("OK")

                        geloest(S_Zaehler) += 1
                        lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & Chr(13) & geloest(S_Zaehler) & Aufgabenzahl
                        bn_Naechste_A.Visible = True
                        bn_Loesung.Visible = False
                        lb_pi.Visible = False

                    Else
                        ' The stopwatch was stopped above; this restarts it so the next step is
                        ' timed on its own. After the final step it stays stopped until
                        ' Aufgaben_Stellen resets it.
                        Zeit_aktualisieren()

                        If Auswahl(Figur) = "Kreis" Then     'es ist neutral zu halten, wer drangekommen ist, z.B. die Anrede; in der 
                            '4. Zeile wird breits allgemein geantwortet
                            'Die aktuell laufende Durchlaufnummer und damit, welcherwSnd zu benutzen ist, ist um 1 geringer, da ein Durchlauf vorher lb_Aufforderung
                            Select Case Nr_Durchlauf - 1
                                Case 0
                                    'aus Durchlauf =1 wird Zaehler =0, daher Sound 2 3)
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(1) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung1.Visible = True                  'Loesung wird angezeigt
                                    lb_B1.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                                    tb_Eingabe1.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe1.Select()              'Cursor wird ins Eingabefeld gesetzt

                                Case 1
                                    'aus Durchlauf =2 wird Zaehler =1, daher Sound 3 3)
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(2) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung2.Visible = True                  'Loesung wird angezeigt
                                    lb_B2.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                                    tb_Eingabe2.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe2.Select()              'Cursor wird ins Eingabefeld gesetzt

                                Case 2
                                    ' Aufgabenart decides at which step a picture is swapped. With
                                    ' 2, Netzbild appears here and Koerperbild two steps later; with 1,
                                    ' Netzbild appears one step later.
                                    If Aufgabenart = 2 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Netzbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(3) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung3.Visible = True                  'Loesung wird angezeigt
                                    lb_B3.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                                    tb_Eingabe3.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe3.Select()              'Cursor wird ins Eingabefeld gesetzt

                                Case 3
                                    If Aufgabenart = 1 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Netzbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(4) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung4.Visible = True                  'Loesung wird angezeigt
                                    lb_B4.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                                    tb_Eingabe4.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe4.Select()              'Cursor wird ins Eingabefeld gesetzt

                                Case 4                              'Sound aktualisieren, aber nicht absenden (2.Zeile), da hier das richtige Einsetzen von 'wurde dran gedacht.... 5)
                                    If Aufgabenart = 2 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Koerperbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(5) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesprochen, Formel bezieht sich auf das Ergebnis aus Schritt 2, wenn Loesung(5)
                                    lb_Loesung5.Visible = True                  'Loesung wird angezeigt
                                    lb_B5.Visible = True                        'die entsprechenden Dateinamen werden angezeigt
                                    tb_Eingabe5.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe5.Select()              'Cursor wird ins Eingabefeld gesetzt

                            End Select

                            ' Sounddatei below is read with Nr_Durchlauf before it is raised,
                            ' which for the cylinder is already the index of the next step.
                            richtig_1()                         'hier kommt ein Sound
                            Punkte_addieren()

                            'Hier wird nun der nächste Sound aufgerufen.  Der aktuelle steht auf Stop. Der nächste soll aber nun auf Start stehen
                            Auffordern(Sounddatei(Nr_Durchlauf, 1), CInt(Sounddatei(Nr_Durchlauf, 0))) 'soll nun der nächste Sound als aufzurufender vorgemerkt

                        Else
                            'im nachfolgenden else-Zweig werden die Durchläufe 1,2,4,5 abgehandelt
                            Select Case Nr_Durchlauf - 1
                                Case 0
                                    If Aufgabenart = 2 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Koerperbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(2) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angespw34rochen
                                    lb_Loesung2.Visible = True
                                    lb_B2.Visible = True
                                    tb_Eingabe2.Visible = True
                                    tb_Eingabe2.Select()

                                Case 1
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(3) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung3.Visible = True
                                    lb_B3.Visible = True
                                    tb_Eingabe3.Visible = True
                                    tb_Eingabe3.Select()

                                Case 2
                                    If Aufgabenart = 1 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Netzbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(4) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesp3rochen
                                    lb_Loesung4.Visible = True
                                    lb_B4.Visible = True
                                    tb_Eingabe4.Visible = True
                                    tb_Eingabe4.Select()

                                Case 3
                                    lb_Loesung5.Visible = True
                                    lb_B5.Visible = True
                                    If Aufgabenart = 2 Then pb_GeoFigur.Image = Image.FromFile(Pfad & "/Bilder/" & Netzbild & ".jpg")
                                    lb_Aufforderung.Text = "Richtig! Berechne bitte " & Anweisungen(5) & "," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"         'Spieler wird angesprochen; Formel bezieht sich auf das Ergebnis aus Schritt 2, wenn Loesung(5)
                                    tb_Eingabe5.Visible = True                   'Eingabefeld wird angezeigt
                                    tb_Eingabe5.Select()              'Cursor wird ins Eingabefeld gesetzt
                            End Select

                            richtig_1()                         'hier kommt ein Sound
                            Punkte_addieren()
                            ' The other figures start one step later, so the next sound is at
                            ' Nr_Durchlauf + 1.
                            Auffordern(Sounddatei(Nr_Durchlauf + 1, 1), CInt(Sounddatei(Nr_Durchlauf + 1, 0))) 'soll nun der nächste Sound als aufzurufender vorgemerkt

                        End If
                        ' Raised only after the prompt and sound, because both take their index
                        ' from the old value. The Exit Sub keeps the focus on the newly shown
                        ' field instead of the button selected at the end.
                        Nr_Durchlauf += 1
                        Exit Sub
                    End If

                Else
                    Zeit_aktualisieren()                        'im falschen Fall wird nur die Zeit weiterberechnet
                    ' With repeats allowed, the solution appears on the third wrong entry;
                    ' otherwise it appears at once.
                    If Aufgaben_wiederholen = True Then         '2mal falsch; jetzt Lösung anzeigen
                        If Zaehler_Falsch > 2 Then
                            Ergebnis_anzeigen()
                            Zaehler_Falsch = 1
                            Exit Sub
                        Else
                            lb_Aufforderung.Text = Aufforderungen(3) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"    'Spieler wird angesprochen
                            falsch()
                            Zaehler_Falsch += 1
                            Eingabe_Focus()
                            bn_Loesung.Visible = True
                            Exit Sub
                        End If
                    Else              'nach falscher Eingabe Lösung sofort anzeigen
                        Ergebnis_anzeigen()
                        bn_Naechste_A.Visible = True
                        Exit Sub
                    End If
                End If

            Else                                        'kein numerischer Wert
                ' A non-numeric entry is not counted as a wrong try. Zaehler_Falsch is unchanged,
                ' and in timed play the stopwatch keeps running because it is only stopped for
                ' numeric input.
                lb_Eingabe.Text = Aufforderungen(4)
                lb_Aufforderung.Text = Aufforderungen(4)
                Auffordern("Zahl", 1850)
                Eingabe_Focus()
                Exit Sub
            End If

            ' Reached only after the last step was answered correctly; every other path has left
            ' earlier.
            bn_Naechste_A.Select()

        End If
    End Sub

    ''' <summary>
    ''' Adds Punktezahl to the score kept in Form_Start for the current player; it runs once per
    ''' correct step.
    ''' </summary>
    Public Sub Punkte_addieren()                                'eingefügt, wird nur hier verwendet, aber 
        'an zwei verschiedenen Stelle aufgerufen
        Form_Start.Punkte(S_Zaehler) += Punktezahl
        lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"
    End Sub
    ''' <summary>
    ''' Works only in timed play. It restarts the stopwatch, so each attempt is timed separately.
    ''' </summary>
    Public Sub Zeit_aktualisieren()
        If Zeitgrenze = True Then
            lb_Geloeste_Aufgaben.Text = _
            "Gelöste Aufgaben: " & geloest(S_Zaehler) & " in " & Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))
            lb_Zeitanzeige.Text = _
            Anrede & Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))
            StopUhr.Reset()
            StopUhr.Start()
        End If
    End Sub
    ''' <summary>
    ''' Turns milliseconds into text, rounded to the nearest whole second: 125400 gives "2 min 5 s",
    ''' 59600 gives "1 min 0 s", 59400 gives "59 s", and -1500 gives "-1 s". Without an As clause
    ''' the String is returned as Object.
    ''' </summary>
    Public Function Zeit_umwandeln(ByVal Zeitwert As Double)
        Dim Zeit_Minuten, Zeit_Sekunden As Short
        Dim String_Zeit As String
        Zeitwert = Int(Zeitwert / 1000 + 0.5)                     'Millisekunden in Sekunden   
        If Zeitwert >= 60 Then
            Zeit_Minuten = Int(Zeitwert / 60)                       'Sekunden in ..min ..s 
            Zeit_Sekunden = Zeitwert Mod 60
            String_Zeit = Zeit_Minuten & " min " & Zeit_Sekunden & " s"
        Else
            String_Zeit = Zeitwert & " s"
        End If

        Return String_Zeit
    End Function
    Public Sub Spieler_deaktivieren()
        ' S_Zaehler 1 to 3 highlights that player in yellow and greys the others, showing
        ' Spielfiguren(4) to (6); any other value changes nothing.
        Select Case S_Zaehler - 1          'der Spieler wird neutralisiert, weil ja ein anderer Spieler dran ist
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

    ''' <summary>
    ''' Must use the same step-to-field mapping as bn_Loesung_Click. SelectAll lets the next entry
    ''' replace the wrong one.
    ''' </summary>
    Public Sub Eingabe_Focus()
        If Auswahl(Figur) = "Kreis" Then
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
            End Select
        Else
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
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Shows all solutions at once, the step 0 field only for the cylinder, and records the task as
    ''' "falsch" in the worksheet.
    ''' </summary>
    Public Sub Ergebnis_anzeigen()
        If Brettspiel = True Then
            bn_Naechste_A.Text = "Würfelspiel"
            lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken"
        Else
            bn_Naechste_A.Text = "Nächste Aufgabe"
            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' drücken!"
        End If

        Loesung_in_Druckvorlage("falsch")

        If Auswahl(Figur) = "Kreis" Then
            tb_Eingabe0.Text = Loesungstext(0)
            tb_Eingabe0.Visible = True
            lb_B0.Visible = True
            lb_Loesung0.Visible = True
        End If

        tb_Eingabe1.Text = Loesungstext(1)
        tb_Eingabe2.Text = Loesungstext(2)
        tb_Eingabe3.Text = Loesungstext(3)
        tb_Eingabe4.Text = Loesungstext(4)
        tb_Eingabe5.Text = Loesungstext(5)

        tb_Eingabe1.Visible = True
        lb_B1.Visible = True
        lb_Loesung1.Visible = True
        tb_Eingabe2.Visible = True
        lb_B2.Visible = True
        lb_Loesung2.Visible = True
        tb_Eingabe3.Visible = True
        lb_B3.Visible = True
        lb_Loesung3.Visible = True
        tb_Eingabe4.Visible = True
        lb_B4.Visible = True
        lb_Loesung4.Visible = True
        tb_Eingabe5.Visible = True
        lb_B5.Visible = True
        lb_Loesung5.Visible = True

        tb_Eingabe1.Enabled = True
        bn_Naechste_A.Select()
        bn_Naechste_A.Visible = True
        lb_Aufforderung.Text = "Hier ist das richtige Ergebnis," & Chr(13) & Anrede1 & Spielerliste(S_Zaehler, 0) & " !"
        Hinweis()
        bn_Loesung.Visible = False
        lb_pi.Visible = False
    End Sub

End Class
