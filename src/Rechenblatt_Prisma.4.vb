' Builds the printable solution text for a prism task, moves the form to the next task or player,
' handles a player running out of time, and hands control back to the board game. The procedures
' share the form's state: S_Zaehler selects the player, A_Zaehler the task, and Auswahl(Figur) the
' base shape. Together these pick the Druck cell to fill and the input fields to use. In
' board-game mode the task counter advances and the player stays the same. Otherwise the player
' counter advances. Aufgabenstellung generates a task for the chosen shape and adds its points to
' the player's total.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    '--------allgemeine Variable

    '--------allgemeine Subs
    Public Sub Loesung_in_Druckvorlage(ByVal Wertung As String)
        ' If A_Zaehler is past the upper bound of Druck's second dimension, nothing is written, so
        ' the indexing below cannot go out of range.
        If A_Zaehler > UBound(Druck, 2) Then Exit Sub

        ' With "OK", every solution is written. Otherwise the result depends on
        ' Arbeitsblatt_drucken. Only the circle shape has a field 0.
        If Wertung = "OK" Then
            If Auswahl(Figur) = "Kreis" Then
                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung0.Text & " " & Loesungstext(0) & " " & lb_B0.Text & ";  "
            End If
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung1.Text & " " & Loesungstext(1) & " " & lb_B1.Text & ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung2.Text & " " & Loesungstext(2) & " " & lb_B2.Text & ";  "
            ' ChrW(13) followed by 18 spaces starts an indented second line after field 3.
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung3.Text & " " & Loesungstext(3) & " " & lb_B3.Text & ";  " & ChrW(13) & "                  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung4.Text & " " & Loesungstext(4) & " " & lb_B4.Text & ";  "
            Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung5.Text & " " & Loesungstext(5) & " " & lb_B5.Text & ""
        Else
            ' In this branch an answer is printed only if the typed text equals the solution
            ' string exactly. This is a plain string comparison, so "3,5" and "3,50" do not match.
            ' Any other input prints a blank.
            If Arbeitsblatt_drucken = False Then
                If Auswahl(Figur) = "Kreis" Then
                    If tb_Eingabe0.Text = Loesungstext(0) Then
                        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung0.Text & " " & Loesungstext(0) & " " & lb_B0.Text & ";  "
                    Else
                        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung0.Text & " ________ " & lb_B0.Text & ";  "
                    End If
                End If
                If tb_Eingabe1.Text = Loesungstext(1) Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung1.Text & " " & Loesungstext(1) & " " & lb_B1.Text & ";  "
                Else
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung1.Text & " ________ " & lb_B1.Text & ";  "
                End If
                If tb_Eingabe2.Text = Loesungstext(2) Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung2.Text & " " & Loesungstext(2) & " " & lb_B2.Text & ";  "
                Else
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung2.Text & " ________ " & lb_B2.Text & ";  "
                End If
                If tb_Eingabe3.Text = Loesungstext(3) Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung3.Text & " " & Loesungstext(3) & " " & lb_B3.Text & ";  " & ChrW(13) & "                  "
                Else
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung3.Text & " ________ " & lb_B3.Text & ";  " & ChrW(13) & "                  "
                End If
                If tb_Eingabe4.Text = Loesungstext(4) Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung4.Text & " " & Loesungstext(4) & " " & lb_B4.Text & ";  "
                Else
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung4.Text & " ________ " & lb_B4.Text & ";  "
                End If
                If tb_Eingabe5.Text = Loesungstext(5) Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung5.Text & " " & Loesungstext(5) & " " & lb_B5.Text & ""
                Else
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung5.Text & " ________ " & lb_B5.Text & ""
                End If
            Else
                If Auswahl(Figur) = "Kreis" Then
                    Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung0.Text & " ________ " & lb_B0.Text & ";  "
                End If

                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung1.Text & " ________ " & lb_B1.Text & ";  "
                ' The blank worksheet breaks the line after field 2 with two carriage returns, not
                ' after field 3 as in the other branches.
                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung2.Text & " ________ " & lb_B2.Text & ";  " & ChrW(13) & "" & ChrW(13) & "                  "
                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung3.Text & " ________ " & lb_B3.Text & ";  "
                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung4.Text & " ________ " & lb_B4.Text & ";  "
                Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & lb_Loesung5.Text & " ________ " & lb_B5.Text & ""
            End If
        End If
        ' Each call ends its entry with a carriage return, so repeated calls on the same cell stay
        ' on separate lines.
        Druck(S_Zaehler, A_Zaehler) = Druck(S_Zaehler, A_Zaehler) & ChrW(13)

    End Sub

    Private Sub bn_Naechste_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Naechste_A.Click

        Sprechen_abbrechen()
        Eingabefelder_loeschen()
        bn_Naechste_A.Visible = False
        If Zeitgrenze = True Then
            Dim Differenz As Integer
            ' Zeit_pro_Spieler is divided by 1000 and rounded through Int(x + 0.5). For example,
            ' 1499 gives Int(1.999) = 1, while 499 gives Int(0.999) = 0, which counts as time
            ' over.
            Differenz = CInt(Int(Zeit_pro_Spieler(S_Zaehler) / 1000 + 0.5))
            If Differenz <= 0 Then
                ' The handler exits before either counter changes, so no new task is set. Play
                ' continues through bn_Naechster_Spieler.
                Zeit_vorbei()
                Spielermarke_weg()
                lb_Eingabe.Text = "Bitte auf 'Weiter' klicken"
                bn_Naechster_Spieler.Visible = True
                bn_Naechster_Spieler.Select()
                Exit Sub
            End If
        End If
        If Auswahl(Figur) = "Kreis" Then
            tb_Eingabe0.Text = ""
            tb_Eingabe0.Select()
        Else
            tb_Eingabe1.Text = ""
            tb_Eingabe1.Select()
        End If
        bn_Loesung.Visible = True
        ' Outside the board game the next player gets a turn. In the board game the same player
        ' gets the next task.
        If Brettspiel = False Then
            S_Zaehler = S_Zaehler + 1S
        Else
            A_Zaehler = A_Zaehler + 1S
        End If
        Aufgaben_Stellen()

    End Sub
    ''' <summary>
    ''' Sets the current player's remaining time and Spieler entry to zero and shows the time-over
    ''' prompt, Aufforderungen(7).
    ''' </summary>
    Private Sub Zeit_vorbei()
        StopUhr.Reset()
        lb_Aufforderung.Text = Anrede & Spielerliste(S_Zaehler, 0) & Aufforderungen(7)
        Zeit_pro_Spieler(S_Zaehler) = 0
        Spieler(S_Zaehler) = 0
        bn_Naechste_A.Visible = False
    End Sub

    Sub Brettspiel_starten()

        Dim Aufgabe_richtig As Boolean = False

        ' The round counts as correct only when the number of solved tasks equals Anzahl_Aufgaben
        ' exactly.
        If geloest_Brettspiel = Anzahl_Aufgaben Then Aufgabe_richtig = True

        ' Adds the three per-round counters into geloest_save and clears them for the next round.
        For Z As Short = 1 To 3
            geloest_save(Z) = geloest_save(Z) + geloest(Z)
            geloest(Z) = 0
        Next

        ' The result is stored on Spielbrett before either Spielbrett method below is called.
        Spielbrett.Aufgabe_richtig = Aufgabe_richtig
        ' And, unlike AndAlso, evaluates both operands. Any other state leads to
        ' Fragen_beantwortet.
        If Spielbrett.Ereignis_gewesen And Spielbrett.Aufgabe = "4" Then 'Zurück würfeln
            Spielbrett.vor_oder_zurueck()

        Else 'Fragenkarte
            Spielbrett.Fragen_beantwortet()
        End If
        ' The counter is reset so the next round starts from zero.
        geloest_Brettspiel = 0
        Me.Hide()
        Spielbrett.Show()
    End Sub

    Sub Spielermarke_weg()
        ' The index is shifted by one, so S_Zaehler = 1 clears lb_Prof1. A shifted value of 3
        ' clears nothing, and values outside 0 to 3 match no case.
        Select Case S_Zaehler - 1S
            Case 0
                lb_Prof1.Text = ""
            Case 1
                lb_Prof2.Text = ""
            Case 2
                lb_Prof3.Text = ""
            Case 3
        End Select
    End Sub

    Sub Aufgabenstellung()

        ' Any other shape generates no task, but the points below are still added.
        Select Case Auswahl(Figur)
            Case "Rechteck"
                Aufgabe_Rechteck()
            Case "Dreieck"
                Aufgabe_Dreieck()
            Case "Kreis"
                Aufgabe_Kreis()
        End Select
        If Zeitgrenze = True Then
            ' With a time limit, points are added only up to moegl_Aufgaben_Minute * Zeit tasks.
            ' For example, 5 * 3 = 15, so task 16 earns nothing.
            If A_Zaehler <= Menue_Prisma.moegl_Aufgaben_Minute * Zeit Then
                Form_Start.Gesamtpunktzahl(S_Zaehler) += (Punktezahl * Durchlaeufe)
            End If
        Else
            Form_Start.Gesamtpunktzahl(S_Zaehler) += (Punktezahl * Durchlaeufe)
        End If
    End Sub

End Class
