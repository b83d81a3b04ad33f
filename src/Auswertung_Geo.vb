' Shows each player's result after a geometry exercise round, or, in worksheet mode, lets the user
' give the sheet a title and then preview, print and save the tasks and their solutions. On load,
' Anfangswerte copies settings, per-player counts, the player list and the prepared task lines in
' Druck from the menu form that Kennung selects, and builds the topic text. Auswertung_anzeigen
' then writes the sentence, grade and sound for the player at S_Zaehler. Weiter moves on to the
' next player, and Beenden or Spielen leave the form, with a praise screen first when PS is above
' 93. Printing and text export read row S_Zaehler of Druck; the solution variants set S_Zaehler to
' 2 for the run. Druckzeile and Seitenzahl carry a print job from one page to the next.
Imports System.Drawing.Printing
Public Class Auswertung_Geo

    ''' <summary>
    ''' Selects the topic. Anfangswerte, Beenden, Spielen and PrintPage handle the values 1, 4, 5
    ''' and 6. Datei_sichern also accepts 2 to 7.
    ''' </summary>
    Dim Kennung As Short

    ''' <summary>
    ''' Index 0 holds the number of chosen parts as text. Indices 1 up to that number hold the part
    ''' names, copied from the menu by Aufgabenbereiche.
    ''' </summary>
    Dim Auswahl_Umrechnung(5) As String
    ''' <summary>
    ''' Lines produced by the latest Text_in_Array call, stored at indices 1 to 20. Index 0 is never
    ''' used.
    ''' </summary>
    Dim DruckText(20) As String
    Dim Quadrat_anzeigen As Boolean
    ''' <summary>
    ''' Ende receives the part count from Aufgabenbereiche and bounds the loops in
    ''' TeilaufgabenKette.
    ''' </summary>
    Dim Anfang, Ende As Double

    Dim Auswahl_Prisma(3) As String
    ''' <summary>
    ''' One-based index of the player being shown. It also picks the row of Druck, bearbeitet,
    ''' geloest and the points. The solution routines set it to 2 while they run.
    ''' </summary>
    Dim S_Zaehler As Short
    Dim Drucktitel As String
    Dim AZ_Spieler As Integer
    Dim Auswahl_PK(3) As String
    ''' <summary>
    ''' Column 0 holds the player's name. Column 1 decides the greeting: "m" gives the masculine
    ''' form, and any other value gives the feminine one. Rows 1 to AZ_Spieler are filled.
    ''' </summary>
    Dim Spielerliste(6, 1) As String
    ''' <summary>
    ''' Minimum number of tasks for a grade when there is no time limit. Anfangswerte sets it to 10
    ''' for unit conversion and 5 for the other topics.
    ''' </summary>
    Dim Anzahl_Aufgaben, Wertungsgrenze As Short
    Dim Zeitgrenze As Boolean
    Dim Brettspiel As Boolean
    Dim Auswahl_Dichte(5) As String
    Dim Zeit As Long
    Dim Auswahl_Trigo(5) As String
    Dim Schwierigkeitsgrad As Boolean
    Dim Uebungsart, Anrede, Einzeluebung As String
    ''' <summary>
    ''' Solved and worked task counts per player, at indices 1 to 3.
    ''' </summary>
    Dim geloest(6), bearbeitet(6) As Short
    Dim Ausdruck As String
    ''' <summary>
    ''' Task text per player row and task column (1 to 100). One entry may hold several lines
    ''' separated by vbCr, which the layouts split with Text_in_Array.
    ''' </summary>
    Dim Druck(5, 100) As String
    Dim Verstrichene_Zeit As Integer
    ''' <summary>
    ''' Measures how long the spoken sound has been playing, so that Timer1 knows when to stop the
    ''' animation.
    ''' </summary>
    Dim StopUhr As New Stopwatch
    ''' <summary>
    ''' Bildzaehler runs from 1 to 8 over the animation frames in Bilder.
    ''' </summary>
    Dim Bildzaehler, Nr, Gemischt As Short
    Dim Pfadname As String
    ''' <summary>
    ''' Seitenzahl survives between PrintPage calls. A value of 1 makes a layout draw the title and
    ''' header block. It is reset to 1 when the last page is done.
    ''' </summary>
    Dim Seitenzahl As Short
    Dim Bildname As String
    ''' <summary>
    ''' Next Druck column to print. Like Seitenzahl, it survives from page to page and is reset to 1
    ''' at the end of a job.
    ''' </summary>
    Dim Druckzeile As Short
    Dim Soundzeit As Integer
    Dim Teilaufgaben As String
    ''' <summary>
    ''' Reached and possible points per player, at indices 1 to 3, copied from Form_Start.
    ''' </summary>
    Dim Gesamtpunktzahl(3), Punkte(3) As Short
    Dim Textaufgaben As Boolean
    ''' <summary>
    ''' Action that is waiting while the praise screen is shown: "weiter", "beenden" or "spielen".
    ''' </summary>
    Dim Wohin As String
    Dim Anz_Zeilen As Short
    Dim Grenze As Double
    Dim Musik As Boolean
    Dim Pfad As String
    Dim bild As Image
    ''' <summary>
    ''' Percentage with one decimal, from Auswertung_anzeigen. It feeds Bewerten, and a value above
    ''' 93 routes the buttons through loben.
    ''' </summary>
    Dim PS As Double
    Dim Arbeitsblatt_drucken As Boolean
    Dim Dateiname, Speicherort As String

    ''' <summary>
    ''' Header of the solution sheet. The solution routines copy it into Ausdruck before printing or
    ''' saving.
    ''' </summary>
    Dim Ausdruck_Lsg As String
    Dim Anzahl_Brueche As Short
    Dim Monatsnamen(12) As String
    ''' <summary>
    ''' Satz_1 is first the topic prefix and later the greeting. Satz_5 keeps a copy of the prefix.
    ''' </summary>
    Dim Satz_1, Satz_5 As String
    ''' <summary>
    ''' Grade messages loaded from Auswertung_1.txt to Auswertung_5.txt, at indices 1 to 5.
    ''' </summary>
    Dim Text_Auswertung(5) As String
    ''' <summary>
    ''' Animation frames at indices 1 to 8, shown in turn by Timer1.
    ''' </summary>
    Dim Bilder(8) As Bitmap

    Dim Zehneruebergang, Aufgaben_schriftlich As Boolean
    Dim Max_Zahlenlaenge, Anzahl_Dez As Short
    Dim EzMz1, EzMz2, EzMz3 As String

    Dim Auswahl_UundA(7) As String
    Dim Auswahl_Pythagoras(5) As String

    ''' <summary>
    ''' The order of calls matters. Pfad must be set before Texte_laden and Bilder_laden build file
    ''' paths from it. Month names must exist before Anfangswerte reaches Auswertung_anzeigen, which
    ''' looks them up.
    ''' </summary>
    Private Sub Auswertung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pfad = Form_Start.Pfad
        Monatsnamen_festlegen()
        Texte_laden()
        Bilder_laden()
        Anfangswerte()
    End Sub


    ''' <summary>
    ''' Copies everything the form needs from Form_Start and from the menu form for Kennung. It then
    ''' either waits for a worksheet title or shows the first player's result at once.
    ''' </summary>
    Sub Anfangswerte()
        Kennung = Form_Start.Kennung
        Seitenzahl = 1
        Bildzaehler = 1
        For i As Short = 1 To 20
            DruckText(i) = ""
        Next
        S_Zaehler = 1
        Teilaufgaben = ""
        ' Aufgabenbereiche fills the Auswahl array for this topic and returns the part count, so
        ' it must run before TeilaufgabenKette, which loops to that count. At least one part must
        ' be chosen for the join to trim its trailing separator.
        Ende = Aufgabenbereiche()
        Teilaufgaben = TeilaufgabenKette()
        ' Points are taken for players 1 to 3, matching the size of Punkte and Gesamtpunktzahl.
        For i As Short = 1 To 3
            Punkte(i) = Form_Start.Punkte(i)
            Gesamtpunktzahl(i) = Form_Start.Gesamtpunktzahl(i)
        Next
        ' Each case copies the same group of settings from its own menu form. Only rows 1 to 3 of
        ' Druck, bearbeitet and geloest are taken, and player rows 1 to AZ_Spieler.
        Select Case Kennung
            Case 1
                Arbeitsblatt_drucken = Menue_Einheiten.Arbeitsblatt_drucken : Musik = Menue_Einheiten.Musik : AZ_Spieler = Menue_Einheiten.AZ_Spieler : Anzahl_Aufgaben = Menue_Einheiten.Anzahl_Aufgaben
                Zeitgrenze = Menue_Einheiten.Zeitgrenze : Zeit = Menue_Einheiten.Zeit : Schwierigkeitsgrad = Menue_Einheiten.Schwierigkeitsgrad
                Anfang = Menue_Einheiten.Anfang : Grenze = Menue_Einheiten.moegl_Aufgaben_Minute
                Brettspiel = Menue_Einheiten.Brettspiel
                Seitenzahl = 1
                For i As Short = 1 To 3
                    bearbeitet(i) = Menue_Einheiten.bearbeitet(i) : geloest(i) = Menue_Einheiten.geloest(i)
                    ' All 100 task columns are copied, whatever the number of tasks, so the print
                    ' loops can read any index up to 100.
                    For j As Short = 1 To 100
                        Druck(i, j) = Menue_Einheiten.Druck(i, j)
                    Next
                Next
                For i As Short = 1 To AZ_Spieler
                    Spielerliste(i, 0) = Menue_Einheiten.Spielerliste(i, 0) : Spielerliste(i, 1) = Menue_Einheiten.Spielerliste(i, 1)
                Next
                Bildzaehler = 1
                Wertungsgrenze = 10
                Druckzeile = 1
                Uebungsart = "Einheiten: " & Teilaufgaben
                ' For a worksheet, Satz_1 is a multi-line header with the topic text wrapped at 75
                ' characters. Otherwise it is a sentence fragment that Satz_2 later embeds through
                ' Satz_5.
                If Arbeitsblatt_drucken Then
                    Satz_1 = "Geometrie/Grundlagen, Einheitenumrechnung" & vbCr _
                    & "  " & vbCr & Text_in_Druckvorlage(Uebungsart, 75) & vbCr
                Else
                    Satz_1 = "Geometrie/Grundlagen, Einheitenumrechnung, "
                End If
            Case 4
                Arbeitsblatt_drucken = Menue_Prisma.Arbeitsblatt_drucken
                Monatsnamen_festlegen()
                Musik = Menue_Prisma.Musik : AZ_Spieler = Menue_Prisma.AZ_Spieler : Anzahl_Aufgaben = Menue_Prisma.Anzahl_Aufgaben
                Zeitgrenze = Menue_Prisma.Zeitgrenze : Zeit = Menue_Prisma.Zeit
                Schwierigkeitsgrad = Menue_Prisma.Schwierigkeitsgrad : Anfang = Menue_Prisma.Anfang : Grenze = Menue_Prisma.moegl_Aufgaben_Minute
                Brettspiel = Menue_Prisma.Brettspiel
                For i As Short = 1 To 3
                    bearbeitet(i) = Menue_Prisma.bearbeitet(i) : geloest(i) = Menue_Prisma.geloest(i)
                    For j As Short = 1 To 100
                        Druck(i, j) = Menue_Prisma.Druck(i, j)
                    Next
                Next
                For i As Short = 1 To AZ_Spieler
                    Spielerliste(i, 0) = Menue_Prisma.Spielerliste(i, 0) : Spielerliste(i, 1) = Menue_Prisma.Spielerliste(i, 1)
                Next
                Seitenzahl = 1
                Bildzaehler = 1 : S_Zaehler = 1
                ' Prism, pyramid/cone and density topics need 5 tasks for a grade, against 10 for
                ' unit conversion.
                Wertungsgrenze = 5
                If Arbeitsblatt_drucken Then
                    Uebungsart = "Geometrische Figuren: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Berechnungen an Prismen" & vbCr & "  " & vbCr & Text_in_Druckvorlage(Uebungsart, 75) & vbCr
                Else
                    Uebungsart = "geometrische Figuren: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Berechnungen an Prismen, "
                End If


            Case 5
                Arbeitsblatt_drucken = Menue_PK.Arbeitsblatt_drucken
                Musik = Menue_PK.Musik
                Seitenzahl = 1
                AZ_Spieler = Menue_PK.AZ_Spieler
                Anzahl_Aufgaben = Menue_PK.Anzahl_Aufgaben
                Zeitgrenze = Menue_PK.Zeitgrenze : Zeit = Menue_PK.Zeit : Schwierigkeitsgrad = Menue_PK.Schwierigkeitsgrad
                Anfang = Menue_PK.Anfang : Grenze = Menue_PK.moegl_Aufgaben_Minute
                Brettspiel = Menue_PK.Brettspiel
                For i As Short = 1 To 3
                    bearbeitet(i) = Menue_PK.bearbeitet(i) : geloest(i) = Menue_PK.geloest(i)
                    For j As Short = 1 To 100
                        Druck(i, j) = Menue_PK.Druck(i, j)
                    Next
                Next
                For i As Short = 1 To AZ_Spieler
                    Spielerliste(i, 0) = Menue_PK.Spielerliste(i, 0) : Spielerliste(i, 1) = Menue_PK.Spielerliste(i, 1)
                Next
                Bildzaehler = 1 : S_Zaehler = 1
                Wertungsgrenze = 5
                If Arbeitsblatt_drucken Then
                    Uebungsart = "Geometrische Figuren: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Berechnungen an Pyramide und Kegel" & vbCr _
                    & "  " & vbCr & Text_in_Druckvorlage(Uebungsart, 75) & vbCr
                Else
                    Uebungsart = "geometrische Figuren: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Berechnungen an Pyramide und Kegel, "
                End If

            Case 6
                Arbeitsblatt_drucken = Menue_MDV.Arbeitsblatt_drucken
                Musik = Menue_MDV.Musik
                Seitenzahl = 1
                AZ_Spieler = Menue_MDV.AZ_Spieler
                Anzahl_Aufgaben = Menue_MDV.Anzahl_Aufgaben
                Zeitgrenze = Menue_MDV.Zeitgrenze
                Zeit = Menue_MDV.Zeit
                Schwierigkeitsgrad = Menue_MDV.Schwierigkeitsgrad
                Grenze = Menue_MDV.moegl_Aufgaben_Minute
                Anfang = Menue_MDV.Anfang
                Brettspiel = Menue_MDV.Brettspiel
                For i As Short = 1 To 3
                    geloest(i) = Menue_MDV.geloest(i) : bearbeitet(i) = Menue_MDV.bearbeitet(i)
                    For j As Short = 1 To 100
                        Druck(i, j) = Menue_MDV.Druck(i, j)
                    Next j
                Next i
                For i As Short = 1 To AZ_Spieler
                    Spielerliste(i, 0) = Menue_MDV.Spielerliste(i, 0) : Spielerliste(i, 1) = Menue_MDV.Spielerliste(i, 1)
                Next
                Bildzaehler = 1 : S_Zaehler = 1
                Wertungsgrenze = 5
                If Arbeitsblatt_drucken Then
                    Uebungsart = "Gesuchte Größen: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Volumen, Dichte und Masse" & vbCr _
                    & "  " & vbCr & Text_in_Druckvorlage(Uebungsart, 75) & vbCr
                Else
                    Uebungsart = "gesuchte Größen: " & Teilaufgaben
                    Satz_1 = "Geometrie/Grundlagen, Volumen, Dichte und Masse, "
                End If

        End Select
        ' Satz_5 keeps the area prefix, because Auswertung_anzeigen replaces Satz_1 by each
        ' player's greeting.
        Satz_5 = Satz_1

        ' In worksheet mode the print menu stays off until a title is entered. AcceptButton lets
        ' the Enter key in the title box press the title button.
        If Arbeitsblatt_drucken Then
            DruckenLoesungenToolStripMenuItem.Enabled = True
            VorschauLoesungenToolStripMenuItem.Enabled = True
            lb_Auswertung.Text = "Der Aufgabentext kann jetzt angeschaut, bzw. ausgedruckt oder als Textdatei gespeichert werden"
            lb_Note.Text = "Viel Spaß bei der Korrektur"
            Menue_deaktivieren()
            gb_Titel_Arbeitsblatt.Visible = True
            tb_Titel_Arbeitsblatt.Text = ""
            tb_Titel_Arbeitsblatt.Select()
            Me.AcceptButton = bn_Titel_Arbeitsblatt
        Else
            DruckenLoesungenToolStripMenuItem.Enabled = False
            VorschauLoesungenToolStripMenuItem.Enabled = False
            Auswertung_anzeigen()
        End If
    End Sub

    ''' <summary>
    ''' Stores the title for the first printed page and the saved file, turns the menu back on and
    ''' builds the print header.
    ''' </summary>
    Private Sub bn_Titel_Arbeitsblatt_Click(sender As System.Object, e As System.EventArgs) Handles bn_Titel_Arbeitsblatt.Click

        Drucktitel = tb_Titel_Arbeitsblatt.Text
        gb_Titel_Arbeitsblatt.Visible = False
        Menue_aktivieren()
        Auswertung_anzeigen()
    End Sub


    ''' <summary>
    ''' Builds the result for the player at S_Zaehler. In worksheet mode it only rebuilds the two
    ''' print headers and takes the file name from Form_Start. Otherwise it writes the sentence,
    ''' grade, sound, file name and Ausdruck. Resetting Druckzeile makes the next print start at the
    ''' first task.
    ''' </summary>
    Public Sub Auswertung_anzeigen()
        Einzeluebung = " "
        Druckzeile = 1
        ' After a board game the players were set different numbers of tasks. Each player's
        ' sentence, grade, printout and file count that player's own tasks, handed on as bearbeitet.
        If Brettspiel Then Anzahl_Aufgaben = bearbeitet(S_Zaehler)
        If Spielerliste(S_Zaehler, 1) = "m" Then
            Anrede = "Lieber "
        Else
            Anrede = "Liebe "
        End If
        If Arbeitsblatt_drucken Then
            ' Taking Dateiname from Form_Start again also removes any "_LSG" suffix added by the
            ' solution export.
            Dateiname = Form_Start.Dateiname

            ' Ausdruck is the header block printed on page 1 above the tasks. Ausdruck_Lsg is the
            ' header for the solution sheet.
            Ausdruck = Satz_1 & vbCr & "Bearbeite bitte folgende Aufgaben:" & vbCr & "  " & vbCr
            Ausdruck_Lsg = Satz_1 & vbCr & "Lösungen:" & vbCr & "  " & vbCr
            VorschauToolStripMenuItem.Select()
        Else


            'Vorbereitungen für die Auswertung:

            Dim Satz_2, Satz_3, Satz_4 As String

            Dim Tag, Uhrzeit, Monat_Zahl As String
            Dim Monat_Name As String
            Dim Ergebnis As String
            Dim Hochkommaposition As Short
            Dim Aufgabe, Aufgabe2 As String

            ' DateString starts with the two-digit month, and the day sits at positions 3 and 4.
            ' TimeString has hours at positions 0 and 1 and minutes at 3 and 4. The file name
            ' therefore reads player, day_month, hour_minute "Uhr", with underscores in place of
            ' separators.
            Tag = DateString
            Uhrzeit = TimeString
            Monat_Zahl = Tag.Substring(0, 2) : Monat_Name = Monatsnamen(CShort(Monat_Zahl))
            Dateiname = Spielerliste(S_Zaehler, 0) & ", " & Tag.Substring(3, 2) & "_" & Monat_Name & ", " & Uhrzeit.Substring(0, 2) & "_" & Uhrzeit.Substring(3, 2) & " Uhr"
            ' Satz_5 is used here because the next line overwrites Satz_1 with the greeting.
            Satz_2 = "im Bereich " & Satz_5 & Uebungsart & ", hast du "

            'Satz 1: Anrede des Spielers:
            Satz_1 = Anrede & Spielerliste(S_Zaehler, 0) & "," & vbCr
            If Textaufgaben Then Aufgabe = " Textaufgabe" Else Aufgabe = " Aufgabe"
            ' The noun gets the plural ending unless exactly one task was solved.
            If geloest(S_Zaehler) = 1 Then Aufgabe2 = Aufgabe & " " Else Aufgabe2 = Aufgabe & "n "

            Dim Zeitaufgabe_Nomen As String

            'Satz 2: die Auswertung: 
            If Zeitgrenze Then
                ' Example with time limit: 37 of 45 points gives 37000 / 45 = 822.2, rounded to
                ' 822, divided by 10 = 82.2 percent.
                PS = Math.Round((1000 * Punkte(S_Zaehler)) / Gesamtpunktzahl(S_Zaehler)) / 10
                If Zeit = 1 Then Zeitaufgabe_Nomen = " Minute " Else Zeitaufgabe_Nomen = " Minuten "
                Satz_3 = "in " & Zeit & Zeitaufgabe_Nomen & geloest(S_Zaehler) & Aufgabe2 & "vollständig gelöst, Von " & Gesamtpunktzahl(S_Zaehler) _
                & " erreichbaren Punkten hast du " & Punkte(S_Zaehler) & " Punkte erreicht, "
                Satz_4 = "das sind " & PS & " Prozent einer sehr guten Leistung. "
            Else
                If Textaufgaben Then Zeitaufgabe_Nomen = " Textaufgabe" Else Zeitaufgabe_Nomen = " Aufgabe"
                If Anzahl_Aufgaben = 1 Then Zeitaufgabe_Nomen &= " " Else Zeitaufgabe_Nomen &= "n "
                ' Example without time limit: 7 of 9 solved gives 7000 / 9 = 777.8, rounded to
                ' 778, giving 77.8 percent.
                PS = Math.Round((geloest(S_Zaehler) * 1000) / Anzahl_Aufgaben) / 10
                Satz_3 = "von " & Anzahl_Aufgaben & Zeitaufgabe_Nomen & geloest(S_Zaehler) & Aufgabe2 & " vollständig gelöst, "
                Satz_4 = "das sind " & PS & " Prozent. Von " & Gesamtpunktzahl(S_Zaehler) _
                & " erreichbaren Punkten hast du " & Punkte(S_Zaehler) & " Punkte erreicht."

            End If

            'Eventuelle Korrekturen:


            If Anzahl_Aufgaben < Wertungsgrenze And Zeitgrenze = False Then
                Satz_2 = "leider keine Bewertung möglich, denn du hast weniger als " & Wertungsgrenze & Aufgabe & "n bearbeitet."
                lb_Auswertung.Text = Satz_1 & vbCr & Satz_2
                Satz_3 = ""
                Satz_4 = ""
            Else
                lb_Auswertung.Text = Satz_1 & vbCr & Satz_2 & Satz_3 & Satz_4
            End If

            ' Zeitaufgabe_Nomen is reused to hold the evaluation text wrapped to 75-character
            ' lines for the printout.
            Zeitaufgabe_Nomen = Text_in_Druckvorlage(Satz_2 & Satz_3 & Satz_4, 75)

            Ausdruck = Satz_1 & vbCr & Zeitaufgabe_Nomen & "  " & vbCr & "Bearbeitete Aufgaben:   " & vbCr & vbCr


            'Note:

            Ergebnis = Bewerten(PS)
            Hochkommaposition = Ergebnis.Length
            Monat_Zahl = Ergebnis.Substring(Hochkommaposition - 1, 1)
            Ergebnis = Ergebnis.Substring(0, Hochkommaposition - 1)

            If Zeitgrenze = False Then
                ' The digit text is compared with numeric cases. Grade 0 means no grade. Each case
                ' picks a message, a sound file and the sound's length in milliseconds, which ends
                ' the animation.
                Select Case Monat_Zahl
                    Case 0
                        lb_Note.Text = Text_Auswertung(1) & vbCr & "(" & Wertungsgrenze & " Aufgaben)!"
                        Pfadname = "/Sound/Mehr_bearbeiten.wav"
                        Soundzeit = 3000
                    Case 1
                        lb_Note.Text = Text_Auswertung(2)
                        Pfadname = "/Sound/Note_testen.wav"
                        Soundzeit = 1600
                    Case 2
                        lb_Note.Text = Text_Auswertung(3)
                        Pfadname = "/Sound/Beim_naechsten_Mal_alles.wav"
                        Soundzeit = 2200
                    Case 3
                        lb_Note.Text = Text_Auswertung(4)
                        Pfadname = "/Sound/fleissig_ueben.wav"
                        Soundzeit = 1400
                    Case 4, 5
                        lb_Note.Text = Text_Auswertung(5)
                        Pfadname = "/Sound/Viel_ueben.wav"
                        Soundzeit = 1800
                    Case Else
                End Select
                ' Sprechen plays the sound and starts the animation only when Musik is set.
                Sprechen()
            Else
                ' With a time limit, only the adjective is shown, with no message or sound.
                lb_Note.Text = "Eine " & Ergebnis & " Leistung"
            End If
        End If

        ' Weiter stays available while players after S_Zaehler remain. After the last player only
        ' a new game or quitting is offered.
        If S_Zaehler < AZ_Spieler Then

            bn_Weiter.Enabled = True
            bn_Weiter.Visible = True
            bn_Weiter.Select()
        Else
            bn_Weiter.Enabled = False
            bn_Neues_Spiel.Visible = True
            bn_Neues_Spiel.Select()
        End If
    End Sub

    ''' <summary>
    ''' Closes the praise screen, brings back the navigation buttons, and then carries out the
    ''' action that was waiting in Wohin.
    ''' </summary>
    Private Sub pb_Lob_bn_Click(sender As System.Object, e As System.EventArgs) Handles pb_Lob_bn.Click
        pb_Lob_bn.Visible = False
        pb_Lob.Visible = False
        lb_OK.Visible = False
        bn_Abbrechen.Visible = True
        bn_Weiter.Visible = True

        Select Case Wohin
            Case "weiter"
                Weiter()
            Case "beenden"
                Beenden()
            Case "spielen"
                Spielen()
        End Select
    End Sub

    ''' <summary>
    ''' Shows praise for the current player and hides the navigation buttons, so that only pb_Lob_bn
    ''' can continue. The tune plays only with Musik on.
    ''' </summary>
    Sub loben()
        If Spielerliste(S_Zaehler, 1) = "m" Then
            Anrede = "lieber "
        Else
            Anrede = "liebe "
        End If
        If Musik Then
            Pfadname = "/Sound/Tusch.wav"
            My.Computer.Audio.Play(Pfad & Pfadname, AudioPlayMode.Background)
        End If
        lb_Note.Text = "Gratuliere, " & Anrede & Spielerliste(S_Zaehler, 0) & "," & vbCr & "eine Spitzenleistung!!!"

        pb_Lob.Visible = True
        bn_Weiter.Visible = False
        bn_Abbrechen.Visible = False
        bn_Neues_Spiel.Visible = False
        lb_OK.Visible = True
        pb_Lob_bn.Visible = True

    End Sub

    Private Sub bn_Weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Weiter.Click
        ' The current player's PS decides whether praise comes first. Without praise the action
        ' runs at once.
        If PS > 93 Then
            Wohin = "weiter"
            loben()
        Else
            Weiter()
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next player and rebuilds the result display for them.
    ''' </summary>
    Sub Weiter()

        S_Zaehler = S_Zaehler + 1
        Auswertung_anzeigen()
    End Sub

    Private Sub bn_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Abbrechen.Click
        If PS > 93 Then
            Wohin = "beenden"
            loben()
        Else
            Beenden()
        End If
    End Sub

    ''' <summary>
    ''' Closes this form, then the menu and worksheet forms of the current topic, and shows the
    ''' start form again.
    ''' </summary>
    Sub Beenden()
        Me.Close()
        Select Case Kennung
            Case 1
                Menue_Einheiten.Close() : Rechenblatt_Einheiten.Close()

            Case 4
                Menue_Prisma.Close()
                Rechenblatt_Prisma.Close()
            Case 5
                Menue_PK.Close()
                Rechenblatt_PK.Close()
            Case 6
                Menue_MDV.Close()
                Rechenblatt_MDV.Close()
        End Select
        Form_Start.Show()
    End Sub

    Private Sub bn_Neues_Spiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Neues_Spiel.Click
        If PS > 93 Then
            Wohin = "spielen"
            loben()
        Else
            Spielen()
        End If
    End Sub

    ''' <summary>
    ''' Clears the solved counts of players 1 to 3 in the topic's menu, closes the worksheet form
    ''' and reopens the menu for another round.
    ''' </summary>
    Sub Spielen()
        Me.Close()
        Select Case Kennung
            Case 1 : For i As Short = 1 To 3 : Menue_Einheiten.geloest(i) = 0 : Next i : Rechenblatt_Einheiten.Close() : Menue_Einheiten.Show()
            Case 4 : For i As Short = 1 To 3 : Menue_Prisma.geloest(i) = 0 : Next i : Rechenblatt_Prisma.Close() : Menue_Prisma.Show()
            Case 5 : For i As Short = 1 To 3 : Menue_PK.geloest(i) = 0 : Next i : Rechenblatt_PK.Close() : Menue_PK.Show()
            Case 6 : For i As Short = 1 To 3 : Menue_MDV.geloest(i) = 0 : Next i : Rechenblatt_MDV.Close() : Menue_MDV.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Without a time limit, fewer tasks than Wertungsgrenze returns grade 0. Otherwise the first
    ''' matching range wins, so 91 gives 1 and 73 gives 2. A value such as 90.5 falls into "73 To
    ''' 91". Values outside 0 to 100 take Case Else, for example 82.2 gives "gute2".
    ''' </summary>
    Function Bewerten(ByVal PS) As String
        If Zeitgrenze = False And Anzahl_Aufgaben < Wertungsgrenze Then
            'Die letzte Ziffer ist die Note, 0 steht für keine Auswertung
            Return ("xxx0")
        Else

            Select Case PS
                Case 91 To 100 : Return ("sehr gute1")
                Case 73 To 91 : Return ("gute2")
                Case 60 To 73 : Return ("annehmbare3")
                Case 45 To 60 : Return ("mäßige4")
                Case 0 To 45 : Return ("schwache5")
                Case Else : Return ("ausgezeichnete1")

            End Select
        End If

    End Function

    ''' <summary>
    ''' Wraps the text by searching backwards from index Laenge for a space, cutting before that
    ''' space and dropping it, then repeating on the rest. Lines after the first are joined with
    ''' vbCr and a final vbCr is added, so Text_in_Array keeps the last line. Text has slots 1 to 5.
    ''' </summary>
    Function Text_in_Druckvorlage(ByVal TA As String, ByVal Laenge As Int16) As String
        'Teilt einen langen Text an Leerzeichen in Zeilen auf und setzt diese, getrennt durch vbCr, wieder zusammen.
        'Laenge gibt in Buchstaben an, wie breit eine Zeile werden soll
        Dim i As Int16 = 1
        Dim k, Littp As Int16
        Dim Text() As String = {"", "", "", "", "", ""}

        Text_in_Druckvorlage = ""
        Do
            If Len(TA) > Laenge Then
                ' Starting at index Laenge allows a line of up to Laenge characters before the
                ' break. For example, with Laenge 75, a space found at index 70 gives a
                ' 70-character line, and the remainder starts at index 71.
                For k = Laenge To 0 Step -1
                    If TA.Substring(k, 1) = " " Then
                        Littp = k
                        Exit For
                    End If
                Next

                Text(i) = TA.Substring(0, Littp) & vbCr
                TA = TA.Substring(Littp + 1, Len(TA) - Littp - 1)
                i = i + 1
            Else
                Text(i) = TA
                Exit Do
            End If
        Loop
        For k = 1 To i
            Text_in_Druckvorlage = Text_in_Druckvorlage & Text(k)
        Next
        Text_in_Druckvorlage &= vbCr
        Return Text_in_Druckvorlage

    End Function
    ''' <summary>
    ''' Splits the text at each vbCr into DruckText from index 1, and sets Anz_Zeilen to the number
    ''' of lines found. Text after the last vbCr is not stored. For example, "a" + vbCr + "b" + vbCr
    ''' gives two lines, "a" and "b", and Anz_Zeilen = 2.
    ''' </summary>
    Sub Text_in_Array(ByVal D_Text As String)
        Dim zeile As Short
        Dim i As Short = 1
        Do
            zeile = D_Text.IndexOf(CChar(vbCr))
            If zeile = -1 Then
                Anz_Zeilen = i - 1 : Exit Do
            Else
                DruckText(i) = D_Text.Substring(0, zeile)
                D_Text = D_Text.Substring(zeile + 1, Len(D_Text) - zeile - 1)
            End If
            i = i + 1
        Loop Until i = 21   ' 21 eingetragen für Fehlausdruck bei versehentlich zu langem Text.

    End Sub

    ''' <summary>
    ''' Called once per page for a print or preview job. The layout chosen by Kennung sets
    ''' HasMorePages and keeps its position in the Druckzeile and Seitenzahl fields.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD_Drucken.PrintPage
        'Einige Vorüberlegungen um den Ausdruck zu steuern. Es gibt von PrintDocument das Steuerobjekt PrintPageEventArgs (hier e genannt).
        'Um den Inhalt des Dokuments zu erzeugen nimmt man  e.Graphics, das Graphics-Objekt von PrintPageEventArgs.
        ' Mono's printer reports PageUnit Display and the printer's DpiX, but draws text at 1 point per
        ' unit instead of 1/100 inch. The layouts draw only text, so one scale to 72 % puts the page
        ' where they place it. Mono's preview is right already. Mono keeps the page's Graphics from
        ' one page to the next, so the transform is set anew rather than scaled again.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not PD_Drucken.PrintController.IsPreview Then e.Graphics.Transform = New Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)

        Select Case Kennung
            Case 1 : Drucken_Einheiten(e)

            Case 4 : Drucken_Prisma(e)
            Case 5 : Drucken_PK(e)
            Case 6 : Drucken_MDV(e)
        End Select
    End Sub    'Ende von PrintDocument1_PrintPage
    ''' <summary>
    ''' Print returns after PrintPage has drawn every page, so callers can restore S_Zaehler right
    ''' after it.
    ''' </summary>
    Sub Datei_drucken()
        If Arbeitsblatt_drucken Then
            PD_Drucken.DocumentName = "Arbeitsblatt"
        Else
            PD_Drucken.DocumentName = "Auswertung"
        End If
        PD_Dialog.Document = PD_Drucken

        PD_Dialog.AllowPrintToFile = False
        Dim result As DialogResult = PD_Dialog.ShowDialog()
        If (result = DialogResult.OK) Then
            PD_Drucken.Print()
        End If

    End Sub
    ''' <summary>
    ''' Prints unit-conversion tasks two per row. The second column sits 350 units to the right, and
    ''' rows are 40 units apart. Task pairs are (1,2), (3,4) and so on, so an odd count also prints
    ''' the column after the last task.
    ''' </summary>
    Sub Drucken_Einheiten(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' The preview dialog is sized and placed on each page call, before the dialog is shown.
        PD_Vorschau.Width = 600 : PD_Vorschau.Height = 800 : PD_Vorschau.SetDesktopLocation(0, 0)
        Dim Schrift As New Font("Courier New", 12)
        ' The font height is used only in the test that ends the page.
        Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics) : Dim Max_Aufgaben As Short
        Dim Xposition As Single = e.MarginBounds.Left - 40
        Dim Yposition As Single = e.MarginBounds.Top, y_Grenze As Single = e.MarginBounds.Bottom
        Dim j, i As Short
        Dim Xposition_aktuell As Single, Yposition_aktuell As Short
        ' With a time limit, only the tasks the player reached are printed. Otherwise the set
        ' number of tasks is printed.
        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben
        End If

        Xposition_aktuell = Xposition
        Yposition_aktuell = Yposition

        ' The title and header appear only on the first page of a job.
        If Seitenzahl = 1 Then
            If Arbeitsblatt_drucken Then
                e.Graphics.DrawString(Drucktitel, Schrift, Brushes.Black, Xposition, _
                                 Yposition)
                Yposition = Yposition + 40

            End If
            Text_in_Array(Ausdruck)
            For j = 1 To Anz_Zeilen
                e.Graphics.DrawString(DruckText(j), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 20
            Next
        End If

        ' The loop body runs at least once, so each page gets at least one row before the margin
        ' test.
        Do
            e.Graphics.DrawString((Druck(S_Zaehler, Druckzeile)), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
            Xposition = Xposition + 350
            e.Graphics.DrawString((Druck(S_Zaehler, Druckzeile + 1)), Schrift, Brushes.Black, Xposition, _
                                 Yposition)
            Xposition = Xposition_aktuell

            Yposition = Yposition + 40
            Druckzeile = Druckzeile + 2
            Xposition = Xposition_aktuell

        Loop Until Yposition + Zeilenabstand > e.MarginBounds.Bottom Or Druckzeile > Max_Aufgaben
        ' The page number is drawn 30 units below the bottom margin.
        e.Graphics.DrawString("Seite " & Seitenzahl, Schrift, Brushes.Black, Xposition + 300, y_Grenze + 30)
        ' Resetting both counters lets the next preview or print start again with page 1 and its
        ' header.
        If Druckzeile > Max_Aufgaben Then
            e.HasMorePages = False
            Druckzeile = 1
            Seitenzahl = 1
        Else

            e.HasMorePages = True
            Seitenzahl = Seitenzahl + 1

        End If
    End Sub


    Sub Drucken_Prisma(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        PD_Vorschau.Width = 600 : PD_Vorschau.Height = 800 : PD_Vorschau.SetDesktopLocation(0, 0)
        Dim Schrift As New Font("Arial", 12)
        Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics) : Dim Max_Aufgaben As Short
        Dim Xposition As Single = e.MarginBounds.Left - 40
        Dim Yposition As Single = e.MarginBounds.Top, y_Grenze As Single = e.MarginBounds.Bottom
        Dim i, j, Dz_max, Dz_Aktuell, Zeilen_zur_Aufgabe, Z_max As Short
        Dim y_Position_Aktuell As Short, x_Position_aktuell As Single

        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben

        End If

        x_Position_aktuell = Xposition
        y_Position_Aktuell = Yposition


        If Seitenzahl = 1 Then
            If Arbeitsblatt_drucken Then
                Schrift = New Font("Courier New", 12)
                e.Graphics.DrawString(Drucktitel, Schrift, Brushes.Black, Xposition, Yposition)
                Yposition = Yposition + 40
                Schrift = New Font("Arial", 12)
            End If

            Text_in_Array(Ausdruck)
            For j = 1 To Anz_Zeilen
                e.Graphics.DrawString(DruckText(j), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 20
            Next

        End If

        Do

            Text_in_Array(Druck(S_Zaehler, Druckzeile))

            For i = 1 To Anz_Zeilen
                e.Graphics.DrawString(DruckText(i), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 23
            Next

            Yposition = Yposition + 23
            Druckzeile = Druckzeile + 1

        Loop Until Yposition + (Zeilenabstand * (Anz_Zeilen)) > e.MarginBounds.Bottom Or Druckzeile > Max_Aufgaben

        e.Graphics.DrawString("Seite " & Seitenzahl, Schrift, Brushes.Black, Xposition + 300, y_Grenze + 30)
        If Druckzeile > Max_Aufgaben Then
            e.HasMorePages = False
            Druckzeile = 1
            Seitenzahl = 1
        Else

            e.HasMorePages = True
            Seitenzahl = Seitenzahl + 1

        End If
    End Sub    'Ende von drucken_Prisma

    ''' <summary>
    ''' Same layout as Drucken_Prisma, but with no extra space between tasks.
    ''' </summary>
    Sub Drucken_PK(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        PD_Vorschau.Width = 600 : PD_Vorschau.Height = 800 : PD_Vorschau.SetDesktopLocation(0, 0)
        Dim Schrift As New Font("Arial", 12)
        Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics) : Dim Max_Aufgaben As Short
        Dim Xposition As Single = e.MarginBounds.Left - 40
        Dim Yposition As Single = e.MarginBounds.Top, y_Grenze As Single = e.MarginBounds.Bottom
        Dim i, j, Dz_max, Dz_Aktuell, Zeilen_zur_Aufgabe, Z_max As Short
        Dim y_Position_Aktuell As Short, x_Position_aktuell As Single

        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben

        End If

        x_Position_aktuell = Xposition : y_Position_Aktuell = Yposition

        If Seitenzahl = 1 Then
            If Arbeitsblatt_drucken Then
                Schrift = New Font("Courier New", 12)
                e.Graphics.DrawString(Drucktitel, Schrift, Brushes.Black, Xposition, Yposition)
                Yposition = Yposition + 40
                Schrift = New Font("Arial", 12)
            End If
            Text_in_Array(Ausdruck)
            For j = 1 To Anz_Zeilen
                e.Graphics.DrawString(DruckText(j), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 20
            Next

        End If
        'In Druck() steht der auszudruckende Text. Bei statischen, also nicht spielbaren Übungsarten immer Druck(Spielernummer, Vorlagennummer).
        'Vorlagennummer steht in diesen Fällen in Druckzeile.

        Do  'Abbrechen, wenn max. Anzahl Aufgaben des entsprechenden SpIelers (=S_Zaehler) erreicht ist oder max. Zeilenanzahl auf der Seite erreicht ist.
            'Alle Elemente von Druck() zu einer Seite zusammenfassen.


            'Falls eine Aufgabe auf mehrer Zeilen verteilt werden soll, geht es so:
            Text_in_Array(Druck(S_Zaehler, Druckzeile))

            For i = 1 To Anz_Zeilen   'Anz_Zeilen wurde bei der Prozedur Text_in_Array ermittelt
                e.Graphics.DrawString(DruckText(i), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 23
            Next

            Druckzeile = Druckzeile + 1
            'Hier kein Yposition=..., weil sollte die nächste Aufgabe an den unteren Rand gedruckt werden, bleibt in diesen Fällen eben eine umso größere Lücke, fällt aber nicht auf.
        Loop Until Yposition + (Zeilenabstand * Anz_Zeilen) > e.MarginBounds.Bottom Or Druckzeile > Max_Aufgaben

        e.Graphics.DrawString("Seite " & Seitenzahl, Schrift, Brushes.Black, Xposition + 300, y_Grenze + 30)
        If Druckzeile > Max_Aufgaben Then
            e.HasMorePages = False
            Druckzeile = 1
            Seitenzahl = 1
        Else

            e.HasMorePages = True
            Seitenzahl = Seitenzahl + 1

        End If
    End Sub    'Ende von drucken_PK

    ''' <summary>
    ''' Same layout as Drucken_Prisma, with a wider preview window and the left edge moved in by 20
    ''' instead of 40.
    ''' </summary>
    Sub Drucken_MDV(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        PD_Vorschau.Width = 800 : PD_Vorschau.Height = 800 : PD_Vorschau.SetDesktopLocation(0, 0)
        Dim Schrift As New Font("Arial", 12)
        Dim Zeilenabstand As Single = Schrift.GetHeight(e.Graphics) : Dim Max_Aufgaben As Short
        Dim Xposition As Single = e.MarginBounds.Left - 20
        Dim Yposition As Single = e.MarginBounds.Top, y_Grenze As Single = e.MarginBounds.Bottom
        Dim i, j As Short
        Dim Xposition_aktuell As Single, Yposition_aktuell As Short

        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben
        End If

        Xposition_aktuell = Xposition
        Yposition_aktuell = Yposition

        If Seitenzahl = 1 Then
            If Arbeitsblatt_drucken Then
                Schrift = New Font("Courier New", 12)
                e.Graphics.DrawString(Drucktitel, Schrift, Brushes.Black, Xposition, Yposition)
                Yposition = Yposition + 40
                Schrift = New Font("Arial", 12)
            End If
            Text_in_Array(Ausdruck)
            For j = 1 To Anz_Zeilen
                e.Graphics.DrawString(DruckText(j), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 20
            Next
        End If
        'In Druck() steht der auszudruckende Text. Bei statischen, also nicht spielbaren Übungsarten immer Druck(Spielernummer, Vorlagennummer).
        'Vorlagennummer steht in diesen Fällen in Druckzeile.

        Do  'Abbrechen, wenn max. Anzahl Aufgaben des entsprechenden SpIelers (=S_Zaehler) erreicht ist oder max. Zeilenanzahl auf der Seite erreicht ist.
            'Alle Elemente von Druck() zu einer Seite zusammenfassen.


            'Falls eine Aufgabe auf mehrer Zeilen verteilt werden soll, geht es so:
            Text_in_Array(Druck(S_Zaehler, Druckzeile))

            For i = 1 To Anz_Zeilen   'Anz_Zeilen wurde bei der Prozedur Text_in_Array ermittelt
                e.Graphics.DrawString(DruckText(i), Schrift, Brushes.Black, Xposition, _
                                        Yposition)
                Yposition = Yposition + 23
            Next
            Yposition = Yposition + 23
            Druckzeile = Druckzeile + 1
        Loop Until Yposition + Zeilenabstand * Anz_Zeilen > e.MarginBounds.Bottom Or Druckzeile > Max_Aufgaben

        e.Graphics.DrawString("Seite " & Seitenzahl, Schrift, Brushes.Black, Xposition + 300, y_Grenze + 30)
        If Druckzeile > Max_Aufgaben Then
            e.HasMorePages = False
            Druckzeile = 1
            Seitenzahl = 1
        Else

            e.HasMorePages = True
            Seitenzahl = Seitenzahl + 1

        End If
    End Sub    'Ende von drucken_MDV

    ''' <summary>
    ''' Unit conversion is saved with two tasks per line. Kennung 2 to 7 are saved with one
    ''' multi-line task per block.
    ''' </summary>
    Sub Datei_sichern(ByVal P As String)
        'Datei sichern als TXT

        Select Case Kennung
            Case 1 : Datei_sichern_Einheiten(P)
            Case 2 To 7 : Datei_sichern_UA(P)
        End Select

    End Sub
    ''' <summary>
    ''' Writes the optional title, the header lines from Ausdruck, and then the tasks in pairs, each
    ''' pair followed by a blank line.
    ''' </summary>
    Sub Datei_sichern_Einheiten(ByVal P As String)
        Dim i, j, i_max, Y_max, Max_Aufgaben As Short


        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben
        End If


        ' WriteAllText replaces a file already at P; the lines after it are appended.
        If Arbeitsblatt_drucken Then
            IO.File.WriteAllText(P, Drucktitel & vbCrLf & vbCrLf)
        Else
            IO.File.WriteAllText(P, "")
        End If
        'Beginnt hier wieder wie bei üblichen Ausdruck:
        'In Druck() steht der auszudruckende Text. Bei statischen, also nicht spielbaren Übungsarten immer Druck(Spielernummer, Vorlagennummer).

        Text_in_Array(Ausdruck)
        IO.File.AppendAllText(P, DruckText(1) & vbCrLf)
        For j = 2 To Anz_Zeilen
            IO.File.AppendAllText(P, DruckText(j))
            IO.File.AppendAllText(P, vbCrLf)
        Next

        For j = 1 To Max_Aufgaben

            IO.File.AppendAllText(P, Druck(S_Zaehler, j) & "     ")
            IO.File.AppendAllText(P, Druck(S_Zaehler, j + 1) & "     ")
            IO.File.AppendAllText(P, vbCrLf)
            IO.File.AppendAllText(P, vbCrLf)
            ' Together with the For step, this advances j by 2. With 6 tasks the pairs are (1,2),
            ' (3,4) and (5,6).
            j = j + 1
        Next
        ' gb_fertig stays open until bn_fertig, which turns the buttons and menu back on.
        gb_fertig.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the optional title and the header, then each task split at vbCr into its own lines,
    ''' followed by a blank line.
    ''' </summary>
    Sub Datei_sichern_UA(ByVal P As String)
        Dim i, j, Y_max, y, Y_max_Druck, Max_Aufgaben As Short


        If Zeitgrenze Then
            Max_Aufgaben = bearbeitet(S_Zaehler)
        Else
            Max_Aufgaben = Anzahl_Aufgaben
        End If


        If Arbeitsblatt_drucken Then
            IO.File.WriteAllText(P, Drucktitel & vbCrLf & vbCrLf)
        Else
            IO.File.WriteAllText(P, "")
        End If
        'Beginnt hier wieder wie bei üblichen Ausdruck:
        'In Druck() steht der auszudruckende Text. Bei statischen, also nicht spielbaren Übungsarten immer Druck(Spielernummer, Vorlagennummer).

        Text_in_Array(Ausdruck)
        IO.File.AppendAllText(P, DruckText(1) & vbCrLf)

        For j = 2 To Anz_Zeilen
            IO.File.AppendAllText(P, DruckText(j))
            IO.File.AppendAllText(P, vbCrLf)
        Next

        For j = 1 To Max_Aufgaben
            Text_in_Array(Druck(S_Zaehler, j))
            For y = 1 To Anz_Zeilen
                IO.File.AppendAllText(P, DruckText(y))
                IO.File.AppendAllText(P, vbCrLf)
            Next
            IO.File.AppendAllText(P, vbCrLf)

        Next
        gb_fertig.Visible = True
    End Sub

    ''' <summary>
    ''' Starts the sound in the background and the stopwatch together, so that Timer1 can match the
    ''' animation to Soundzeit.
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
    ''' Cycles through frames 1 to 8, wrapping from 9 back to 1. Once the elapsed time passes
    ''' Soundzeit, it stops, clears the picture and resets the stopwatch.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        pb_Hinweis.Image = Bilder(Bildzaehler)
        Bildzaehler = Bildzaehler + 1
        If Bildzaehler = 9 Then Bildzaehler = 1
        Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
        If Verstrichene_Zeit > Soundzeit Then
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
            StopUhr.Reset()

        End If
    End Sub

    ''' <summary>
    ''' ReadAllText throws if a file is missing, and that exception leaves the Load handler.
    ''' </summary>
    Sub Texte_laden()
        For i As Short = 1 To 5
            Text_Auswertung(i) = IO.File.ReadAllText(Pfad & "/Texte/Auswertung_" & i & ".txt")
        Next i
    End Sub
    ''' <summary>
    ''' Frames go into indices 1 to 8, which is the range Timer1 cycles through.
    ''' </summary>
    Sub Bilder_laden()
        For i As Short = 1 To 8
            Bilder(i) = Image.FromFile(Pfad & "/Bilder/sprechen_" & i & ".jpg")
        Next
    End Sub

    ''' <summary>
    ''' Prints the solutions. It clears the old lines, swaps in the solution header and reads row 2
    ''' of Druck during the job. Afterwards, Auswertung_anzeigen rebuilds both headers in Ausdruck
    ''' and Ausdruck_Lsg.
    ''' </summary>
    Private Sub Loesungen_drucken()
        For k As Short = 1 To Anz_Zeilen : DruckText(k) = "" : Next
        Ausdruck = Ausdruck_Lsg
        S_Zaehler = 2
        Datei_drucken()
        S_Zaehler = 1
        Auswertung_anzeigen()
    End Sub

    ''' <summary>
    ''' The buttons stay off while the dialog is open. Cancelling turns the buttons and menu back
    ''' on; after a save, bn_fertig does that. The dialog is disposed before the file is written.
    ''' </summary>
    Sub Datei_speichern()
        Knoepfe_weg()
        Dim Dlg As New SaveFileDialog()
        Try
            Dlg.RestoreDirectory = False
            Dlg.FileName = Dateiname & ".txt"
            Dlg.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
            If Dlg.ShowDialog = DialogResult.OK Then
                Speicherort = Dlg.FileName
            Else
                Knoepfe_sichtbar()
                MenuStrip1.Enabled = True
                Exit Sub
            End If
        Finally
            If Not Dlg Is Nothing Then Dlg.Dispose()
        End Try

        If Speicherort = "" Then
            Knoepfe_sichtbar()
        Else
            Datei_sichern(Speicherort)
        End If
    End Sub


    ''' <summary>
    ''' Clears all 20 stored lines so that the next layout does not show leftover text.
    ''' </summary>
    Private Sub bn_fertig_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_fertig.Click
        gb_fertig.Visible = False
        For k As Short = 1 To 20 : DruckText(k) = "" : Next
        Knoepfe_sichtbar()
        MenuStrip1.Enabled = True
    End Sub

    ''' <summary>
    ''' Same header and row swap as Loesungen_drucken, but for the preview.
    ''' </summary>
    Sub Vorschau_Loesungen()
        For k As Short = 1 To Anz_Zeilen : DruckText(k) = "" : Next
        Ausdruck = Ausdruck_Lsg
        S_Zaehler = 2
        Vorschau()
        S_Zaehler = 1
        Auswertung_anzeigen()
    End Sub

    Sub Knoepfe_sichtbar()
        ' Weiter only comes back while players remain, as in Auswertung_anzeigen.
        bn_Abbrechen.Enabled = True : bn_Weiter.Enabled = S_Zaehler < AZ_Spieler
        bn_Neues_Spiel.Enabled = True
    End Sub
    Sub Knoepfe_weg()
        bn_Abbrechen.Enabled = False
        bn_Neues_Spiel.Enabled = False
        bn_Weiter.Enabled = False
    End Sub

    ''' <summary>
    ''' Indices 1 to 12 match the two-digit month at the start of DateString.
    ''' </summary>
    Sub Monatsnamen_festlegen()
        Monatsnamen(1) = "Jan" : Monatsnamen(2) = "Feb" : Monatsnamen(3) = "März" : Monatsnamen(4) = "Apr" : Monatsnamen(5) = "Mai" : Monatsnamen(6) = "Juni" : Monatsnamen(7) = "Juli" : Monatsnamen(8) = "Aug"
        Monatsnamen(9) = "Sep" : Monatsnamen(10) = "Okt" : Monatsnamen(11) = "Nov" : Monatsnamen(12) = "Dez"
    End Sub

    Private Sub DateiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiToolStripMenuItem.Click
        ' The menu stays off until the save is cancelled or bn_fertig is pressed.
        MenuStrip1.Enabled = False
        Datei_speichern()
    End Sub

    Private Sub DruckerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerToolStripMenuItem.Click
        Datei_drucken()
    End Sub

    Private Sub DateiToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiToolStripMenuItem1.Click
        MenuStrip1.Enabled = False
        For k As Short = 1 To 20 : DruckText(k) = "" : Next
        'Array Text leeren, sonst erscheint noch der Text und nicht nur die Lösungen. Ermöglicht neuen Druck
        Ausdruck = Ausdruck_Lsg
        ' The "_LSG" suffix marks the solution file. Auswertung_anzeigen reloads Dateiname from
        ' Form_Start in worksheet mode, so the suffix does not build up.
        S_Zaehler = 2 : Dateiname &= "_LSG" : Datei_speichern()
        S_Zaehler = 1
        Auswertung_anzeigen()
    End Sub

    Private Sub DruckerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckerToolStripMenuItem1.Click
        Loesungen_drucken()
    End Sub

    Private Sub VorschauToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorschauToolStripMenuItem.Click
        Vorschau()
    End Sub

    Private Sub VorschauLoesungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorschauLoesungenToolStripMenuItem.Click
        Vorschau_Loesungen()
    End Sub

    Private Sub Vorschau()
        ' Mono's preview leaves its own PrintController on PD_Drucken, so a later Print would only
        ' render another preview; the document gets its controller back. Mono's print dialog leaves
        ' one too, which the preview would keep and print through, showing no page; so the preview
        ' starts from a plain one.
        Dim Steuerung As PrintController = PD_Drucken.PrintController
        PD_Drucken.PrintController = New StandardPrintController
        PD_Vorschau.ShowDialog()
        PD_Drucken.PrintController = Steuerung
    End Sub
    ''' <summary>
    ''' Joins parts 1 to Ende with ", " and removes the trailing separator. For Kennung 4, "Dreieck"
    ''' and "Kreis" give "Dreiecksprisma, Zylinder". A name matching no case repeats the previous
    ''' Einzelteil.
    ''' </summary>
    Function TeilaufgabenKette() As String
        'Gewählte Teilaufgaben zu einer Kette zusammensetzen:
        Dim Zw As String = ""
        Dim Einzelteil As String
        Dim j_max As Short
        Select Case Kennung
            Case 1
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_Umrechnung(j) & ", "
                Next
            Case 2
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_UundA(j) & ", "
                Next
            Case 3
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_Pythagoras(j) & ", "
                Next
            Case 4
                Einzelteil = ""
                For j As Short = 1 To Ende
                    Select Case Auswahl_Prisma(j)
                        Case "Rechteck" : Einzelteil = "Rechtecksprisma"
                        Case "Dreieck" : Einzelteil = "Dreiecksprisma"
                        Case "Kreis" : Einzelteil = "Zylinder"
                    End Select
                    Zw = Zw & Einzelteil & ", "
                Next
            Case 5
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_PK(j) & ", "
                Next
            Case 6
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_Dichte(j) & ", "
                Next
            Case 7
                For j As Short = 1 To Ende
                    Zw = Zw & Auswahl_Trigo(j) & ", "
                Next
        End Select

        ' Removes the last two characters, which are the final ", ". This needs at least one part.
        Zw = Zw.Substring(0, Len(Zw) - 2)
        Return Zw
    End Function

    ''' <summary>
    ''' Copies the chosen parts from the topic's menu and returns the count kept at index 0. For
    ''' Kennung 5 the names are rewritten, so "Kreis" becomes "Kegel" and "Dreieck" becomes
    ''' "Dreieckspyramide".
    ''' </summary>
    Function Aufgabenbereiche() As Short
        Select Case Kennung

            Case 1
                For j As Short = 0 To 5
                    Auswahl_Umrechnung(j) = Menue_Einheiten.Auswahl_Umrechnung(j)
                Next
                Return CShort(Auswahl_Umrechnung(0))

            Case 4
                For j As Short = 0 To 3
                    Auswahl_Prisma(j) = Menue_Prisma.Auswahl(j)
                Next
                Return CShort(Auswahl_Prisma(0))
            Case 5
                For j As Short = 0 To 3
                    Auswahl_PK(j) = Menue_PK.Auswahl(j)
                    If j > 0 Then
                        If Auswahl_PK(j) = "Kreis" Then Auswahl_PK(j) = "Kegel" Else Auswahl_PK(j) &= "spyramide"
                    End If
                Next
                Return CShort(Auswahl_PK(0))
            Case 6
                For j As Short = 0 To 5
                    Auswahl_Dichte(j) = Menue_MDV.Auswahl_Dichte(j)
                Next
                Return CShort(Auswahl_Dichte(0))


        End Select
    End Function


    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' The help page shown depends on the mode and state: title entry, finished worksheet, time
        ' limit, too few tasks for a grade, or graded result.
        If Arbeitsblatt_drucken Then
            If gb_Titel_Arbeitsblatt.Visible Then
                Lernspielhilfe.Hilfekennung = 30
            Else
                Lernspielhilfe.Hilfekennung = 31
            End If
        Else
            If Zeitgrenze Then
                Lernspielhilfe.Hilfekennung = 32
            Else
                If Anzahl_Aufgaben < Wertungsgrenze Then
                    Lernspielhilfe.Hilfekennung = 3
                Else
                    Lernspielhilfe.Hilfekennung = 33
                End If
            End If
        End If
        Lernspielhilfe.Show()
    End Sub

    ''' <summary>
    ''' Turns the print and preview entries off until Menue_aktivieren runs after a title is
    ''' entered.
    ''' </summary>
    Sub Menue_deaktivieren()
        VorschauToolStripMenuItem.Enabled = False
        VorschauLoesungenToolStripMenuItem.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
        DruckenLoesungenToolStripMenuItem.Enabled = False

    End Sub

    Sub Menue_aktivieren()
        VorschauToolStripMenuItem.Enabled = True
        VorschauLoesungenToolStripMenuItem.Enabled = True
        DruckenToolStripMenuItem.Enabled = True
        DruckenLoesungenToolStripMenuItem.Enabled = True

    End Sub
End Class
