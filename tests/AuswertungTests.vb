Imports WindowsApplication1

''' <summary>
''' The evaluation window Auswertung_Geo as every trainer opens it, its printing and saving, and the
''' help window Lernspielhilfe. Printing goes to the cups-pdf printer that stubs/drucker.sh sets up.
''' </summary>
Public Class AuswertungTests

    ''' <summary>
    ''' Opens the trainer from Form_Start's menu, gives its menu form what the sheet's Spiel_vorbei
    ''' and the menu hand on (players Anna and Ben, the solved counts, the Druck rows; the sheet adds
    ''' 5 points per solved task to Form_Start.Punkte) and ends the run with the sheet's Zur_Auswertung.
    ''' </summary>
    Private Function Auswertung_oeffnen(Kennung As Integer, Anzahl As Integer, Arbeitsblatt As Boolean, ParamArray Geloest() As Integer) As Auswertung_Geo
        ' The start form's menu must be enabled before a trainer can be picked, so the assertion
        ' waits on MenuStrip1.Enabled rather than on visibility alone.
        Dim S = F.Form_Start
        S.Show()
        Assert.True(Warten(Function() S.MenuStrip1.Enabled), "Startfenster gibt das Menü nicht frei")
        ' The menu item is chosen by the position of Kennung in {1, 4, 5, 6}: Kennung 5 sits at
        ' index 2 and clicks the Pyramide item. Any other Kennung gives index -1 and the array
        ' access throws.
        Klick({S.Einheiten_ToolStripMenuItem, S.Prisma_ToolStripMenuItem, S.Pyramide_ToolStripMenuItem, S.VolumenMasseUndDichteToolStripMenuItem}({1, 4, 5, 6}.ToList().IndexOf(Kennung)))
        Dim M As Form = Menue_von(Kennung)
        ' The name of the selection field differs per trainer and is looked up with Kennung as
        ' index; slots 0, 2 and 3 are never used, and Prisma and PK share "Auswahl". GetValue
        ' hands back the menu's own array, so the writes that follow change the menu's selection
        ' in place.
        Dim Auswahl As String() = Feld(M, {"", "Auswahl_Umrechnung", "", "", "Auswahl", "Auswahl", "Auswahl_Dichte"}(Kennung)).GetValue(M)
        ' Slot 1 carries the topic the evaluation names, e.g. Kennung 4 gives "Dreieck", which the
        ' first theory expects to read as "Dreiecksprisma".
        Auswahl(0) = "1" : Auswahl(1) = {"", "Längeneinheiten", "", "", "Dreieck", "Kreis", "Masse"}(Kennung)
        ' Only Arbeitsblatt varies between the theories; Zeitgrenze and Musik are cleared on every
        ' run.
        Feld(M, "Arbeitsblatt_drucken").SetValue(M, Arbeitsblatt) : Feld(M, "Zeitgrenze").SetValue(M, False) : Feld(M, "Musik").SetValue(M, False)
        ' The player count is the number of solved counts passed, so (7, 10) gives two players.
        ' Anzahl_Aufgaben is a Short field and FieldInfo.SetValue does not widen a boxed Integer,
        ' hence the CShort.
        Feld(M, "AZ_Spieler").SetValue(M, Geloest.Length) : Feld(M, "Anzahl_Aufgaben").SetValue(M, CShort(Anzahl))
        ' Like the selection, these three arrays are the menu's own instances, so the loops below
        ' fill them in place.
        Dim Spielerliste As String(,) = Feld(M, "Spielerliste").GetValue(M), geloest_M As Short() = Feld(M, "geloest").GetValue(M)
        Dim Druck As String(,) = Feld(M, "Druck").GetValue(M)
        ' Player i takes slot i of {"Anna", "Ben"}, so more than two solved counts would throw.
        ' With Anzahl 10 and 7 solved, Punkte is 35 and Gesamtpunktzahl 50, the "35 von 50" the
        ' first theory reads.
        For i = 1 To Geloest.Length
            Spielerliste(i, 0) = {"Anna", "Ben"}(i - 1) : Spielerliste(i, 1) = {"w", "m"}(i - 1)
            geloest_M(i) = Geloest(i - 1)
            S.Punkte(i) = 5 * Geloest(i - 1) : S.Gesamtpunktzahl(i) = 5 * Anzahl
        Next
        ' One row more than Anzahl is filled, at most 100: Anzahl 50 fills 1 to 51. Row 2 puts
        ' "45" before the task number, so task 1 reads "451", the answer the solutions printout is
        ' checked for.
        For j = 1 To Math.Min(Anzahl + 1, 100)
            Druck(1, j) = Aufgabe(Kennung, j, "________")
            Druck(2, j) = Aufgabe(Kennung, j, "45" & j)
        Next
        ' The menu is hidden first, so the first theory can see it come back after the praise
        ' button.
        M.Hide()
        Select Case Kennung
            Case 1 : F.Rechenblatt_Einheiten.Zur_Auswertung()
            Case 4 : F.Rechenblatt_Prisma.Zur_Auswertung()
            Case 5 : F.Rechenblatt_PK.Zur_Auswertung()
            Case Else : F.Rechenblatt_MDV.Zur_Auswertung()
        End Select
        ' The window must already be visible right after Zur_Auswertung returns; no waiting is
        ' done here.
        Dim A = F.Auswertung_Geo
        Assert.True(A.Visible)
        Return A
    End Function

    ''' <summary>A Friend field of a menu form (the late binder of VB sees only Public members).</summary>
    Private Function Feld(M As Form, Name As String) As Reflection.FieldInfo
        ' Returns Nothing when no non-public instance field has that name, and the caller's
        ' GetValue or SetValue then throws.
        Return M.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' Case Else sends every Kennung other than 1, 4 and 5 to the MDV menu.
    ''' </summary>
    Private Function Menue_von(Kennung As Integer) As Form
        Select Case Kennung
            Case 1 : Return F.Menue_Einheiten
            Case 4 : Return F.Menue_Prisma
            Case 5 : Return F.Menue_PK
            Case Else : Return F.Menue_MDV
        End Select
    End Function

    ''' <summary>A Druck entry as the sheets write it: one line for Einheiten, lines ending in vbCr for the others.</summary>
    Private Function Aufgabe(Kennung As Integer, Nr As Integer, Loesung As String) As String
        ' Nr 3 with the blank gives " 3) 4,5 m = ________ cm;".
        If Kennung = 1 Then Return " " & Nr & ") 4,5 m = " & Loesung & " cm;"
        ' The checks split on vbCr and use only the first line, e.g. "Aufgabe 3: V = 500 cm³",
        ' since the saved or printed text need not keep these line ends.
        Return "Aufgabe " & Nr & ": V = 500 cm³" & vbCr & "m = " & Loesung & " g" & vbCr
    End Function

    Private Function Text_Auswertung(Nr As Integer) As String
        ' The path is relative, so the file is read from the working directory; Nr picks the grade
        ' text, e.g. 4 for the 70 % case.
        Return IO.File.ReadAllText("Texte/Auswertung_" & Nr & ".txt")
    End Function

    ''' <summary>Closes what a failed step left open, so the next test starts at Form_Start.</summary>
    Private Sub Aufraeumen()
        ' The open forms are copied with ToList first, because closing a form while looping over
        ' OpenForms changes that collection.
        For Each Fenster In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf Fenster Is Form_Start Then Fenster.Close()
        Next
        ' Form_Start is shown again in case the failed step closed or hid it.
        F.Form_Start.Show()
    End Sub

    ''' <summary>
    ''' Runs a step that prints (its print dialog's own OK is clicked, which under Mono leaves a print
    ''' controller on the document) and hands back the text of the PDF that cups-pdf writes into the
    ''' Out folder of /etc/cups/cups-pdf.conf; Woerter gets each word with its box (pdftotext -bbox).
    ''' </summary>
    Private Function Pdf_Text(Schritt As Action, Optional ByRef Woerter As String = Nothing) As String
        ' The default holds the cups-pdf placeholder ${USER}; any "Out " line in the config
        ' overrides it, and the last such line wins.
        Dim Out = "/var/spool/cups-pdf/${USER}"
        For Each Zeile In IO.File.ReadAllLines("/etc/cups/cups-pdf.conf")
            If Zeile.StartsWith("Out ") Then Out = Zeile.Substring(4).Trim()
        Next
        ' The home directory is the sixth colon-separated field of the user's line in /etc/passwd;
        ' First throws if there is no such line.
        Dim Heim = IO.File.ReadAllLines("/etc/passwd").First(Function(z) z.StartsWith(Environment.UserName & ":")).Split(":"c)(5)
        Dim Ordner = Out.Replace("${HOME}", Heim).Replace("${USER}", Environment.UserName)
        ' The PDFs already in the folder are noted here, so only a file written by this step
        ' counts. A missing folder gives an empty list.
        Dim Alt = If(IO.Directory.Exists(Ordner), IO.Directory.GetFiles(Ordner, "*.pdf"), {})
        ' The print dialog is answered by its own accept button, and OK is the result expected.
        Modal(Schritt, DialogResult.OK, Function(Fenster)
                                            Fenster.AcceptButton.PerformClick()
                                            Return ""
                                        End Function)
        Dim Text As String = "", Neu As String = Nothing
        ' The job finishes later than the click. Each attempt runs pdftotext on the first new PDF;
        ' a non-zero exit or an empty text counts as not ready yet, which covers a file still
        ' being written.
        Dim Fertig = Warten(Function()
                                If Not IO.Directory.Exists(Ordner) Then Return False
                                Neu = IO.Directory.GetFiles(Ordner, "*.pdf").Except(Alt).FirstOrDefault()
                                If Neu Is Nothing Then Return False
                                ' -layout keeps the page layout, "-" sends the text to standard
                                ' output, and UTF-8 decoding keeps umlauts such as in "Lösungen".
                                Dim P = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Neu & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
                                Text = P.StandardOutput.ReadToEnd()
                                P.WaitForExit()
                                Return P.ExitCode = 0 AndAlso Text.Trim() <> ""
                            End Function, 30000)
        Assert.True(Fertig, "kein PDF in " & Ordner & " (läuft stubs/drucker.sh?)")
        ' A second run with -bbox returns every word with its box coordinates (yMin and so on),
        ' which the page-footer check parses.
        Dim Boxen = Process.Start(New ProcessStartInfo("pdftotext", "-bbox """ & Neu & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = System.Text.Encoding.UTF8})
        Woerter = Boxen.StandardOutput.ReadToEnd()
        Boxen.WaitForExit()
        ' The PDF is deleted only after both reads.
        IO.File.Delete(Neu)
        Return Text
    End Function

    ''' <summary>Runs a step that opens the save dialog, hands back the file name it proposes and cancels it.</summary>
    Private Function Vorgeschlagener_Name(Schritt As Action) As String
        ' The proposed name is the text of the first ComboBox ending in ".txt", or Nothing if
        ' there is none. Cancel keeps the dialog from writing a file.
        Return Modal(Schritt, DialogResult.Cancel, Function(Fenster) Fenster.Controls.OfType(Of ComboBox)().Select(Function(c) c.Text).FirstOrDefault(Function(t) t.EndsWith(".txt")))
    End Function

    <Theory>
    <InlineData(1, "Einheitenumrechnung, Einheiten: Längeneinheiten")>
    <InlineData(4, "Berechnungen an Prismen, geometrische Figuren: Dreiecksprisma")>
    <InlineData(5, "Berechnungen an Pyramide und Kegel, geometrische Figuren: Kegel")>
    <InlineData(6, "Volumen, Dichte und Masse, gesuchte Größen: Masse")>
    Public Sub Uebung_wird_je_Spieler_bewertet_und_Neues_Spiel_fuehrt_ins_Menue(Kennung As Integer, Bereich As String)
        Run(Sub()
                Try
                    ' Two players over 10 tasks: Anna solves 7, Ben 10.
                    Dim A = Auswertung_oeffnen(Kennung, 10, False, 7, 10)
                    ' The salutation follows column 1 of Spielerliste: "w" gives "Liebe Anna", "m"
                    ' gives "Lieber Ben".
                    Assert.StartsWith("Liebe Anna," & vbCr & vbCr & "im Bereich Geometrie/Grundlagen, " & Bereich & ", hast du von 10 Aufgaben 7 Aufgaben ", A.lb_Auswertung.Text)
                    ' 7 of 10 is 70 percent, and 5 points per task make 35 of 50.
                    Assert.EndsWith("das sind 70 Prozent. Von 50 erreichbaren Punkten hast du 35 Punkte erreicht.", A.lb_Auswertung.Text)
                    ' 70 % lies between 60 and 73 %, so grade text 4.
                    Assert.Equal(Text_Auswertung(4), A.lb_Note.Text)
                    Assert.False({A.gb_Titel_Arbeitsblatt, A.gb_fertig, A.pb_Lob, A.pb_Lob_bn, A.lb_OK, A.bn_Neues_Spiel}.Any(Function(c) c.Visible))

                    ' Saving over an existing file replaces what it held.
                    Dim Pfad = IO.Path.GetTempFileName()
                    IO.File.WriteAllText(Pfad, "alt")
                    ' Datei_sichern is called directly with the path, so no save dialog is
                    ' involved.
                    A.Datei_sichern(Pfad)
                    Assert.StartsWith("Liebe Anna,", IO.File.ReadAllText(Pfad))
                    IO.File.Delete(Pfad)
                    Klick(A.bn_fertig)

                    ' bn_Weiter moves on to the next player's evaluation.
                    Klick(A.bn_Weiter)
                    Assert.StartsWith("Lieber Ben," & vbCr & vbCr & "im Bereich Geometrie/Grundlagen, " & Bereich & ", hast du von 10 Aufgaben 10 Aufgaben ", A.lb_Auswertung.Text)
                    ' 10 of 10 is 100 %, the top grade text 2.
                    Assert.Equal(Text_Auswertung(2), A.lb_Note.Text)
                    ' Ben is the last player, so Weiter is disabled.
                    Assert.False(A.bn_Weiter.Enabled)

                    ' 100 % brings the praise first; its button then starts the new round.
                    Klick(A.bn_Neues_Spiel)
                    Assert.Equal("Gratuliere, lieber Ben," & vbCr & "eine Spitzenleistung!!!", A.lb_Note.Text)
                    Assert.True(A.pb_Lob.Visible AndAlso A.lb_OK.Visible)
                    Assert.False(A.bn_Neues_Spiel.Visible OrElse A.bn_Abbrechen.Visible)
                    Dim M = Menue_von(Kennung)
                    ' The praise button closes the evaluation and reopens the menu with the solved
                    ' counts of both players reset to 0. Skip(1) passes over slot 0, which the
                    ' players never use.
                    Klick(A.pb_Lob_bn)
                    Assert.False(A.Visible)
                    Assert.True(M.Visible)
                    Assert.Equal({0S, 0S}, CType(Feld(M, "geloest").GetValue(M), Short()).Skip(1).Take(2))
                Finally
                    Aufraeumen()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Grade text by the share of solved tasks (91/73/60/45 %), none below Wertungsgrenze tasks
    ''' (10 for Einheiten, 5 for the others), praise only above 93 %; Beenden leads to Form_Start.
    ''' </summary>
    <Theory>
    <InlineData(1, 9, 8, 1, False)>
    <InlineData(6, 4, 3, 1, False)>
    <InlineData(6, 5, 5, 2, True)>
    <InlineData(1, 100, 93, 2, False)>
    <InlineData(1, 11, 10, 3, False)>
    <InlineData(1, 10, 6, 4, False)>
    <InlineData(6, 20, 9, 5, False)>
    <InlineData(6, 10, 1, 5, False)>
    Public Sub Note_Text_und_Lob_folgen_den_Regeln(Kennung As Integer, Anzahl As Integer, Geloest As Integer, Text_Nr As Integer, Lob As Boolean)
        ' Traced: Einheiten 8 of 9 gives text 1 despite 89 %, because 9 < 10 tasks; MDV 3 of 4
        ' gives text 1 (4 < 5); MDV 5 of 5 gives text 2 with praise; 93 of 100 gives text 2
        ' without praise, since praise needs more than 93 %; 10 of 11 (90.9 %) gives 3; 6 of 10
        ' (60 %) gives 4; 9 of 20 (45 %) and 1 of 10 both give 5.
        Run(Sub()
                Try
                    Dim A = Auswertung_oeffnen(Kennung, Anzahl, False, Geloest)
                    Dim Erwartet = Text_Auswertung(Text_Nr)
                    ' Text 1 gets the minimum appended, e.g. "(10 Aufgaben)!" for Einheiten and
                    ' "(5 Aufgaben)!" for the others.
                    If Text_Nr = 1 Then Erwartet &= vbCr & "(" & If(Kennung = 1, 10, 5) & " Aufgaben)!"
                    Assert.Equal(Erwartet, A.lb_Note.Text)
                    ' Exactly one solved task is expected as "1 Aufgabe ", every other count with
                    ' "Aufgaben ".
                    If Text_Nr > 1 Then Assert.Contains("von " & Anzahl & " Aufgaben " & Geloest & " Aufgabe" & If(Geloest = 1, " ", "n "), A.lb_Auswertung.Text)
                    Assert.True(A.bn_Neues_Spiel.Visible)

                    ' After Abbrechen the window stays open only when praise is shown; the praise
                    ' button then leads to Form_Start.
                    Klick(A.bn_Abbrechen)
                    Assert.Equal(Lob, A.Visible)
                    If Lob Then
                        Assert.True(A.pb_Lob_bn.Visible AndAlso Not A.bn_Abbrechen.Visible)
                        Klick(A.pb_Lob_bn)
                    End If
                    Assert.False(A.Visible)
                    Assert.True(F.Form_Start.Visible)
                Finally
                    Aufraeumen()
                End Try
            End Sub)
    End Sub

    <Theory>
    <InlineData(1, "Einheitenumrechnung")>
    <InlineData(6, "Volumen_Masse_und_Dichte")>
    Public Sub Arbeitsblatt_nimmt_den_Titel_speichert_Aufgaben_und_druckt_Loesungen(Kennung As Integer, Dateiname As String)
        Run(Sub()
                Try
                    ' One player, 3 tasks, worksheet mode, nothing solved.
                    Dim A = Auswertung_oeffnen(Kennung, 3, True, 0)
                    Assert.True(A.gb_Titel_Arbeitsblatt.Visible)
                    ' Printing and Weiter stay disabled until a title is entered.
                    Assert.False(A.DruckenToolStripMenuItem.Enabled OrElse A.bn_Weiter.Enabled)
                    ' Help opens at the worksheet-title page while the title box is showing.
                    Klick(A.HilfeToolStripMenuItem)
                    Assert.Equal("Arbeitsblatt drucken-Titel", F.Lernspielhilfe.cb_Inhalt.Text)
                    Klick(F.Lernspielhilfe.bn_Ende)
                    A.tb_Titel_Arbeitsblatt.Text = "Klasse 7b"
                    Klick(A.bn_Titel_Arbeitsblatt)
                    Assert.False(A.gb_Titel_Arbeitsblatt.Visible)
                    Assert.True(A.DruckenToolStripMenuItem.Enabled AndAlso A.DruckenLoesungenToolStripMenuItem.Enabled)

                    ' The file is named after the trainer and prefilled with "alt", so the
                    ' overwrite can be seen.
                    Dim Pfad = IO.Path.Combine(IO.Path.GetTempPath(), Dateiname & ".txt")
                    IO.File.WriteAllText(Pfad, "alt")
                    A.Datei_sichern(Pfad)
                    Dim Datei = IO.File.ReadAllText(Pfad)
                    IO.File.Delete(Pfad)
                    ' The title is followed by an empty line, and lines end in vbCrLf.
                    Assert.StartsWith("Klasse 7b" & vbCrLf & vbCrLf, Datei)
                    Assert.Contains("Bearbeite bitte folgende Aufgaben:" & vbCrLf, Datei)
                    For j = 1 To 3
                        ' Only the first line of each task is searched for, because MDV tasks span
                        ' several lines.
                        Assert.Contains(Aufgabe(Kennung, j, "________").Split(CChar(vbCr))(0), Datei)
                    Next
                    Assert.True(A.gb_fertig.Visible)
                    Klick(A.bn_fertig)
                    Assert.False(A.gb_fertig.Visible OrElse A.bn_Weiter.Enabled)
                    Assert.True(A.bn_Abbrechen.Enabled AndAlso A.bn_Neues_Spiel.Enabled)

                    ' The solutions file is proposed as the trainer's name plus "_LSG.txt", and
                    ' the dialog is cancelled.
                    Assert.Equal(Dateiname & "_LSG.txt", Vorgeschlagener_Name(Sub() Klick(A.DateiToolStripMenuItem1)))
                    Assert.True(A.MenuStrip1.Enabled)

                    ' The solutions printout must hold the title, the heading and task 1's answer
                    ' "451" from the Druck rows.
                    Dim Pdf = Pdf_Text(Sub() Klick(A.DruckerToolStripMenuItem1))
                    Assert.Contains("Klasse 7b", Pdf)
                    Assert.Contains("Lösungen:", Pdf)
                    Assert.Contains(If(Kennung = 1, "4,5 m = 451 cm", "m = 451 g"), Pdf)
                    ' A preview after the print renders its page, it does not print again.
                    Dim Vorschau As Boolean? = Nothing
                    ' Each drawn page records whether the document's print controller is a preview
                    ' controller.
                    AddHandler A.PD_Drucken.PrintPage, Sub() Vorschau = A.PD_Drucken.PrintController.IsPreview
                    ' The preview dialog is answered only after a page has been drawn; the
                    ' callback's Boolean is turned into the string it must return.
                    Modal(Sub() Klick(A.VorschauLoesungenToolStripMenuItem), DialogResult.OK, Function(Fenster) Warten(Function() Vorschau.HasValue).ToString())
                    Assert.True(Vorschau)
                    Klick(A.bn_Abbrechen)
                    Assert.True(F.Form_Start.Visible)
                Finally
                    Aufraeumen()
                End Try
            End Sub)
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(4)>
    <InlineData(5)>
    <InlineData(6)>
    Public Sub Auswertung_wird_als_PDF_gedruckt(Kennung As Integer)
        Run(Sub()
                Try
                    ' 35 of 50 is 70 %, and 51 filled Druck rows are expected to run onto a second
                    ' page.
                    Dim A = Auswertung_oeffnen(Kennung, 50, False, 35)
                    ' The preview has to open a dialog; Modal must hand back a value for it.
                    Assert.NotNull(Modal(Sub() Klick(A.VorschauToolStripMenuItem)))
                    Dim Woerter As String = Nothing
                    Dim Pdf = Pdf_Text(Sub() Klick(A.DruckerToolStripMenuItem), Woerter)
                    Assert.Contains("Liebe Anna,", Pdf)
                    Assert.Contains("70 Prozent", Pdf)
                    Assert.Contains("Bearbeitete Aufgaben:", Pdf)
                    ' Task 1 and task 50 are checked for the first and the last listed task.
                    Assert.Contains(Aufgabe(Kennung, 1, "________").Split(CChar(vbCr))(0).Trim(), Pdf)
                    Assert.Contains(Aufgabe(Kennung, 50, "________").Split(CChar(vbCr))(0).Trim(), Pdf)
                    Assert.Contains("Seite 2", Pdf)
                    ' Every page is drawn at the scale of page 1: each "Seite n" stands as high on its page.
                    Dim Fuss = Text.RegularExpressions.Regex.Matches(Woerter, "yMin=""(\d+)[^>]*>Seite<").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value)
                    Assert.Single(Fuss.Distinct())
                    Klick(A.bn_Abbrechen)
                Finally
                    Aufraeumen()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Hilfe_zeigt_die_Seite_der_Auswertung_blaettert_im_Kreis_und_druckt()
        Run(Sub()
                Try
                    Dim A = Auswertung_oeffnen(1, 10, False, 7)
                    ' From the evaluation, help opens at "Auswertung-Übung".
                    Klick(A.HilfeToolStripMenuItem)
                    Dim H = F.Lernspielhilfe
                    Assert.True(H.Visible)
                    Assert.Equal("Auswertung-Übung", H.cb_Inhalt.Text)
                    ' Forward goes through Auswertung-Test, then after two more steps reaches
                    ' Würfelspiel, and one further step wraps round to Start.
                    Klick(H.bn_vor)
                    Assert.Equal("Auswertung-Test", H.cb_Inhalt.Text)
                    Klick(H.bn_vor) : Klick(H.bn_vor)
                    Assert.Equal("Würfelspiel", H.cb_Inhalt.Text)
                    Klick(H.bn_vor)
                    Assert.Equal("Start", H.cb_Inhalt.Text)
                    ' Back from Start returns to Würfelspiel, and the page before it is
                    ' Würfelspiel Spielverlauf.
                    Klick(H.bn_zurueck)
                    Assert.Equal("Würfelspiel", H.cb_Inhalt.Text)
                    Klick(H.bn_zurueck)
                    Assert.Equal("Würfelspiel Spielverlauf", H.cb_Inhalt.Text)
                    ' The printed help page is headed "Hilfe zu: " and the page name.
                    Assert.Contains("Hilfe zu: Würfelspiel Spielverlauf", Pdf_Text(Sub() Klick(H.bn_Drucken)))
                    Klick(H.bn_Ende)
                    Assert.False(H.Visible)
                    Klick(A.bn_Abbrechen)
                Finally
                    Aufraeumen()
                End Try
            End Sub)
    End Sub
End Class
