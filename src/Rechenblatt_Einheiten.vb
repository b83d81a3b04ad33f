''' <summary>
''' Runs a unit-conversion exercise round for one to three players in three modes chosen in
''' Menue_Einheiten: plain practice, a timed contest and a worksheet builder, with an optional
''' board-game variant that hands control to Spielbrett. Form3_Load copies the menu settings, then
''' Aufgaben_Stellen picks the current player and category and calls Aufgabenstellung, which draws a
''' number and a conversion row from the tables that Einheiten fills. The answer and next-task
''' buttons advance the shared counters A_Zaehler (task) and S_Zaehler (player) and call
''' Aufgaben_Stellen again, until it hands over to Spiel_vorbei or Brettspiel_starten. Results build
''' up in the Druck text grid and are copied back into Menue_Einheiten for the evaluation form. One
''' Stopwatch serves both the timed-mode clock and the spoken-prompt animation driven by Timer1.
''' </summary>
Public Class Rechenblatt_Einheiten
    ''' <summary>
    ''' A_Zaehler is the 1-based number of the current task and S_Zaehler the 1-based index of the
    ''' player whose turn it is; both index the per-task and per-player arrays below, such as
    ''' geloest, Druck and Spielerliste.
    ''' </summary>
    Friend A_Zaehler, S_Zaehler As Short
    Friend Arbeitsblatt_drucken As Boolean
    Friend Anzahl_Aufgaben As Integer
    Friend Musik As Boolean
    Friend geloest_Brettspiel As Short
    ''' <summary>
    ''' geloest_save adds up each player's solved count over all board-game rounds
    ''' (Brettspiel_starten adds to it). geloest holds the count for the current round or, in
    ''' worksheet mode, the number of tasks chosen.
    ''' </summary>
    Friend geloest_save(3) As Short
    Friend geloest(6) As Short
    Friend Brettspiel As Boolean
    Private Kennzahl As String
    Private Eigene_Wahl As Boolean
    ''' <summary>
    ''' Seeded from the current millisecond, so only 1000 different seeds are possible; every
    ''' RND.Next call below draws from this one generator.
    ''' </summary>
    Dim RND As New Random(Now.Millisecond)
    Dim Aufgabe, A1, A2 As String
    Dim Auswahl(5) As String
    Private Spielfiguren(6) As Bitmap
    ''' <summary>
    ''' Each table row g describes one source unit: column 0 holds its symbol, columns 1 to 4 the
    ''' factors, and columns 5 to 8 the target symbols that belong to factor columns 1 to 4. Element
    ''' (0, 0) holds a count. Einheit is the 1-based category index into Auswahl.
    ''' </summary>
    Dim Einheiten_Laenge(5, 8), Einheiten_Flaeche(7, 8), Einheiten_Raum(6, 8), Einheiten_Masse(7, 8), Einheiten_Zeit(4, 8) As String, Einheit As Short
    Dim Ende, Punktezahl As Short
    Dim Spielerzahl As String
    Dim AZ_Spieler As Integer
    Dim Spielerliste(6, 1) As String
    Dim Zeitgrenze As Boolean
    Dim Zeit As Long
    Dim Schwierigkeitsgrad, Aufgaben_wiederholen As Boolean
    Dim Loesung As String
    ''' <summary>
    ''' Counts attempts on the current task; Aufgaben_Stellen resets it to 1 and bn_Loesung_Click
    ''' compares it to allow three tries.
    ''' </summary>
    Dim Zaehler_Falsch As Short = 1
    ''' <summary>
    ''' Spieler(i) stays equal to i while player i is still in the round and is set to 0 when their
    ''' time runs out, so a zero sum means everyone is out. Zeit_pro_Spieler holds each player's
    ''' remaining time in milliseconds.
    ''' </summary>
    Dim ungeloest As String, Zeit_pro_Spieler(6) As Integer, Spieler(6) As Short, Zeit_zu_Ende As Short
    Dim Umrechnungszahl As Double
    Dim Pfad As String, Komm_Richtig(9) As String, Bild As Bitmap, Bildzaehler As Short, Nr As Short
    ''' <summary>
    ''' Druck(player, task) builds one printable line per task; in worksheet mode row 2 serves as
    ''' the answer key. bearbeitet counts the tasks shown to each player in timed mode.
    ''' </summary>
    Dim Einheit_1, Einheit_2, Pfadname As String, Druck(3, 100) As String, Bildname As String, bearbeitet(6) As Short
    Dim Soundzeit As Integer, Sound_und_Laenge(10, 1) As String, Verstrichene_Zeit As Integer, Anrede, Anrede1 As String
    ''' <summary>
    ''' StopUhr measures both a player's thinking time and how long a spoken prompt has been
    ''' playing, so a reset made for either use affects the other.
    ''' </summary>
    Dim Zufallswahl, Aufgabe_in_die_Datei As Boolean, StopUhr As New Stopwatch(), Bilder(10) As Bitmap, Aufforderungen(10) As String

    ''' <summary>
    ''' Copies the settings before anything else reads them. Pfad must be set first, because the
    ''' text, image and sound loaders all build their paths from it.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pfad = My.Forms.Form_Start.Pfad
        Punktezahl = 5
        Kommentare_laden()
        Aufforderungen_laden()
        Bilder_laden()
        Bildzaehler = 1
        Eigene_Wahl = My.Forms.Menue_Einheiten.Eigene_Wahl
        Brettspiel = My.Forms.Menue_Einheiten.Brettspiel
        Zufallswahl = My.Forms.Menue_Einheiten.Zufallswahl
        Spielerzahl = My.Forms.Menue_Einheiten.Spielerzahl
        AZ_Spieler = My.Forms.Menue_Einheiten.AZ_Spieler
        Zeitgrenze = My.Forms.Menue_Einheiten.Zeitgrenze
        Zeit = My.Forms.Menue_Einheiten.Zeit
        Schwierigkeitsgrad = My.Forms.Menue_Einheiten.Schwierigkeitsgrad
        Aufgaben_wiederholen = My.Forms.Menue_Einheiten.Aufgaben_wiederholen
        Musik = My.Forms.Menue_Einheiten.Musik
        If Musik Then bn_Sprache.Text = "Sprache aus" Else bn_Sprache.Text = "Sprache ein"
        geloest_Brettspiel = 0
        Arbeitsblatt_drucken = My.Forms.Menue_Einheiten.Arbeitsblatt_drucken
        ' In worksheet mode tasks are not written to Druck when they are generated;
        ' bn_Loesung_Click records only the tasks the user accepts with OK.
        If Arbeitsblatt_drucken = True Then Aufgabe_in_die_Datei = False Else Aufgabe_in_die_Datei = True
        For i As Short = 1 To 10
            Sound_und_Laenge(i, 0) = My.Forms.Menue_Einheiten.Sound_und_Laenge(i, 0)
            Sound_und_Laenge(i, 1) = My.Forms.Menue_Einheiten.Sound_und_Laenge(i, 1)
        Next
        ' Only three player slots exist. Druck rows 1 to 3 are cleared here so that every entry
        ' later appended to or measured in Spiel_vorbei starts as an empty string rather than
        ' Nothing.
        For i As Short = 1 To 3
            bearbeitet(i) = 0
            Spielerliste(i, 0) = My.Forms.Menue_Einheiten.Spielerliste(i, 0)
            Spielerliste(i, 1) = My.Forms.Menue_Einheiten.Spielerliste(i, 1)
            geloest(i) = My.Forms.Menue_Einheiten.geloest(i)
            For j As Short = 1 To 100
                Druck(i, j) = ""
            Next
        Next
        ' Must run after Spielerliste is filled, because the picture file names come from the
        ' players' names or genders.
        Spielfiguren_laden()
        pb_Anzeige_Sp.Image = Spielfiguren(4)
        lb_Prof1.Text = "" : lb_Prof2.Text = "" : lb_Prof3.Text = ""
        lb_Prof1.Visible = True : lb_Prof2.Visible = True : lb_Prof3.Visible = True
        ' A nonzero Spieler(i) marks player i as active; player 1 starts highlighted in yellow.
        For i As Short = 1 To CInt(AZ_Spieler)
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
        For i As Short = 0 To 5
            Auswahl(i) = My.Forms.Menue_Einheiten.Auswahl_Umrechnung(i)
        Next
        ' Auswahl(0) holds the highest category index as text, and Auswahl(1) to Auswahl(Ende)
        ' hold the category names. The implicit conversion to Short fails unless that text is
        ' numeric.
        Ende = Auswahl(0)
        A_Zaehler = 1
        ' In board-game mode S_Zaehler keeps its current value, so the same player answers every
        ' task of the round.
        If Brettspiel = False Then S_Zaehler = 1
        Zeit_zu_Ende = 1
        If Zeitgrenze = True Then
            For i As Short = 1 To CInt(AZ_Spieler)
                ' Converts minutes to milliseconds: Zeit = 3 gives 180000 ms per player.
                Zeit_pro_Spieler(i) = Zeit * 60000
            Next
            ' With this large limit, the timed round normally ends when Spielende_feststellen
            ' finds that every player's time has run out, not when A_Zaehler passes the task
            ' count.
            Anzahl_Aufgaben = 10000 : lb_Zeitanzeige.Visible = True : bn_Hilfe.Visible = False
        Else
            ' A board-game round has one task. The single-line If puts both statements after Then
            ' into the board-game branch.
            If Brettspiel = True Then Anzahl_Aufgaben = 1 : bn_Hilfe.Visible = False Else _
            Anzahl_Aufgaben = My.Forms.Menue_Einheiten.Anzahl_Aufgaben
            lb_Zeitanzeige.Visible = False : bn_Hilfe.Visible = Not Brettspiel
        End If
        ' Sets the maximum score per player. In practice mode it is 5 points times the task count,
        ' so 10 tasks give 50. In timed mode it is 5 times Zeit times the menu's tasks-per-minute
        ' value.
        For i As Short = 1 To 3
            If Zeitgrenze = True Then My.Forms.Form_Start.Gesamtpunktzahl(i) = _
            Punktezahl * Zeit * My.Forms.Menue_Einheiten.moegl_Aufgaben_Minute Else _
            My.Forms.Form_Start.Gesamtpunktzahl(i) = Punktezahl * Anzahl_Aufgaben
            My.Forms.Form_Start.Punkte(i) = 0
        Next
        ' This is only a start value. In sequential mode Aufgaben_Stellen adds one, so the range 0
        ' to Ende-1 becomes 1 to Ende and the first category is random there as well.
        Einheit = CShort(RND.Next(0, Ende))
        Einheiten()
        gb_Aufgabe.Visible = True
        Aufgaben_Stellen()
    End Sub
    ''' <summary>
    ''' Sums the Spieler flags of all players. Each active entry equals its nonzero index, so a sum
    ''' of 0 means Zeit_vorbei has removed every player; flags 0, 2, 0 sum to 2 and the round
    ''' continues.
    ''' </summary>
    Public Function Spielende_feststellen()
        Dim i, summe As Short
        Dim ba As Boolean
        summe = 0
        ba = False
        For i = 1 To AZ_Spieler
            summe = summe + Spieler(i)
        Next
        If summe = 0 Then ba = True
        Return ba
    End Function
    ''' <summary>
    ''' Decides whose turn it is and whether the round is over, recursing after each counter change.
    ''' Outside board mode each task goes to every player in turn: with two players and three tasks
    ''' the order is (1,1), (1,2); then S_Zaehler 3 exceeds the player count, resets to 1 and
    ''' A_Zaehler becomes 2. After (3,2), A_Zaehler 4 exceeds the count and Spiel_vorbei runs. In
    ''' board mode S_Zaehler stays fixed and only A_Zaehler advances.
    ''' </summary>
    Public Sub Aufgaben_Stellen()
        If Arbeitsblatt_drucken = True Then
            lb_Eingabe.Text = "'OK' oder 'Nächste Aufgabe'"
            bn_Naechste_A.Visible = True
        Else
            lb_Eingabe.Text = "Aufgabe " & A_Zaehler & ", bitte Ergebnis eingeben"
            bn_Naechste_A.Visible = False
        End If
        Zaehler_Falsch = 1
        tb_Eingabe.Enabled = True : tb_Eingabe.Text = "" : lb_Aufforderung.Text = ""
        If A_Zaehler <= Anzahl_Aufgaben Then
            If S_Zaehler <= AZ_Spieler Then
                If Zeitgrenze = True Then
                    ' Timed mode skips players whose time has run out. Running past the last
                    ' player either ends the round or recurses; the recursive call takes the
                    ' S_Zaehler > AZ_Spieler branch and starts the next task with player 1.
                    While Spieler(S_Zaehler) = 0
                        S_Zaehler = S_Zaehler + 1
                        If S_Zaehler > AZ_Spieler Then
                            If Spielende_feststellen() Then Spiel_vorbei() : Exit Sub Else Aufgaben_Stellen() : Exit Sub
                        End If
                    End While
                End If
                lb_Punkte.Text = My.Forms.Form_Start.Punkte(S_Zaehler) & " Punkte"
                ' Highlights the current player's label and picture again; this is only needed
                ' when several players take turns.
                If AZ_Spieler > 1 Then Spieler_deaktivieren()
                If Spielerliste(S_Zaehler, 1) = "m" Then Anrede = "Lieber " : Anrede1 = " lieber " _
                Else Anrede = "Liebe " : Anrede1 = " liebe "
                ' In a single-line If everything after Else belongs to the Else branch, so the
                ' wrap-around check applies only to sequential stepping. With Ende = 3 the
                ' categories run 1, 2, 3, 1 and so on.
                If Zufallswahl = True Then Einheit = CShort(RND.Next(1, Ende + 1)) Else _
                Einheit += 1 : If Einheit > Ende Then Einheit = 1
                Aufgabenstellung()
                If Zeitgrenze = True Then
                    ' bearbeitet counts the tasks shown to each player; Spiel_vorbei passes it to
                    ' the menu.
                    bn_Hilfe.Visible = False : bearbeitet(S_Zaehler) += 1
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & ": Bitte rechne" & Einheit_1 & "in" & Einheit_2 _
                        & "um," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                    ' Auffordern may restart StopUhr for the speech animation, so
                    ' Zeit_aktualisieren must come after it to restart the player's clock last.
                    Auffordern("Einheiten", 3100)
                    Zeit_aktualisieren()
                ElseIf Arbeitsblatt_drucken = True Then
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & _
                        " in die Druckvorlage oder nicht?" & vbCr & "('OK' oder 'Nächste Aufgabe')"
                    lb_Geloeste_Aufgaben.Text = "Gewählte Aufgaben: " & vbCr & geloest(S_Zaehler) & " von " _
                       & Anzahl_Aufgaben
                Else
                    lb_Aufforderung.Text = "Aufgabe " & A_Zaehler & ": Bitte rechne" _
                       & Einheit_1 & "in" & Einheit_2 & "um," & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                    Auffordern("Einheiten", 3100)
                    lb_Geloeste_Aufgaben.Text = _
                         "Gelöste Aufgaben: " & vbCr & geloest(S_Zaehler) & " von " & Anzahl_Aufgaben
                    bn_Hilfe.Visible = Not Brettspiel
                End If
                tb_Eingabe.Visible = True : tb_Eingabe.Select()
            Else
                If Brettspiel = False Then S_Zaehler = 1
                ' In worksheet mode A_Zaehler advances only when bn_Loesung_Click accepts a task,
                ' so a skipped task's number is reused for the next one.
                If Arbeitsblatt_drucken = False Then A_Zaehler = A_Zaehler + 1
                Aufgaben_Stellen() : Exit Sub
            End If
        Else
            ' A board-game round ends by returning to the board; otherwise the whole session ends.
            If Brettspiel = True Then Brettspiel_starten() Else _
            Spiel_vorbei()
            Exit Sub
        End If
        ' Reached only after a task has been set; every other path leaves through Exit Sub.
        bn_Loesung.Visible = True
    End Sub
    ''' <summary>
    ''' Checks the typed answer. In worksheet mode it instead accepts the shown task: it writes the
    ''' task with a blank into the player's row and with the solution into row 2, then counts it and
    ''' moves on.
    ''' </summary>
    Private Sub bn_Loesung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Loesung.Click
        Dim eingabe_Zahlen As String, zeit_verstrichen As Integer
        Sprechen_abbrechen()
        If Arbeitsblatt_drucken = True Then
            Werte_in_die_Druckvorlage() : Loesung_in_Druckvorlage("falsch")
            A_Zaehler += 1 : geloest(S_Zaehler) += 1 : Aufgaben_Stellen()
        Else
            lb_Eingabe.Text = "Aufgabe " & A_Zaehler & ", bitte Ergebnis eingeben"
            ' Non-numeric input is rejected with a spoken prompt and does not count as an attempt.
            If IsNumeric(tb_Eingabe.Text) Then
                eingabe_Zahlen = tb_Eingabe.Text
                bn_Loesung.Visible = False
                If Zeitgrenze = True Then
                    ' Charges the time since the clock last started to this player. For example,
                    ' 180000 ms left minus 12500 ms elapsed leaves 167500 ms, shown as 2 min 48 s.
                    StopUhr.Stop() : zeit_verstrichen = StopUhr.ElapsedMilliseconds : _
                    Zeit_pro_Spieler(S_Zaehler) = Zeit_pro_Spieler(S_Zaehler) - zeit_verstrichen : _
                    lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " + Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))
                End If
                ' Nr picks one of ten praise texts (0 to 9) and, through Nr + 1, the matching
                ' entry 1 to 10 of Sound_und_Laenge.
                Nr = CShort(RND.Next(0, 10))
                ' CDbl converts both sides using the current culture, and they are compared for
                ' exact equality, so an answer must match the computed Double value.
                If CDbl(eingabe_Zahlen) = CDbl(Loesung) Then
                    bn_Loesung.Visible = False : richtig()
                    With My.Forms.Form_Start
                        .Punkte(S_Zaehler) += Punktezahl
                        lb_Punkte.Text = My.Forms.Form_Start.Punkte(S_Zaehler) & " Punkte"
                        If Brettspiel = True Then
                            geloest_Brettspiel += 1
                            ' On the last task of a board round the button leads back to the board
                            ' game; otherwise it leads to the next task. In this single-line If
                            ' the two statements before Else form the Then branch.
                            If A_Zaehler = Anzahl_Aufgaben Then bn_Naechste_A.Text = "Würfelspiel" : _
                            lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken" Else _
                            bn_Naechste_A.Text = "Nächste Aufgabe" : _
                            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken"
                        Else
                            lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' klicken" : bn_Naechste_A.Text = _
                            "Nächste Aufgabe"
                        End If
                        ' Disabling the box prevents a second answer to a solved task; the task's
                        ' line is recorded with the solution appended.
                        tb_Eingabe.Enabled = False : Loesung_in_Druckvorlage("OK")
                        lb_Aufforderung.Text = "Richtig, " & Spielerliste(S_Zaehler, 0) & Komm_Richtig(Nr) : geloest(S_Zaehler) += 1
                        ' Timed mode shows the solved count against the time used so far, which is
                        ' the total time minus the time left.
                        If Zeitgrenze = True Then lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & vbCr & _
                           geloest(S_Zaehler) & " in " + Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler)) _
                           Else lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & vbCr & geloest(S_Zaehler) & " von " _
                            & Anzahl_Aufgaben
                        bn_Naechste_A.Visible = True
                    End With
                Else
                    ' Records the elapsed time and restarts the clock before the player tries
                    ' again.
                    Zeit_aktualisieren()
                    If Aufgaben_wiederholen = True Then
                        ' Zaehler_Falsch starts at 1. The first wrong answer raises it to 2 and
                        ' the second to 3; the third finds it above 2 and shows the solution, so
                        ' three attempts are allowed.
                        If Zaehler_Falsch > 2 Then Ergebnis_anzeigen() : Zaehler_Falsch = 1 : Exit Sub
                        Zaehler_Falsch += 1 : _
                        lb_Aufforderung.Text = Aufforderungen(3) & vbCr & Anrede1 & Spielerliste(S_Zaehler, 0) & "!"
                        falsch() : tb_Eingabe.SelectAll() : tb_Eingabe.Focus() : bn_Loesung.Visible = True
                        Exit Sub
                    Else
                        ' Without repetition, one wrong answer reveals the solution at once.
                        Ergebnis_anzeigen() : Exit Sub
                    End If
                End If
            Else
                lb_Eingabe.Text = Aufforderungen(4) : lb_Aufforderung.Text = Aufforderungen(4) : _
                Auffordern("Zahl", 1850) : tb_Eingabe.SelectAll() : tb_Eingabe.Focus() : Exit Sub
            End If
            ' Focus moves to the next-task button so that Enter continues the round.
            bn_Naechste_A.Select()
        End If
    End Sub
    ''' <summary>
    ''' Converts milliseconds to text, rounded to whole seconds. 125400 ms becomes 125.9, truncated
    ''' to 125 s and shown as "2 min 5 s"; 45000 ms gives "45 s".
    ''' </summary>
    Public Function Zeit_umwandeln(ByVal Zeitwert As Double)
        Dim min, s As Short, ergebnis As String
        Zeitwert = Int((Zeitwert / 1000) + 0.5)
        If Zeitwert >= 60 Then min = Int(Zeitwert / 60) : s = Zeitwert Mod 60 : _
        ergebnis = min & " min " & s & " s" Else ergebnis = Zeitwert & " s"
        Return ergebnis
    End Function
    ''' <summary>
    ''' In timed mode, refreshes the solved-count and remaining-time labels and restarts StopUhr, so
    ''' the next elapsed time is measured from this point.
    ''' </summary>
    Public Sub Zeit_aktualisieren()
        If Zeitgrenze = True Then
            lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: " & vbCr & geloest(S_Zaehler) & " in " _
            + Zeit_umwandeln(Zeit * 60000 - Zeit_pro_Spieler(S_Zaehler))
            lb_Zeitanzeige.Text = Anrede & Spielerliste(S_Zaehler, 0) & ": noch " _
            + Zeit_umwandeln(Zeit_pro_Spieler(S_Zaehler))
            StopUhr.Reset() : StopUhr.Start()
        End If
    End Sub
    ''' <summary>
    ''' Highlights player S_Zaehler's label in yellow, greys out the others and shows that player's
    ''' alternate picture from Spielfiguren slots 4 to 6.
    ''' </summary>
    Public Sub Spieler_deaktivieren()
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
    ''' <summary>
    ''' Completes the line that Werte_in_die_Druckvorlage began for this player and task. "OK"
    ''' appends the solution and target unit; any other value appends a blank to fill in. In
    ''' worksheet mode row 2 also receives the solution as the answer key. Tasks beyond 100 are not
    ''' recorded.
    ''' </summary>
    Public Sub Loesung_in_Druckvorlage(ByVal Wertung As String)
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub
        If Wertung = "OK" Then
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & Loesung & " " & lb_Loesung.Text & ";"
        Else
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & "________ " & lb_Loesung.Text & ";"
            If Arbeitsblatt_drucken = True Then Druck(2, A_Zaehler) = Druck(2, A_Zaehler) & Loesung & " " & _
                  lb_Loesung.Text
        End If
    End Sub
    ''' <summary>
    ''' Shows the solution in the input box and records the task as unsolved.
    ''' </summary>
    Public Sub Ergebnis_anzeigen()
        Loesung_in_Druckvorlage("falsch")
        If Brettspiel = True Then bn_Naechste_A.Text = "Würfelspiel" : _
        lb_Eingabe.Text = "Bitte auf 'Würfelspiel' klicken" Else bn_Naechste_A.Text = _
        "Nächste Aufgabe" : lb_Eingabe.Text = "Bitte auf 'Nächste Aufgabe' drücken!"
        tb_Eingabe.Text = Loesung : tb_Eingabe.Enabled = True : bn_Naechste_A.Visible = True : _
        bn_Naechste_A.Select() : _
        lb_Aufforderung.Text = Aufforderungen(5) & vbCr & Anrede1 & Spielerliste(S_Zaehler, 0) & " !" : _
        Hinweis() : bn_Loesung.Visible = False
    End Sub
    ''' <summary>
    ''' In timed mode the remaining time is first rounded to whole seconds, so less than 500 ms left
    ''' counts as used up. The player is then removed and the turn passes on through the Weiter
    ''' button.
    ''' </summary>
    Private Sub bn_Naechste_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechste_A.Click
        Dim restzeit As Integer
        Sprechen_abbrechen()
        tb_Eingabe.Text = ""
        bn_Naechste_A.Visible = False
        If Zeitgrenze = True Then
            restzeit = Int((Zeit_pro_Spieler(S_Zaehler) / 1000) + 0.5)
            If restzeit <= 0 Then Zeit_vorbei() : Spielermarke_weg() : lb_Eingabe.Text = _
            "Bitte auf 'Weiter' drücken" : bn_Naechster_Spieler.Visible = True : _
            bn_Naechster_Spieler.Select() : Exit Sub
        End If
        tb_Eingabe.Select() : bn_Loesung.Visible = True
        ' Board rounds keep the same player and advance the task. Otherwise the turn passes to the
        ' next player, and Aufgaben_Stellen advances the task once everyone has answered.
        If Brettspiel = False Then S_Zaehler += 1 Else A_Zaehler += 1
        Aufgaben_Stellen()
    End Sub
    ''' <summary>
    ''' Marks the current player as out by setting their time and Spieler flag to zero;
    ''' Aufgaben_Stellen skips such players and Spielende_feststellen counts them.
    ''' </summary>
    Private Sub Zeit_vorbei()
        StopUhr.Reset()
        lb_Aufforderung.Text = Anrede & Spielerliste(S_Zaehler, 0) & Aufforderungen(7)
        Zeit_pro_Spieler(S_Zaehler) = 0
        Spieler(S_Zaehler) = 0 : bn_Naechste_A.Visible = False
    End Sub
    ''' <summary>
    ''' Moves to the next player after a time-out; Aufgaben_Stellen skips anyone who is already out.
    ''' </summary>
    Private Sub bn_Naechster_Spieler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechster_Spieler.Click
        Sprechen_abbrechen()
        bn_Auswertung.Select() : bn_Naechster_Spieler.Visible = False : S_Zaehler += 1 : tb_Eingabe.Text = ""
        Aufgaben_Stellen()
    End Sub
    ''' <summary>
    ''' Passes the results to Menue_Einheiten. In timed mode the task count becomes the number
    ''' reached, capped at 99 so that loops running to Anzahl_Aufgaben + 1 stay within Druck's
    ''' second bound of 100. Every line is padded to the length of the longest, so all lines end up
    ''' the same length.
    ''' </summary>
    Public Sub Spiel_vorbei()
        Dim Laenge_max As Short, j, k, l, x, y, z, i, g, h As Short
        Laenge_max = 0
        If Zeitgrenze = True Then
            Anzahl_Aufgaben = A_Zaehler
            If Anzahl_Aufgaben > 99 Then Anzahl_Aufgaben = 99
            My.Forms.Menue_Einheiten.Anzahl_Aufgaben = Anzahl_Aufgaben
            For x = 1 To CInt(AZ_Spieler)
                My.Forms.Menue_Einheiten.bearbeitet(x) = bearbeitet(x)
            Next
        End If
        For y = 1 To CInt(AZ_Spieler)
            For z = 1 To CInt(Anzahl_Aufgaben + 1)
                ' Only the rows of actual players are measured.
                Laenge_max = Math.Max(Laenge_max, Druck(y, z).Length)
            Next
        Next
        ' Worksheet mode copies rows 1 and 2 (the tasks with blanks and the answer key) and goes
        ' straight to the evaluation form.
        If Arbeitsblatt_drucken = True Then
            For j = 1 To 2
                For k = 1 To CInt(Anzahl_Aufgaben)
                    Druck(j, k) = Druck(j, k).PadRight(Laenge_max)
                    My.Forms.Menue_Einheiten.Druck(j, k) = Druck(j, k)
                Next
            Next
            Zur_Auswertung()
            Exit Sub
        End If
        For i = 1 To AZ_Spieler
            My.Forms.Menue_Einheiten.geloest(i) = geloest(i)
            For g = 1 To Anzahl_Aufgaben + 1
                Druck(i, g) = Druck(i, g).PadRight(Laenge_max)
                My.Forms.Menue_Einheiten.Druck(i, g) = Druck(i, g)
            Next
        Next
        ' Hides the task area and asks the user to open the evaluation.
        Rechnung_weg()
        lb_Eingabe.Text = "Bitte auf 'Auswertung' klicken" : pb_Auswertung.Visible = True
        lb_Aufforderung.Text = Aufforderungen(6)
        Auffordern("Auswertung", 1900) : bn_Naechste_A.Visible = False : bn_Naechster_Spieler.Visible = False : _
        bn_Loesung.Enabled = False : bn_Auswertung.Visible = True : bn_Auswertung.Select() : _
        lb_Eingabe.Text = "Bitte auf 'Auswertung' drücken"
    End Sub
    ''' <summary>
    ''' Closes this form and shows Auswertung_Geo.
    ''' </summary>
    Public Sub Zur_Auswertung()
        Me.Close() : My.Forms.Auswertung_Geo.Show()
    End Sub
    ''' <summary>
    ''' Clears the current player's name label after a time-out.
    ''' </summary>
    Public Sub Spielermarke_weg()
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
    ''' Fills the conversion tables. For row g and column k from 1 to 4, a value in unit (g, 0)
    ''' times factor (g, k) gives the value in unit (g, k + 4). Row 5 of Einheiten_Laenge is km,
    ''' with factor 1000 in column 1 and target m in column 5, so 2.5 km becomes 2500 m. The factors
    ''' use a comma as decimal separator, which CDbl reads as intended only under a culture that
    ''' uses one.
    ''' </summary>
    Public Sub Einheiten()
        Einheiten_Laenge(0, 0) = "5"
        Einheiten_Laenge(1, 0) = "mm"
        Einheiten_Laenge(2, 0) = "cm"
        Einheiten_Laenge(3, 0) = "dm"
        Einheiten_Laenge(4, 0) = "m"
        Einheiten_Laenge(5, 0) = "km"
        Einheiten_Laenge(1, 1) = "0,1"
        Einheiten_Laenge(1, 2) = "0,1"
        Einheiten_Laenge(1, 3) = "0,01"
        Einheiten_Laenge(1, 4) = "0,01"
        Einheiten_Laenge(1, 5) = "cm"
        Einheiten_Laenge(1, 6) = "cm"
        Einheiten_Laenge(1, 7) = "dm"
        Einheiten_Laenge(1, 8) = "dm"
        Einheiten_Laenge(2, 1) = "0,1"
        Einheiten_Laenge(2, 2) = "10"
        Einheiten_Laenge(2, 3) = "0,01"
        Einheiten_Laenge(2, 4) = "10"
        Einheiten_Laenge(2, 5) = "dm"
        Einheiten_Laenge(2, 6) = "mm"
        Einheiten_Laenge(2, 7) = "m"
        Einheiten_Laenge(2, 8) = "mm"
        Einheiten_Laenge(3, 1) = "0,1"
        Einheiten_Laenge(3, 2) = "10"
        Einheiten_Laenge(3, 3) = "0,0001"
        Einheiten_Laenge(3, 4) = "100"
        Einheiten_Laenge(3, 5) = "m"
        Einheiten_Laenge(3, 6) = "cm"
        Einheiten_Laenge(3, 7) = "km"
        Einheiten_Laenge(3, 8) = "mm"
        Einheiten_Laenge(4, 1) = "0,001"
        Einheiten_Laenge(4, 2) = "10"
        Einheiten_Laenge(4, 3) = "0,001"
        Einheiten_Laenge(4, 4) = "100"
        Einheiten_Laenge(4, 5) = "km"
        Einheiten_Laenge(4, 6) = "dm"
        Einheiten_Laenge(4, 7) = "km"
        Einheiten_Laenge(4, 8) = "cm"
        Einheiten_Laenge(5, 1) = "1000"
        Einheiten_Laenge(5, 2) = "1000"
        Einheiten_Laenge(5, 3) = "10000"
        Einheiten_Laenge(5, 4) = "10000"
        Einheiten_Laenge(5, 5) = "m"
        Einheiten_Laenge(5, 6) = "m"
        Einheiten_Laenge(5, 7) = "dm"
        Einheiten_Laenge(5, 8) = "dm"
        Einheiten_Flaeche(0, 0) = "7"
        Einheiten_Flaeche(1, 0) = "mm²"
        Einheiten_Flaeche(2, 0) = "cm²"
        Einheiten_Flaeche(3, 0) = "dm²"
        Einheiten_Flaeche(4, 0) = "m²"
        Einheiten_Flaeche(5, 0) = "a"
        Einheiten_Flaeche(6, 0) = "ha"
        Einheiten_Flaeche(7, 0) = "km²"
        Einheiten_Flaeche(1, 1) = "0,01"
        Einheiten_Flaeche(1, 2) = "0,01"
        Einheiten_Flaeche(1, 3) = "0,0001"
        Einheiten_Flaeche(1, 4) = "0,0001"
        Einheiten_Flaeche(1, 5) = "cm²"
        Einheiten_Flaeche(1, 6) = "cm²"
        Einheiten_Flaeche(1, 7) = "dm²"
        Einheiten_Flaeche(1, 8) = "dm²"
        Einheiten_Flaeche(2, 1) = "0,01"
        Einheiten_Flaeche(2, 2) = "100"
        Einheiten_Flaeche(2, 3) = "0,0001"
        Einheiten_Flaeche(2, 4) = "100"
        Einheiten_Flaeche(2, 5) = "dm²"
        Einheiten_Flaeche(2, 6) = "mm²"
        Einheiten_Flaeche(2, 7) = "m²"
        Einheiten_Flaeche(2, 8) = "mm²"
        Einheiten_Flaeche(3, 1) = "0,01"
        Einheiten_Flaeche(3, 2) = "100"
        Einheiten_Flaeche(3, 3) = "0,0001"
        Einheiten_Flaeche(3, 4) = "10000"
        Einheiten_Flaeche(3, 5) = "m²"
        Einheiten_Flaeche(3, 6) = "cm²"
        Einheiten_Flaeche(3, 7) = "a"
        Einheiten_Flaeche(3, 8) = "mm²"
        Einheiten_Flaeche(4, 1) = "0,01"
        Einheiten_Flaeche(4, 2) = "100"
        Einheiten_Flaeche(4, 3) = "0,0001"
        Einheiten_Flaeche(4, 4) = "10000"
        Einheiten_Flaeche(4, 5) = "a"
        Einheiten_Flaeche(4, 6) = "dm²"
        Einheiten_Flaeche(4, 7) = "ha"
        Einheiten_Flaeche(4, 8) = "cm²"
        Einheiten_Flaeche(5, 1) = "0,01"
        Einheiten_Flaeche(5, 2) = "100"
        Einheiten_Flaeche(5, 3) = "0,0001"
        Einheiten_Flaeche(5, 4) = "10000"
        Einheiten_Flaeche(5, 5) = "ha"
        Einheiten_Flaeche(5, 6) = "m²"
        Einheiten_Flaeche(5, 7) = "km²"
        Einheiten_Flaeche(5, 8) = "dm²"
        Einheiten_Flaeche(6, 1) = "0,01"
        Einheiten_Flaeche(6, 2) = "100"
        Einheiten_Flaeche(6, 3) = "0,01"
        Einheiten_Flaeche(6, 4) = "10000"
        Einheiten_Flaeche(6, 5) = "km²"
        Einheiten_Flaeche(6, 6) = "a"
        Einheiten_Flaeche(6, 7) = "km²"
        Einheiten_Flaeche(6, 8) = "m²"
        Einheiten_Flaeche(7, 1) = "100"
        Einheiten_Flaeche(7, 2) = "100"
        Einheiten_Flaeche(7, 3) = "10000"
        Einheiten_Flaeche(7, 4) = "10000"
        Einheiten_Flaeche(7, 5) = "ha"
        Einheiten_Flaeche(7, 6) = "ha"
        Einheiten_Flaeche(7, 7) = "a"
        Einheiten_Flaeche(7, 8) = "a"
        Einheiten_Raum(0, 0) = "6"
        Einheiten_Raum(1, 0) = "mm³"
        Einheiten_Raum(2, 0) = "cm³"
        Einheiten_Raum(3, 0) = "dm³"
        Einheiten_Raum(4, 0) = "m³"
        Einheiten_Raum(5, 0) = "l"
        Einheiten_Raum(6, 0) = "hl"
        Einheiten_Raum(1, 1) = "0,001"
        Einheiten_Raum(1, 2) = "0,001"
        Einheiten_Raum(1, 3) = "0,000001"
        Einheiten_Raum(1, 4) = "0,000001"
        Einheiten_Raum(1, 5) = "cm³"
        Einheiten_Raum(1, 6) = "cm³"
        Einheiten_Raum(1, 7) = "dm³"
        Einheiten_Raum(1, 8) = "dm³"
        Einheiten_Raum(2, 1) = "0,001"
        Einheiten_Raum(2, 2) = "1000"
        Einheiten_Raum(2, 3) = "0,000001"
        Einheiten_Raum(2, 4) = "1000"
        Einheiten_Raum(2, 5) = "dm³"
        Einheiten_Raum(2, 6) = "mm³"
        Einheiten_Raum(2, 7) = "m³"
        Einheiten_Raum(2, 8) = "mm³"
        Einheiten_Raum(3, 1) = "0,001"
        Einheiten_Raum(3, 2) = "1000"
        Einheiten_Raum(3, 3) = "0,01"
        Einheiten_Raum(3, 4) = "1000000"
        Einheiten_Raum(3, 5) = "m³"
        Einheiten_Raum(3, 6) = "cm³"
        Einheiten_Raum(3, 7) = "hl"
        Einheiten_Raum(3, 8) = "mm³"
        Einheiten_Raum(4, 1) = "1000"
        Einheiten_Raum(4, 2) = "1000"
        Einheiten_Raum(4, 3) = "10"
        Einheiten_Raum(4, 4) = "1000"
        Einheiten_Raum(4, 5) = "dm³"
        Einheiten_Raum(4, 6) = "dm³"
        Einheiten_Raum(4, 7) = "hl"
        Einheiten_Raum(4, 8) = "l"
        Einheiten_Raum(5, 1) = "0,01"
        Einheiten_Raum(5, 2) = "1000"
        Einheiten_Raum(5, 3) = "0,001"
        Einheiten_Raum(5, 4) = "1000000"
        Einheiten_Raum(5, 5) = "hl"
        Einheiten_Raum(5, 6) = "cm³"
        Einheiten_Raum(5, 7) = "m³"
        Einheiten_Raum(5, 8) = "mm³"
        Einheiten_Raum(6, 1) = "0,1"
        Einheiten_Raum(6, 2) = "100"
        Einheiten_Raum(6, 3) = "0,1"
        Einheiten_Raum(6, 4) = "100"
        Einheiten_Raum(6, 5) = "m³"
        Einheiten_Raum(6, 6) = "l"
        Einheiten_Raum(6, 7) = "m³"
        Einheiten_Raum(6, 8) = "dm³"
        ' Unlike the other tables, this count is assigned as a number and converted to text.
        Einheiten_Masse(0, 0) = 4
        Einheiten_Masse(1, 0) = "mg"
        Einheiten_Masse(2, 0) = "g"
        Einheiten_Masse(3, 0) = "kg"
        Einheiten_Masse(4, 0) = "t"
        Einheiten_Masse(5, 0) = "Pfd"
        Einheiten_Masse(6, 0) = "Ztr"
        Einheiten_Masse(7, 0) = "dz"
        Einheiten_Masse(1, 1) = "0,001"
        Einheiten_Masse(1, 2) = "0,001"
        Einheiten_Masse(1, 3) = "0,000002"
        Einheiten_Masse(1, 4) = "0,000002"
        Einheiten_Masse(1, 5) = "g"
        Einheiten_Masse(1, 6) = "g"
        Einheiten_Masse(1, 7) = "Pfd"
        Einheiten_Masse(1, 8) = "Pfd"
        Einheiten_Masse(2, 1) = "0,001"
        Einheiten_Masse(2, 2) = "1000"
        Einheiten_Masse(2, 3) = "0,002"
        Einheiten_Masse(2, 4) = "1000"
        Einheiten_Masse(2, 5) = "kg"
        Einheiten_Masse(2, 6) = "mg"
        Einheiten_Masse(2, 7) = "Pfd"
        Einheiten_Masse(2, 8) = "mg"
        Einheiten_Masse(3, 1) = "0,001"
        Einheiten_Masse(3, 2) = "1000"
        Einheiten_Masse(3, 3) = "2"
        Einheiten_Masse(3, 4) = "1000000"
        Einheiten_Masse(3, 5) = "t"
        Einheiten_Masse(3, 6) = "g"
        Einheiten_Masse(3, 7) = "Pfd"
        Einheiten_Masse(3, 8) = "mg"
        Einheiten_Masse(4, 1) = "1000"
        Einheiten_Masse(4, 2) = "1000"
        Einheiten_Masse(4, 3) = "10"
        Einheiten_Masse(4, 4) = "20"
        Einheiten_Masse(4, 5) = "kg"
        Einheiten_Masse(4, 6) = "kg"
        Einheiten_Masse(4, 7) = "dz"
        Einheiten_Masse(4, 8) = "Ztr"
        Einheiten_Masse(5, 1) = "0,5"
        Einheiten_Masse(5, 2) = "0,01"
        Einheiten_Masse(5, 3) = "500"
        Einheiten_Masse(5, 4) = "0,005"
        Einheiten_Masse(5, 5) = "kg"
        Einheiten_Masse(5, 6) = "Ztr"
        Einheiten_Masse(5, 7) = "g"
        Einheiten_Masse(5, 8) = "dz"
        Einheiten_Masse(6, 1) = "0,5"
        Einheiten_Masse(6, 2) = "50"
        Einheiten_Masse(6, 3) = "0,05"
        Einheiten_Masse(6, 4) = "50"
        Einheiten_Masse(6, 5) = "dz"
        Einheiten_Masse(6, 6) = "kg"
        Einheiten_Masse(6, 7) = "t"
        Einheiten_Masse(6, 8) = "kg"
        Einheiten_Masse(7, 1) = "0,1"
        Einheiten_Masse(7, 2) = "100"
        Einheiten_Masse(7, 3) = "100"
        Einheiten_Masse(7, 4) = "2"
        Einheiten_Masse(7, 5) = "t"
        Einheiten_Masse(7, 6) = "kg"
        Einheiten_Masse(7, 7) = "kg"
        Einheiten_Masse(7, 8) = "Ztr"
        Einheiten_Zeit(0, 0) = 4
        Einheiten_Zeit(1, 0) = "s"
        Einheiten_Zeit(2, 0) = "min"
        Einheiten_Zeit(3, 0) = "h"
        Einheiten_Zeit(4, 0) = "d"
        ' The time factors are stored as long decimals or in exponent notation; CDbl rounds them
        ' to Double.
        Einheiten_Zeit(1, 1) = "0,016666666666666666666666666666667"
        Einheiten_Zeit(1, 2) = "0,016666666666666666666666666666667"
        Einheiten_Zeit(1, 3) = "2,7777777777777777777777777777778e-4"
        Einheiten_Zeit(1, 4) = "2,7777777777777777777777777777778e-4"
        Einheiten_Zeit(1, 5) = "min"
        Einheiten_Zeit(1, 6) = "min"
        Einheiten_Zeit(1, 7) = "h"
        Einheiten_Zeit(1, 8) = "h"
        Einheiten_Zeit(2, 1) = "0,016666666666666666666666666666667"
        Einheiten_Zeit(2, 2) = "60"
        Einheiten_Zeit(2, 3) = "6,9444444444444444444444444444444e-4"
        Einheiten_Zeit(2, 4) = "60"
        Einheiten_Zeit(2, 5) = "h"
        Einheiten_Zeit(2, 6) = "s"
        Einheiten_Zeit(2, 7) = "d"
        Einheiten_Zeit(2, 8) = "s"
        Einheiten_Zeit(3, 1) = "0,041666666666666666666666666666667"
        Einheiten_Zeit(3, 2) = "60"
        Einheiten_Zeit(3, 3) = "0,041666666666666666666666666666667"
        Einheiten_Zeit(3, 4) = "3600"
        Einheiten_Zeit(3, 5) = "d"
        Einheiten_Zeit(3, 6) = "min"
        Einheiten_Zeit(3, 7) = "d"
        Einheiten_Zeit(3, 8) = "s"
        Einheiten_Zeit(4, 1) = "24"
        Einheiten_Zeit(4, 2) = "24"
        Einheiten_Zeit(4, 3) = "1440"
        Einheiten_Zeit(4, 4) = "1440"
        Einheiten_Zeit(4, 5) = "h"
        Einheiten_Zeit(4, 6) = "h"
        Einheiten_Zeit(4, 7) = "min"
        Einheiten_Zeit(4, 8) = "min"
    End Sub
    ''' <summary>
    ''' Builds one task for the category Auswahl(Einheit): a random value, a random source row g and
    ''' factor column k, and the solution as value times factor. Easy mode uses only columns 1 and 2
    ''' and hard mode all four; for volume and mass, hard mode also allows more source rows.
    ''' </summary>
    Public Sub Aufgabenstellung()
        Dim g, k As Short, j As Double, g0 As String
        If Auswahl(Einheit) <> "Zeiteinheiten" Then
            ' Draws a number from 51 to 99999 and divides it by 10, 100 or 1000. For example, 4711
            ' / 100 = 47.11, and with km to m (factor 1000) the solution is 47110.
            Umrechnungszahl = Int(RND.Next(51, 100000))
            j = 10 ^ RND.Next(1, 4)
            Umrechnungszahl /= j
        End If
        Aufgabe = Umrechnungszahl
        ' Releases the previous category picture before loading the next one.
        If Bild IsNot Nothing Then pb_MassFigur.Image = Nothing : Bild.Dispose()
        Select Case Auswahl(Einheit)
            Case "Längeneinheiten"
                Bild = Bitmap.FromFile(Pfad & "/Bilder/Laenge.jpg") : pb_MassFigur.Image = Bild
                g = CShort(RND.Next(1, 6))
                If Schwierigkeitsgrad = True Then k = CShort(RND.Next(1, 5)) Else _
                k = CShort(RND.Next(1, 3))
                ' Shows the value and source symbol, multiplies by the chosen factor and keeps the
                ' product as Loesung, with its target symbol in lb_Loesung. Einheit_1 and
                ' Einheit_2 hold the spelled-out unit names for the prompt.
                g0 = Einheiten_Laenge(g, 0) : lb_Aufgabe.Text = Aufgabe : _
                lb_Benennung_A.Text = g0 : Einheit_1 = Welche_Einheit(g0) : _
                j = CDbl(Einheiten_Laenge(g, k)) : Umrechnungszahl *= j : g0 = _
                Einheiten_Laenge(g, k + 4) : Einheit_2 = Welche_Einheit(g0) : _
                Loesung = Umrechnungszahl : lb_Loesung.Text = g0
            Case "Flächeneinheiten"
                Bild = Bitmap.FromFile(Pfad & "/Bilder/Flaeche.jpg") : pb_MassFigur.Image = Bild
                g = CShort(RND.Next(1, 8))
                If Schwierigkeitsgrad = True Then k = CShort(RND.Next(1, 5)) Else _
                k = CShort(RND.Next(1, 3))
                g0 = Einheiten_Flaeche(g, 0) : Einheit_1 = Welche_Einheit(g0) : _
                lb_Aufgabe.Text = Aufgabe : lb_Benennung_A.Text = g0 : j = _
                    CDbl(Einheiten_Flaeche(g, k)) : Umrechnungszahl *= j : _
                             g0 = Einheiten_Flaeche(g, k + 4) : Einheit_2 = Welche_Einheit(g0) : _
                             Loesung = Umrechnungszahl : lb_Loesung.Text = g0
            Case "Volumeneinheiten"
                Bild = Bitmap.FromFile(Pfad & "/Bilder/Raum.jpg") : pb_MassFigur.Image = Bild
                ' Easy mode draws source rows 1 to 3 only; hard mode draws again from rows 1 to 5.
                g = CShort(RND.Next(1, 4))
                If Schwierigkeitsgrad = True Then
                    g = CShort(RND.Next(1, 6))
                    k = CShort(RND.Next(1, 5))
                Else
                    k = CShort(RND.Next(1, 3))
                End If
                g0 = Einheiten_Raum(g, 0) : Einheit_1 = Welche_Einheit(g0) : lb_Aufgabe.Text = Aufgabe : _
                    lb_Benennung_A.Text = g0 : j = CDbl(Einheiten_Raum(g, k)) : Umrechnungszahl *= j : _
                    g0 = Einheiten_Raum(g, k + 4) : Einheit_2 = Welche_Einheit(g0) : Loesung = Umrechnungszahl : _
                    lb_Loesung.Text = g0
            Case "Gewichtseinheiten"
                Bild = Bitmap.FromFile(Pfad & "/Bilder/Waage.jpg") : pb_MassFigur.Image = Bild
                ' Easy mode draws source rows 1 to 3; hard mode draws from rows 1 to 6.
                g = CShort(RND.Next(1, 4))
                If Schwierigkeitsgrad = True Then
                    g = CShort(RND.Next(1, 7))
                    k = CShort(RND.Next(1, 5))
                Else
                    k = CShort(RND.Next(1, 3))
                End If
                g0 = Einheiten_Masse(g, 0) : Einheit_1 = Welche_Einheit(g0) : lb_Aufgabe.Text = Aufgabe : _
                    lb_Benennung_A.Text = g0 : j = CDbl(Einheiten_Masse(g, k)) : Umrechnungszahl *= j : _
                    g0 = Einheiten_Masse(g, k + 4) : Einheit_2 = Welche_Einheit(g0) : Loesung = Umrechnungszahl : lb_Loesung.Text = g0
            Case "Zeiteinheiten"
                Bild = Bitmap.FromFile(Pfad & "/Bilder/Zeit.jpg") : pb_MassFigur.Image = Bild
                g = CShort(RND.Next(1, 5))
                If Schwierigkeitsgrad = True Then k = CShort(RND.Next(1, 5)) Else _
                k = CShort(RND.Next(1, 3))
                j = CDbl(Einheiten_Zeit(g, k))
                ' Time tasks pick their own value. With a factor below 1 the value is Int(1/j)
                ' times a number from 2 to 14. Otherwise it is 2 to 14 itself: days to hours
                ' (factor 24) with 5 gives 120 h. Everything after Else is one branch, so the
                ' hard-mode division by 1 or 10 applies only to factors of at least 1.
                If j < 1 Then Umrechnungszahl = Int(1 / j) * RND.Next(2, 15) Else _
                Umrechnungszahl = RND.Next(2, 15) : _
                If Schwierigkeitsgrad = True Then _
                    Umrechnungszahl /= (10 ^ (RND.Next(1, 3) - 1))
                Aufgabe = Umrechnungszahl : g0 = Einheiten_Zeit(g, 0) : _
                Einheit_1 = Welche_Einheit(g0) : lb_Aufgabe.Text = Aufgabe : _
                lb_Benennung_A.Text = g0 : Umrechnungszahl *= j : g0 = _
                Einheiten_Zeit(g, k + 4) : Einheit_2 = Welche_Einheit(g0) : Loesung = Umrechnungszahl : lb_Loesung.Text = g0
        End Select
        ' In practice and timed modes the task line is recorded at once. In worksheet mode the
        ' solution appears in the locked box, and the line is recorded only on OK.
        If Aufgabe_in_die_Datei = True Then
            Werte_in_die_Druckvorlage()
            tb_Eingabe.Enabled = True
        Else
            tb_Eingabe.Text = Loesung
            tb_Eingabe.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Starts the line for the current task with the task number padded to width 2, so 7 gives " 7)
    ''' " and 12 gives "12) ", followed by the value, unit and "=". In worksheet mode the same start
    ''' also goes into answer-key row 2.
    ''' </summary>
    Public Sub Werte_in_die_Druckvorlage()
        Dim ziffer As String = ""
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub
        If A_Zaehler > 9 Then ziffer = (A_Zaehler) & ") " Else ziffer = (" " & A_Zaehler) & ") "
        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & ziffer & lb_Aufgabe.Text & " " & _
        lb_Benennung_A.Text & " = "
        If Arbeitsblatt_drucken = True Then Druck(2, A_Zaehler) = Druck(2, A_Zaehler) & ziffer & lb_Aufgabe.Text & " " & _
              lb_Benennung_A.Text & " = "
    End Sub
    Private Sub bn_Auswertung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn_Auswertung.Click
        Sprechen_abbrechen()
        Zur_Auswertung()
    End Sub
    Public Sub Rechnung_weg()
        gb_Aufgabe.Visible = False
        pb_MassFigur.Visible = False : lb_Geloeste_Aufgaben.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the ten praise texts Kommentar_1 to Kommentar_10 into slots 0 to 9, matching the range
    ''' of Nr.
    ''' </summary>
    Public Sub Kommentare_laden()
        Dim KK As Short = 0
        While KK < 10
            Komm_Richtig(KK) = System.IO.File.ReadAllText(Pfad & "/Texte/Kommentar_" & KK + 1 & ".txt")
            KK += 1
        End While
    End Sub
    ''' <summary>
    ''' Fills prompt slots 1 to 7 from Aufforderung_1 to Aufforderung_7.
    ''' </summary>
    Public Sub Aufforderungen_laden()
        For i As Short = 1 To 7
            Aufforderungen(i) = System.IO.File.ReadAllText(Pfad & "/Texte/Aufforderung_" & i & ".txt")
        Next
    End Sub
    ''' <summary>
    ''' Slots 1 to 8 hold the animation frames that Timer1_Tick cycles through; slot 9 holds the
    ''' resting picture.
    ''' </summary>
    Public Sub Bilder_laden()
        For i As Short = 1 To 8
            Bilder(i) = Bitmap.FromFile(Pfad & "/Bilder/sprechen_" & i & ".jpg")
        Next
        Bilder(9) = Bitmap.FromFile(Pfad & "/Bilder/Hinweis.jpg")
    End Sub
    ''' <summary>
    ''' Tells the help form which category is current through Menue_Einheiten.Kennzahl.
    ''' </summary>
    Private Sub bn_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn_Hilfe.Click
        Sprechen_abbrechen()
        tb_Eingabe.Select()
        Kennzahl = Auswahl(Einheit)
        My.Forms.Menue_Einheiten.Kennzahl = Kennzahl
        My.Forms.Hilfe_Einheiten.Show()
    End Sub
    ''' <summary>
    ''' Sets the sound file and its length in milliseconds, which Timer1_Tick uses to stop the
    ''' animation; the file plays only when Musik is on.
    ''' </summary>
    Public Sub Auffordern(ByVal Sounddatei As String, ByVal Laenge As Integer)
        Pfadname = "/Sound/" & Sounddatei & ".wav"
        Soundzeit = Laenge
        pb_Hinweis.BackgroundImage = Bilder(9)
        Sprechen()
    End Sub
    ''' <summary>
    ''' Picks the praise sound that matches Nr; its length arrives as text from the menu's table.
    ''' </summary>
    Public Sub richtig()
        Pfadname = Sound_und_Laenge(Nr + 1, 0)
        Soundzeit = CInt(Sound_und_Laenge(Nr + 1, 1))
        pb_Hinweis.BackgroundImage = Bilder(9)
        pb_Hinweis.Visible = True
        Sprechen()
    End Sub
    Public Sub falsch()
        Pfadname = "/Sound/Falsch.wav"
        Soundzeit = 2600
        pb_Hinweis.BackgroundImage = Bilder(9)
        Sprechen()
    End Sub
    Public Sub Hinweis()
        Pfadname = "/Sound/Ergebnis.wav"
        Soundzeit = 1700
        pb_Hinweis.BackgroundImage = Bilder(9)
        Sprechen()
    End Sub
    ''' <summary>
    ''' Ends a board-game round. The task counts as passed only if every task of the round was
    ''' solved, for example 1 of 1. Per-player counts move into geloest_save and restart at 0. The
    ''' form is hidden rather than closed, so its state remains for the next round.
    ''' </summary>
    Public Sub Brettspiel_starten()
        Dim ab_ja_nein As Boolean = False
        If geloest_Brettspiel = Anzahl_Aufgaben Then ab_ja_nein = True
        For i As Short = 1 To 3
            geloest_save(i) += geloest(i)
            geloest(i) = 0
        Next
        My.Forms.Spielbrett.Aufgabe_richtig = ab_ja_nein
        If My.Forms.Spielbrett.Ereignis_gewesen And My.Forms.Spielbrett.Aufgabe = "4" Then _
            My.Forms.Spielbrett.vor_oder_zurueck() Else My.Forms.Spielbrett.Fragen_beantwortet()
        geloest_Brettspiel = 0
        Me.Hide() : My.Forms.Spielbrett.Show()
    End Sub
    ''' <summary>
    ''' Plays the sound in the background and starts Timer1, which animates pb_Hinweis until StopUhr
    ''' shows that Soundzeit has passed.
    ''' </summary>
    Public Sub Sprechen()
        If Musik = True Then My.Computer.Audio.Play(Pfad & Pfadname, AudioPlayMode.Background) : _
        StopUhr.Reset() : StopUhr.Start() : Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Stops the animation and plays the empty Leer.wav in place of the current sound.
    ''' </summary>
    Public Sub Sprechen_abbrechen()
        If Musik = True Then Timer1.Enabled = False : pb_Hinweis.Image = Bilder(9) : _
        StopUhr.Reset() : My.Computer.Audio.Play(Pfad & "/Sound/Leer.wav", AudioPlayMode.Background)
    End Sub
    ''' <summary>
    ''' Shows frames 1 to 8 in turn, one per tick. Once StopUhr exceeds Soundzeit (for example 3100
    ''' ms for the task prompt), the timer stops and the resting picture is shown.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        pb_Hinweis.Image = Bilder(Bildzaehler) : Bildzaehler += 1 : If Bildzaehler = 9 Then Bildzaehler = 1
        Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
        If Verstrichene_Zeit > Soundzeit Then Timer1.Enabled = False : _
        pb_Hinweis.Image = Bilder(9) : StopUhr.Reset()
    End Sub

    ''' <summary>
    ''' Maps a unit symbol to its German name with a space on each side, so it fits between the
    ''' words of the prompt, as in "rechne" &amp; " Kilometer " &amp; "in". Unknown symbols give an
    ''' empty string.
    ''' </summary>
    Public Function Welche_Einheit(ByVal Formelzeichen As String)
        Dim bezeichnung As String = ""
        Select Case Formelzeichen
            Case "mm"
                bezeichnung = " Millimeter "
            Case "cm"
                bezeichnung = " Zentimeter "
            Case "dm"
                bezeichnung = " Dezimeter "
            Case "m"
                bezeichnung = " Meter "
            Case "km"
                bezeichnung = " Kilometer "
            Case "mm²"
                bezeichnung = " Quadratmillimeter "
            Case "cm²"
                bezeichnung = " Quadratzentimeter "
            Case "dm²"
                bezeichnung = " Quadratdezimeter "
            Case "m²"
                bezeichnung = " Quadratmeter "
            Case "a"
                bezeichnung = " Ar "
            Case "ha"
                bezeichnung = " Hektar "
            Case "km²"
                bezeichnung = " Quadratkilometer "
            Case "mm³"
                bezeichnung = " Kubikmillimeter "
            Case "cm³"
                bezeichnung = " Kubikzentimeter "
            Case "dm³"
                bezeichnung = " Kubikdezimeter "
            Case "m³"
                bezeichnung = " Kubikmeter "
            Case "km³"
                bezeichnung = " Kubikkilometer "
            Case "l"
                bezeichnung = " Liter "
            Case "hl"
                bezeichnung = " Hektoliter "
            Case "mg"
                bezeichnung = " Milligramm "
            Case "g"
                bezeichnung = " Gramm "
            Case "kg"
                bezeichnung = " Kilogramm "
            Case "t"
                bezeichnung = " Tonnen "
            Case "Pfd"
                bezeichnung = " Pfund "
            Case "Ztr"
                bezeichnung = " Zentner "
            Case "dz"
                bezeichnung = " Doppelzentner "
            Case "s"
                bezeichnung = " Sekunden "
            Case "min"
                bezeichnung = " Minuten "
            Case "h"
                bezeichnung = " Stunden "
            Case "d"
                bezeichnung = " Tage "
        End Select
        Return bezeichnung
    End Function

    ''' <summary>
    ''' Abandons the round and shows the menu again; in board-game mode the board is closed too.
    ''' </summary>
    Private Sub Noch_im_Rennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noch_im_Rennen.Click
        Me.Close() : My.Forms.Menue_Einheiten.Close() : If Brettspiel = True Then _
        My.Forms.Spielbrett.Close()
        My.Forms.Menue_Einheiten.Show()
    End Sub

    ''' <summary>
    ''' Loads two pictures per player: the plain pictures go into slots 1 to 3 and the "_"-prefixed
    ''' versions for the turn indicator into slots 4 to 6. The file name is the player's name unless
    ''' Eigene_Wahl is set, in which case a name built from gender and position, such as "m_2", is
    ''' used.
    ''' </summary>
    Public Sub Spielfiguren_laden()
        Dim Dateiname As String
        For i As Short = 1 To AZ_Spieler
            Select Case i
                Case 1
                    If Eigene_Wahl = False Then Dateiname = Spielerliste(1, 0) Else _
                        If Spielerliste(1, 1) = "m" Then Dateiname = "m_1" Else Dateiname = "w_1"
                    Spielfiguren(1) = Bitmap.FromFile(Pfad & "/Bilder/" & Dateiname & ".jpg")
                    Spielfiguren(4) = Bitmap.FromFile(Pfad & "/Bilder/_" & Dateiname & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then Dateiname = Spielerliste(2, 0) Else _
                        If Spielerliste(2, 1) = "m" Then Dateiname = "m_2" Else Dateiname = "w_2"
                    Spielfiguren(2) = Bitmap.FromFile(Pfad & "/Bilder/" & Dateiname & ".jpg")
                    Spielfiguren(5) = Bitmap.FromFile(Pfad & "/Bilder/_" & Dateiname & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then Dateiname = Spielerliste(3, 0) Else _
                        If Spielerliste(3, 1) = "m" Then Dateiname = "m_3" Else Dateiname = "w_3"
                    Spielfiguren(3) = Bitmap.FromFile(Pfad & "/Bilder/" & Dateiname & ".jpg")
                    Spielfiguren(6) = Bitmap.FromFile(Pfad & "/Bilder/_" & Dateiname & ".jpg")
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The first matching condition picks the help id, checked in this order: worksheet mode, the
    ''' evaluation stage, timed mode, otherwise the default.
    ''' </summary>
    Private Sub bn_Programmhilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Programmhilfe.Click
        If Arbeitsblatt_drucken = True Then My.Forms.Lernspielhilfe.Hilfekennung = 20 Else _
        If bn_Auswertung.Visible = True Then My.Forms.Lernspielhilfe.Hilfekennung = 21 Else _
        If Zeitgrenze = True Then My.Forms.Lernspielhilfe.Hilfekennung = 32 Else _
        My.Forms.Lernspielhilfe.Hilfekennung = 2
        My.Forms.Lernspielhilfe.Show() : tb_Eingabe.Select()
    End Sub
    ''' <summary>
    ''' Locks the task buttons while the quit confirmation panel is shown.
    ''' </summary>
    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        bn_Loesung.Enabled = False : bn_Hilfe.Enabled = False : bn_Naechste_A.Enabled = False : gb_Ende.Visible = True : bn_Schluss.Select()
    End Sub
    ''' <summary>
    ''' Unless "yes" is checked, the buttons are unlocked and the round resumes. Otherwise the radio
    ''' buttons are reset for next time and the round is left.
    ''' </summary>
    Private Sub bn_Schluss_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Schluss.Click
        gb_Ende.Visible = False
        If rb_ja.Checked = False Then
            bn_Loesung.Enabled = True : bn_Hilfe.Enabled = True : bn_Naechste_A.Enabled = True : tb_Eingabe.Select()
        Else
            rb_ja.Checked = False : rb_nein.Checked = True
            If Brettspiel = True Then My.Forms.Spielbrett.Close()
            Me.Close() : My.Forms.Menue_Einheiten.Show()
        End If
    End Sub
    ''' <summary>
    ''' Switching speech off always works, but switching it on is refused in timed mode. The setting
    ''' is copied to Menue_Einheiten so that later rounds keep it.
    ''' </summary>
    Private Sub bn_Sprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Sprache.Click
        If bn_Sprache.Text = "Sprache aus" Then bn_Sprache.Text = "Sprache ein" : Musik = False : My.Forms.Menue_Einheiten.Musik = False Else _
        If Zeitgrenze = True Then MessageBox.Show("Sprachbegleitung ist nur im Übungsmodus möglich.") Else _
        bn_Sprache.Text = "Sprache aus" : Musik = True : My.Forms.Menue_Einheiten.Musik = True
        tb_Eingabe.Select()
    End Sub
End Class
