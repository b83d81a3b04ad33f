Public Class Spielbrett
    ' Set by the exercise sheet at the end of a turn: True when every task of the turn was solved.
    Friend Aufgabe_richtig As Boolean
    ' Read by the sheet at the end of a turn: an event field with Aufgabe = "4" (zurück würfeln)
    ' makes it call vor_oder_zurueck, anything else Fragen_beantwortet.
    Friend Ereignis_gewesen As Boolean
    Friend Aufgabe As String = ""
    ''' <summary>
    ''' Field 0 is the start and field 35 the goal; every 7th field in between is an event field.
    ''' The fields run in rows of 6 from the bottom left, each row the other way round.
    ''' </summary>
    Const Anzahl_Felder As Short = 35
    Const Feldgroesse As Short = 80
    Dim Kennung As Short
    Dim AZ_Spieler As Integer
    Dim Spielerliste(3, 1) As String
    Dim Figuren(6) As Image
    Dim Position(3) As Short
    Dim S_Zaehler As Short
    Dim Fragen(3) As Short
    Dim Wurf As Short
    Dim Rechenblatt_gestartet As Boolean
    Dim RND As New Random(Now.Millisecond)

    Private Sub Spielbrett_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Players and their pictures come from the menu of the trainer chosen on the start form.
        ' The first task is posed only on a click on 'Aufgabe'.
        Kennung = Form_Start.Kennung
        Select Case Kennung
            Case 1
                Spieler_uebernehmen(Menue_Einheiten.AZ_Spieler, Menue_Einheiten.Spielerliste, Menue_Einheiten.Spielfiguren)
            Case 4
                Spieler_uebernehmen(Menue_Prisma.AZ_Spieler, Menue_Prisma.Spielerliste, Menue_Prisma.Spielfiguren)
            Case 5
                Spieler_uebernehmen(Menue_PK.AZ_Spieler, Menue_PK.Spielerliste, Menue_PK.Spielfiguren)
            Case 6
                Spieler_uebernehmen(Menue_MDV.AZ_Spieler, Menue_MDV.Spielerliste, Menue_MDV.Spielfiguren)
        End Select
        S_Zaehler = 1
        Anzeigen(Spielerliste(S_Zaehler, 0) & ", klicke auf 'Aufgabe'!")
    End Sub

    ''' <summary>
    ''' The board game has 2 or 3 players; the sheets hold no more. Slots 1 to 3 of the pictures
    ''' are the tokens, slots 4 to 6 the pictures of the current player.
    ''' </summary>
    Private Sub Spieler_uebernehmen(ByVal Anzahl As Integer, ByVal Liste(,) As String, ByVal Bilder() As Bitmap)
        AZ_Spieler = Anzahl
        For i As Short = 1 To 3
            Spielerliste(i, 0) = Liste(i, 0) : Spielerliste(i, 1) = Liste(i, 1)
            Figuren(i) = Bilder(i) : Figuren(i + 3) = Bilder(i + 3)
        Next
        pb_Figur_1.Image = Figuren(1) : pb_Figur_2.Image = Figuren(2) : pb_Figur_3.Image = Figuren(3)
        pb_Figur_3.Visible = AZ_Spieler = 3
    End Sub

    Private Sub bn_Aufgabe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Aufgabe.Click
        ' The sheet poses one task for the current player. Its first Show runs its Load, which
        ' poses the task; later turns set its task counter to the player's next task number, so
        ' the task goes into that player's own Druck entry with its own number. The turn still
        ' holds this one task: the tasks before it count as done for the sheet's check whether
        ' every task of the turn was solved. The player's solved tasks so far are moved from
        ' geloest_save into the sheet's geloest, which its label shows and the turn's end adds back.
        ' At the end of the turn the sheet calls Fragen_beantwortet or vor_oder_zurueck, hides
        ' itself and shows the board again.
        Select Case Kennung
            Case 1
                With Rechenblatt_Einheiten
                    .S_Zaehler = S_Zaehler
                    If Rechenblatt_gestartet Then .A_Zaehler = Fragen(S_Zaehler) + 1 : .Anzahl_Aufgaben = .A_Zaehler : .geloest_Brettspiel = Fragen(S_Zaehler) : .geloest(S_Zaehler) = .geloest_save(S_Zaehler) : .geloest_save(S_Zaehler) = 0 : .Aufgaben_Stellen()
                    .Show()
                End With
            Case 4
                With Rechenblatt_Prisma
                    .S_Zaehler = S_Zaehler
                    If Rechenblatt_gestartet Then .A_Zaehler = Fragen(S_Zaehler) + 1 : .Anzahl_Aufgaben = .A_Zaehler : .geloest_Brettspiel = Fragen(S_Zaehler) : .geloest(S_Zaehler) = .geloest_save(S_Zaehler) : .geloest_save(S_Zaehler) = 0 : .Aufgaben_Stellen()
                    .Show()
                End With
            Case 5
                With Rechenblatt_PK
                    .S_Zaehler = S_Zaehler
                    If Rechenblatt_gestartet Then .A_Zaehler = Fragen(S_Zaehler) + 1 : .Anzahl_Aufgaben = .A_Zaehler : .geloest_Brettspiel = Fragen(S_Zaehler) : .geloest(S_Zaehler) = .geloest_save(S_Zaehler) : .geloest_save(S_Zaehler) = 0 : .Aufgaben_Stellen()
                    .Show()
                End With
            Case 6
                With Rechenblatt_MDV
                    .S_Zaehler = S_Zaehler
                    If Rechenblatt_gestartet Then .A_Zaehler = Fragen(S_Zaehler) + 1 : .Anzahl_Aufgaben = .A_Zaehler : .geloest_Brettspiel = Fragen(S_Zaehler) : .geloest(S_Zaehler) = .geloest_save(S_Zaehler) : .geloest_save(S_Zaehler) = 0 : .Aufgaben_Stellen()
                    .Show()
                End With
        End Select
        Fragen(S_Zaehler) += 1
        Rechenblatt_gestartet = True
        bn_Aufgabe.Enabled = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Called by the sheet at the end of a normal turn, while the board is hidden; only state and
    ''' display change here. A right answer lets the player roll, a wrong one passes the turn.
    ''' </summary>
    Public Sub Fragen_beantwortet()
        If Aufgabe_richtig Then
            bn_Wuerfeln.Enabled = True
            Anzeigen("Richtig, " & Spielerliste(S_Zaehler, 0) & "! Klicke auf 'Würfeln'!")
        Else
            Naechster_Spieler(Spielerliste(S_Zaehler, 0) & " hat die Aufgabe nicht gelöst.")
        End If
    End Sub

    Private Sub bn_Wuerfeln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Wuerfeln.Click
        Wurf = RND.Next(1, 7)
        lb_Wuerfel.Text = Wurf
        bn_Wuerfeln.Enabled = False
        If Ziehen(Wurf) Then Exit Sub
        If Position(S_Zaehler) Mod 7 = 0 Then
            ' On an event field the same player solves a task: the sheet then calls
            ' vor_oder_zurueck instead of Fragen_beantwortet.
            Ereignis_gewesen = True : Aufgabe = "4"
            bn_Aufgabe.Enabled = True
            Anzeigen(Spielerliste(S_Zaehler, 0) & ", Ereignisfeld! Klicke auf 'Aufgabe': richtig gelöst geht es vorwärts, falsch zurück.")
        Else
            Naechster_Spieler(Spielerliste(S_Zaehler, 0) & " würfelt eine " & Wurf & " und zieht vor.")
        End If
    End Sub

    ''' <summary>
    ''' Called by the sheet at the end of an event-field task, while the board is hidden. A new
    ''' roll moves the player forward after a right answer and back after a wrong one.
    ''' </summary>
    Public Sub vor_oder_zurueck()
        Wurf = RND.Next(1, 7)
        lb_Wuerfel.Text = Wurf
        Ereignis_gewesen = False : Aufgabe = ""
        If Aufgabe_richtig Then
            If Ziehen(Wurf) Then Exit Sub
            Naechster_Spieler(Spielerliste(S_Zaehler, 0) & " würfelt eine " & Wurf & " und darf vor.")
        Else
            Ziehen(-Wurf)
            Naechster_Spieler(Spielerliste(S_Zaehler, 0) & " würfelt eine " & Wurf & " und muss zurück.")
        End If
    End Sub

    ''' <summary>
    ''' Moves the current player, not below the start and not past the goal. Returns True when the
    ''' goal is reached: the game is then over and only 'Auswertung' is left.
    ''' </summary>
    Private Function Ziehen(ByVal Felder As Short) As Boolean
        Position(S_Zaehler) = Math.Max(0, Math.Min(Anzahl_Felder, Position(S_Zaehler) + Felder))
        If Position(S_Zaehler) < Anzahl_Felder Then Return False
        bn_Aufgabe.Enabled = False : bn_Wuerfeln.Enabled = False : bn_Auswertung.Visible = True
        Anzeigen(Spielerliste(S_Zaehler, 0) & " hat das Ziel erreicht und gewinnt! Klicke auf 'Auswertung'!")
        Return True
    End Function

    Private Sub Naechster_Spieler(ByVal Meldung As String)
        S_Zaehler = S_Zaehler Mod AZ_Spieler + 1
        bn_Wuerfeln.Enabled = False : bn_Aufgabe.Enabled = True
        Anzeigen(Meldung & vbCrLf & Spielerliste(S_Zaehler, 0) & ", klicke auf 'Aufgabe'!")
    End Sub

    Private Sub Anzeigen(ByVal Meldung As String)
        pb_Anzeige_Sp.Image = Figuren(3 + S_Zaehler)
        lb_Spielstand.Text = ""
        For i As Short = 1 To AZ_Spieler
            Figur_setzen(i)
            lb_Spielstand.Text &= Spielerliste(i, 0) & ": Feld " & Position(i) & vbCrLf
        Next
        lb_Anzeige.Text = Meldung
    End Sub

    Private Sub Figur_setzen(ByVal Spieler As Short)
        Dim Ecke As Point = Feldecke(Position(Spieler))
        Select Case Spieler
            Case 1
                pb_Figur_1.Location = New Point(Ecke.X + 2, Ecke.Y + 24)
            Case 2
                pb_Figur_2.Location = New Point(Ecke.X + 44, Ecke.Y + 24)
            Case 3
                pb_Figur_3.Location = New Point(Ecke.X + 23, Ecke.Y + 44)
        End Select
    End Sub

    Private Function Feldecke(ByVal Feld As Short) As Point
        Dim Reihe As Integer = Feld \ 6, Spalte As Integer = Feld Mod 6
        If Reihe Mod 2 = 1 Then Spalte = 5 - Spalte
        Return New Point(Spalte * Feldgroesse, (5 - Reihe) * Feldgroesse)
    End Function

    Private Sub pb_Brett_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pb_Brett.Paint
        For Feld As Short = 0 To Anzahl_Felder
            Dim Rahmen As New Rectangle(Feldecke(Feld), New Size(Feldgroesse, Feldgroesse))
            Dim Farbe As Brush = If(Feld Mod 2 = 0, Brushes.LightYellow, Brushes.LightSkyBlue)
            Dim Beschriftung As String = Feld
            If Feld Mod 7 = 0 Then Farbe = Brushes.Orange : Beschriftung = Feld & " Ereignis"
            If Feld = 0 Then Farbe = Brushes.LightGreen : Beschriftung = "Start"
            If Feld = Anzahl_Felder Then Farbe = Brushes.Gold : Beschriftung = "Ziel"
            e.Graphics.FillRectangle(Farbe, Rahmen)
            e.Graphics.DrawRectangle(Pens.Black, Rahmen)
            e.Graphics.DrawString(Beschriftung, Me.Font, Brushes.Black, Rahmen.X + 3, Rahmen.Y + 3)
        Next
    End Sub

    Private Sub bn_Auswertung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Auswertung.Click
        ' Spiel_vorbei hands the sheet's print lines to the menu, up to the most tasks a player
        ' was set. The solved tasks of all turns (geloest_save) and each player's tasks posed
        ' (as bearbeitet, which the evaluation reads after a board game) are handed on here,
        ' then the sheet opens the evaluation as its own 'Auswertung' button does.
        Dim Aufgabenzahl As Short = 0
        For i As Short = 1 To AZ_Spieler
            Aufgabenzahl = Math.Max(Aufgabenzahl, Fragen(i))
            ' Einheiten and MDV give 5 points a task but set the total for one task only.
            If Kennung = 1 Or Kennung = 6 Then Form_Start.Gesamtpunktzahl(i) = 5 * Fragen(i)
        Next
        Select Case Kennung
            Case 1
                Rechenblatt_Einheiten.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_Einheiten.Spiel_vorbei()
                Geloeste_uebergeben(Menue_Einheiten.geloest, Rechenblatt_Einheiten.geloest_save, Menue_Einheiten.bearbeitet)
                Menue_Einheiten.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_Einheiten.Zur_Auswertung()
            Case 4
                Rechenblatt_Prisma.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_Prisma.Spiel_vorbei()
                Geloeste_uebergeben(Menue_Prisma.geloest, Rechenblatt_Prisma.geloest_save, Menue_Prisma.bearbeitet)
                Menue_Prisma.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_Prisma.Zur_Auswertung()
            Case 5
                Rechenblatt_PK.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_PK.Spiel_vorbei()
                Geloeste_uebergeben(Menue_PK.geloest, Rechenblatt_PK.geloest_save, Menue_PK.bearbeitet)
                Menue_PK.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_PK.Zur_Auswertung()
            Case 6
                Rechenblatt_MDV.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_MDV.Spiel_vorbei()
                Geloeste_uebergeben(Menue_MDV.geloest, Rechenblatt_MDV.geloest_save, Menue_MDV.bearbeitet)
                Menue_MDV.Anzahl_Aufgaben = Aufgabenzahl
                Rechenblatt_MDV.Zur_Auswertung()
        End Select
        Me.Close()
    End Sub

    Private Sub Geloeste_uebergeben(ByVal geloest() As Short, ByVal geloest_save() As Short, ByVal bearbeitet() As Short)
        For i As Short = 1 To AZ_Spieler
            geloest(i) = geloest_save(i) : bearbeitet(i) = Fragen(i)
        Next
    End Sub

    Private Sub bn_Programmhilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Programmhilfe.Click
        Lernspielhilfe.Hilfekennung = 4
        Lernspielhilfe.Show()
    End Sub

    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        ' Like the sheets' 'Beenden': sheet and board are closed and the menu is shown again.
        Select Case Kennung
            Case 1
                Rechenblatt_Einheiten.Close()
                Me.Close()
                Menue_Einheiten.Show()
            Case 4
                Rechenblatt_Prisma.Close()
                Me.Close()
                Menue_Prisma.Show()
            Case 5
                Rechenblatt_PK.Close()
                Me.Close()
                Menue_PK.Show()
            Case 6
                Rechenblatt_MDV.Close()
                Me.Close()
                Menue_MDV.Show()
        End Select
    End Sub
End Class
