Imports System.Reflection
Imports WindowsApplication1

''' <summary>
''' Trainer "Volumen, Masse und Dichte": every job from Form_Start through Menue_MDV and
''' Rechenblatt_MDV to Auswertung_Geo, as a user clicks it.
''' </summary>
Public Class MDVTests
    ''' <summary>
    ''' Factors that bring every unit label the sheet shows onto the base units kg and m³. A label
    ''' text missing from this table makes the Dictionary lookup throw KeyNotFoundException, so each
    ''' new unit the sheet can show needs an entry here.
    ''' </summary>
    Private Shared ReadOnly SI As New Dictionary(Of String, Double) From {
        {"mg", 0.000001}, {"g", 0.001}, {"kg", 1}, {"t", 1000},
        {"mm³", 0.000000001}, {"cm³", 0.000001}, {"dm³", 0.001}, {"m³", 1}}

    ''' <summary>The box of the sought quantity: the one that is not read-only.</summary>
    Private Shared Function Gefragt(R As Rechenblatt_MDV) As TextBox
        ' The checks run in this order, so if more than one box were editable, mass would win over
        ' volume and volume over density. Density is returned without its ReadOnly flag being
        ' checked.
        If Not R.tb_Masse.ReadOnly Then Return R.tb_Masse
        If Not R.tb_Volumen.ReadOnly Then Return R.tb_Volumen
        Return R.tb_Dichte
    End Function

    ''' <summary>The right answer, worked out from the two given values and the units shown.</summary>
    Private Shared Function Antwort(R As Rechenblatt_MDV) As String
        ' Density factor from the density's two unit labels. For example, g over cm³ gives 0.001 /
        ' 0.000001 = 1000, the number of kg/m³ in one g/cm³.
        Dim Rho = SI(R.lb_Zaehler.Text) / SI(R.lb_Nenner.Text)
        Dim Me_ = SI(R.lb_Benennung_M.Text), Ve = SI(R.lb_Benennung_V.Text)
        Dim x As Double
        ' Each branch converts the two given values to kg, m³ and kg/m³ and applies m = ρ·V or a
        ' rearrangement of it. It then divides by the factor of the sought box's own unit. CDbl
        ' parses with the current culture and throws on a given box that holds no number.
        If Gefragt(R) Is R.tb_Masse Then
            ' Example: density 2 g/cm³ and volume 3 dm³, with the mass shown in kg, give 2 · 1000
            ' · 3 · 0.001 / 1 = 6.
            x = CDbl(R.tb_Dichte.Text) * Rho * CDbl(R.tb_Volumen.Text) * Ve / Me_
        ElseIf Gefragt(R) Is R.tb_Volumen Then
            ' Example: mass 6 kg and density 2 g/cm³, with the volume shown in dm³, give 6 · 1 /
            ' (2 · 1000) / 0.001 = 3.
            x = CDbl(R.tb_Masse.Text) * Me_ / (CDbl(R.tb_Dichte.Text) * Rho) / Ve
        Else
            ' Example: mass 6 kg and volume 3 dm³, with the density shown in g/cm³, give 6 / (3 ·
            ' 0.001) / 1000 = 2.
            x = CDbl(R.tb_Masse.Text) * Me_ / (CDbl(R.tb_Volumen.Text) * Ve) / Rho
        End If
        ' Rounding to nine places removes the binary noise that the small factors bring in.
        ' ToString formats with the current culture, the same culture CDbl uses when the tests
        ' read the text back.
        Return Math.Round(x, 9).ToString()
    End Function

    ''' <summary>
    ''' One attempt: the text goes into whichever box is editable, then the solve button is clicked.
    ''' The tests below show that a non-numeric text is only answered with a prompt and does not use
    ''' up a try.
    ''' </summary>
    Private Shared Sub Eingeben(R As Rechenblatt_MDV, Text As String)
        Gefragt(R).Text = Text
        Klick(R.bn_Loesung)
    End Sub

    Private Shared Function Menue_oeffnen() As Menue_MDV
        F.Form_Start.Show()
        ' The trainer's menu item is clicked only after Warten is given the enabled state of the
        ' start window's menu strip. If it returns False, the test stops with the message shown.
        Assert.True(Warten(Function() F.Form_Start.MenuStrip1.Enabled), "Startfenster gibt das Menü nicht frei")
        Klick(F.Form_Start.VolumenMasseUndDichteToolStripMenuItem)
        Return F.Menue_MDV
    End Function

    ''' <summary>"Gesuchte Größe" with exactly the given boxes ticked, then "Ja" to start.</summary>
    Private Shared Function Starten(M As Menue_MDV, ParamArray Groessen() As CheckBox) As Rechenblatt_MDV
        ' Opens the sought-quantity panel. Each of the three boxes ends up checked exactly when it
        ' is among Groessen, so a call with no boxes clears all of them and leaves the choice to
        ' the menu.
        Klick(M.Gesuchte_GroesseToolStripMenuItem1)
        For Each Box In {M.CheckBox1, M.CheckBox2, M.CheckBox3}
            Box.Checked = Groessen.Contains(Box)
        Next
        ' Einstellung confirms the choice, and LSP_Start answers the start question with its
        ' preset answer. Only after both does the sheet form get returned.
        Klick(M.bn_Einstellung)
        Klick(M.bn_LSP_Start)
        Return F.Rechenblatt_MDV
    End Function

    Private Shared Sub Zum_Start(A As Auswertung_Geo)
        ' Abbrechen leaves the evaluation. The praise picture is clicked only when it is shown,
        ' and in every case the start window must be visible afterwards.
        Klick(A.bn_Abbrechen)
        If A.pb_Lob_bn.Visible Then Klick(A.pb_Lob_bn)
        Assert.True(F.Form_Start.Visible)
    End Sub

    <Fact>
    Public Sub Uebung_mit_zwei_Spielern_prueft_zaehlt_und_endet_in_der_Auswertung()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' The two avatars, picked in turn, become players 1 and 2.
                Klick(M.pb_m_6) : Klick(M.pb_w_4) : Klick(M.bn_Spielerzahl_Bild)  ' Harry Hirn (m), Lara (w)
                ' Two tasks per player on the hard level; with all three boxes ticked below, any
                ' of the quantities may be sought.
                M.nd_Aufgabenzahl.Value = 2 : M.rb_schwierig.Checked = True
                Klick(M.bn_Grundeinstellungen_OK)
                Dim R = Starten(M, M.CheckBox1, M.CheckBox2, M.CheckBox3)

                Assert.StartsWith("Aufgabe 1, lieber Harry Hirn! Berechne", R.lb_Aufforderung.Text)
                ' A word is answered with a prompt and is not counted as a try: three numeric
                ' wrong entries still follow before the solution appears.
                Eingeben(R, "viel")
                Assert.Equal("Bitte eine Zahl eingeben", R.lb_Aufforderung.Text)
                ' The expected value is worked out now, from the task's given values, and is
                ' compared with the sought box once the sheet fills in the solution.
                Dim Soll = Antwort(R)
                Eingeben(R, "-1")
                Assert.StartsWith("Leider falsch", R.lb_Aufforderung.Text)
                Eingeben(R, "-1")
                ' After two wrong entries the solve button is still there, so one try remains.
                Assert.True(R.bn_Loesung.Visible)
                Eingeben(R, "-1")
                Assert.StartsWith("Hier ist das richtige Ergebnis", R.lb_Aufforderung.Text)
                ' Compared as numbers, so formatting differences between the sheet and Antwort do
                ' not matter.
                Assert.Equal(CDbl(Soll), CDbl(Gefragt(R).Text))
                Assert.False(R.bn_Loesung.Visible)
                Klick(R.bn_Naechste_A)

                ' After player 1's failed task, player 2 gets task 1.
                Assert.StartsWith("Aufgabe 1, liebe Lara!", R.lb_Aufforderung.Text)
                Eingeben(R, Antwort(R))
                Assert.StartsWith("Richtig, Lara", R.lb_Aufforderung.Text)
                ' A right answer gives 5 points. The solved counter counts per player against the
                ' task number of 2.
                Assert.Equal("5 Punkte", R.lb_Punkte.Text)
                Assert.Equal("Gelöste Aufgaben: 1 von 2", R.lb_Geloeste_Aufgaben.Text)
                Klick(R.bn_Naechste_A)
                Assert.StartsWith("Aufgabe 2,", R.lb_Aufforderung.Text)
                ' Task 2 for each player in turn, answered right both times.
                For i = 1 To 2
                    Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Next

                Klick(R.bn_Auswertung)
                ' Player 1 solved 1 of 2 tasks and player 2 solved 2 of 2, at 5 points each, so
                ' the totals are 5 and 10.
                Assert.Equal({1S, 2S}, {M.geloest(1), M.geloest(2)})
                Assert.Equal({5, 10}, {F.Form_Start.Punkte(1), F.Form_Start.Punkte(2)})
                Assert.Equal(10, F.Form_Start.Gesamtpunktzahl(2))
                ' Druck(1, k) holds task k with a blank for the answer; Druck(2, k) holds the same
                ' task with no blanks left.
                Assert.Contains("= _________________ ", M.Druck(1, 1))
                Assert.DoesNotContain("____", M.Druck(2, 1))
                Dim A = F.Auswertung_Geo
                Assert.True(A.Visible)
                ' The evaluation starts with player 1.
                Assert.StartsWith("Lieber Harry Hirn,", A.lb_Auswertung.Text)
                Zum_Start(A)
            End Sub)
    End Sub

    <Fact>
    Public Sub Kopfrechnen_Statusfelder_Sprache_ein_Versuch_und_Abbruch()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' A single avatar gives a single player.
                Klick(M.pb_w_3) : Klick(M.bn_Spielerzahl_Bild)  ' Gripsy allein
                M.nd_Aufgabenzahl.Value = 4 : Klick(M.bn_Grundeinstellungen_OK)
                Assert.Equal("Aufgabenzahl: 4", M.lb_AZahl.Text)
                ' Clicking the task-count label opens the settings. Abbruch there resets the count
                ' to 10, not to the 4 just set.
                Klick(M.lb_AZahl) : Klick(M.bn_Abbruch_Einst)
                Assert.Equal(10, M.Anzahl_Aufgaben)
                Assert.Equal("Aufgabenzahl: 10", M.lb_AZahl.Text)
                ' Starting before a sought quantity has been chosen is refused with a message.
                Assert.Contains("gesuchte Größe auswählen", Modal(Sub() Klick(M.LernspielStartenToolStripMenuItem)))
                Klick(M.GrundeinstellungenToolStripMenuItem)
                M.rb_Kopfrechnen_ja.Checked = True : Klick(M.bn_Grundeinstellungen_OK)
                Assert.True(M.Kopfrechnen)
                ' Each status label click toggles its own setting, here to one try and speech on.
                Klick(M.lb_LoesungsV) : Klick(M.lb_Musik)
                Assert.Equal({"Lösungsversuche: 1", "Sprache: ein"}, {M.lb_LoesungsV.Text, M.lb_Musik.Text})
                Dim R = Starten(M)                                ' nichts angekreuzt: Masse wird gesucht
                ' The menu ticks mass by itself when nothing was ticked.
                Assert.True(M.CheckBox1.Checked)
                Assert.Same(R.tb_Masse, Gefragt(R))

                Assert.DoesNotContain(",", R.tb_Volumen.Text)     ' Kopfrechnen: ganze Volumen, feste Dichten
                Assert.Contains(CDbl(R.tb_Dichte.Text), {0.5, 2, 3, 4, 5, 8, 10, 11, 12, 20})
                ' While the face timer runs, every picture the face shows is collected. The set
                ' keeps each image object once, and eight different ones must appear before Timer1
                ' stops.
                Dim Gesichter As New HashSet(Of Image)
                Assert.True(Warten(Function()
                                       If R.pb_Hinweis.Image IsNot Nothing Then Gesichter.Add(R.pb_Hinweis.Image)
                                       Return Not R.Timer1.Enabled
                                   End Function), "das sprechende Gesicht hört nicht auf")
                Assert.Equal(8, Gesichter.Count)
                ' Worked out before the only try is used.
                Dim Soll = Antwort(R)
                ' With one try, the first wrong entry reveals the solution at once.
                Eingeben(R, "-1")
                Assert.StartsWith("Hier ist das richtige Ergebnis", R.lb_Aufforderung.Text)
                Assert.Equal(CDbl(Soll), CDbl(R.tb_Masse.Text))
                Klick(R.bn_Sprache)
                ' The button names the next action, so after speech is switched off it reads
                ' "Sprache ein", and the menu's Musik flag follows.
                Assert.Equal("Sprache ein", R.bn_Sprache.Text)
                Assert.False(M.Musik)

                Klick(R.bn_Ende)
                ' rb_ja must be checked before Schluss. The sheet is then disposed and the menu
                ' shows again.
                R.rb_ja.Checked = True : Klick(R.bn_Schluss)
                Assert.True(R.IsDisposed) : Assert.True(M.Visible)
                ' Beenden disposes the menu and returns to the start window.
                Klick(M.BeendenToolStripMenuItem1)
                Assert.True(M.IsDisposed) : Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Testmodus_endet_wenn_die_Zeit_der_Spieler_abgelaufen_ist()
        Run(Sub()
                Dim M = Menue_oeffnen()
                Klick(M.pb_m_3) : Klick(M.pb_m_4) : Klick(M.bn_Spielerzahl_Bild)  ' Mary Meister, Einstein
                Klick(M.bn_Grundeinstellungen_OK)
                ' Level 20 is stored as 4 tasks a minute.
                Klick(M.LevelEinstellenToolStripMenuItem) : M.nd_Level.Value = 20 : Klick(M.bn_Level)
                Assert.Equal(4.0, M.moegl_Aufgaben_Minute)
                ' The click switches test mode on, and the item's text then names the mode.
                Klick(M.TestenToolStripMenuItem)
                Assert.Equal("Testmodus", M.TestenToolStripMenuItem.Text)
                ' Nothing is ticked, so the menu's default quantity is used.
                Klick(M.Gesuchte_GroesseToolStripMenuItem1) : Klick(M.bn_Einstellung) : Klick(M.bn_LSP_Start)
                ' In test mode the start asks for a time first; 2 minutes per player is chosen.
                Assert.True(M.gb_Zeit.Visible)
                M.nd_Zeitwahl.Value = 2 : Klick(M.bn_Zeitwahl)
                Dim R = F.Rechenblatt_MDV
                ' In test mode the clock is shown, the help button is hidden and speech is
                ' refused.
                Assert.True(R.lb_Zeitanzeige.Visible) : Assert.False(R.bn_Hilfe.Visible)
                Assert.Contains("nur im Übungsmodus", Modal(Sub() Klick(R.bn_Sprache)))
                ' The remaining time per player is read from a private field by reflection.
                ' Players are counted from 1 and the value is in milliseconds, so 2 min is 120000.
                ' The array comes back by reference, so writing into Restzeit changes the sheet's
                ' own clock.
                Dim Restzeit = CType(R.GetType().GetField("Zeit_pro_Spieler", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(R), Integer())
                Assert.Equal(120000, Restzeit(1))

                Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)   ' Mary richtig, noch Zeit
                Eingeben(R, "-1")                                    ' Einstein falsch
                ' With only 300 ms left for player 2, the right answer below is followed by the
                ' time-up message instead of a new task.
                Restzeit(2) = 300
                Eingeben(R, Antwort(R)) : Klick(R.bn_Naechste_A)
                Assert.Equal("Lieber Einstein, deine Zeit ist abgelaufen!", R.lb_Aufforderung.Text)
                Klick(R.bn_Naechster_Spieler)
                ' Player 1 goes on with task 2 while player 2 is out.
                Assert.StartsWith("Aufgabe 2, liebe Mary Meister!", R.lb_Aufforderung.Text)
                Restzeit(1) = 300
                ' Three wrong entries end the task, and the 300 ms left for player 1 run out as
                ' well.
                Eingeben(R, "-1") : Eingeben(R, "-1") : Eingeben(R, "-1") : Klick(R.bn_Naechste_A)
                Assert.Equal("Liebe Mary Meister, deine Zeit ist abgelaufen!", R.lb_Aufforderung.Text)
                Klick(R.bn_Naechster_Spieler)

                Klick(R.bn_Auswertung)
                ' Player 2's only task counts as solved even though the first entry was wrong.
                ' Player 1's failed second task counts as worked on but not solved.
                Assert.Equal({1S, 1S}, {M.geloest(1), M.geloest(2)})
                Assert.Equal({2S, 1S}, {M.bearbeitet(1), M.bearbeitet(2)})
                Assert.Equal({5, 5}, {F.Form_Start.Punkte(1), F.Form_Start.Punkte(2)})
                Assert.Equal(40, F.Form_Start.Gesamtpunktzahl(1))           ' 5 Punkte · 2 min · 4 Aufgaben/min
                Dim A = F.Auswertung_Geo
                Assert.Contains("in 2 Minuten 1 Aufgabe ", A.lb_Auswertung.Text)
                Zum_Start(A)
            End Sub)
    End Sub

    <Fact>
    Public Sub Arbeitsblatt_mit_eigenem_Namen_sammelt_die_Aufgaben()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' Names are typed in directly instead of picked as avatars.
                Klick(M.pb_direkt)
                M.nd_Zaehler.Value = 1 : Klick(M.bn_Spielerzahl)
                ' The typed "bert" is shown as "Bert"; pb_m marks the name as a boy's.
                M.tb_SNamen.Text = "bert" : Klick(M.bn_Spieler_ein) : Klick(M.pb_m)
                Assert.Equal("Bert", M.lb_Spieler_1.Text)
                M.nd_Aufgabenzahl.Value = 2 : Klick(M.bn_Grundeinstellungen_OK)
                ' With worksheet printing on, test mode is disabled and changing players is
                ' refused.
                Klick(M.AufgabenDruckenToolStripMenuItem1)
                Assert.True(M.AufgabenDruckenToolStripMenuItem1.Checked) : Assert.False(M.TestenToolStripMenuItem.Enabled)
                Assert.Contains("'Arbeitsblatt drucken' ausschalten", Modal(Sub() Klick(M.SpielerToolStripMenuItem1)))
                Dim R = Starten(M, M.CheckBox3)

                ' Only density is ticked, so density is sought.
                Assert.Same(R.tb_Dichte, Gefragt(R))
                ' In worksheet mode the sought box already holds the right answer.
                Assert.Equal(CDbl(Antwort(R)), CDbl(R.tb_Dichte.Text))
                ' The expected solution line is built from the shown value and the two density
                ' unit labels.
                Dim Loesung = "Dichte (ρ) = " & R.tb_Dichte.Text & " " & R.lb_Zaehler.Text & "/" & R.lb_Nenner.Text & "."
                Klick(R.bn_Loesung)                  ' Aufgabe 1 aufs Blatt
                ' Skipping a task leaves the sheet asking for task 2.
                Klick(R.bn_Naechste_A)               ' eine auslassen
                Assert.StartsWith("Aufgabe 2 in die Druckvorlage", R.lb_Aufforderung.Text)
                ' With 2 tasks, the sheet is full after the second OK and the evaluation opens
                ' with the title box.
                Klick(R.bn_Loesung)                  ' Aufgabe 2, das Blatt ist voll

                Dim A = F.Auswertung_Geo
                Assert.True(A.gb_Titel_Arbeitsblatt.Visible)
                ' Task 1 is printed with a blank, its solution line goes into Druck(2, 1), and
                ' Druck(1, 3) stays empty because only two tasks were taken.
                Assert.StartsWith("  1) Berechne die Dichte eines Stoffes: Masse (m) = ", M.Druck(1, 1))
                Assert.Contains("Dichte (ρ) = _________________ ", M.Druck(1, 1))
                Assert.Contains(Loesung, M.Druck(2, 1))
                Assert.StartsWith("  2) ", M.Druck(1, 2))
                Assert.Equal("", M.Druck(1, 3))
                A.tb_Titel_Arbeitsblatt.Text = "Dichte" : Klick(A.bn_Titel_Arbeitsblatt)
                Zum_Start(A)
            End Sub)
    End Sub

    <Fact>
    Public Sub Hilfen_Infos_und_Neustart_oeffnen()
        Run(Sub()
                Dim M = Menue_oeffnen()
                ' Warten gets the title picture's background image; the test stops with the
                ' message shown unless it becomes Nothing.
                Assert.True(Warten(Function() M.pb_Pythagoras.BackgroundImage Is Nothing), "Titelanimation endet nicht")
                Klick(M.HilfeToolStripMenuItem)
                ' The menu's help opens the help window at the start window topic.
                Assert.Equal("Startfenster", F.Lernspielhilfe.cb_Inhalt.Text)
                F.Lernspielhilfe.Close()
                Klick(M.pb_w_6) : Klick(M.bn_Spielerzahl_Bild) : Klick(M.bn_Grundeinstellungen_OK)
                Klick(M.ÜberDasLernspielToolStripMenuItem)
                ' While an info text is shown, the menu strip is disabled. Clicking the label
                ' hides the text and the menu strip comes back.
                Assert.True(M.lb_Info1.Visible) : Assert.False(M.MenuStrip1.Enabled)
                Klick(M.lb_Info1)
                Klick(M.WeitereProdukteToolStripMenuItem)
                Assert.True(M.lb_Info2.Visible)
                Klick(M.lb_Info2)
                Assert.True(M.MenuStrip1.Enabled)

                ' Only volume is ticked.
                Dim R = Starten(M, M.CheckBox2)
                Klick(R.bn_Hilfe)
                Dim H = F.Hilfe_MDV
                Assert.True(H.Visible)
                ' The figure help window of this trainer, with a picture loaded.
                Assert.Equal("Masse, Dichte und Volumen/Hilfe", H.Text)
                Assert.NotNull(H.pb_hilfe.Image)
                Klick(H.bn_zurueck)
                Assert.False(H.Visible)
                Klick(R.bn_Programmhilfe)
                Assert.Equal("Übungen_Volumen-Dichte-Masse", F.Lernspielhilfe.cb_Inhalt.Text)
                F.Lernspielhilfe.Close()

                ' Clicking this label disposes both the sheet and the menu, and a fresh menu opens
                ' at player selection.
                Klick(R.Noch_im_Rennen)
                Assert.True(R.IsDisposed) : Assert.True(M.IsDisposed)
                Dim Neu = F.Menue_MDV
                Assert.True(Neu.Visible) : Assert.True(Neu.gb_Spieler_Bild.Visible)
                Klick(Neu.BeendenToolStripMenuItem1)
                Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub
End Class
