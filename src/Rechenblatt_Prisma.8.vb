' Builds the printed text of each prism or cylinder task and drives the form's sound prompts,
' player turns and end of game. Werte_in_die_Druckvorlage reads the first character of each
' solution label, lb_Loesung0 to lb_Loesung5. It maps that character to a German noun phrase and a
' sound entry, then appends the phrases to Druck at row S_Zaehler (and row 2 for worksheets) and
' column A_Zaehler. Sprechen starts a wav in the background with StopUhr and Timer1; Timer1_Tick
' animates pb_Hinweis until Soundzeit milliseconds pass, and Sprechen_abbrechen stops both.
' Auffordern, richtig, falsch and Hinweis set Pfadname and Soundzeit before calling Sprechen.
' Spiel_vorbei copies counts, Druck and results into Menue_Prisma before the form hands over to
' Auswertung_Geo.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column A_Zaehler of Druck with the task sentence: a numbered heading with the figure
    ''' and the given values from lb_Aufgabe, then the quantities to compute, ending in "Lösung: ".
    ''' It also fills Anweisungen(0 to 5) and Sounddatei, with a sound name in column 1 and a number
    ''' string such as "1900" in column 0, one row per solution slot. The solution labels must
    ''' already hold their symbols, because each Select reads only their first character.
    ''' </summary>
    Sub Werte_in_die_Druckvorlage()
        Dim L0 As String
        L0 = ""
        ' Index n of both sets belongs to solution slot n: lb_Loesung n, Anweisungen(n) and
        ' Sounddatei row n.
        Dim GegebeneGröße0, GegebeneGröße1, GegebeneGröße2, GegebeneGröße3, GegebeneGröße4, GegebeneGröße5 As String
        GegebeneGröße0 = "" : GegebeneGröße1 = "" : GegebeneGröße2 = "" : GegebeneGröße3 = "" : GegebeneGröße4 = "" : GegebeneGröße5 = ""
        Dim GesuchteGröße0, GesuchteGröße1, GesuchteGröße2, GesuchteGröße3, GesuchteGröße4, GesuchteGröße5 As String
        GesuchteGröße0 = "" : GesuchteGröße1 = "" : GesuchteGröße2 = "" : GesuchteGröße3 = "" : GesuchteGröße4 = "" : GesuchteGröße5 = ""
        ' The padding keeps the task texts aligned: two-digit numbers get one space after the
        ' parenthesis and single digits get three, so 7 gives "7)   " and 12 gives "12) ".
        If A_Zaehler > 9 Then
            L0 = A_Zaehler & ") "
        Else
            L0 = A_Zaehler & ")   "
        End If
        ' Kreis selects the cylinder wording; any other figure name is joined to "sprisma", so a
        ' name X yields "Xsprisma, gegeben: ".
        If Auswahl(Figur) = "Kreis" Then
            L0 &= "Zylinder, gegeben: "
        Else
            L0 &= Auswahl(Figur) & "sprisma, gegeben: "
        End If
        ' The player row is written only while A_Zaehler is within Druck's second dimension; the
        ' later appends test the same bound before touching that row.
        If A_Zaehler <= UBound(Druck, 2) Then Druck(S_Zaehler, A_Zaehler) = L0 & lb_Aufgabe.Text & "," & vbCr & "      berechne "
        ' In worksheet mode, row 2 gets the same heading whatever S_Zaehler is, and Spiel_vorbei
        ' later copies rows 1 and 2 for worksheets.
        If Arbeitsblatt_drucken = True Then Druck(2, A_Zaehler) = L0 & lb_Aufgabe.Text & "," & vbCr & "      berechne "
        ' Slot 0 is read only when lb_Loesung0 has text; otherwise both strings stay empty and
        ' Anweisungen(0) becomes a single space.
        If lb_Loesung0.Text <> "" Then
            ' Indexing the String yields its first Char, which becomes the one-character symbol
            ' the Select matches.
            GegebeneGröße0 = lb_Loesung0.Text(0)
            Select Case GegebeneGröße0
                Case "r"
                    GesuchteGröße0 = "den Radius "
                    Sounddatei(0, 1) = "Geo_1" : Sounddatei(0, 0) = "1900"
                Case "d"
                    GesuchteGröße0 = "den Durchmesser "
                    Sounddatei(0, 1) = "Geo_2" : Sounddatei(0, 0) = "2100"
                ' An "h" in slot 0 lands in this empty branch, so the phrase stays empty and
                ' Sounddatei row 0 keeps whatever it held before.
                Case "h"
                Case Else
                    GesuchteGröße0 = "die xxx "
            End Select
        End If
        ' Anweisungen pairs the phrase with its symbol, and because the phrase already ends in a
        ' space, "den Radius " and "r" give "den Radius  r" with two spaces.
        Anweisungen(0) = GesuchteGröße0 & " " & GegebeneGröße0
        ' In slots 1 to 4, a label of exactly four characters is mapped to the body height "hK"
        ' without looking at its content; any other length is matched on its first character.
        If Len(lb_Loesung1.Text) = 4 Then
            GesuchteGröße1 = "die Körperhöhe "
            GegebeneGröße1 = "hK"
            Sounddatei(1, 1) = "Geo_7" : Sounddatei(1, 0) = "2450"
        Else
            ' There is no empty check in this slot, so lb_Loesung1 must hold at least one
            ' character, or indexing (0) throws.
            GegebeneGröße1 = lb_Loesung1.Text(0)
            Select Case GegebeneGröße1
                ' Sides a, b and c share the phrase "die Seite " and differ only in the sound file
                ' stored for them.
                Case "a"
                    GesuchteGröße1 = "die Seite "
                    Sounddatei(1, 1) = "Geo_3" : Sounddatei(1, 0) = "1900"
                Case "b"
                    GesuchteGröße1 = "die Seite "
                    Sounddatei(1, 1) = "Geo_4" : Sounddatei(1, 0) = "1900"
                Case "c"
                    GesuchteGröße1 = "die Seite "
                    Sounddatei(1, 1) = "Geo_5" : Sounddatei(1, 0) = "1900"
                Case "A"
                    GesuchteGröße1 = "die Grundfläche "
                    Sounddatei(1, 1) = "Geo_9" : Sounddatei(1, 0) = "2300"
                Case "U"
                    GesuchteGröße1 = "den Umfang "
                    Sounddatei(1, 1) = "Geo_8" : Sounddatei(1, 0) = "2000"
                Case "h"
                    GesuchteGröße1 = "die Dreieckshöhe "
                    Sounddatei(1, 1) = "Geo_6" : Sounddatei(1, 0) = "2400"
                ' Among slots 1 to 5, only slot 1 also accepts r and d, so a radius or diameter
                ' can be asked here as well as in slot 0.
                Case "r"
                    GesuchteGröße1 = "den Radius "
                    Sounddatei(1, 1) = "Geo_1" : Sounddatei(1, 0) = "1900"
                Case "d"
                    GesuchteGröße1 = "den Durchmesser "
                    Sounddatei(1, 1) = "Geo_2" : Sounddatei(1, 0) = "2100"
                Case Else
                    GesuchteGröße1 = "die xxx "
            End Select
        End If
        Anweisungen(1) = GesuchteGröße1 & " " & GegebeneGröße1
        ' Slot 2 repeats the slot 1 mapping without r and d; the same first-character precondition
        ' applies to lb_Loesung2.
        If Len(lb_Loesung2.Text) = 4 Then
            GesuchteGröße2 = "die Körperhöhe "
            GegebeneGröße2 = "hK"
            Sounddatei(2, 1) = "Geo_7" : Sounddatei(2, 0) = "2450"
        Else
            GegebeneGröße2 = lb_Loesung2.Text(0)
            Select Case GegebeneGröße2
                Case "a"
                    GesuchteGröße2 = "die Seite "
                    Sounddatei(2, 1) = "Geo_3" : Sounddatei(2, 0) = "1900"
                Case "b"
                    GesuchteGröße2 = "die Seite "
                    Sounddatei(2, 1) = "Geo_4" : Sounddatei(2, 0) = "1900"
                Case "c"
                    GesuchteGröße2 = "die Seite "
                    Sounddatei(2, 1) = "Geo_5" : Sounddatei(2, 0) = "1900"
                Case "A"
                    GesuchteGröße2 = "die Grundfläche "
                    Sounddatei(2, 1) = "Geo_9" : Sounddatei(2, 0) = "2300"
                Case "U"
                    GesuchteGröße2 = "den Umfang "
                    Sounddatei(2, 1) = "Geo_8" : Sounddatei(2, 0) = "2000"
                Case "h"
                    GesuchteGröße2 = "die Dreieckshöhe "
                    Sounddatei(2, 1) = "Geo_6" : Sounddatei(2, 0) = "2400"
                Case Else
                    GesuchteGröße2 = "die xxx "
            End Select
        End If
        Anweisungen(2) = GesuchteGröße2 & " " & GegebeneGröße2
        ' Slot 3 extends the slot 2 mapping with V for the volume and M for the lateral surface.
        If Len(lb_Loesung3.Text) = 4 Then
            GesuchteGröße3 = "die Körperhöhe "
            GegebeneGröße3 = "hK"
            Sounddatei(3, 1) = "Geo_7" : Sounddatei(3, 0) = "2450"
        Else
            GegebeneGröße3 = lb_Loesung3.Text(0)
            Select Case GegebeneGröße3
                Case "a"
                    GesuchteGröße3 = "die Seite "
                    Sounddatei(3, 1) = "Geo_3" : Sounddatei(3, 0) = "1900"
                Case "b"
                    GesuchteGröße3 = "die Seite "
                    Sounddatei(3, 1) = "Geo_4" : Sounddatei(3, 0) = "1900"
                Case "c"
                    GesuchteGröße3 = "die Seite "
                    Sounddatei(3, 1) = "Geo_5" : Sounddatei(3, 0) = "1900"
                Case "A"
                    GesuchteGröße3 = "die Grundfläche "
                    Sounddatei(3, 1) = "Geo_9" : Sounddatei(3, 0) = "2300"
                Case "U"
                    GesuchteGröße3 = "den Umfang "
                    Sounddatei(3, 1) = "Geo_8" : Sounddatei(3, 0) = "2000"
                Case "V"
                    GesuchteGröße3 = "das Volumen "
                    Sounddatei(3, 1) = "Geo_10" : Sounddatei(3, 0) = "2300"
                Case "M"
                    GesuchteGröße3 = "die Mantelfläche "
                    Sounddatei(3, 1) = "Geo_11" : Sounddatei(3, 0) = "2200"
                Case "h"
                    GesuchteGröße3 = "die Dreieckshöhe "
                    Sounddatei(3, 1) = "Geo_6" : Sounddatei(3, 0) = "2400"
                Case Else
                    GesuchteGröße3 = "die xxx "
            End Select
        End If
        Anweisungen(3) = GesuchteGröße3 & " " & GegebeneGröße3
        ' Apart from the four-character height, slot 4 recognises only V, M and O.
        If Len(lb_Loesung4.Text) = 4 Then
            GesuchteGröße4 = "die Körperhöhe "
            GegebeneGröße4 = "hK"
            Sounddatei(4, 1) = "Geo_7" : Sounddatei(4, 0) = "2450"
        Else
            GegebeneGröße4 = lb_Loesung4.Text(0)
            Select Case GegebeneGröße4
                Case "V"
                    GesuchteGröße4 = "das Volumen "
                    Sounddatei(4, 1) = "Geo_10" : Sounddatei(4, 0) = "2300"
                Case "M"
                    GesuchteGröße4 = "die Mantelfläche "
                    Sounddatei(4, 1) = "Geo_11" : Sounddatei(4, 0) = "2200"
                Case "O"
                    GesuchteGröße4 = "die Oberfläche "
                    Sounddatei(4, 1) = "Geo_12" : Sounddatei(4, 0) = "2250"
                Case Else
                    GesuchteGröße4 = "die xxx "
            End Select
        End If
        Anweisungen(4) = GesuchteGröße4 & " " & GegebeneGröße4
        ' Slot 5 has neither the length test nor an empty check, so lb_Loesung5 must hold at least
        ' one character, and only V and O get a phrase.
        GegebeneGröße5 = lb_Loesung5.Text(0)
        Select Case GegebeneGröße5
            Case "V"
                GesuchteGröße5 = "das Volumen "
                Sounddatei(5, 1) = "Geo_10" : Sounddatei(5, 0) = "2300"
            Case "O"
                GesuchteGröße5 = "die Oberfläche "
                Sounddatei(5, 1) = "Geo_12" : Sounddatei(5, 0) = "2250"
            Case Else
                GesuchteGröße5 = "die xxx "
        End Select
        Anweisungen(5) = GesuchteGröße5 & " " & GegebeneGröße5
        ' Slot 0 appears only in the cylinder text; prisms list slots 1 to 5, with "und" before
        ' slot 5. A task past Druck's last column is not printed.
        If A_Zaehler > UBound(Druck, 2) Then
        ElseIf Auswahl(Figur) = "Kreis" Then
            ' Phrase plus symbol reads, for example, "das Volumen V"; vbCr followed by six spaces
            ' indents the continuation line under the heading text.
            Druck(S_Zaehler, A_Zaehler) &= GesuchteGröße0 & GegebeneGröße0 & ", " & GesuchteGröße1 & GegebeneGröße1 & ", "
            Druck(S_Zaehler, A_Zaehler) &= GesuchteGröße2 & GegebeneGröße2 & ", " & vbCr & "      " & GesuchteGröße3 & GegebeneGröße3 & ", "
            Druck(S_Zaehler, A_Zaehler) &= GesuchteGröße4 & GegebeneGröße4 & " und " & GesuchteGröße5 & GegebeneGröße5 & "!" & vbCr & "    " & vbCr & "      Lösung: "
        Else
            Druck(S_Zaehler, A_Zaehler) &= GesuchteGröße1 & GegebeneGröße1 & ", " & GesuchteGröße2 & GegebeneGröße2 & ", "
            Druck(S_Zaehler, A_Zaehler) &= GesuchteGröße3 & GegebeneGröße3 & ", " & GesuchteGröße4 & GegebeneGröße4 & vbCr & "      "
            Druck(S_Zaehler, A_Zaehler) &= "und " & GesuchteGröße5 & GegebeneGröße5 & "!" & vbCr & "    " & vbCr & "      Lösung: "
        End If
        ' Row 2 receives the identical text, so the worksheet copy matches what was built for the
        ' player row.
        If Arbeitsblatt_drucken = True Then
            If Auswahl(Figur) = "Kreis" Then
                Druck(2, A_Zaehler) &= GesuchteGröße0 & GegebeneGröße0 & ", " & GesuchteGröße1 & GegebeneGröße1 & ", "
                Druck(2, A_Zaehler) &= GesuchteGröße2 & GegebeneGröße2 & ", " & vbCr & "      " & GesuchteGröße3 & GegebeneGröße3 & ", "
                Druck(2, A_Zaehler) &= GesuchteGröße4 & GegebeneGröße4 & " und " & GesuchteGröße5 & GegebeneGröße5 & "!" & vbCr & "    " & vbCr & "      Lösung: "
            Else
                Druck(2, A_Zaehler) &= GesuchteGröße1 & GegebeneGröße1 & ", " & GesuchteGröße2 & GegebeneGröße2 & ", "
                Druck(2, A_Zaehler) &= GesuchteGröße3 & GegebeneGröße3 & ", " & GesuchteGröße4 & GegebeneGröße4 & vbCr & "      "
                Druck(2, A_Zaehler) &= "und " & GesuchteGröße5 & GegebeneGröße5 & "!" & vbCr & "    " & vbCr & "      Lösung: "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops any prompt, hides the button and increments S_Zaehler so that later Druck writes go to
    ''' the next player's row; it then clears tb_Eingabe1 and lets Aufgaben_Stellen pose the task.
    ''' </summary>
    Private Sub bn_Naechster_Spieler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechster_Spieler.Click
        Sprechen_abbrechen()
        bn_Naechster_Spieler.Visible = False
        S_Zaehler = S_Zaehler + 1
        tb_Eingabe1.Text = ""
        Aufgaben_Stellen()
    End Sub

    Sub Spiel_vorbei()
        If Zeitgrenze Then
            ' In a timed game, the tasks reached become the task count, capped at 99; for example,
            ' A_Zaehler 120 stores 99.
            Anzahl_Aufgaben = A_Zaehler
            If Anzahl_Aufgaben > 99 Then Anzahl_Aufgaben = 99
            Menue_Prisma.Anzahl_Aufgaben = Anzahl_Aufgaben
            ' The loop always covers three players whatever AZ_Spieler is, copying bearbeitet and
            ' scaling each Gesamtpunktzahl by moegl_Aufgaben_Minute.
            For SZ As Short = 1 To 3
                Menue_Prisma.bearbeitet(SZ) = bearbeitet(SZ)
                With Form_Start
                    .Gesamtpunktzahl(SZ) = .Gesamtpunktzahl(SZ) * Menue_Prisma.moegl_Aufgaben_Minute
                End With
            Next
        End If
        If Arbeitsblatt_drucken Then
            ' Worksheets copy rows 1 and 2 for the Anzahl_Aufgaben task columns and go straight to
            ' the evaluation form.
            For SZ As Short = 1 To 2
                For DZ As Short = 1 To Anzahl_Aufgaben
                    Menue_Prisma.Druck(SZ, DZ) = Druck(SZ, DZ)
                Next
            Next
            Zur_Auswertung()
        Else
            ' Outside worksheet mode, only the AZ_Spieler active rows are copied, together with
            ' each player's geloest entry.
            For SZ As Short = 1 To AZ_Spieler
                Menue_Prisma.geloest(SZ) = geloest(SZ)
                ' One column more than Anzahl_Aufgaben is copied, so both Druck arrays need at
                ' least Anzahl_Aufgaben + 1 columns; 10 tasks copy columns 1 to 11.
                For DZ As Short = 1 To Anzahl_Aufgaben + 1
                    Menue_Prisma.Druck(SZ, DZ) = Druck(SZ, DZ)
                Next
            Next SZ
            ' The form now waits for bn_Auswertung: the navigation buttons are hidden and
            ' bn_Loesung is disabled so no further answer is entered, while Auffordern plays the
            ' Auswertung prompt for 1900 ms.
            Rechnung_weg()
            lb_Eingabe.Text = "Bitte auf 'Auswertung' klicken"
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

    ''' <summary>
    ''' Hides all six solution labels, their lb_B labels and the input boxes, and empties all six
    ''' input boxes.
    ''' </summary>
    Sub Eingabefelder_loeschen()
        lb_Loesung0.Visible = False : lb_B0.Visible = False : tb_Eingabe0.Visible = False
        lb_Loesung1.Visible = False : lb_B1.Visible = False : tb_Eingabe1.Visible = False : tb_Eingabe1.Text = ""
        tb_Eingabe4.Text = "" : tb_Eingabe2.Text = "" : tb_Eingabe3.Text = "" : tb_Eingabe5.Text = "" : tb_Eingabe0.Text = ""
        lb_Loesung2.Visible = False : lb_B2.Visible = False : tb_Eingabe2.Visible = False
        lb_Loesung3.Visible = False : lb_B3.Visible = False : tb_Eingabe3.Visible = False
        lb_Loesung4.Visible = False : lb_B4.Visible = False : tb_Eingabe4.Visible = False
        lb_Loesung5.Visible = False : lb_B5.Visible = False : tb_Eingabe5.Visible = False
    End Sub

    Private Sub bn_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Auswertung.Click
        Sprechen_abbrechen()
        Zur_Auswertung()
    End Sub

    ''' <summary>
    ''' The form is hidden rather than closed when the evaluation form is shown.
    ''' </summary>
    Sub Zur_Auswertung()
        Auswertung_Geo.Show()
        Me.Hide()
    End Sub

    Sub Rechnung_weg()
        gb_Aufgabe.Visible = False : lb_Aufgabe.Visible = False : pb_GeoFigur.Visible = False
    End Sub

    Private Sub tbKeyEvents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bn_Naechste_A.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

        End If
    End Sub

    Private Sub tbKeyEvents_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bn_Auswertung.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

        End If
    End Sub

    ''' <summary>
    ''' Reads Kommentar_1.txt to Kommentar_10.txt into Komm_Richtig(0) to Komm_Richtig(9), because
    ''' the file number is the index plus one; a missing file makes ReadAllText throw and ends the
    ''' loop.
    ''' </summary>
    Sub Kommentare_laden()
        For Nr As Short = 0 To 9
            Komm_Richtig(Nr) = System.IO.File.ReadAllText(Pfad & "/Texte/Kommentar_" & Nr + 1 & ".txt")
        Next
    End Sub

    ''' <summary>
    ''' Hands the current figure name to Menue_Prisma as Kennzahl before showing a new Hilfe_Prisma,
    ''' then puts focus back on the input box of the current step.
    ''' </summary>
    Private Sub bn_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Hilfe.Click
        Dim Hilfe As New Hilfe_Prisma
        Sprechen_abbrechen()
        Kennzahl = Auswahl(Figur)
        Menue_Prisma.Kennzahl = Kennzahl
        Hilfe.Show()
        If Auswahl(Figur) = "Kreis" Then
            ' Step Nr_Durchlauf - 1 selects the box: step 0 focuses tb_Eingabe0 for a cylinder but
            ' tb_Eingabe1 for a prism, whose boxes start at slot 1; values outside the cases leave
            ' focus where it is.
            Select Case Nr_Durchlauf - 1
                Case 0 : tb_Eingabe0.Select()
                Case 1 : tb_Eingabe1.Select()
                Case 2 : tb_Eingabe2.Select()
                Case 3 : tb_Eingabe3.Select()
                Case 4 : tb_Eingabe4.Select()
                Case 5 : tb_Eingabe5.Select()
            End Select
        Else
            Select Case Nr_Durchlauf - 1
                Case 0 : tb_Eingabe1.Select()
                Case 1 : tb_Eingabe2.Select()
                Case 2 : tb_Eingabe3.Select()
                Case 3 : tb_Eingabe4.Select()
                Case 4 : tb_Eingabe5.Select()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The parameter Sounddatei hides the class-level Sounddatei array inside this method. Laenge
    ''' is in milliseconds, as it is compared with StopUhr.ElapsedMilliseconds in Timer1_Tick;
    ''' "Auswertung" gives Pfadname "/Sound/Auswertung.wav", which Sprechen appends to Pfad.
    ''' </summary>
    Sub Auffordern(ByVal Sounddatei As String, ByVal Laenge As Integer)
        Pfadname = "/Sound/" & Sounddatei & ".wav"
        Soundzeit = Laenge
        ' Bilder(9) sits in BackgroundImage, while Timer1_Tick draws frames into Image on top;
        ' clearing Image leaves Bilder(9) showing.
        pb_Hinweis.BackgroundImage = Bilder(9)
        Sprechen()
    End Sub

    Sub richtig()
        ' Column 0 is appended to Pfad as is and must carry its own leading "/"; column 1
        ' becomes Soundzeit in milliseconds. Nr here is the class-level field, not the loop
        ' variable of Kommentare_laden.
        Pfadname = Sound_und_Laenge(Nr + 1, 0)
        Soundzeit = Sound_und_Laenge(Nr + 1, 1)
        pb_Hinweis.BackgroundImage = Bilder(9)
        pb_Hinweis.Visible = True
        Sprechen()
    End Sub

    Sub richtig_1()
        ' Unlike Sprechen, this call blocks until Richtig.wav ends, so the form does not respond
        ' meanwhile and no timer animation runs.
        If Musik Then My.Computer.Audio.Play(Pfad & "/Sound/Richtig.wav", AudioPlayMode.WaitToComplete)
    End Sub

    Sub falsch()
        ' The fixed length, 2600 here and 1700 in Hinweis, becomes the Soundzeit that Timer1_Tick
        ' waits for before it stops animating.
        Pfadname = "/Sound/Falsch.wav"
        Soundzeit = 2600
        Sprechen()
    End Sub

    Sub Hinweis()
        Pfadname = "/Sound/Ergebnis.wav"
        Soundzeit = 1700
        Sprechen()
    End Sub

    ''' <summary>
    ''' Background play returns at once, and StopUhr.Start does not reset the stopwatch. The
    ''' elapsed time is therefore cleared here before starting, so each prompt is timed from zero.
    ''' </summary>
    Sub Sprechen()
        If Musik Then
            My.Computer.Audio.Play(Pfad & Pfadname, AudioPlayMode.Background)
            StopUhr.Reset()
            StopUhr.Start()
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer first so no frame is drawn after Image is cleared, resets StopUhr, and
    ''' starts Leer.wav in the background in place of the current prompt.
    ''' </summary>
    Sub Sprechen_abbrechen()
        If Musik Then
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
            StopUhr.Reset()
            My.Computer.Audio.Play(Pfad & "/Sound/Leer.wav", AudioPlayMode.Background)
        End If
    End Sub

    ''' <summary>
    ''' Each tick shows the next frame and wraps Bildzaehler from 9 back to 1, so frames 1 to 8
    ''' repeat; once StopUhr passes Soundzeit, for example more than 2600 ms after falsch, the timer
    ''' stops and the frame is removed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        pb_Hinweis.Image = Bilder(Bildzaehler)
        Bildzaehler = Bildzaehler + 1
        If Bildzaehler = 9 Then Bildzaehler = 1
        Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
        If Verstrichene_Zeit > Soundzeit Then
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes this form, the menu and, in board-game mode, Spielbrett, then shows Menue_Prisma
    ''' again.
    ''' </summary>
    Private Sub Noch_im_Rennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noch_im_Rennen.Click
        Me.Close()
        Menue_Prisma.Close()
        If Brettspiel Then Spielbrett.Close()
        Menue_Prisma.Show()
    End Sub

    ''' <summary>
    ''' Loads two pictures for each active player: the plain name goes into Spielfiguren(SZ) and the
    ''' underscore-prefixed name into Spielfiguren(SZ + 3). Without Eigene_Wahl the name comes from
    ''' Spielerliste(SZ, 0); with it, Spielerliste(SZ, 1) = "m" picks m_SZ and anything else picks
    ''' w_SZ. For example, player 2 with "m" loads m_2.jpg and _m_2.jpg.
    ''' </summary>
    Sub Spielfiguren_laden()
        For SZ As Short = 1 To AZ_Spieler
            Dim Bildname As String
            Select Case SZ
                Case 1
                    If Eigene_Wahl = False Then
                        Bildname = Spielerliste(1, 0)
                    Else
                        If Spielerliste(1, 1) = "m" Then
                            Bildname = "m_1"
                        Else
                            Bildname = "w_1"
                        End If
                    End If
                    Spielfiguren(1) = Bitmap.FromFile(Pfad & "/Bilder/" & Bildname & ".jpg")
                    Spielfiguren(4) = (Bitmap.FromFile(Pfad & "/Bilder/_" & Bildname & ".jpg"))
                Case 2
                    If Eigene_Wahl = False Then
                        Bildname = Spielerliste(2, 0)
                    Else
                        If Spielerliste(2, 1) = "m" Then
                            Bildname = "m_2"
                        Else
                            Bildname = "w_2"
                        End If
                    End If
                    Spielfiguren(2) = Bitmap.FromFile(Pfad & "/Bilder/" & Bildname & ".jpg")
                    Spielfiguren(5) = (Bitmap.FromFile(Pfad & "/Bilder/_" & Bildname & ".jpg"))
                Case 3
                    If Eigene_Wahl = False Then
                        Bildname = Spielerliste(3, 0)
                    Else
                        If Spielerliste(3, 1) = "m" Then
                            Bildname = "m_3"
                        Else
                            Bildname = "w_3"
                        End If
                    End If
                    Spielfiguren(3) = Bitmap.FromFile(Pfad & "/Bilder/" & Bildname & ".jpg")
                    Spielfiguren(6) = (Bitmap.FromFile(Pfad & "/Bilder/_" & Bildname & ".jpg"))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Sets Hilfekennung to 20 in worksheet mode, to 21 once bn_Auswertung is visible and to 22
    ''' otherwise, then calls Auswaehlen after showing the help form.
    ''' </summary>
    Private Sub bn_Programmhilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Programmhilfe.Click
        If Arbeitsblatt_drucken Then
            Lernspielhilfe.Hilfekennung = 20
        Else
            If bn_Auswertung.Visible Then
                Lernspielhilfe.Hilfekennung = 21
            Else
                Lernspielhilfe.Hilfekennung = 22
            End If
        End If
        Lernspielhilfe.Show()
        Auswaehlen()
    End Sub

    ''' <summary>
    ''' Disables the three task buttons and shows the gb_Ende confirmation box, which
    ''' bn_Schluss_Click then resolves.
    ''' </summary>
    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        bn_Loesung.Enabled = False
        bn_Hilfe.Enabled = False
        bn_Naechste_A.Enabled = False
        gb_Ende.Visible = True
        bn_Schluss.Select()
    End Sub

    Private Sub bn_Schluss_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Schluss.Click
        gb_Ende.Visible = False
        ' Any answer other than rb_ja resumes play by re-enabling the three buttons bn_Ende
        ' disabled; a yes resets the choice to nein so the box starts there next time, then closes
        ' the board and this form and shows the menu.
        If rb_ja.Checked = False Then
            bn_Loesung.Enabled = True
            bn_Hilfe.Enabled = True
            bn_Naechste_A.Enabled = True
            Auswaehlen()
        Else
            rb_ja.Checked = False
            rb_nein.Checked = True
            If Brettspiel Then Spielbrett.Close()
            Me.Close()
            Menue_Prisma.Show()
        End If
    End Sub

End Class
