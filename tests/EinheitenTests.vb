Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' Trainer "Umrechnung von Einheiten": every job from Form_Start through Menue_Einheiten and
''' Rechenblatt_Einheiten to Auswertung_Geo, as a user clicks it.
''' </summary>
Public Class EinheitenTests
    ''' <summary>Each unit in SI base units (m, m², m³, kg, s); the tables are checked against it.</summary>
    Private Shared ReadOnly SI As New Dictionary(Of String, Double) From {
        {"mm", 0.001}, {"cm", 0.01}, {"dm", 0.1}, {"m", 1}, {"km", 1000},
        {"mm²", 0.000001}, {"cm²", 0.0001}, {"dm²", 0.01}, {"m²", 1}, {"a", 100}, {"ha", 10000}, {"km²", 1000000},
        {"mm³", 0.000000001}, {"cm³", 0.000001}, {"dm³", 0.001}, {"m³", 1}, {"l", 0.001}, {"hl", 0.1},
        {"mg", 0.000001}, {"g", 0.001}, {"kg", 1}, {"t", 1000}, {"Pfd", 0.5}, {"Ztr", 50}, {"dz", 100},
        {"s", 1}, {"min", 60}, {"h", 3600}, {"d", 86400}}

    ''' <summary>The right answer to the task on the sheet, worked out from the units shown.</summary>
    Private Shared Function Antwort(R As Rechenblatt_Einheiten) As String
        ' The value is scaled through SI base units: 3 km to m gives 3 × 1000 / 1 = 3000. Rounding
        ' to 9 places removes binary noise such as 0.30000000000000004. CDbl and ToString both use
        ' the current culture, so the answer is typed in the label's number notation.
        Return Math.Round(CDbl(R.lb_Aufgabe.Text) * SI(R.lb_Benennung_A.Text) / SI(R.lb_Loesung.Text), 9).ToString()
    End Function

    Private Shared Sub Eingeben(R As Rechenblatt_Einheiten, Text As String)
        ' The entry goes in through the box and the solution button, as a user would type and
        ' confirm.
        R.tb_Eingabe.Text = Text
        Klick(R.bn_Loesung)
    End Sub

    Private Shared Function Menue_oeffnen() As Menue_Einheiten
        F.Form_Start.Show()
        ' The start form's menu must be enabled before the trainer item can be clicked.
        Assert.True(Warten(Function() F.Form_Start.MenuStrip1.Enabled), "Startfenster gibt das Menü nicht frei")
        Klick(F.Form_Start.Einheiten_ToolStripMenuItem)
        Return F.Menue_Einheiten
    End Function

    ''' <summary>Auswahl der Einheiten with exactly the given boxes ticked, then "Ja" to start.</summary>
    Private Shared Function Starten(M As Menue_Einheiten, ParamArray Bereiche() As CheckBox) As Rechenblatt_Einheiten
        Klick(M.Einheitenwahl_1_ToolStripMenuItem1)
        ' Every box is set, ticked or not, so choices left from an earlier run do not carry over.
        For Each Box In {M.CheckBox1, M.CheckBox2, M.CheckBox3, M.CheckBox4, M.CheckBox5}
            Box.Checked = Bereiche.Contains(Box)
        Next
        Klick(M.bn_Einstellung)
        Klick(M.bn_LSP_Start)
        Return F.Rechenblatt_Einheiten
    End Function

    ''' <summary>Leaves the evaluation with "Beenden" (and the praise button if it comes first).</summary>
    Private Shared Sub Zum_Start(A As Auswertung_Geo)
        Klick(A.bn_Abbrechen)
        ' The praise button appears only at full marks, and it, not Abbrechen, then leads to
        ' Form_Start.
        If A.pb_Lob_bn.Visible Then Klick(A.pb_Lob_bn)
        Assert.True(F.Form_Start.Visible)
    End Sub

    Private Shared Function Feld(R As Object, Name As String) As Object
        ' Throws if no non-public instance field has that name.
        Return R.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(R)
    End Function

    <Fact>
    Public Sub Uebung_mit_zwei_Spielern_prueft_zaehlt_und_endet_in_der_Auswertung()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_m_2) : Klick(M.pb_w_3) : Klick(M.bn_Spielerzahl_Bild)  ' Mr. Big (m), Gripsy (w)
                Assert.Equal("Es spielen jetzt:", M.lb_Wer_spielt.Text)
                ' Two tasks per player.
                M.nd_Aufgabenzahl.Value = 2 : Klick(M.bn_Grundeinstellungen_OK)
                Assert.Equal("Aufgabenzahl: 2", M.lb_AZahl.Text)
                ' A worksheet is refused while two players are set; the message mentions "einem
                ' Mitspieler".
                Assert.Contains("einem Mitspieler", Modal(Sub() Klick(M.AufgabenDruckenToolStripMenuItem1)))
                ' Length and area units (boxes 1 and 2).
                Dim R = Starten(M, M.CheckBox1, M.CheckBox2)

                Assert.StartsWith("Aufgabe 1: Bitte rechne", R.lb_Aufforderung.Text)
                Assert.EndsWith("lieber Mr. Big!", R.lb_Aufforderung.Text)
                ' A word is rejected with a request for a number.
                Eingeben(R, "zwei")
                Assert.Equal("Bitte gib eine Zahl ein!", R.lb_Aufforderung.Text)
                ' The answer is taken before the wrong entries, while the task labels still show
                ' the task.
                Dim Soll = Antwort(R)
                Eingeben(R, "-1")
                ' Three wrong entries follow: after the second the solution button is still there,
                ' after the third the result is shown and the button hidden.
                Assert.StartsWith("Leider falsch", R.lb_Aufforderung.Text)
                Eingeben(R, "-1")
                Assert.True(R.bn_Loesung.Visible)
                Eingeben(R, "-1")
                Assert.StartsWith("Hier ist das richtige Ergebnis", R.lb_Aufforderung.Text)
                ' Compared as numbers, so different number formats of the same value do not fail.
                Assert.Equal(CDbl(Soll), CDbl(R.tb_Eingabe.Text))
                Assert.False(R.bn_Loesung.Visible)
                ' A shown solution earns no points.
                Assert.Equal("0 Punkte", R.lb_Punkte.Text)
                Klick(R.bn_Naechste_A)

                Assert.EndsWith("liebe Gripsy!", R.lb_Aufforderung.Text)
                ' Gripsy solves her first task: 5 points, 1 of her 2 tasks.
                Eingeben(R, Antwort(R))
                Assert.StartsWith("Richtig, Gripsy", R.lb_Aufforderung.Text)
                Assert.Equal("5 Punkte", R.lb_Punkte.Text)
                Assert.Equal("Gelöste Aufgaben: " & vbCr & "1 von 2", R.lb_Geloeste_Aufgaben.Text)
                Klick(R.bn_Naechste_A)
                ' Both players had task 1, so the turn goes back to Mr. Big with task 2.
                Assert.StartsWith("Aufgabe 2:", R.lb_Aufforderung.Text)
                ' Mr. Big and then Gripsy each solve task 2.
                For i = 1 To 2
                    Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Next

                Klick(R.bn_Auswertung)
                ' Mr. Big solved only task 2, Gripsy both.
                Assert.Equal({1S, 2S}, {M.geloest(1), M.geloest(2)})
                Assert.Equal({5, 10}, {F.Form_Start.Punkte(1), F.Form_Start.Punkte(2)})
                ' 2 tasks × 5 points = 10.
                Assert.Equal(10, F.Form_Start.Gesamtpunktzahl(1))
                ' Druck(1, 1) keeps the blank and Druck(1, 2) has none.
                Assert.Contains("= ________ ", M.Druck(1, 1))
                Assert.DoesNotContain("________", M.Druck(1, 2))
                Dim A = F.Auswertung_Geo
                Assert.True(A.Visible)
                Assert.StartsWith("Lieber Mr. Big,", A.lb_Auswertung.Text)
                Zum_Start(A)
            End Sub)
    End Sub

    ''' <summary>All rows of the sheet's five tables as (from, factor, to): 1 from = factor to.</summary>
    Private Shared Function Tabellen(R As Rechenblatt_Einheiten) As List(Of Tuple(Of String, String, String))
        Dim Liste As New List(Of Tuple(Of String, String, String))
        For Each Name In {"Einheiten_Laenge", "Einheiten_Flaeche", "Einheiten_Raum", "Einheiten_Masse", "Einheiten_Zeit"}
            Dim T = CType(Feld(R, Name), String(,))
            ' Row 0 is skipped. Column 0 holds the source unit, columns 1 to 4 the factors, and
            ' columns 5 to 8 the target units.
            For g = 1 To T.GetUpperBound(0)
                For k = 1 To 4
                    Liste.Add(Tuple.Create(T(g, 0), T(g, k), T(g, k + 4)))
                Next
            Next
        Next
        Return Liste
    End Function

    <Fact>
    Public Sub Umrechnungstabellen_stimmen()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_w_2) : Klick(M.bn_Spielerzahl_Bild) : Klick(M.bn_Grundeinstellungen_OK)
                Dim R = Starten(M, M.CheckBox1)
                Dim Zeilen = Tabellen(R)
                ' Faktor takes the first row matching both units; a missing pair makes First
                ' throw.
                Dim Faktor = Function(Von As String, Nach As String) CDbl(Zeilen.First(Function(z) z.Item1 = Von And z.Item3 = Nach).Item2)
                Assert.Equal(1000.0, Faktor("km", "m"))
                Assert.Equal(100.0, Faktor("ha", "a"))
                Assert.Equal(60.0, Faktor("h", "min"))
                Assert.Equal(1000.0, Faktor("m³", "l"))
                Assert.Equal(20.0, Faktor("t", "Ztr"))
                ' The SI dictionary has 29 units (5 length, 7 area, 6 volume, 7 mass, 4 time), and
                ' each table row converts one of them four ways.
                Assert.Equal(29 * 4, Zeilen.Count)                 ' 29 Einheiten, je 4 Umrechnungen
                For Each z In Zeilen
                    ' Each row must satisfy factor × SI(to) / SI(from) = 1, e.g. t to Ztr: 20 × 50
                    ' / 1000 = 1.
                    Assert.True(Math.Abs(CDbl(z.Item2) * SI(z.Item3) / SI(z.Item1) - 1) < 0.000000001, "1 " & z.Item1 & " = " & z.Item2 & " " & z.Item3)
                Next
                ' The sheet ends only after "ja" is confirmed in its end box, then the menu is
                ' closed.
                Klick(R.bn_Ende) : R.rb_ja.Checked = True : Klick(R.bn_Schluss)
                Klick(M.Ende_ToolStripMenuItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub Statusfelder_Sprache_ein_Versuch_und_Abbruch()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' A single player.
                Klick(M.pb_w_4) : Klick(M.bn_Spielerzahl_Bild)  ' Lara allein
                M.nd_Aufgabenzahl.Value = 5 : Klick(M.bn_Grundeinstellungen_OK)
                ' Clicking the task count label reopens the basic settings.
                Klick(M.lb_AZahl)
                Assert.True(M.gb_Grundeinstellungen.Visible)
                Klick(M.bn_Abbruch_Einst)
                ' After Abbruch the count reads 10, not the 5 confirmed before.
                Assert.Equal(10, M.Anzahl_Aufgaben)
                Assert.Equal("Aufgabenzahl: 10", M.lb_AZahl.Text)
                ' The dice game is refused for one player.
                Assert.Contains("mindestens 2 Spieler", Modal(Sub() Klick(M.lb_Wuerfelspiel)))
                ' Each label click switches its setting: attempts to 1, difficulty to hard, speech
                ' on.
                Klick(M.lb_LoesungsV) : Klick(M.lb_schwierig) : Klick(M.lb_Musik)
                Assert.Equal({"Lösungsversuche: 1", "Schwierigkeitsgrad: schwer", "Sprache: ein"},
                             {M.lb_LoesungsV.Text, M.lb_schwierig.Text, M.lb_Musik.Text})
                Assert.False(M.Aufgaben_wiederholen) : Assert.True(M.Schwierigkeitsgrad) : Assert.True(M.Musik)
                ' Time units (box 5).
                Dim R = Starten(M, M.CheckBox5)

                Assert.Equal("Sprache aus", R.bn_Sprache.Text)
                ' Each face picture the hint box shows while Timer1 runs is collected, and at
                ' least 8 different ones are required.
                Dim Gesichter As New HashSet(Of Image)
                Assert.True(Warten(Function()
                                       If R.pb_Hinweis.Image IsNot Nothing Then Gesichter.Add(R.pb_Hinweis.Image)
                                       Return Not R.Timer1.Enabled
                                   End Function), "das sprechende Gesicht hört nicht auf")
                Assert.True(Gesichter.Count >= 8, "nur " & Gesichter.Count & " Bilder der Sprechanimation")
                Dim Soll = Antwort(R)
                ' With one attempt, a single wrong entry already shows the result.
                Eingeben(R, "-1")
                Assert.StartsWith("Hier ist das richtige Ergebnis", R.lb_Aufforderung.Text)
                Assert.Equal(CDbl(Soll), CDbl(R.tb_Eingabe.Text))
                ' Switching speech off on the sheet also clears the menu's Musik.
                Klick(R.bn_Sprache)
                Assert.Equal("Sprache ein", R.bn_Sprache.Text)
                Assert.False(M.Musik)

                Klick(R.bn_Ende)
                Assert.True(R.gb_Ende.Visible)
                ' Confirming the end disposes the sheet and shows the menu again.
                R.rb_ja.Checked = True : Klick(R.bn_Schluss)
                Assert.True(R.IsDisposed) : Assert.True(M.Visible)
                Klick(M.Ende_ToolStripMenuItem)
                Assert.True(M.IsDisposed) : Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Testmodus_endet_wenn_die_Zeit_der_Spieler_abgelaufen_ist()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_m_4) : Klick(M.pb_w_1) : Klick(M.bn_Spielerzahl_Bild)  ' Einstein, Dr. Schlau
                Klick(M.bn_Grundeinstellungen_OK)
                Klick(M.LevelEinstellenToolStripMenuItem) : M.nd_Level.Value = 10 : Klick(M.bn_Level)
                ' Level 10 gives 2 tasks per minute.
                Assert.Equal(2.0, M.moegl_Aufgaben_Minute)
                Klick(M.TestenToolStripMenuItem)
                Assert.Equal("Testmodus", M.TestenToolStripMenuItem.Text)
                Klick(M.Einheitenwahl_1_ToolStripMenuItem1) : Klick(M.bn_Einstellung) : Klick(M.bn_LSP_Start)
                Assert.True(M.gb_Zeit.Visible)
                ' 3 minutes per player, 180000 for each clock.
                M.nd_Zeitwahl.Value = 3 : Klick(M.bn_Zeitwahl)
                Dim R = F.Rechenblatt_Einheiten
                Assert.True(R.lb_Zeitanzeige.Visible) : Assert.False(R.bn_Hilfe.Visible)
                Assert.Contains("nur im Übungsmodus", Modal(Sub() Klick(R.bn_Sprache)))
                ' The sheet's own clock array is obtained, so writing to it changes the time each
                ' player has left.
                Dim Restzeit = CType(Feld(R, "Zeit_pro_Spieler"), Integer())
                Assert.Equal(180000, Restzeit(1))

                Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)   ' Einstein richtig, noch Zeit
                Eingeben(R, "-1")                                    ' Dr. Schlau falsch
                ' With only 300 left, Dr. Schlau's clock runs out during his next task.
                Restzeit(2) = 300                                    ' seine Uhr ist fast abgelaufen
                Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Assert.Equal("Lieber Dr. Schlau, deine Zeit ist abgelaufen!", R.lb_Aufforderung.Text)
                ' The second professor label is cleared when the time runs out.
                Assert.Equal("", R.lb_Prof2.Text)
                Klick(R.bn_Naechster_Spieler)
                ' Only Einstein has time left, so he gets task 2.
                Assert.StartsWith("Aufgabe 2:", R.lb_Aufforderung.Text)
                Assert.EndsWith("lieber Einstein!", R.lb_Aufforderung.Text)
                Restzeit(1) = 300
                Eingeben(R, "-1") : Eingeben(R, "-1") : Eingeben(R, "-1") : Klick(R.bn_Naechste_A)
                Assert.Equal("Lieber Einstein, deine Zeit ist abgelaufen!", R.lb_Aufforderung.Text)
                Klick(R.bn_Naechster_Spieler)

                Klick(R.bn_Auswertung)
                ' Each solved one task; Einstein worked on two, Dr. Schlau on one.
                Assert.Equal({1S, 1S}, {M.geloest(1), M.geloest(2)})
                Assert.Equal({2S, 1S}, {M.bearbeitet(1), M.bearbeitet(2)})
                Assert.Equal({5, 5}, {F.Form_Start.Punkte(1), F.Form_Start.Punkte(2)})
                ' 5 points × 3 minutes × 2 tasks per minute = 30.
                Assert.Equal(30, F.Form_Start.Gesamtpunktzahl(1))           ' 5 Punkte · 3 min · 2 Aufgaben/min
                Dim A = F.Auswertung_Geo
                ' One solved task is shown as "1 Aufgabe".
                Assert.Contains("in 3 Minuten 1 Aufgabe ", A.lb_Auswertung.Text)
                Zum_Start(A)
            End Sub)
    End Sub

    <Fact>
    Public Sub Testmodus_geht_mit_dem_Spieler_weiter_der_noch_Zeit_hat_auch_ueber_100_Runden()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_m_4) : Klick(M.pb_w_1) : Klick(M.bn_Spielerzahl_Bild)  ' Einstein, Dr. Schlau
                Klick(M.bn_Grundeinstellungen_OK)
                Klick(M.TestenToolStripMenuItem)
                Klick(M.Einheitenwahl_1_ToolStripMenuItem1) : Klick(M.bn_Einstellung) : Klick(M.bn_LSP_Start)
                M.nd_Zeitwahl.Value = 3 : Klick(M.bn_Zeitwahl)
                Dim R = F.Rechenblatt_Einheiten
                Dim Restzeit = CType(Feld(R, "Zeit_pro_Spieler"), Integer())
                ' Einstein's clock is made to run out during his first task.
                Restzeit(1) = 300
                Eingeben(R, "-1") : Eingeben(R, "-1") : Eingeben(R, "-1") : Klick(R.bn_Naechste_A)
                Assert.Equal("Lieber Einstein, deine Zeit ist abgelaufen!", R.lb_Aufforderung.Text)
                Klick(R.bn_Naechster_Spieler)
                ' Every later round skips Einstein, and the points shown are Dr. Schlau's.
                For Runde = 1 To 101
                    Assert.EndsWith("Dr. Schlau!", R.lb_Aufforderung.Text)
                    Assert.Equal(F.Form_Start.Punkte(2) & " Punkte", R.lb_Punkte.Text)
                    Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Next
                ' Dr. Schlau's clock now runs out too, after one more solved task.
                Restzeit(2) = 300
                Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Klick(R.bn_Naechster_Spieler)
                Assert.False(R.bn_Loesung.Visible)   ' the game is over
                Klick(R.bn_Auswertung)
                ' 101 tasks in the loop plus the one after it make 102 for Dr. Schlau.
                Assert.Equal({0S, 102S}, {M.geloest(1), M.geloest(2)})
                Assert.Equal(99, CInt(M.Anzahl_Aufgaben))
                Zum_Start(F.Auswertung_Geo)
            End Sub)
    End Sub

    <Fact>
    Public Sub Arbeitsblatt_mit_eigenem_Namen_sammelt_die_Aufgaben()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_direkt)
                ' One player entered by name instead of by picture.
                M.nd_Zaehler.Value = 1 : Klick(M.bn_Spielerzahl)
                ' The name is typed in lower case and appears as "Anna"; pb_w sets her as female.
                M.tb_SNamen.Text = "anna" : Klick(M.bn_Spieler_ein) : Klick(M.pb_w)
                Assert.Equal("Anna", M.lb_Spieler_1.Text)
                M.nd_Aufgabenzahl.Value = 2 : Klick(M.bn_Grundeinstellungen_OK)
                Klick(M.AufgabenDruckenToolStripMenuItem1)
                ' With worksheet printing on, test mode is disabled.
                Assert.True(M.AufgabenDruckenToolStripMenuItem1.Checked) : Assert.False(M.TestenToolStripMenuItem.Enabled)
                ' The player count cannot be changed while worksheet printing is on.
                Assert.Contains("'Arbeitsblatt drucken' ausschalten", Modal(Sub() Klick(M.Spielerzahl_ToolStripMenuItem)))
                Dim R = Starten(M, M.CheckBox3)

                ' The expected entry is built from the labels before the click moves the sheet on.
                Dim Aufgabe = " 1) " & R.lb_Aufgabe.Text & " " & R.lb_Benennung_A.Text & " = "
                Dim Loesung = R.tb_Eingabe.Text & " " & R.lb_Loesung.Text
                ' In worksheet mode the answer is already in the box.
                Assert.Equal(CDbl(Antwort(R)), CDbl(R.tb_Eingabe.Text))
                Klick(R.bn_Loesung)                  ' Aufgabe 1 aufs Blatt
                Klick(R.bn_Naechste_A)               ' eine auslassen
                ' A skipped task is not counted, so the next one is again announced as task 2.
                Assert.StartsWith("Aufgabe 2 in die Druckvorlage", R.lb_Aufforderung.Text)
                Klick(R.bn_Loesung)                  ' Aufgabe 2, das Blatt ist voll

                Dim A = F.Auswertung_Geo
                ' After the second task the sheet is full and the evaluation opens, asking for a
                ' worksheet title.
                Assert.True(A.gb_Titel_Arbeitsblatt.Visible)
                Assert.StartsWith(Aufgabe & "________ ", M.Druck(1, 1))
                ' Row 1 holds the task with the blank and row 2 the same task with answer and
                ' unit.
                Assert.StartsWith(Aufgabe & Loesung, M.Druck(2, 1))
                Assert.StartsWith(" 2) ", M.Druck(1, 2))
                ' With two tasks the third entry stays empty.
                Assert.Equal("", M.Druck(1, 3))
                A.tb_Titel_Arbeitsblatt.Text = "Volumen" : Klick(A.bn_Titel_Arbeitsblatt)
                Zum_Start(A)
            End Sub)
    End Sub

    <Fact>
    Public Sub Hilfen_Infos_und_Neustart_oeffnen()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' The title animation is over once the background image is gone; only then is the
                ' menu clicked.
                Assert.True(Warten(Function() M.pb_Einheiten.BackgroundImage Is Nothing), "Titelanimation endet nicht")
                Klick(M.HilfeToolStripMenuItem)
                Assert.Equal("Startfenster", F.Lernspielhilfe.cb_Inhalt.Text)
                F.Lernspielhilfe.Close()
                Klick(M.pb_m_5) : Klick(M.bn_Spielerzahl_Bild) : Klick(M.bn_Grundeinstellungen_OK)
                Klick(M.LSP_Info_ToolStripMenuItem)
                ' While an info label is shown the menu is disabled; clicking the label closes it.
                Assert.True(M.lb_Info1.Visible) : Assert.False(M.MenuStrip1.Enabled)
                Klick(M.lb_Info1)
                Klick(M.Produkt_ToolStripMenuItem)
                Assert.True(M.lb_Info2.Visible)
                Klick(M.lb_Info2)
                Assert.True(M.MenuStrip1.Enabled)

                Dim R = Starten(M, M.CheckBox4)
                Klick(R.bn_Hilfe)
                Dim H = F.Hilfe_Einheiten
                Assert.Equal("Umrechnung von Einheiten/Gewichtseinheiten/Hilfe", H.Text)
                Assert.NotNull(H.pb_hilfe.Image)
                Klick(H.bn_zurueck)
                ' Closing the unit help disposes it and returns to the visible sheet.
                Assert.True(H.IsDisposed) : Assert.True(R.Visible)
                Klick(R.bn_Programmhilfe)
                Assert.Equal("Übungen-Ergebniseingabe_Einheiten", F.Lernspielhilfe.cb_Inhalt.Text)
                F.Lernspielhilfe.Close()

                ' This disposes both sheet and menu; a new menu instance then shows at the player
                ' picture selection.
                Klick(R.Noch_im_Rennen)
                Assert.True(R.IsDisposed) : Assert.True(M.IsDisposed)
                Dim Neu = F.Menue_Einheiten
                Assert.True(Neu.Visible) : Assert.True(Neu.gb_Spieler_Bild.Visible)
                Klick(Neu.Ende_ToolStripMenuItem)
                Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub
End Class
