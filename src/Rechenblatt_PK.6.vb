' Plays short spoken prompts with a picture sequence, and handles the worksheet form's help, end
' dialog, speech switch, return to the menu, player figure loading and input focus. falsch and
' Hinweis set Pfadname and Soundzeit before calling Sprechen. Sprechen starts the sound, restarts
' StopUhr and enables Timer1, whose ticks cycle Bilder into pb_Hinweis until the elapsed time
' passes Soundzeit. Sprechen_abbrechen ends this early. Auswaehlen is called after help, the end
' dialog and the speech switch to put focus back into the input box for the current pass.
Imports System.IO.File
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

    'Gemeinsam genutzte Subprogramme 1.  Bilddarstellung im Fehler- und Erklärvideo Hinweis/Auswertung
    Public Sub falsch()
        ' Sprechen reads Pfadname and Soundzeit, so both must be set before the call. Soundzeit is
        ' in milliseconds and sets how long Timer1 keeps showing pictures, here 2600 ms.
        Pfadname = "/Sound/Falsch.wav"
        Soundzeit = 2600
        Sprechen()
    End Sub
    Public Sub Hinweis()
        Pfadname = "/Sound/Ergebnis.wav"
        Soundzeit = 1700
        Sprechen()
    End Sub
    Public Sub Sprechen()
        '-------------------------------------------------------------------------------------------------------------------------
        ' Spielanweisungen, Eingabefehler, Ergebnisse und Zwischensequenzen begleiten per Standardsound die Bilddarstellung      
        '-------------------------------------------------------------------------------------------------------------------------
        If Musik Then
            ' Background mode returns at once, so the stopwatch and timer start while the sound is
            ' still playing.
            My.Computer.Audio.Play(Pfad & Pfadname, Microsoft.VisualBasic.AudioPlayMode.Background) 'Sprache aktiviert, Wortlaut wird ausgegeben
            ' Start does not zero the stopwatch, so it is reset first and each prompt is timed from
            ' zero.
            StopUhr.Reset()
            StopUhr.Start() 'Die Stoppuhr misst die Dauer des Sounds
            Timer1.Enabled = True 'Während des Standardsounds kann ein Video ablaufen 
        End If
    End Sub
    Public Sub Sprechen_abbrechen()
        '---------------------------------------------------------------------------------------------------------------------------
        ' Der laufende Begleitsound und die Bildfolge werden abgebrochen.
        '---------------------------------------------------------------------------------------------------------------------------
        If Musik Then
            ' The timer is stopped before the picture is cleared, so no later tick can draw a
            ' picture again.
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
            StopUhr.Reset()
            My.Computer.Audio.Play(Pfad & "/Sound/Leer.wav", Microsoft.VisualBasic.AudioPlayMode.Background) 'Unterbricht den Standardsound
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick shows the current picture and then advances the counter. When the counter
        ' reaches 9 it goes back to 1, so pictures 1 to 8 repeat, for example 7, 8, 1, 2.
        pb_Hinweis.Image = Bilder(Bildzaehler)
        Bildzaehler += 1S
        If Bildzaehler = 9 Then Bildzaehler = 1S
        Verstrichene_Zeit = StopUhr.ElapsedMilliseconds
        ' With Soundzeit 2600 from falsch, the first tick after 2600 ms on the stopwatch ends the
        ' sequence and clears the picture box.
        If Verstrichene_Zeit > Soundzeit Then 'Soundzeit ist abgelaufen, die Bildfolge wird ausgeschaltet
            Timer1.Enabled = False
            pb_Hinweis.Image = Nothing
        End If
    End Sub
    Private Sub Noch_im_Rennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noch_im_Rennen.Click
        ' This sheet, the menu and, in board game mode, the game board are all closed before the
        ' menu is shown again.
        Close()
        Menue_PK.Close()
        If Brettspiel Then Spielbrett.Close()
        Menue_PK.Show()
    End Sub
    Public Sub Spielfiguren_laden()
        '----------------------------------------------------------------------------------------------------------------------------------------
        'Laden der im Hauptmenü vorher ausgewählten Spielfiguren.
        '----------------------------------------------------------------------------------------------------------------------------------------
        Dim Spielfigur As String
        ' Only player numbers 1 to 3 match a Case. Player n gets its normal picture in
        ' Spielfiguren(n) and the picture with a leading underscore in Spielfiguren(n+3). With
        ' Eigene_Wahl set, the name comes from column 1: for example, "m" for player 2 gives
        ' m_2.jpg and _m_2.jpg in slots 2 and 5. Otherwise the drawn name in column 0 is used as
        ' it stands.
        For Index_Spieler As Short = 1 To AZ_Spieler
            Select Case Index_Spieler
                Case 1
                    If Eigene_Wahl = False Then 'Spielfiguren kamen ausgelost
                        Spielfigur = Spielerliste(1, 0)
                    Else
                        If Spielerliste(1, 1) = "m" Then 'Junge 1
                            Spielfigur = "m_1"
                        Else 'Mädchen 1
                            Spielfigur = "w_1"
                        End If
                    End If
                    Spielfiguren(1) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/" & Spielfigur & ".jpg")
                    Spielfiguren(4) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/_" & Spielfigur & ".jpg")
                Case 2
                    If Eigene_Wahl = False Then 'Spielfiguren kamen ausgelost
                        Spielfigur = Spielerliste(2, 0)
                    Else
                        If Spielerliste(2, 1) = "m" Then 'Junge 2
                            Spielfigur = "m_2"
                        Else 'Mädchen 2
                            Spielfigur = "w_2"
                        End If
                    End If
                    Spielfiguren(2) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/" & Spielfigur & ".jpg")
                    Spielfiguren(5) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/_" & Spielfigur & ".jpg")
                Case 3
                    If Eigene_Wahl = False Then 'Spielfiguren kamen ausgelost
                        Spielfigur = Spielerliste(3, 0)
                    Else
                        If Spielerliste(3, 1) = "m" Then 'Junge 3
                            Spielfigur = "m_3"
                        Else 'Mädchen 3
                            Spielfigur = "w_3"
                        End If
                    End If
                    Spielfiguren(3) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/" & Spielfigur & ".jpg")
                    Spielfiguren(6) = Drawing.Bitmap.FromFile(Pfad & "/Bilder/_" & Spielfigur & ".jpg")
            End Select
        Next
    End Sub
    Private Sub bn_Programmhilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Programmhilfe.Click
        ' The help code is chosen by priority: print mode gives 20, a visible evaluation button
        ' gives 21, and normal input gives 23. Auswaehlen then puts focus back into the input box.
        If Arbeitsblatt_drucken Then 'Hinweise zur Druckanweisung des Papiers 
            Lernspielhilfe.Hilfekennung = 20
        Else
            If bn_Auswertung.Visible Then 'Hinweise zur Auswertung
                Lernspielhilfe.Hilfekennung = 21
            Else 'Normale Eingabe des Ergebnisvorschlages
                Lernspielhilfe.Hilfekennung = 23
            End If
        End If
        Lernspielhilfe.Show()
        Auswaehlen()
    End Sub
    '------------------------------------------------------------------------------------------------------------
    'Das Auswahl-Fenster entsteht, indem die Gruppenbox sichtbar wird.
    '------------------------------------------------------------------------------------------------------------
    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        ' The solution, help and next-task buttons stay disabled while the end group box is shown,
        ' so the question must be answered first.
        bn_Loesung.Enabled = False
        bn_Hilfe.Enabled = False
        bn_Naechste_A.Enabled = False
        gb_Ende.Visible = True
        bn_Schluss.Select()
    End Sub
    Private Sub bn_Schluss_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Schluss.Click
        gb_Ende.Visible = False
        ' Any answer other than "ja" restores the buttons and focus. "ja" first sets the radio
        ' buttons back to "nein", then closes the board, if any, and this form and shows the menu.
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
            Menue_PK.Show()
        End If
    End Sub
    Private Sub bn_Sprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Sprache.Click
        ' The button caption holds the on/off state, and Musik is copied to Menue_PK. Speech can
        ' always be turned off, but turning it on is refused while Zeitgrenze is set.
        If bn_Sprache.Text = "Sprache aus" Then
            bn_Sprache.Text = "Sprache ein"
            Musik = False
            Menue_PK.Musik = False
        Else
            If Zeitgrenze Then
                MessageBox.Show("Sprachbegleitung ist nur im Übungsmodus möglich.")
            Else
                bn_Sprache.Text = "Sprache aus"
                Musik = True
                Menue_PK.Musik = True
            End If
        End If
        Auswaehlen()
    End Sub
    Public Sub Auswaehlen()
        ' For "Kreis", pass n focuses tb_Eingabe with the same number, 1 to 7. Otherwise the
        ' numbering is shifted down by one, so pass 1 focuses tb_Eingabe0 and pass 8 focuses
        ' tb_Eingabe7. A pass number with no Case leaves focus where it is.
        If Auswahl(Figur) = "Kreis" Then
            Select Case Nr_Durchlauf
                Case 1
                    tb_Eingabe1.Select()
                Case 2
                    tb_Eingabe2.Select()
                Case 3
                    tb_Eingabe3.Select()
                Case 4
                    tb_Eingabe4.Select()
                Case 5
                    tb_Eingabe5.Select()
                Case 6
                    tb_Eingabe6.Select()
                Case 7
                    tb_Eingabe7.Select()
            End Select
        Else
            Select Case Nr_Durchlauf
                Case 1
                    tb_Eingabe0.Select()
                Case 2
                    tb_Eingabe1.Select()
                Case 3
                    tb_Eingabe2.Select()
                Case 4
                    tb_Eingabe3.Select()
                Case 5
                    tb_Eingabe4.Select()
                Case 6
                    tb_Eingabe5.Select()
                Case 7
                    tb_Eingabe6.Select()
                Case 8
                    tb_Eingabe7.Select()
            End Select
        End If
    End Sub
End Class
