' Runs a physics drill in which players compute mass, volume or density from the other two values
' using ρ = m / V, with random numbers and matching units. The load handler copies the settings
' from Menue_MDV, loads texts and player images from folders under Pfad, and then calls
' Aufgaben_Stellen. Aufgaben_Stellen picks the next player and quantity and lets Aufgabenstellung
' build the numbers. Answers are checked in bn_Loesung_Click, and bn_Naechste_A_Click or
' bn_Naechster_Spieler_Click advance the counters A_Zaehler and S_Zaehler before Aufgaben_Stellen
' runs again. One stopwatch times both each player's remaining time and the spoken prompts, and
' the Druck array collects task and answer texts that Spiel_vorbei hands back to Menue_MDV.
Imports IO = System.IO
Imports System.Math
Imports System.Drawing.Printing
Public Class Rechenblatt_MDV

    ''' <summary>
    ''' A_Zaehler is the number of the current task and S_Zaehler the 1-based index of the player
    ''' whose turn it is. Aufgaben_Stellen wraps S_Zaehler back to 1 once it passes AZ_Spieler, and
    ''' outside print mode it then advances A_Zaehler.
    ''' </summary>
    Friend A_Zaehler, S_Zaehler As Short
    Friend Arbeitsblatt_drucken As Boolean
    Friend Anzahl_Aufgaben As Integer
    Friend Musik As Boolean
    Friend geloest_Brettspiel As Short
    ''' <summary>
    ''' Brettspiel_starten adds each player's geloest count into this array before zeroing geloest,
    ''' so totals add up across board-game turns; index 0 stays unused.
    ''' </summary>
    Friend geloest_save(3) As Short
    Friend Brettspiel As Boolean
    ''' <summary>
    ''' Seeded from the current millisecond (0 to 999), so at most 1000 different task sequences can
    ''' occur.
    ''' </summary>
    Dim RND As New Random(Now.Millisecond)
    Dim Kopfrechnen As Boolean
    Dim Bild As Bitmap
    Dim Spielfiguren(6) As Bitmap 'Anzeige der Person, welche an der Reihe ist
    Dim aufgabe As String 'Bestimmt was in den Anzeigefeldern abgefragt oder zu berechnen ist

    Dim Eigene_Wahl As Boolean
    ''' <summary>
    ''' Ende is the number of selected quantities, read from Auswahl(0). Teilzaehler is the index
    ''' into Auswahl of the quantity asked for now, and is kept within 1 to Ende when a task is
    ''' posed.
    ''' </summary>
    Dim Anfang, Ende, Teilzaehler As Short
    Dim Dichtefeld(10) As Single
    Dim Spielerzahl As String
    Dim AZ_Spieler As Integer 'gibt die Anzahl der teilnehmenden Spieler wieder
    ''' <summary>
    ''' Column 0 of a row holds the player's name and column 1 a gender marker; "m" selects the
    ''' masculine salutation and image file, anything else the feminine one.
    ''' </summary>
    Dim Spielerliste(6, 1) As String
    Dim Zeitgrenze As Boolean
    ''' <summary>
    ''' Time limit per player in minutes; every use multiplies it by 60000 to get milliseconds.
    ''' </summary>
    Dim Zeit As Long
    Dim Aufgaben_wiederholen As Boolean
    ''' <summary>
    ''' Expected answer as text, converted from the generated Double. It is compared numerically
    ''' with the input, shown in the answer field and written into the print template.
    ''' </summary>
    Dim Loesung As String 'Zur Lösung der Aufgabe
    ''' <summary>
    ''' Counts attempts on the current task and is reset to 1 whenever a task is posed; with
    ''' repetition enabled the solution appears on the third wrong answer.
    ''' </summary>
    Dim Zaehler_Falsch As Short = 1

    ''' <summary>
    ''' Solved tasks per player, indexed by S_Zaehler; in print mode it counts the tasks accepted
    ''' into the template instead.
    ''' </summary>
    Friend geloest(6) As Short
    Dim ungeloest As String
    ''' <summary>
    ''' Remaining time per player in milliseconds, lowered by the stopwatch reading after each
    ''' answer and set to 0 by Zeit_vorbei.
    ''' </summary>
    Dim Zeit_pro_Spieler(6) As Integer
    ''' <summary>
    ''' In timed mode Spieler(k) starts as k and becomes 0 once player k runs out of time.
    ''' Aufgaben_Stellen skips zero entries, and Spielende_feststellen ends the game when all are
    ''' zero.
    ''' </summary>
    Dim Spieler(6) As Short
    Dim Zeit_zu_Ende As Short
    Dim OP_Zeichen As String
    Dim Pfad As String
    Dim Komm_Richtig(9) As String
    ''' <summary>
    ''' Auswahl(0) is used as the count Ende. Entries 1 to Ende hold "Masse", "Volumen" or "Dichte",
    ''' the quantity to be calculated, and every Select on it uses these three texts.
    ''' </summary>
    Dim Auswahl(5) As String
    Dim Schwierigkeitsgrad As Boolean
    Dim Dichte As Double
    Dim Volumen As Double
    Dim Masse As Double
    ''' <summary>
    ''' Unit names indexed 1 to 4, filled by Benennungen; index 0 is never set.
    ''' </summary>
    Dim Benennung_Masse(4) As String
    Dim Benennung_Volumen(4) As String
    Private Benennung As String
    Dim Aufgabenzahl As String
    Dim Ergebnis1 As String
    Dim Kennzahl As String
    ''' <summary>
    ''' Bildzaehler steps through the speaking animation. Nr (0 to 9) picks both the praise text and
    ''' the praise sound. BWNr is only set in the load handler.
    ''' </summary>
    Dim Bildzaehler, Nr, BWNr As Short
    Dim Pfadname As String
    Dim bearbeitet(6) As Short
    Dim Bildname As String
    Dim Zufallswahl As Boolean
    Dim Soundzeit As Int32
    Dim Punktezahl As Short
    Dim Verstrichene_Zeit As Int32
    ''' <summary>
    ''' Row i holds a sound path relative to Pfad in column 0 and its playing time in milliseconds
    ''' in column 1; richtig uses row Nr + 1.
    ''' </summary>
    Dim Sound_und_Laenge(10, 1) As String
    ''' <summary>
    ''' Druck(row, task) collects worksheet text, with the player (or worksheet) row as the first
    ''' index and the task number, up to 100, as the second. In print mode row 2 also receives the
    ''' answer key.
    ''' </summary>
    Dim Druck(3, 100) As String
    Dim Anrede, Anrede1 As String
    Dim Aufforderungen_Dichte(5) As String
    ''' <summary>
    ''' When true, Aufgabenstellung writes each generated task to the template at once. In print
    ''' mode it is false, because there only tasks accepted with OK are written.
    ''' </summary>
    Dim Aufgabe_in_die_Datei As Boolean
    Dim Bilder(10) As Bitmap 'Bilder zu den Aufgabenstellungen
    Dim Aufforderungen(10) As String
    ''' <summary>
    ''' One stopwatch serves both the player time limit and the length of the speech animation;
    ''' Sprechen, Sprechen_abbrechen, Zeit_aktualisieren and Aufgaben_Stellen each reset it.
    ''' </summary>
    Dim StopUhr As New Stopwatch
    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i, j, k, a, Anzahl_max_Punkte As Short

        ' Pfad is the base folder under which the Texte, Sound and Bilder subfolders are read;
        ' File.ReadAllText throws if a text file is missing, so loading stops at the first absent
        ' file.
        Pfad = Form_Start.Pfad
        Punktezahl = 5 'Anzahl der Punkte die für eine richtig gelöste Aufgabe zu vergeben sind.

        Kommentare_laden()
        Aufforderungen_Dichte_laden()
        Dichtefeld_bestimmen()

        Eigene_Wahl = Menue_MDV.Eigene_Wahl
        Brettspiel = Menue_MDV.Brettspiel
        Schwierigkeitsgrad = Menue_MDV.Schwierigkeitsgrad
        Spielerzahl = Menue_MDV.Spielerzahl
        AZ_Spieler = Menue_MDV.AZ_Spieler
        Kopfrechnen = Menue_MDV.Kopfrechnen
        Zufallswahl = Menue_MDV.Zufallswahl
        geloest_Brettspiel = 0
        Zeitgrenze = Menue_MDV.Zeitgrenze
        Zeit = Menue_MDV.Zeit
        If Zeitgrenze = True Then
            bn_Hilfe.Visible = False
        Else
            bn_Hilfe.Visible = True
        End If
        Aufgaben_wiederholen = Menue_MDV.Aufgaben_wiederholen
        Musik = Menue_MDV.Musik
        If Musik = True Then
            bn_Sprache.Text = "Sprache aus"
        Else
            bn_Sprache.Text = "Sprache ein"
        End If
        For i = 0 To 5 'C:14-19 Auswahl feststellen
            Auswahl(i) = Menue_MDV.Auswahl_Dichte(i)
        Next

        ' Implicit conversion of the text in Auswahl(0) to Short; a non-numeric entry would throw
        ' here.
        Ende = Auswahl(0)

        Spielerliste(6, 1) = Menue_MDV.Spielerliste(6, 1)

        ' Only player rows 1 to 3 are copied and reset, and Druck columns 1 to 100 are emptied so
        ' that no text from an earlier round remains in the template.
        For i = 1 To 3
            Spielerliste(i, 0) = Menue_MDV.Spielerliste(i, 0)
            Spielerliste(i, 1) = Menue_MDV.Spielerliste(i, 1)
            geloest(i) = 0
            bearbeitet(i) = 0
            Form_Start.Punkte(i) = 0
            For j = 1 To 100
                Druck(i, j) = ""
            Next

        Next

        ' Must run after Spielerliste and Eigene_Wahl are set, because the image file names are
        ' built from them.
        Spielfiguren_laden()
        For i = 1 To 10
            Bilder(i) = Menue_MDV.Bilder(i)
            Aufforderungen(i) = Menue_MDV.Aufforderungen(i)
            Sound_und_Laenge(i, 0) = Menue_MDV.Sound_und_Laenge(i, 0)
            Sound_und_Laenge(i, 1) = Menue_MDV.Sound_und_Laenge(i, 1)
        Next
        
        Arbeitsblatt_drucken = Menue_MDV.Arbeitsblatt_drucken
        ' Print mode and the immediate writing of tasks exclude each other, so a task reaches the
        ' template either when it is posed or, in print mode, when it is accepted.
        If Arbeitsblatt_drucken = True Then
            Aufgabe_in_die_Datei = False
        Else
            Aufgabe_in_die_Datei = True
        End If
        ' Spielfiguren(4) is player 1's image for the turn display, so the form opens showing the
        ' first player.
        pb_Anzeige_Sp.Image = Spielfiguren(4)

        lb_Prof1.Text = ""
        lb_Prof2.Text = ""
        lb_Prof3.Text = ""
        lb_Prof1.Visible = True
        lb_Prof2.Visible = True
        lb_Prof3.Visible = True

        ' Each active player gets a nonzero marker Spieler(k) = k, which timed mode later zeroes
        ' on elimination; player 1's label starts yellow.
        For k = 1 To AZ_Spieler
            Spieler(k) = k
            Select Case k
                Case 1
                    lb_Prof1.Text = Spielerliste(k, 0)
                    lb_Prof1.ForeColor = Color.Yellow
                Case 2
                    lb_Prof2.Text = Spielerliste(k, 0)
                Case 3
                    lb_Prof3.Text = Spielerliste(k, 0)
            End Select
        Next

        Benennungen()

        A_Zaehler = 1
        BWNr = 1
        ' In board-game mode S_Zaehler keeps the value it already holds, so the player whose turn
        ' it is is not reset here.
        If Brettspiel = False Then S_Zaehler = 1
        Bildzaehler = 1
        Zeit_zu_Ende = 1

        If Zeitgrenze = True Then
            For k = 1 To AZ_Spieler
                Zeit_pro_Spieler(k) = Zeit * 60000 'Umrechnung der Zeit in Millisekunden,
                ' Berücksichtigung der Eingaben vom Menüformular und Zuweisung für die Spieler
            Next
            ' With this large count, A_Zaehler never reaches the limit in practice, and the game
            ' ends through the time limit instead.
            Anzahl_Aufgaben = 10000 ' Um die Teilnehmer nicht vorzeitig stoppen zu lassen.
            lb_Zeitanzeige.Visible = True
            bn_Hilfe.Visible = False
        Else
            If Brettspiel = True Then
                ' One task per board-game turn; once A_Zaehler passes 1, Aufgaben_Stellen hands
                ' control to Brettspiel_starten.
                Anzahl_Aufgaben = 1
                bn_Hilfe.Visible = False
            Else
                Anzahl_Aufgaben = Menue_MDV.Anzahl_Aufgaben  'Anz_Aufgaben Info an Form3 weitergeben
            End If
            lb_Zeitanzeige.Visible = False
            bn_Hilfe.Visible = Not Brettspiel
        End If

        ' Maximum score per player. Example: 5 points × 3 minutes × 4 tasks per minute = 60 in
        ' timed mode, or 5 points × 10 tasks = 50 otherwise.
        For k = 1 To 3
            If Zeitgrenze = True Then
                Form_Start.Gesamtpunktzahl(k) = Punktezahl * Zeit * Menue_MDV.moegl_Aufgaben_Minute
            Else
                Form_Start.Gesamtpunktzahl(k) = Punktezahl * Anzahl_Aufgaben
            End If
        Next


        ' Gives 0 to Ende − 1; Aufgaben_Stellen increments or redraws it before first use, so the
        ' index actually used lies in 1 to Ende.
        Teilzaehler = RND.Next(0, Ende)
        Aufgaben_Stellen()
    End Sub

    ''' <summary>
    ''' Sums the markers of all players; since each is positive until its player is eliminated, a
    ''' sum of 0 means every player has run out of time.
    ''' </summary>
    Function Spielende_feststellen()
        Dim Abbruch As Boolean
        Dim Punktsumme As Short = 0
        Abbruch = False
        For Is1 As Short = 1 To AZ_Spieler
            Punktsumme = Punktsumme + Spieler(Is1)
        Next
        If Punktsumme = 0 Then Abbruch = True
        Return (Abbruch)
    End Function
    ''' <summary>
    ''' Central step of the game. While the task number is within Anzahl_Aufgaben and the player
    ''' index within AZ_Spieler, it poses a task. Past the last player it wraps and calls itself
    ''' again, and past the last task it ends the round.
    ''' </summary>
    Sub Aufgaben_Stellen()
        tb_Dichte.Enabled = True
        tb_Masse.Enabled = True
        tb_Volumen.Enabled = True

        Farben_rueckstellen()
        Zaehler_Falsch = 1

        If A_Zaehler <= Anzahl_Aufgaben Then
            If S_Zaehler <= AZ_Spieler Then

                ' Skips eliminated players. If the skip runs past the last player, either the game
                ' ends or the recursive call lands in the wrap branch below, because S_Zaehler is
                ' still above AZ_Spieler.
                If Zeitgrenze = True Then
                    While Spieler(S_Zaehler) = 0
                        S_Zaehler = S_Zaehler + 1
                        If S_Zaehler > AZ_Spieler Then
                            If Spielende_feststellen() Then
                                Spiel_vorbei()
                                Exit Sub
                            Else
                                Aufgaben_Stellen()
                                Exit Sub
                            End If
                        End If
                    End While
                End If
                lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"
                ' Highlighting the active player is only needed when several players take part.
                if AZ_Spieler > 1 then Spieler_deaktivieren()


                If Spielerliste(S_Zaehler, 1) = "m" Then
                    Anrede = "Lieber "
                    Anrede1 = " lieber "
                Else
                    Anrede = "Liebe "
                    Anrede1 = " liebe "
                End If

                ' Random.Next excludes its upper bound, so the random choice covers 1 to Ende;
                ' otherwise the quantities rotate, e.g. with Ende 3: 1, 2, 3, 1.
                If Zufallswahl = True Then
                    Teilzaehler = RND.Next(1, Ende + 1)
                Else
                    Teilzaehler += 1
                    If Teilzaehler > Ende Then Teilzaehler = 1
                End If

                ' Runs after Teilzaehler and Anrede1 are set, because the prompt it builds uses
                ' both.
                Aufgabenstellung()
                If Zeitgrenze = True Then
                    bearbeitet(S_Zaehler) += 1 ' Zählt die Aufgaben pro Spieler als kleine Hürde, Toleranz
                    bn_Hilfe.Visible = False 'Für die Einstellung Zeitgrenze=True ist der Hilfebutton hier zu
                    '                                        unterdrücken, weil die Wiedergabe der Aufforderung, als Service des
                    'Rechenblattes, das Messergebnis aufgrund wiederholten antippens der Taste verfälscht.

                    ungeloest = " in " + Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))

                    ' The line above shows time used so far, e.g. a 5 minute limit with 3 min 20 s
                    ' left gives " in 1 min 40 s"; this line shows the remaining time.
                    lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))

                    ' The stopwatch is restarted so that only the time spent on this task is
                    ' subtracted afterwards.
                    StopUhr.Reset()
                    StopUhr.Start()
                Else
                    ungeloest = " von " & Anzahl_Aufgaben
                    bn_Hilfe.Visible = Not Brettspiel
                End If

                ' Print mode shows the solution at once: bn_Loesung accepts the task into the
                ' template, while bn_Naechste_A draws a replacement under the same task number.
                If Arbeitsblatt_drucken = True Then
                    lb_Eingabe.Text = "'OK' oder 'Nächste Aufgabe'"
                    bn_Naechste_A.Visible = True
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & " in die Druckvorlage oder nicht?" _
                                         & vbCr & "('OK' oder 'Nächste Aufgabe')"
                    lb_Geloeste_Aufgaben.Text = "Gewählte Aufgaben: " & geloest(S_Zaehler) & ungeloest
                    Ansicht_Ausgabe()
                Else
                    lb_Eingabe.Text = A_Zaehler & ". Aufgabe, bitte Ergebnis eingeben!"
                    bn_Naechste_A.Visible = False
                    lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & geloest(S_Zaehler) & ungeloest

                    ' Puts the cursor into the field of the quantity to be calculated.
                    Select Case Auswahl(Teilzaehler)
                        Case "Masse"
                            tb_Masse.Select()
                        Case "Volumen"
                            tb_Volumen.Select()
                        Case "Dichte"
                            tb_Dichte.Select()
                    End Select
                End If

            Else
                ' Every player has had this task number. A_Zaehler advances here except in print
                ' mode, where only an accepted task in bn_Loesung_Click advances it.
                If Brettspiel = False Then S_Zaehler = 1
                If Arbeitsblatt_drucken = False Then A_Zaehler += 1
                Aufgaben_Stellen()
                Exit Sub
            End If
        Else ''''''Spielende''''''''
            ' The task limit has been passed: board-game mode returns to the board, and other
            ' modes show the final evaluation.
            If Brettspiel = True Then
                Brettspiel_starten()
            Else
                Spiel_vorbei()
            End If
            Exit Sub
        End If
        ' Reached only after a task has actually been posed, since every other branch leaves with
        ' Exit Sub.
        bn_Loesung.Visible = True
    End Sub
    Private Sub bn_Loesung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Loesung.Click
        Dim Bewertung_kor As Boolean
        Dim Eingabe As String
        Sprechen_abbrechen()
        ' Print mode: the accepted task is counted and written with a blank answer line, with its
        ' solution added to the answer key in row 2, and then the next task number is posed.
        If Arbeitsblatt_drucken = True Then
            geloest(S_Zaehler) += 1 'Zählt die Anzahlder Aufgaben als Hürde
            Werte_in_die_Druckvorlage()
            Loesung_in_Druckvorlage("falsch")
            A_Zaehler += 1
            Aufgaben_Stellen()
        Else
            Eingabe = ""
            lb_Eingabe.Text = A_Zaehler & ". Aufgabe, bitte Ergebnis eingeben"

            ' The elapsed time is subtracted even when it makes the remainder negative;
            ' elimination is only checked later in bn_Naechste_A_Click.
            If Zeitgrenze = True Then
                'Hier wird die Zeitnahme gestoppt und das bisherige Ergebnis dargestellt.
                StopUhr.Stop()
                Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
                Zeit_pro_Spieler(S_Zaehler) = Zeit_pro_Spieler(S_Zaehler) - Verstrichene_Zeit
                lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))
                Aufgabenzahl = " in " + Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))
            Else
                Aufgabenzahl = " von " & Anzahl_Aufgaben
            End If
            ' Nr is drawn before checking, so the praise text and the praise sound of one answer
            ' come from the same index.
            Nr = RND.Next(0, 10)
            Bewertung_kor = False


            Select Case Auswahl(Teilzaehler)
                Case "Masse"
                    Eingabe = tb_Masse.Text
                Case "Volumen"
                    Eingabe = tb_Volumen.Text
                Case "Dichte"
                    Eingabe = tb_Dichte.Text
            End Select

            ' A non-numeric input is not counted as an attempt, so Zaehler_Falsch stays unchanged.
            If IsNumeric(Eingabe) = False Then
                lb_Aufforderung.Text = "Bitte eine Zahl eingeben"
                Auffordern("Zahl", 1850) 'abgewandelt
                Eingabe_Focus()
            Else
                ' Both texts are parsed and compared exactly. Example: with solution 19,818 the
                ' input 19,82 counts as wrong, so all digits of the stored value must be typed.
                If CDbl(Eingabe) = CDbl(Loesung) Then Bewertung_kor = True 'Bewertung der Lösung

                If Bewertung_kor = True Then
                    richtig()
                    Form_Start.Punkte(S_Zaehler) += Punktezahl
                    lb_Punkte.Text = Form_Start.Punkte(S_Zaehler) & " Punkte"

                    lb_Aufforderung.Text = "Richtig, " & Spielerliste(S_Zaehler, 0) & Komm_Richtig(Nr)
                    geloest(S_Zaehler) += 1
                    ' In board-game mode Anzahl_Aufgaben is normally 1, so the first correct
                    ' answer already labels the button "Würfelspiel" to return to the board.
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

                    ' The solved field is locked so the correct answer cannot be changed before
                    ' moving on.
                    Select Case Auswahl(Teilzaehler)
                        Case "Masse"
                            tb_Masse.Enabled = False
                        Case "Volumen"
                            tb_Volumen.Enabled = False
                        Case "Dichte"
                            tb_Dichte.Enabled = False
                    End Select
                    lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & geloest(S_Zaehler) & Aufgabenzahl

                    bn_Naechste_A.Visible = True 'Tastenfeld einblenden

                    bn_Loesung.Visible = False

                    ' Completes the open "= " line that Werte_in_die_Druckvorlage left in the
                    ' template with the solution and its unit.
                    Loesung_in_Druckvorlage("OK")
                    ' In timed mode this refreshes both time labels and restarts the stopwatch.
                    Zeit_aktualisieren()
                Else
                    Zeit_aktualisieren()

                    ' Trace: first wrong answer sets Zaehler_Falsch to 2, second to 3, and the
                    ' third wrong answer finds 3 > 2 and shows the solution, so three attempts are
                    ' allowed.
                    If Aufgaben_wiederholen = True Then
                        If Zaehler_Falsch > 2 Then
                            Ergebnis_anzeigen()
                            Zaehler_Falsch = 1
                            Exit Sub
                        End If
                        lb_Aufforderung.Text = Aufforderungen(3) & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                        falsch()
                        Zaehler_Falsch += 1
                        Eingabe_Focus()

                        bn_Loesung.Visible = True
                        Exit Sub
                    Else
                        ' Without repetition, a single wrong answer reveals the solution.
                        Ergebnis_anzeigen()
                        bn_Naechste_A.Visible = True
                        Exit Sub
                    End If
                End If

                ' Focus moves to the next-task button so that Enter advances.
                bn_Naechste_A.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Converts milliseconds to rounded seconds and formats them. Example: 125400 gives Int(125.9)
    ''' = 125, shown as "2 min 5 s"; 59600 rounds to 60 and becomes "1 min 0 s".
    ''' </summary>
    Function Zeit_umwandeln(ByVal Zeitwert As Double)
        Dim min As Short
        Dim secs As Short
        Dim minsec As String

        Zeitwert = Int(Zeitwert / 1000 + 0.5)

        If Zeitwert >= 60 Then
            min = Int(Zeitwert / 60)
            secs = Zeitwert Mod 60
            minsec = min & " min " & secs & " s"
        Else
            minsec = Zeitwert & " s"
        End If
        Return (minsec)
    End Function
    ''' <summary>
    ''' Timed mode only: shows the time used and the time left for the current player, and restarts
    ''' the stopwatch for the next measured span.
    ''' </summary>
    Sub Zeit_aktualisieren()
        If Zeitgrenze = True Then
            lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & geloest(S_Zaehler) & " in " _
                                        & Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))

            lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " & Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))

            StopUhr.Reset()
            StopUhr.Start()
        End If
    End Sub
    ''' <summary>
    ''' Colours the current player's label yellow and the others gray, and shows image S_Zaehler +
    ''' 3; a player index above 3 changes nothing.
    ''' </summary>
    Sub Spieler_deaktivieren()
        Select Case (S_Zaehler - 1)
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
    ''' Print mode uses this to write the solution into the answer field, so the task can be judged
    ''' before accepting it.
    ''' </summary>
    Sub Ansicht_Ausgabe()

        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                tb_Masse.Text = Loesung
            Case "Volumen"
                tb_Volumen.Text = Loesung
            Case "Dichte"
                tb_Dichte.Text = Loesung
        End Select
    End Sub
    ''' <summary>
    ''' With "OK" the solution is written after the open "= "; otherwise a blank line is written,
    ''' and in print mode the solution also goes into the answer key row 2. Task numbers above 100
    ''' are not recorded.
    ''' </summary>
    Sub Loesung_in_Druckvorlage(ByVal Wertung As String)
        Dim Zaehler1 As Integer
        Dim Antwort As String = ""
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub

        If Wertung = "OK" Then
            Antwort = Loesung & " " & Benennung & "."
        Else
            Antwort = "_________________ " & Benennung & "."
            If Arbeitsblatt_drucken = True Then
                Druck(2, A_Zaehler) = Druck(2, A_Zaehler) & Loesung & " " & Benennung & "." & vbCr
            End If
        End If
        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & Antwort & vbCr
    End Sub
    ''' <summary>
    ''' Selects the existing text so that typing again replaces the wrong entry.
    ''' </summary>
    Sub Eingabe_Focus()
        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                tb_Masse.SelectAll()
                tb_Masse.Focus()
            Case "Volumen"
                tb_Volumen.SelectAll()
                tb_Volumen.Focus()
            Case "Dichte"
                tb_Dichte.SelectAll()
                tb_Dichte.Focus()
        End Select

    End Sub
    ''' <summary>
    ''' Reveals the solution, changes the next button to point back to the board in board-game mode,
    ''' plays the result sound, and records the task as unsolved.
    ''' </summary>
    Sub Ergebnis_anzeigen()
        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                tb_Masse.Text = Loesung
            Case "Volumen"
                tb_Volumen.Text = Loesung
            Case "Dichte"
                tb_Dichte.Text = Loesung
        End Select
        If Brettspiel = True Then
            bn_Naechste_A.Text = "Würfelspiel"
            lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken"
        Else
            bn_Naechste_A.Text = "Nächste Aufgabe"
            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' drücken!"
        End If
        bn_Naechste_A.Visible = True
        bn_Naechste_A.Select()
        lb_Aufforderung.Text = Aufforderungen(5) & vbCr & Anrede1 & Spielerliste(S_Zaehler, 0)
        Hinweis()

        bn_Loesung.Visible = False

        Loesung_in_Druckvorlage("falsch")
    End Sub
    Private Sub bn_Naechste_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechste_A.Click
        Dim Restzeit As Int32 'Berechnung in Sekunden

        Sprechen_abbrechen()
        Farben_rueckstellen()

        If Zeitgrenze = True Then

            ' Rounds to whole seconds, e.g. 400 ms gives Int(0.9) = 0 and eliminates the player,
            ' while 600 ms gives 1 and lets them continue.
            Restzeit = Int(Zeit_pro_Spieler(S_Zaehler) / 1000 + 0.5)
            ' Time has run out: the player is removed from the rotation and only the "Weiter"
            ' button can continue.
            If Restzeit <= 0 Then
                Zeit_vorbei()
                Spielermarke_weg()

                lb_Eingabe.Text = "Bitte auf 'Weiter' drücken"
                bn_Naechster_Spieler.Visible = True
                bn_Naechster_Spieler.Select()
                Exit Sub
            End If
        End If
        bn_Loesung.Visible = True

        ' In board-game mode the same player gets the next task number; otherwise the next player
        ' gets the same number.
        If Brettspiel = False Then
            S_Zaehler += 1
        Else
            A_Zaehler += 1
        End If

        Aufgaben_Stellen()
    End Sub
    ''' <summary>
    ''' Hands the turn back to the board with a success flag.
    ''' </summary>
    Sub Brettspiel_starten()
        Dim Erfolg As Boolean = False
        ' Success requires every task of the turn to have been solved, which is a single correct
        ' answer when Anzahl_Aufgaben is 1.
        If geloest_Brettspiel = Anzahl_Aufgaben Then Erfolg = True '23.04.2010

        ' Solved counts move into geloest_save and are cleared, so each turn starts from zero.
        For Kl1 As Short = 1 To 3 '16.08.2009
            geloest_save(Kl1) += geloest(Kl1) 'Abfrage auf Anzahl der noch laufenden Spieler oder frequentierte Farben.
            geloest(Kl1) = 0
        Next

        Spielbrett.Aufgabe_richtig = Erfolg
        If Spielbrett.Ereignis_gewesen And Spielbrett.Aufgabe = "4" Then

            Spielbrett.vor_oder_zurueck()     '23.05.2010

        Else
            Spielbrett.Fragen_beantwortet()
        End If

        ' The form is hidden rather than closed, so its fields keep their values for the next
        ' turn.
        geloest_Brettspiel = 0
        Me.Hide()
        Spielbrett.Show()
    End Sub
    ''' <summary>
    ''' Undoes the turquoise highlight that the Aufgabe_ procedures give the field being asked for.
    ''' </summary>
    Sub Farben_rueckstellen()
        tb_Dichte.ForeColor = Color.White
        tb_Masse.ForeColor = Color.White
        tb_Volumen.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Zeroing the marker takes the player out of the rotation and out of the sum checked by
    ''' Spielende_feststellen.
    ''' </summary>
    Private Sub Zeit_vorbei()
        StopUhr.Reset()
        lb_Aufforderung.Text = Anrede & Spielerliste(S_Zaehler, 0) & Aufforderungen(7)
        Zeit_pro_Spieler(S_Zaehler) = 0
        Spieler(S_Zaehler) = 0
        bn_Naechste_A.Visible = False
    End Sub
    Sub Spielermarke_weg()
        Select Case (S_Zaehler - 1)
            Case 0
                lb_Prof1.Text = ""
            Case 1
                lb_Prof2.Text = ""
            Case 2
                lb_Prof3.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Generates density, volume and mass with matching units, applies the difficulty setting,
    ''' fills the fields for the chosen quantity and builds the prompt.
    ''' </summary>
    Sub Aufgabenstellung()
        Dim i, Abzugspunkt, Dreh As Short
        Dim Dekadenzahl1 As Short
        Dim muster, Dekadenzahl, Abzug_Groesse As Short
        Dekadenzahl = 0

        ' Mental arithmetic: a density from the table and a whole-number volume of 500 to 999.
        If Kopfrechnen = True Then
            Dekadenzahl = 0
            Dekadenzahl1 = RND.Next(1, 11)
            Dichte = Dichtefeld(Dekadenzahl1)
        Else
            ' Otherwise the volume is 500 to 999 scaled by 10^0, 10^1 or 10^2 (e.g. 734, 73.4 or
            ' 7.34). The density is 0.1 to 3.9 in 9 of 15 cases, 7.5 to 13.7 in 4 of 15 cases, and
            ' 19.0 to 21.0 in 2 of 15 cases.
            Dekadenzahl = RND.Next(0, 3)
            Select Case RND.Next(0, 15)
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8
                    Dichte = RND.Next(1, 40) / 10
                Case 9, 10, 11, 12
                    Dichte = RND.Next(75, 138) / 10
                Case 13, 14
                    Dichte = RND.Next(190, 211) / 10 'Bildung der Dichte für Quecksilber
            End Select

        End If
        Volumen = RND.Next(500, 1000) / 10 ^ Dekadenzahl

        ' Valid in any of the paired units, because mg/mm³, g/cm³, kg/dm³ and t/m³ all give the
        ' same numeric density.
        Masse = Dichte * Volumen

        ' Common unit index 1 to 4 for mass and volume, so a density of 2 fits e.g. g and cm³.
        Abzug_Groesse = RND.Next(1, 5) 'Ermittlung der Lage vom Abzugswert auf Masse und Volumen.
        Dreh = Abzug_Groesse
        Abzugspunkt = Dreh

        ' Hard mode picks one of three cases: mass or volume moves to the next larger unit, or
        ' nothing changes. Example: index 2 and 1468 g becomes 1.468 kg. From index 4 (t) the unit
        ' drops to 3 (kg) and the value is multiplied by 1000.
        If Schwierigkeitsgrad = True Then
            Dekadenzahl1 = RND.Next(1, 4)
            Select Case Dekadenzahl1
                Case 1
                    Abzugspunkt = Abzugspunkt + 1
                    If Abzugspunkt > 4 Then
                        Abzugspunkt = Abzugspunkt - 2
                        Masse *= 1000
                    Else
                        Masse /= 1000
                    End If
                Case 2
                    Dreh = Dreh + 1
                    If Dreh > 4 Then
                        Dreh = Dreh - 2
                        Volumen *= 1000
                    Else
                        Volumen /= 1000
                    End If
            End Select
        End If

        ' The density unit always uses the unconverted index Abzug_Groesse, so its number stays
        ' correct while the mass or volume label may show a converted unit.
        lb_Benennung_V.Text = Benennung_Volumen(Dreh)
        lb_Benennung_M.Text = Benennung_Masse(Abzugspunkt)
        lb_Zaehler.Text = Benennung_Masse(Abzug_Groesse)
        lb_Nenner.Text = Benennung_Volumen(Abzug_Groesse)

        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                Aufgabe_Masse()
                lb_Aufforderung.Text = "Aufgabe " &
                                        A_Zaehler & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "! " & Aufforderungen_Dichte(1)
                ' A non-integer value (shown with a comma under a culture using that separator)
                ' adds the extra text from Aufforderungen_Dichte(4) to the prompt.
                If CStr(Masse).Contains(",") Then
                    lb_Aufforderung.Text += Aufforderungen_Dichte(4)
                End If
                Auffordern("Masse", 2900)
            Case "Volumen"
                Aufgabe_Volumen()
                lb_Aufforderung.Text = "Aufgabe " &
                                        A_Zaehler & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "! " & Aufforderungen_Dichte(2)
                If CStr(Volumen).Contains(",") Then
                    lb_Aufforderung.Text += Aufforderungen_Dichte(4)
                End If
                Auffordern("Volumen", 2900)
            Case "Dichte"
                Aufgabe_Dichte()
                lb_Aufforderung.Text = "Aufgabe " &
                                                          A_Zaehler & "," & Anrede1 & Spielerliste(S_Zaehler, 0) & "! " & Aufforderungen_Dichte(3)
                If CStr(Dichte).Contains(",") Then
                    lb_Aufforderung.Text += Aufforderungen_Dichte(4)
                End If
                Auffordern("Dichte", 2900)
        End Select
        lb_Aufforderung.Text += "!"
        ' The task text is written now unless print mode is on, where bn_Loesung_Click writes it
        ' on acceptance.
        If Aufgabe_in_die_Datei = True Then Werte_in_die_Druckvorlage()
    End Sub
    ''' <summary>
    ''' Shows density and volume as fixed values and stores the mass as the solution with its unit
    ''' for the template. It then clears and highlights the mass field and moves the group boxes so
    ''' the unknown sits apart.
    ''' </summary>
    Sub Aufgabe_Masse()
        tb_Dichte.Text = Dichte
        tb_Dichte.ReadOnly = True
        tb_Volumen.Text = Volumen
        tb_Volumen.ReadOnly = True
        Loesung = Masse
        tb_Masse.ReadOnly = False
        Benennung = lb_Benennung_M.Text
        tb_Masse.Text = ""
        gb_Dichte.Location = New Point(365, 242)
        gb_Masse.Location = New Point(205, 348)
        gb_Volumen.Location = New Point(45, 242)
        tb_Masse.ForeColor = Color.Turquoise
    End Sub
    ''' <summary>
    ''' Same pattern as Aufgabe_Masse, with the volume as the unknown.
    ''' </summary>
    Sub Aufgabe_Volumen()
        tb_Dichte.Text = Dichte
        tb_Dichte.ReadOnly = True
        tb_Masse.Text = Masse
        tb_Masse.ReadOnly = True
        Loesung = Volumen
        tb_Volumen.ReadOnly = False
        Benennung = lb_Benennung_V.Text
        tb_Volumen.Text = ""
        gb_Masse.Location = New Point(45, 242)
        gb_Volumen.Location = New Point(365, 295)
        gb_Dichte.Location = New Point(45, 348)
        tb_Volumen.ForeColor = Color.Turquoise
    End Sub
    ''' <summary>
    ''' Same pattern with the density as the unknown; its unit is built from the two unit labels,
    ''' e.g. "g/cm³".
    ''' </summary>
    Sub Aufgabe_Dichte()
        tb_Volumen.Text = Volumen
        tb_Volumen.ReadOnly = True
        tb_Masse.Text = Masse
        tb_Masse.ReadOnly = True
        Loesung = Dichte
        tb_Dichte.ReadOnly = False
        Benennung = lb_Zaehler.Text & "/" & lb_Nenner.Text
        tb_Dichte.Text = ""
        gb_Masse.Location = New Point(45, 242)
        gb_Dichte.Location = New Point(365, 295)
        gb_Volumen.Location = New Point(45, 348)
        tb_Dichte.ForeColor = Color.Turquoise
    End Sub

    ''' <summary>
    ''' Builds the numbered task line and leaves an open "= " that Loesung_in_Druckvorlage
    ''' completes. One-digit numbers get two leading spaces so "  9) " and "10) " line up.
    ''' </summary>
    Sub Werte_in_die_Druckvorlage()
        Dim Text As String = ""
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub

        Dim Buchstabe As Char
        If A_Zaehler > 9 Then
            Text = A_Zaehler & ") "
        Else
            Text = "  " & A_Zaehler & ") "
        End If

        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                Text = Text & "Berechne die Masse eines Körpers: Volumen (V) = " & Volumen _
                      & " " & lb_Benennung_V.Text & "; Dichte (ρ) = " & Dichte _
                      & " " & lb_Zaehler.Text & "/" & lb_Nenner.Text & "." & vbCr
                Text = Text & vbCr & "      Masse (m) = "
            Case "Volumen"
                Text = Text & "Berechne das Volumen eines Körpers: Masse (m) = " & Masse & " " _
                      & lb_Benennung_M.Text & "; Dichte (ρ) = " & Dichte _
                      & " " & lb_Zaehler.Text & "/" & lb_Nenner.Text & "." & vbCr
                Text = Text & vbCr & "      Volumen (V) = "
            Case "Dichte"
                Text = Text & "Berechne die Dichte eines Stoffes: Masse (m) = " & Masse & " " _
                              & lb_Benennung_M.Text & "; Volumen (V) = " & Volumen _
                              & " " & lb_Benennung_V.Text & "." & vbCr
                Text = Text & vbCr & "      Dichte (ρ) = "
        End Select

        ' Text is appended, so each call adds to whatever that row already holds for this task
        ' number.
        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & Text
        If Arbeitsblatt_drucken = True Then
            Druck(2, A_Zaehler) = Druck(2, A_Zaehler) & Text
        End If
    End Sub
    ''' <summary>
    ''' Continues after an eliminated player; Aufgaben_Stellen then skips any further players
    ''' without time.
    ''' </summary>
    Private Sub bn_Naechster_Spieler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechster_Spieler.Click
        Sprechen_abbrechen()
        bn_Naechster_Spieler.Visible = False
        bn_Naechste_A.Visible = True

        S_Zaehler += 1
        Aufgaben_Stellen()
    End Sub
    ''' <summary>
    ''' Ends a round that is not a board-game turn: it publishes counts and template texts to
    ''' Menue_MDV and then opens or offers the evaluation.
    ''' </summary>
    Sub Spiel_vorbei()
        If Zeitgrenze = True Then '09.06.2010 Anpassung für die Spielbrettnutzung
            ' The last task number becomes the count, capped at 99 so that the copy loops below,
            ' reading up to count + 1, stay within Druck's 100 columns.
            Anzahl_Aufgaben = A_Zaehler

            If Anzahl_Aufgaben > 99 Then Anzahl_Aufgaben = 99
            Menue_MDV.Anzahl_Aufgaben = Anzahl_Aufgaben
            For Zaehler As Short = 1 To 3 'Übergabe an diverse Variable je nach Spieleranzahl
                Menue_MDV.bearbeitet(Zaehler) = bearbeitet(Zaehler)
            Next
        End If

        ' Print mode copies only rows 1 and 2, the worksheet and its answer key, and goes straight
        ' to the evaluation.
        If Arbeitsblatt_drucken = True Then
            For Zaehler1 As Short = 1 To 2 'Übergabe bearbeitet Feld Spieleranzahl
                For Zaehler2 As Short = 1 To Anzahl_Aufgaben 'Übergabe Druckvariable Spieleranzahl
                    Menue_MDV.Druck(Zaehler1, Zaehler2) = Druck(Zaehler1, Zaehler2)
                Next
            Next

            Zur_Auswertung()
        Else
            ' Otherwise each player's row is copied, including column Anzahl_Aufgaben + 1, and the
            ' input boxes are hidden behind the evaluation button.
            For Zaehler1 As Short = 1 To AZ_Spieler
                Menue_MDV.geloest(Zaehler1) = geloest(Zaehler1)
                For Zaehler2 As Short = 1 To Anzahl_Aufgaben + 1
                    Menue_MDV.Druck(Zaehler1, Zaehler2) = Druck(Zaehler1, Zaehler2)
                Next
            Next
            unsichtbar()
            lb_Eingabe.Text = Aufforderungen(6)
            pb_Auswertung.Visible = True
            lb_Aufforderung.Text = Aufforderungen(6)
            Auffordern("Auswertung", 1900)

            bn_Naechste_A.Visible = False
            bn_Naechster_Spieler.Visible = False
            bn_Loesung.Enabled = False

            bn_Auswertung.Visible = True
            bn_Auswertung.Select()
        End If
    End Sub
    Sub Zur_Auswertung()
        Auswertung_Geo.Show()
    End Sub
    Sub unsichtbar()
        gb_Dichte.Visible = False
        gb_Masse.Visible = False
        gb_Volumen.Visible = False
    End Sub
    Private Sub bn_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Auswertung.Click
        Sprechen_abbrechen()
        Zur_Auswertung()
    End Sub
    Sub Rechnung_weg()
        gb_Dichte.Visible = False
        gb_Masse.Visible = False
        gb_Volumen.Visible = False
    End Sub
    ''' <summary>
    ''' Kommentar_1 to Kommentar_10 fill indices 0 to 9, so Nr (0 to 9) indexes them directly.
    ''' </summary>
    Sub Kommentare_laden()
        ' lädt die Kommentare beim rechten Eingabefeld ein:
        For Zaehler As Short = 0 To 9
            Komm_Richtig(Zaehler) = IO.File.ReadAllText(Pfad + "/Texte/" & "Kommentar_" & Zaehler + 1 & ".txt")
        Next
    End Sub
    ''' <summary>
    ''' Dichte_1 to Dichte_5 fill indices 1 to 5. Entries 1 to 3 are the prompts for mass, volume
    ''' and density, and entry 4 is the hint appended for non-integer values.
    ''' </summary>
    Sub Aufforderungen_Dichte_laden()
        ' lädt die Kommentare und Ergebnisse zur Dichte und Masse und Volumen-Berechnung

        For Zaehler As Short = 1 To 5
            Aufforderungen_Dichte(Zaehler) = IO.File.ReadAllText(Pfad + "/Texte/" & "Dichte_" & Zaehler & ".txt")
        Next
    End Sub
    ''' <summary>
    ''' Stops any running speech and restores focus to the answer field before the help window
    ''' opens.
    ''' </summary>
    Private Sub bn_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Hilfe.Click
        Sprechen_abbrechen()
        Auswaehlen()

        Hilfe_MDV.Show()

    End Sub
    ''' <summary>
    ''' Densities used in mental-arithmetic mode, in any matching unit pair such as g/cm³; indices 1
    ''' to 10 match RND.Next(1, 11).
    ''' </summary>
    Sub Dichtefeld_bestimmen()
        Dichtefeld(1) = 0.5 'Kork
        Dichtefeld(2) = 2 'Holz (Eiche)
        Dichtefeld(3) = 3.0 'Porzellan
        Dichtefeld(4) = 4.0 'Beton
        Dichtefeld(5) = 5.0 'Vollziegel
        Dichtefeld(6) = 8.0 'Kupfer
        Dichtefeld(7) = 11 'Blei
        Dichtefeld(8) = 12 'Silber
        Dichtefeld(9) = 10 'Bronze
        Dichtefeld(10) = 20 'Gold
    End Sub
    ''' <summary>
    ''' The sound name becomes a file under /Sound/, and Laenge (ms) sets how long the speaking
    ''' animation runs.
    ''' </summary>
    Sub Auffordern(ByVal Sounddatei As String, ByVal Laenge As Int32)
        'Lädt und spielt Aufforderungen
        Pfadname = "/Sound/" & Sounddatei & ".wav"
        Soundzeit = Laenge
        Sprechen()
    End Sub
    ''' <summary>
    ''' Uses row Nr + 1, because Sound_und_Laenge starts at row 1 while Nr runs from 0 to 9.
    ''' </summary>
    Sub richtig()
        'Lädt und spielt zufällig ausgewählte positive Rückmeldung
        Pfadname = Sound_und_Laenge(Nr + 1, 0)
        Soundzeit = Sound_und_Laenge(Nr + 1, 1)

        Sprechen()
    End Sub
    Sub falsch()
        'Lädt und spielt negativeRückmeldung
        Pfadname = ("/Sound/Falsch.wav")
        Soundzeit = 2600

        Sprechen()
    End Sub
    Sub Hinweis()
        'Lädt und spielt Ergebnishinweise
        Pfadname = "/Sound/Ergebnis.wav"
        Soundzeit = 1700

        Sprechen()
    End Sub
    ''' <summary>
    ''' Only with speech on: playback runs in the background, and the stopwatch and Timer1 time the
    ''' animation against Soundzeit.
    ''' </summary>
    Sub Sprechen()
        If Musik = True Then
            My.Computer.Audio.Play(Pfad + Pfadname, AudioPlayMode.Background) 'Schalter
            StopUhr.Reset()
            StopUhr.Start()
            Timer1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Starting the short Leer.wav replaces any sound still playing, and the animation is stopped
    ''' and cleared.
    ''' </summary>
    Public Sub Sprechen_abbrechen()
        If Musik = True Then
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
            StopUhr.Reset()
            My.Computer.Audio.Play(Pfad + "/Sound/Leer.wav", AudioPlayMode.Background)
        End If

    End Sub
    ''' <summary>
    ''' Shows images 1 to 8 in turn, since Bildzaehler wraps to 1 on reaching 9, and stops once the
    ''' stopwatch passes Soundzeit.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        pb_Hinweis.Image = Bilder(Bildzaehler)

        Bildzaehler += 1
        If Bildzaehler = 9 Then Bildzaehler = 1 'Wiederholswitch

        Verstrichene_Zeit = StopUhr.ElapsedMilliseconds

        If Verstrichene_Zeit > Soundzeit Then
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Maps a side or squared side label to a sound file name; any other text gives "leer".
    ''' </summary>
    Function Datei_waehlen(ByVal Prueftext As String)
        Dim Dateiname As String
        Select Case Prueftext
            Case "a"
                Dateiname = "Pythag_6"
            Case "b"
                Dateiname = "Pythag_7"
            Case "c"
                Dateiname = "Pythag_8"
            Case "a²"
                Dateiname = "Pythag_3"
            Case "b²"
                Dateiname = "Pythag_4"
            Case "c²"
                Dateiname = "Pythag_5"
            Case Else
                Dateiname = "leer"
        End Select
        Return (Dateiname)
    End Function
    ''' <summary>
    ''' Each step up in index is a factor of 1000 for both mass (mg, g, kg, t) and volume (mm³, cm³,
    ''' dm³, m³).
    ''' </summary>
    Sub Benennungen()
        Benennung_Masse(1) = "mg"
        Benennung_Masse(2) = "g"
        Benennung_Masse(3) = "kg"
        Benennung_Masse(4) = "t"

        Benennung_Volumen(1) = "mm³"
        Benennung_Volumen(2) = "cm³"
        Benennung_Volumen(3) = "dm³"
        Benennung_Volumen(4) = "m³"

    End Sub
    ''' <summary>
    ''' Closes this form, the menu and, in board-game mode, the board, then shows the menu again.
    ''' </summary>
    Private Sub Noch_im_Rennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noch_im_Rennen.Click
        Me.Close()
        Menue_MDV.Close()
        If Brettspiel = True Then Spielbrett.Close()
        Menue_MDV.Show()
    End Sub
    Sub Spielfiguren_laden()
        ' Da ja oft mehrere Leute Rechnen üben wollen haben wir das mit dem
        ' Spiel in der Vergangenheit aufgeteilt in Personen Zeitgrenze ja/nein
        ' Aufgabenzahl
        ' Wir haben die Spieler durchgezählt 1,2,3,4,5,6
        Dim bilddatei As String
        ' Each player gets two images: a normal one at index s and one with a leading "_" at s +
        ' 3, which pb_Anzeige_Sp shows for the active player. Bitmap.FromFile throws if a file is
        ' missing.
        For s As Short = 1 To AZ_Spieler
            Select Case s
                Case 1 ' der Spieler 1
                    If Eigene_Wahl = False Then
                        bilddatei = Spielerliste(1, 0)
                    ElseIf Spielerliste(1, 1) = "m" Then
                        bilddatei = "m_1"
                    Else
                        bilddatei = "w_1"
                    End If
                    Spielfiguren(1) = Bitmap.FromFile(Pfad & "/Bilder/" & bilddatei & ".jpg")
                    Spielfiguren(4) = Bitmap.FromFile(Pfad & "/Bilder/_" & bilddatei & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then
                        bilddatei = Spielerliste(2, 0)
                    ElseIf Spielerliste(2, 1) = "m" Then
                        bilddatei = "m_2"
                    Else
                        bilddatei = "w_2"
                    End If
                    Spielfiguren(2) = Bitmap.FromFile(Pfad & "/Bilder/" & bilddatei & ".jpg")
                    Spielfiguren(5) = Bitmap.FromFile(Pfad & "/Bilder/_" & bilddatei & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then
                        bilddatei = Spielerliste(3, 0)
                    ElseIf Spielerliste(3, 1) = "m" Then
                        bilddatei = "m_3"
                    Else
                        bilddatei = "w_3"
                    End If
                    Spielfiguren(3) = Bitmap.FromFile(Pfad & "/Bilder/" & bilddatei & ".jpg")
                    Spielfiguren(6) = Bitmap.FromFile(Pfad & "/Bilder/_" & bilddatei & ".jpg")
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Selects the help text by state: print mode, final evaluation shown, or normal practice.
    ''' </summary>
    Private Sub bn_Programmhilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Programmhilfe.Click
        If Arbeitsblatt_drucken = True Then
            Lernspielhilfe.Hilfekennung = 20  'Hilfetexte
        Else
            If bn_Auswertung.Visible = True Then
                Lernspielhilfe.Hilfekennung = 21  'Hilfetexte
            Else
                Lernspielhilfe.Hilfekennung = 24  'Hilfetexte
            End If
        End If
        Lernspielhilfe.Show()
        Auswaehlen()

    End Sub
    ''' <summary>
    ''' Locks the game buttons while the quit confirmation group is visible.
    ''' </summary>
    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        bn_Loesung.Enabled = False
        bn_Hilfe.Enabled = False
        bn_Naechste_A.Enabled = False
        gb_Ende.Visible = True
        bn_Schluss.Select()

    End Sub
    ''' <summary>
    ''' Without "ja" the game resumes; otherwise the radio buttons are reset to "nein" for the next
    ''' time and the game returns to the menu.
    ''' </summary>
    Private Sub bn_Schluss_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Schluss.Click
        gb_Ende.Visible = False
        If rb_ja.Checked = False Then
            bn_Loesung.Enabled = True
            bn_Hilfe.Enabled = True
            bn_Naechste_A.Enabled = True
            Auswaehlen()
        Else
            rb_ja.Checked = False
            rb_nein.Checked = True
            If Brettspiel = True Then Spielbrett.Close()
            Me.Close()
            Menue_MDV.Show()
        End If
    End Sub
    ''' <summary>
    ''' Toggles by the button text and also stores the choice in Menue_MDV; switching speech on is
    ''' refused in timed mode.
    ''' </summary>
    Private Sub bn_Sprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Sprache.Click
        If bn_Sprache.Text = "Sprache aus" Then
            bn_Sprache.Text = "Sprache ein"
            Musik = False
            Menue_MDV.Musik = False
        Else
            If Zeitgrenze = True Then
                MessageBox.Show("Sprachbegleitung ist nur im Übungsmodus möglich.")
            Else
                bn_Sprache.Text = "Sprache aus"
                Musik = True
                Menue_MDV.Musik = True
            End If
        End If
        Auswaehlen()


    End Sub
    ''' <summary>
    ''' Restores focus to the field of the current quantity after a dialog or button click.
    ''' </summary>
    Sub Auswaehlen()
        'Fokus auf das richtige Textfeld setzen:
        Select Case Auswahl(Teilzaehler)
            Case "Masse"
                tb_Masse.Focus()
            Case "Volumen"
                tb_Volumen.Focus()
            Case "Dichte"
                tb_Dichte.Focus()
        End Select

    End Sub
End Class
