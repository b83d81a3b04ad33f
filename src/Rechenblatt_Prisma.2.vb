' Sets up a prism worksheet form. On load, it copies the choices made in Menue_Prisma into this
' form's own fields: pi precision, task pictures, prompts, sounds, players, time limit, board-game
' mode, printing and music. It then resets the per-player state and the score totals on
' Form_Start, and only after all of that calls Aufgaben_Stellen to pose the first task. The task
' count and the visibility of help and the time display depend on the copied flags, so the copying
' must come before those decisions. Spielende_feststellen reports the game as over once the
' Spieler entries of all active players sum to zero.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Pfad = Form_Start.Pfad
        Kommentare_laden()

        Zufallswahl = Menue_Prisma.Zufallswahl
        pi = Menue_Prisma.pi
        Kennung_pi = Menue_Prisma.Kennung_pi
        Punktezahl = 5

        ' Pi übergeben
        Select Case Kennung_pi
            ' Only the values 1 to 3 set the label, and any other Kennung_pi leaves its text
            ' unchanged.
            Case 1
                lb_pi.Text = "p = 3"
            Case 2
                lb_pi.Text = "p = 3,14"
            Case 3
                lb_pi.Text = "p = 3,141..."
        End Select

        ' Auswahl übergeben
        Dim i, j, k, z As Short

        ' Copies slots 1 to 10 only, so index 0 of these arrays is not taken from the menu.
        For i = 1 To 10                             ' 10 Aufgabenbilder           
            Bilder(i) = Menue_Prisma.Bilder(i)          ' Bilder und Aufforderungen werden von vorne eingelesen
            Aufforderungen(i) = Menue_Prisma.Aufforderungen(i)
            Sound_und_Laenge(i, 0) = Menue_Prisma.Sound_und_Laenge(i, 0)
            Sound_und_Laenge(i, 1) = Menue_Prisma.Sound_und_Laenge(i, 1)
        Next

        ' Auswahl(0) is later stored in Ende, which bounds the random pick of Figur.
        Auswahl(0) = Menue_Prisma.Auswahl(0)
        ' Auswahl  
        For i = 1 To 3
            Auswahl(i) = Menue_Prisma.Auswahl(i)
        Next

        ' All three player slots are reset, even when fewer players take part.
        For z = 1 To 3
            Spielerliste(z, 0) = Menue_Prisma.Spielerliste(z, 0)
            Spielerliste(z, 1) = Menue_Prisma.Spielerliste(z, 1)
            geloest(z) = 0
            bearbeitet(z) = 0
            Anweisungen(z) = ""

            Form_Start.Gesamtpunktzahl(z) = 0
            Form_Start.Punkte(z) = 0

            For k = 1 To 100
                Druck(z, k) = ""
            Next
        Next


        Eigene_Wahl = Menue_Prisma.Eigene_Wahl
        Brettspiel = Menue_Prisma.Brettspiel
        Schwierigkeitsgrad = Menue_Prisma.Schwierigkeitsgrad
        Spielerzahl = Menue_Prisma.Spielerzahl
        AZ_Spieler = Menue_Prisma.AZ_Spieler
        Anzahl_Aufgaben = Menue_Prisma.Anzahl_Aufgaben
        Arbeitsblatt_drucken = Menue_Prisma.Arbeitsblatt_drucken
        geloest_Brettspiel = 0

        ' Printing a worksheet and writing tasks to the file are mutually exclusive.
        If Arbeitsblatt_drucken = True Then
            Aufgabe_in_die_Datei = False
        Else : Aufgabe_in_die_Datei = True
        End If

        Zeitgrenze = Menue_Prisma.Zeitgrenze
        Zeit = Menue_Prisma.Zeit

        If Zeitgrenze = True Then
            bn_Hilfe.Visible = False
        Else : bn_Hilfe.Visible = True
        End If

        Aufgaben_wiederholen = Menue_Prisma.Aufgaben_wiederholen
        Musik = Menue_Prisma.Musik

        If Musik = True Then
            bn_Sprache.Text = "Sprache aus"
        Else : bn_Sprache.Text = "Sprache ein"
        End If

        'ENDE festlegen
        Ende = Auswahl(0)
        Spielfiguren_laden()
        pb_Anzeige_Sp.Image = Spielfiguren(4) 'Alle Vorbelegungen

        lb_Prof1.Text = ""
        lb_Prof2.Text = ""
        lb_Prof3.Text = ""
        lb_Prof1.Visible = True
        lb_Prof2.Visible = True
        lb_Prof3.Visible = True

        ' Each active player gets a nonzero Spieler entry, so Spielende_feststellen does not
        ' report the end at the start; only player 1 is highlighted yellow.
        For j = 1 To AZ_Spieler
            Spieler(j) = j
            Select Case j
                Case 1
                    lb_Prof1.Text = Spielerliste(j, 0)
                    lb_Prof1.ForeColor = Color.Yellow
                Case 2
                    lb_Prof2.Text = Spielerliste(j, 0)
                Case 3
                    lb_Prof3.Text = Spielerliste(j, 0)
            End Select
        Next

        Bildzaehler = 1
        A_Zaehler = 1

        If Not Brettspiel Then                          ' Standardmodus
            S_Zaehler = 1
        End If

        BWNr = 1
        Zeit_zu_Ende = 1

        ' Zeit is in minutes and is converted to milliseconds, so 5 gives 300000 per player. The
        ' task count is raised to 10000 so that the time limit ends the round.
        If Zeitgrenze Then
            For i = 1 To AZ_Spieler
                Zeit_pro_Spieler(i) = Zeit * 60000
            Next
            Anzahl_Aufgaben = 10000
            lb_Zeitanzeige.Visible = True
            bn_Hilfe.Visible = False
        Else
            ' In board-game mode, one task is posed and help is hidden; otherwise the menu's task
            ' count is kept.
            If Brettspiel Then
                Anzahl_Aufgaben = 1
                bn_Hilfe.Visible = False
            Else
                Anzahl_Aufgaben = Menue_Prisma.Anzahl_Aufgaben
            End If
            lb_Zeitanzeige.Visible = False
            bn_Hilfe.Visible = Not Brettspiel
        End If

        Figur = RND.Next(0, Ende)
        Aufgaben_Stellen()

    End Sub


    Public Function Spielende_feststellen()

        Dim Summe_Spieler As Short = 0
        Dim Spielende_f As Boolean = False

        ' For example, with two players whose entries are 1 and 0 the sum is 1 and play goes on,
        ' while 0 and 0 end it; with AZ_Spieler at 0 the sum stays 0 and the result is True.
        For iSpieler As Short = 1 To AZ_Spieler
            Summe_Spieler = Summe_Spieler + Spieler(iSpieler)
        Next iSpieler

        If Summe_Spieler = 0 Then Spielende_f = True
        Return Spielende_f

    End Function


End Class
