Imports System.Reflection
Imports System.Text.RegularExpressions
Imports WindowsApplication1

''' <summary>Helpers for the geometry trainers (Prisma and PK), shared by PrismaTests and PKTests.</summary>
Friend Module Geo
    ''' <summary>
    ''' The start window, shown and with its menu free after its title animation. Windows a failed
    ''' test may have left open are closed first, so every test begins where a user begins.
    ''' </summary>
    Friend Function Startfenster() As Form_Start
        For Each Fenster In Application.OpenForms.Cast(Of Form)().ToList()
            If Not TypeOf Fenster Is Form_Start Then Fenster.Close()
        Next
        Dim S = F.Form_Start
        S.Show()
        Assert.True(Warten(Function() S.MenuStrip1.Enabled), "Startmenü bleibt gesperrt")
        Return S
    End Function

    ''' <summary>A menu path as a user clicks it: every item on the way must be enabled.</summary>
    Friend Sub Menue(ParamArray Pfad() As ToolStripItem)
        For i = 0 To Pfad.Length - 2
            Assert.True(Pfad(i).Enabled, Pfad(i).Name & " ist gesperrt")
        Next
        Klick(Pfad(Pfad.Length - 1))
    End Sub

    ''' <summary>The answer box of the current step: the last one shown.</summary>
    Friend Function Eingabefeld(Blatt As Form) As TextBox
        For i = 7 To 0 Step -1
            Dim T = Blatt.Controls.Find("tb_Eingabe" & i, True)
            If T.Length > 0 AndAlso T(0).Visible Then Return CType(T(0), TextBox)
        Next
        Return Nothing
    End Function

    ''' <summary>Types an answer (a number in the German format, or a text) into the current box and clicks OK.</summary>
    Friend Sub Antworten(Blatt As Form, OK As Button, Wert As Object)
        Eingabefeld(Blatt).Text = If(TypeOf Wert Is String, CStr(Wert), CDbl(Wert).ToString())
        Klick(OK)
    End Sub

    ''' <summary>Rounds as the trainers do: half up to two decimals.</summary>
    Friend Function R2(x As Double) As Double
        Return Math.Floor(100 * x + 0.5) / 100
    End Function

    ''' <summary>The numbers of a text such as "a = 7 cm; hK = 5 cm" by name, or of "12,5 cm" under "0".</summary>
    Friend Function Werte(Text As String) As Dictionary(Of String, Double)
        Dim D As New Dictionary(Of String, Double)
        For Each T As Match In Regex.Matches(Text, "(?:(\w+) = )?(\d+(?:,\d+)?)")
            D(If(T.Groups(1).Success, T.Groups(1).Value, CStr(D.Count))) = CDbl(T.Groups(2).Value)
        Next
        Return D
    End Function

    ''' <summary>Moves a sheet's stopwatch (its private StopUhr) on, as if ms milliseconds had passed.</summary>
    Friend Sub Uhr_vorstellen(Blatt As Form, ms As Long)
        Dim Uhr = CType(Blatt.GetType().GetField("StopUhr", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Blatt), Stopwatch)
        Dim Feld = GetType(Stopwatch).GetField("elapsed", BindingFlags.NonPublic Or BindingFlags.Instance)
        Feld.SetValue(Uhr, CLng(Feld.GetValue(Uhr)) + ms * Stopwatch.Frequency \ 1000)
    End Sub

    ''' <summary>The evaluation window: its text for the player shown, which must hold each of the parts.</summary>
    Friend Sub Auswertung_zeigt(ParamArray Teile() As String)
        Dim A = F.Auswertung_Geo
        Assert.True(A.Visible)
        For Each T In Teile : Assert.Contains(T, A.lb_Auswertung.Text & A.lb_Note.Text) : Next
    End Sub

    ''' <summary>Weiter in the evaluation window (after the praise, if it comes).</summary>
    Friend Sub Auswertung_weiter()
        Dim A = F.Auswertung_Geo
        Klick(A.bn_Weiter)
        If A.lb_OK.Visible Then Klick(A.pb_Lob_bn)
    End Sub

    ''' <summary>Beenden in the evaluation window (after the praise, if it comes): back at the start window.</summary>
    Friend Sub Auswertung_beenden()
        Dim A = F.Auswertung_Geo
        Klick(A.bn_Abbrechen)
        If Not A.IsDisposed AndAlso A.lb_OK.Visible Then Klick(A.pb_Lob_bn)
        Assert.True(A.IsDisposed And F.Form_Start.Visible)
    End Sub

    ''' <summary>Counts the ticks of a help window's timer (and keeps it fast) while a step runs until Fertig holds.</summary>
    Friend Function Bilder_der_Animation(Uhr As Timer, Bild As PictureBox, Schritt As Action, Fertig As Func(Of Boolean)) As List(Of Image)
        Dim Bilder As New List(Of Image)
        Dim Zaehlen As EventHandler = Sub()
                                          Bilder.Add(Bild.Image)
                                          If Uhr.Enabled Then Uhr.Interval = 20
                                      End Sub
        AddHandler Uhr.Tick, Zaehlen
        Uhr.Interval = 20
        Schritt()
        Assert.True(Warten(Fertig), "Animation endet nicht")
        RemoveHandler Uhr.Tick, Zaehlen
        Return Bilder
    End Function

    ''' <summary>The help window Lernspielhilfe was opened with this Hilfekennung; it is closed again.</summary>
    Friend Sub Lernspielhilfe_mit(Kennung As Integer)
        Dim H = F.Lernspielhilfe
        Assert.True(H.Visible)
        Assert.Equal(Kennung, CInt(H.Hilfekennung))
        H.Close()
    End Sub
End Module

''' <summary>The prism trainer, every job from the start window.</summary>
Public Class PrismaTests
    Private Shared Function Oeffnen() As Menue_Prisma
        Klick(Startfenster().Prisma_ToolStripMenuItem)
        Dim M = F.Menue_Prisma
        Assert.True(M.Visible And M.gb_Spieler_Bild.Visible)
        Return M
    End Function

    ''' <summary>Picks avatars (Schlaumaus, Mr. Big, Lara) and confirms.</summary>
    Private Shared Sub Spieler(M As Menue_Prisma, Anzahl As Integer)
        Dim Bilder = {M.pb_m_1, M.pb_m_2, M.pb_w_4}
        For i = 0 To Anzahl - 1 : Klick(Bilder(i)) : Next
        Klick(M.bn_Spielerzahl_Bild)
    End Sub

    ''' <summary>Sets the open settings panel and confirms it.</summary>
    Private Shared Sub Einstellen(M As Menue_Prisma, Aufgaben As Integer, Optional Versuche As Integer = 3, Optional Pi As Integer = 1, Optional Sprache As Boolean = False)
        Assert.True(M.gb_Grundeinstellungen.Visible)
        M.nd_Aufgabenzahl.Value = Aufgaben
        If Versuche = 1 Then M.rb_1_Versuch.Checked = True Else M.rb_3_Versuche.Checked = True
        If Sprache Then M.rb_Sprache_ja.Checked = True Else M.rb_Sprache_nein.Checked = True
        M.rb_Pi_3.Checked = Pi = 1
        M.rb_Pi_3_14.Checked = Pi = 2
        M.rb_Pi_original.Checked = Pi = 3
        Klick(M.bn_Grundeinstellungen_OK)
    End Sub

    ''' <summary>Chooses the figures, answers "ja" to the start question (and the time, in test mode).</summary>
    Private Shared Function Starten(M As Menue_Prisma, Optional Figuren As String = "Rechteck Dreieck Kreis", Optional Minuten As Integer = 0) As Rechenblatt_Prisma
        Menue(M.LernspielToolStripMenuItem1, M.Auswahl_der_Grundflaeche_ToolStripMenuItem1)
        M.CheckBox1.Checked = Figuren.Contains("Rechteck")
        M.CheckBox2.Checked = Figuren.Contains("Dreieck")
        M.CheckBox3.Checked = Figuren.Contains("Kreis")
        Klick(M.bn_Einstellung)
        Klick(M.bn_LSP_Start)
        If Minuten > 0 Then
            M.nd_Zeitwahl.Value = Minuten
            Klick(M.bn_Zeitwahl)
        End If
        Dim B = F.Rechenblatt_Prisma
        Assert.True(B.Visible And Not M.Visible)
        Return B
    End Function

    ''' <summary>Leaves the trainer as a user does: abort the sheet if it is shown, then Beenden.</summary>
    Private Shared Sub Verlassen(M As Menue_Prisma)
        Dim B = Application.OpenForms.OfType(Of Rechenblatt_Prisma)().FirstOrDefault(Function(X) X.Visible)
        If B IsNot Nothing Then
            Klick(B.bn_Ende)
            B.rb_ja.Checked = True
            Klick(B.bn_Schluss)
            Assert.True(B.IsDisposed And M.Visible)
        End If
        Klick(M.BeendenToolStripMenuItem1)
        Assert.True(M.IsDisposed And F.Form_Start.Visible)
    End Sub

    ''' <summary>The step answers of the task shown, worked out from its given values (easy level).</summary>
    Private Shared Function Loesungen(B As Rechenblatt_Prisma, Optional Pi As Double = 3) As Double()
        Dim W = Werte(B.lb_Aufgabe.Text)
        If W.ContainsKey("r") Then                                  ' Zylinder: r, hK
            Dim U = R2(2 * W("r") * Pi), A = R2(W("r") ^ 2 * Pi)
            Return {2 * W("r"), U, A, A * W("hK"), U * W("hK"), U * W("hK") + 2 * A}
        End If
        Dim Um, Gr As Double
        If W.ContainsKey("c") Then                                  ' Dreiecksprisma: a, b, c, h, hK
            Um = W("a") + W("b") + W("c") : Gr = W("c") * W("h") / 2
        Else                                                        ' Rechtecksprisma: a, b, hK
            Um = 2 * (W("a") + W("b")) : Gr = W("a") * W("b")
        End If
        Return {Um, Gr, Gr * W("hK"), Um * W("hK"), Um * W("hK") + 2 * Gr}
    End Function

    Private Shared Sub Richtig_loesen(B As Rechenblatt_Prisma)
        For Each L In Loesungen(B, F.Menue_Prisma.pi) : Antworten(B, B.bn_Loesung, L) : Next
    End Sub

    '--- jobs 1, 13, 15: open, title animation, info texts, Beenden
    <Fact>
    Public Sub Oeffnen_Titelanimation_Info_und_Beenden()
        Run(Sub()
                Dim M = Oeffnen()
                Assert.False(M.LernspielToolStripMenuItem1.Enabled)
                Dim Titel = Bilder_der_Animation(M.Timer1, M.pb_UA, Sub() M.Timer2.Interval = 20, Function() M.pb_UA.BackgroundImage Is Nothing)
                Assert.Equal(4, Titel.Count)
                Spieler(M, 1)
                Klick(M.bn_Abbruch_Einst)
                Menue(M.InfoToolStripMenuItem, M.ÜberDasLernspielToolStripMenuItem)
                Assert.True(M.lb_Info1.Visible And Not M.MenuStrip1.Enabled)
                Klick(M.lb_Info1)
                Assert.True(Not M.lb_Info1.Visible And M.MenuStrip1.Enabled)
                Menue(M.InfoToolStripMenuItem, M.WeitereProdukteToolStripMenuItem)
                Assert.True(M.lb_Info2.Visible)
                Klick(M.lb_Info2)
                Assert.False(M.lb_Info2.Visible)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 2: players by avatar, Abbruch
    <Fact>
    Public Sub Spieler_per_Bild_waehlen()
        Run(Sub()
                Dim M = Oeffnen()
                Klick(M.bn_Spielerzahl_Bild)                        ' nobody picked: nothing happens
                Assert.True(M.gb_Spieler_Bild.Visible)
                Klick(M.pb_m_3) : Klick(M.pb_w_1)
                Assert.Equal("Spieler 2:" & Chr(13) & "Dr. Schlau", M.lb_w_1.Text)
                Klick(M.Button1)                                    ' Abbruch
                Assert.Equal("Dr. Schlau", M.lb_w_1.Text)
                Assert.True(M.pb_m_3.Enabled)
                Klick(M.pb_w_2) : Klick(M.pb_m_5) : Klick(M.pb_w_6) : Klick(M.pb_w_3)   ' a fourth pick is ignored
                Klick(M.bn_Spielerzahl_Bild)
                Assert.Equal(3, M.AZ_Spieler)
                Assert.Equal({"Boss", "Susi Schlaukopf", "Chefin"}, {M.lb_Spieler_1.Text, M.lb_Spieler_2.Text, M.lb_Spieler_3.Text})
                Assert.True(M.pb_Spieler_3.Visible And M.pb_Spieler_3.Image IsNot Nothing)
                Assert.Equal("Es spielen jetzt:", M.lb_Wer_spielt.Text)
                Assert.True(M.gb_Grundeinstellungen.Visible And M.gb_Brettspiel.Enabled)   ' first entry: settings follow
                Klick(M.bn_Grundeinstellungen_OK)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 3 and slip 1: typed names with boy/girl, at most 3 players (4 crashed the first task of player 4)
    <Fact>
    Public Sub Getippte_Namen_hoechstens_drei_Spieler()
        Run(Sub()
                Dim M = Oeffnen()
                Klick(M.pb_direkt)
                For i = 1 To 4 : M.nd_Zaehler.UpButton() : Next
                Assert.Equal(3D, M.nd_Zaehler.Value)
                Klick(M.bn_Spielerzahl)
                Assert.StartsWith(" OK, es gibt also 3 Mathematiker, die", M.lb_Spielerzahl.Text)
                Klick(M.bn_Spieler_ein)                             ' empty name: nothing happens
                Assert.False(M.pb_m.Visible)
                For Each Name In {"anna", "ben", "cleo"}
                    M.tb_SNamen.Text = Name
                    Klick(M.bn_Spieler_ein)
                    Klick(If(Name = "ben", M.pb_m, M.pb_w))
                Next
                Assert.Equal({"Anna", "Ben", "Cleo"}, {M.lb_Spieler_1.Text, M.lb_Spieler_2.Text, M.lb_Spieler_3.Text})
                Assert.True(M.Eigene_Wahl And M.pb_Spieler_2.Image IsNot Nothing)
                Einstellen(M, 1, Versuche:=1)
                Dim B = Starten(M, "Rechteck")
                For Each Anrede In {" liebe Anna!", " lieber Ben!", " liebe Cleo!"}
                    Assert.EndsWith(Anrede, B.lb_Aufforderung.Text)
                    Antworten(B, B.bn_Loesung, -1)
                    Klick(B.bn_Naechste_A)
                Next
                Assert.True(B.bn_Auswertung.Visible)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 4: choose players again; refused while worksheet printing is on
    <Fact>
    Public Sub Spieler_neu_waehlen()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 2)
                Einstellen(M, 10)
                Menue(M.EinstellungenToolStripMenuItem1, M.SpielerToolStripMenuItem)
                Assert.True(M.gb_Spieler_Bild.Visible And Not M.LernspielToolStripMenuItem1.Enabled)
                Klick(M.pb_w_4)
                Klick(M.bn_Spielerzahl_Bild)
                Assert.False(M.gb_Grundeinstellungen.Visible)          ' only the first entry opens the settings
                Assert.True(M.LernspielToolStripMenuItem1.Enabled)
                Assert.Equal("Lara", M.lb_Spieler_1.Text)
                Assert.False(M.lb_Spieler_2.Visible)
                Menue(M.EinstellungenToolStripMenuItem1, M.AufgabenDruckenToolStripMenuItem)
                Assert.Equal("Bitte vorher 'Arbeitsblatt drucken' ausschalten!", Modal(Sub() Menue(M.EinstellungenToolStripMenuItem1, M.SpielerToolStripMenuItem)))
                Assert.False(M.gb_Spieler_Bild.Visible)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 5: the settings panel (Lernspiel › Grundeinstellungen, Einstellungen › Grundeinstellungen, the task-count label); Abbruch resets
    <Fact>
    Public Sub Grundeinstellungen_setzen_und_abbrechen()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 2)
                M.rb_zufall_ja.Checked = True
                M.rb_schwierig.Checked = True
                M.rb_Brettspiel_ja.Checked = True
                Einstellen(M, 7, Versuche:=1, Pi:=2, Sprache:=True)
                Assert.True(M.Zufallswahl And M.Schwierigkeitsgrad And M.Brettspiel And M.Musik)
                Assert.False(M.Aufgaben_wiederholen)
                Assert.Equal(3.14, M.pi)
                Assert.Equal(7, CInt(M.Anzahl_Aufgaben))
                Assert.Equal({"Lösungsversuche: 1", "Sprache: ein", "p = 3,14", "Schwierigkeit: schwer", "Aufgabenzahl: 7"},
                             {M.lb_LoesungsV.Text, M.lb_Musik.Text, M.lb_Pi.Text, M.lb_schwierig.Text, M.lb_AZahl.Text})
                Assert.False(M.AufgabenDruckenToolStripMenuItem.Enabled Or M.TestenToolStripMenuItem.Enabled)   ' board game on: no worksheet, no test mode
                Menue(M.LernspielToolStripMenuItem1, M.Grundeinstellungen_1_ToolStripMenuItem)
                Assert.True(M.gb_Grundeinstellungen.Visible And Not M.LernspielToolStripMenuItem1.Enabled)
                Klick(M.bn_Abbruch_Einst)
                Assert.False(M.Zufallswahl Or M.Schwierigkeitsgrad Or M.Brettspiel Or M.Musik)
                Assert.True(M.Aufgaben_wiederholen And M.pi = 3 And M.Anzahl_Aufgaben = 10 And M.lb_AZahl.Enabled)
                Assert.Equal("Aufgabenzahl: 10", M.lb_AZahl.Text)
                Assert.True(M.TestenToolStripMenuItem.Enabled And M.AufgabenDruckenToolStripMenuItem.Enabled)
                Menue(M.EinstellungenToolStripMenuItem1, M.GrundeinstellungenToolStripMenuItem)
                Assert.True(M.gb_Grundeinstellungen.Visible)
                Klick(M.bn_Abbruch_Einst)
                Klick(M.lb_AZahl)
                Assert.True(M.gb_Grundeinstellungen.Visible)
                Klick(M.bn_Abbruch_Einst)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 6: the status-label toggles
    <Fact>
    Public Sub Statuszeile_schaltet_die_Einstellungen()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Klick(M.bn_Abbruch_Einst)
                Assert.Equal("Das Würfelspiel ist nur möglich, wenn mindestens 2 Spieler angemeldet sind", Modal(Sub() Klick(M.lb_Wuerfelspiel)))
                Assert.False(M.Brettspiel)
                Klick(M.lb_LoesungsV)
                Assert.True(Not M.Aufgaben_wiederholen And M.rb_1_Versuch.Checked)
                Klick(M.lb_schwierig)
                Assert.True(M.Schwierigkeitsgrad And M.rb_schwierig.Checked)
                For Each Schritt In {New With {.pi = 3.14, .Text = "p = 3,14"}, New With {.pi = Math.PI, .Text = "p = 3,141..."}, New With {.pi = 3.0, .Text = "p = 3"}}
                    Klick(M.lb_Pi)
                    Assert.Equal(Schritt.pi, M.pi)
                    Assert.Equal(Schritt.Text, M.lb_Pi.Text)
                Next
                Klick(M.lb_Musik)
                Assert.True(M.Musik And M.rb_Sprache_ja.Checked)
                Klick(M.TestenToolStripMenuItem)                   ' test mode switches speech off ...
                Assert.False(M.Musik)
                Assert.StartsWith("Sprachbegleitung ist nur möglich", Modal(Sub() Klick(M.lb_Musik)))   ' ... and refuses it
                Klick(M.TestenToolStripMenuItem)
                Menue(M.EinstellungenToolStripMenuItem1, M.SpielerToolStripMenuItem)
                Spieler(M, 2)
                Klick(M.lb_Wuerfelspiel)
                Assert.True(M.Brettspiel And Not M.TestenToolStripMenuItem.Enabled)
                Klick(M.lb_Wuerfelspiel)
                Assert.True(Not M.Brettspiel And M.TestenToolStripMenuItem.Enabled)
                Verlassen(M)
            End Sub)
    End Sub

    '--- jobs 7, 8: choose the figures; start refused without a figure; "nein" does not start
    <Fact>
    Public Sub Figuren_waehlen_und_Uebungen_starten()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Klick(M.bn_Grundeinstellungen_OK)
                Assert.StartsWith("Du musst vor dem Starten", Modal(Sub() Menue(M.LernspielToolStripMenuItem1, M.LernspielStartenToolStripMenuItem)))
                Menue(M.LernspielToolStripMenuItem1, M.Auswahl_der_Grundflaeche_ToolStripMenuItem1)
                Klick(M.bn_Einstellung)                             ' nothing ticked: Rechteck
                Assert.Equal({"1", "Rechteck"}, M.Auswahl.Take(2))
                M.rb_Start_nein.Checked = True
                Klick(M.bn_LSP_Start)
                Assert.True(M.Visible And Not M.gb_Start.Visible And M.rb_Start_ja.Checked)
                Menue(M.LernspielToolStripMenuItem1, M.Auswahl_der_Grundflaeche_ToolStripMenuItem1)
                Assert.True(M.CheckBox1.Checked)
                Klick(M.bn_Alle)
                Klick(M.bn_Einstellung)
                Assert.Equal({"3", "Rechteck", "Dreieck", "Kreis"}, M.Auswahl)
                M.rb_Start_nein.Checked = True
                Klick(M.bn_LSP_Start)
                Menue(M.LernspielToolStripMenuItem1, M.LernspielStartenToolStripMenuItem)
                Dim B = F.Rechenblatt_Prisma
                Assert.True(B.Visible And B.lb_Aufgabe.Visible And B.pb_GeoFigur.Image IsNot Nothing)
                Assert.Equal("1. Aufgabe. Bitte Ergebnis eingeben", B.lb_Eingabe.Text)
                Verlassen(M)
            End Sub)
    End Sub

    '--- jobs 16-18, 21, 27: a practice run of two players over all figures, right and wrong, to the evaluation;
    '--- points per step and solved counts per player
    <Fact>
    Public Sub Uebungslauf_zwei_Spieler_bis_zur_Auswertung()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 2)
                Einstellen(M, 5)
                Dim B = Starten(M)
                Dim Schritte(2) As Integer, Geloest(2) As Integer
                Dim Figuren As New HashSet(Of String)
                For Runde = 1 To 5
                    ' Schlaumaus: every step right.
                    Assert.Equal(Color.Yellow, B.lb_Prof1.ForeColor)
                    Figuren.Add(String.Join("", Werte(B.lb_Aufgabe.Text).Keys))
                    Schritte(1) += Loesungen(B).Length
                    Richtig_loesen(B)
                    Assert.StartsWith("Richtig Schlaumaus", B.lb_Aufforderung.Text)
                    Assert.Equal(F.Form_Start.Punkte(1) & " Punkte", B.lb_Punkte.Text)
                    Geloest(1) += 1
                    Klick(B.bn_Naechste_A)
                    ' Mr. Big: round 1 a text and a wrong entry first, round 2 three wrong entries, else right.
                    Assert.Equal(Color.Yellow, B.lb_Prof2.ForeColor)
                    Dim L = Loesungen(B)
                    If Runde <= 2 Then
                        Antworten(B, B.bn_Loesung, "x")
                        Assert.Equal(M.Aufforderungen(4), B.lb_Aufforderung.Text)
                        Antworten(B, B.bn_Loesung, L(0) + 1)
                        Assert.Equal(M.Aufforderungen(3) & " lieber Mr. Big!", B.lb_Aufforderung.Text)
                    End If
                    If Runde = 2 Then
                        Antworten(B, B.bn_Loesung, L(0) + 1)
                        Antworten(B, B.bn_Loesung, L(0) + 1)
                        Assert.StartsWith("Hier ist das richtige Ergebnis", B.lb_Aufforderung.Text)
                    Else
                        Richtig_loesen(B)
                        Schritte(2) += L.Length
                        Geloest(2) += 1
                    End If
                    Klick(B.bn_Naechste_A)
                Next
                Assert.Equal(3, Figuren.Count)
                Assert.True(B.bn_Auswertung.Visible)
                Assert.Equal({5 * Schritte(1), 5 * Schritte(2)}, {F.Form_Start.Punkte(1), F.Form_Start.Punkte(2)})
                Assert.Equal({Geloest(1), Geloest(2)}, {CInt(M.geloest(1)), CInt(M.geloest(2))})
                Klick(B.bn_Auswertung)
                Assert.False(B.Visible)
                Auswertung_zeigt("Liebe Schlaumaus", "von 5 Aufgaben 5 Aufgaben", "hast du " & 5 * Schritte(1) & " Punkte")
                Auswertung_weiter()
                Auswertung_zeigt("Lieber Mr. Big", "von 5 Aufgaben 4 Aufgaben", "hast du " & 5 * Schritte(2) & " Punkte")
                Auswertung_beenden()
            End Sub)
    End Sub

    '--- jobs 9-11, 19: test mode with level and time limit; a player whose time is up drops out; the run ends
    <Fact>
    Public Sub Testmodus_endet_mit_der_Zeit()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 2)
                Einstellen(M, 10)
                Klick(M.TestenToolStripMenuItem)
                Assert.True(M.TestenToolStripMenuItem.Text = "Testmodus" And M.Zeitgrenze)
                Menue(M.EinstellungenToolStripMenuItem1, M.LevelEinstellenToolStripMenuItem)
                M.nd_Level.Value = 10
                Klick(M.bn_Level)
                Assert.Equal(2.0, M.moegl_Aufgaben_Minute)
                Dim B = Starten(M, "Rechteck", Minuten:=1)
                Assert.True(B.lb_Zeitanzeige.Visible And Not B.bn_Hilfe.Visible)
                Assert.Equal("Liebe Schlaumaus: noch 1 min 0 s", B.lb_Zeitanzeige.Text)
                Assert.Equal("Sprachbegleitung ist nur im Übungsmodus möglich.", Modal(Sub() Klick(B.bn_Sprache)))
                ' Schlaumaus takes 61 s for a task she solves: her time is up.
                Uhr_vorstellen(B, 61000)
                Richtig_loesen(B)
                Klick(B.bn_Naechste_A)
                Assert.Equal("Liebe Schlaumaus" & M.Aufforderungen(7), B.lb_Aufforderung.Text)
                Assert.Equal("", B.lb_Prof1.Text)
                Klick(B.bn_Naechster_Spieler)
                ' Mr. Big solves one task in 30 s, then fails the next in 31 s.
                Assert.Equal("Lieber Mr. Big: noch 1 min 0 s", B.lb_Zeitanzeige.Text)
                Uhr_vorstellen(B, 30000)
                Richtig_loesen(B)
                Klick(B.bn_Naechste_A)
                Assert.False(B.bn_Naechster_Spieler.Visible)
                Uhr_vorstellen(B, 31000)
                For i = 1 To 3 : Antworten(B, B.bn_Loesung, -1) : Next
                Klick(B.bn_Naechste_A)
                Klick(B.bn_Naechster_Spieler)
                Assert.True(B.bn_Auswertung.Visible)
                Assert.Equal({1, 2}, {CInt(M.bearbeitet(1)), CInt(M.bearbeitet(2))})
                Assert.Equal({1, 1}, {CInt(M.geloest(1)), CInt(M.geloest(2))})
                Assert.Equal({50, 100}, {F.Form_Start.Gesamtpunktzahl(1), F.Form_Start.Gesamtpunktzahl(2)})   ' 25 per task, times level 2
                Klick(B.bn_Auswertung)
                Auswertung_zeigt("in 1 Minute 1 Aufgabe", "Von 50 erreichbaren Punkten hast du 25 Punkte", "Eine mäßige Leistung")
                Auswertung_weiter()
                Auswertung_zeigt("Von 100 erreichbaren Punkten hast du 25 Punkte", "Eine schwache Leistung")
                Auswertung_beenden()
            End Sub)
    End Sub

    '--- jobs 12, 20: worksheet mode: OK takes a task onto the sheet, "Nächste Aufgabe" skips it; straight to the evaluation
    <Fact>
    Public Sub Arbeitsblatt_sammelt_Aufgaben_bis_zur_Auswertung()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 2)
                Einstellen(M, 3, Sprache:=True)
                Assert.Equal("Arbeitsblatt drucken ist nur möglich bei einem Mitspieler!", Modal(Sub() Menue(M.EinstellungenToolStripMenuItem1, M.AufgabenDruckenToolStripMenuItem)))
                Menue(M.EinstellungenToolStripMenuItem1, M.SpielerToolStripMenuItem)
                Spieler(M, 1)
                Menue(M.EinstellungenToolStripMenuItem1, M.AufgabenDruckenToolStripMenuItem)
                Assert.True(M.AufgabenDruckenToolStripMenuItem.Checked And M.Arbeitsblatt_drucken And M.lb_Datei.Visible)
                Assert.False(M.Musik)
                Dim B = Starten(M)
                Assert.Equal("'OK' oder 'Nächste Aufgabe'", B.lb_Eingabe.Text)
                Dim Erste = Loesungen(B)
                Assert.Equal(Erste.Last().ToString(), B.tb_Eingabe5.Text)   ' the solutions are shown, locked
                Assert.False(B.tb_Eingabe5.Enabled)
                Klick(B.bn_Loesung)
                Assert.StartsWith("Aufgabe 2 in die Druckvorlage", B.lb_Aufforderung.Text)
                Klick(B.bn_Naechste_A)                              ' skipped: still task 2
                Assert.StartsWith("Aufgabe 2 in die Druckvorlage", B.lb_Aufforderung.Text)
                Klick(B.bn_Loesung)
                Klick(B.bn_Loesung)
                Assert.False(B.Visible)
                Assert.True(F.Auswertung_Geo.Visible)
                For k = 1 To 3
                    Assert.Contains(", gegeben: ", M.Druck(1, k))
                    Assert.Contains("________", M.Druck(1, k))
                    Assert.DoesNotContain("________", M.Druck(2, k))
                Next
                Assert.Contains(" " & Erste.Last() & " cm²", M.Druck(2, 1))
                Assert.Equal("", M.Druck(1, 4))
                Auswertung_beenden()
            End Sub)
    End Sub

    '--- jobs 14, 23: Hilfe in the menu and "?" on the sheet open Lernspielhilfe for the screen shown
    <Fact>
    Public Sub Hilfe_im_Menue_und_auf_dem_Blatt()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Klick(M.HilfeToolStripMenuItem)
                Lernspielhilfe_mit(52)                              ' settings panel
                Einstellen(M, 1)
                Klick(M.HilfeToolStripMenuItem)
                Lernspielhilfe_mit(12)                              ' menu
                Dim B = Starten(M, "Rechteck")
                Klick(B.bn_Programmhilfe)
                Lernspielhilfe_mit(22)                              ' exercise
                Richtig_loesen(B)
                Klick(B.bn_Naechste_A)
                Klick(B.bn_Programmhilfe)
                Lernspielhilfe_mit(21)                              ' evaluation waiting
                Verlassen(M)
            End Sub)
    End Sub

    '--- jobs 22, 26: each figure's help window opens and animates its net
    <Theory, InlineData("Rechteck", "Rechtecksprisma", 5), InlineData("Dreieck", "Dreiecksprisma", 6), InlineData("Kreis", "Zylinder", 6)>
    Public Sub Figurenhilfe_zeigt_das_Netz(Figur As String, Koerper As String, Bilder As Integer)
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 1)
                Dim B = Starten(M, Figur)
                Klick(B.bn_Hilfe)
                Dim H = Application.OpenForms.OfType(Of Hilfe_Prisma)().Single()
                Assert.EndsWith(Koerper & "/Hilfe", H.Text)
                Dim Uebersicht = H.pb_hilfe.Image
                Assert.NotNull(Uebersicht)
                Dim Uhr = {H.Timer2, H.Timer3, H.Timer4}(Array.IndexOf({"Rechteck", "Dreieck", "Kreis"}, Figur))
                Dim Netz = Bilder_der_Animation(Uhr, H.pb_hilfe, Sub() Klick(H.bn_H_Weiter), Function() H.bn_H_Weiter1.Visible)
                Assert.Equal(Bilder, Netz.Distinct().Count())
                Klick(H.bn_H_Weiter1)                               ' surface area
                Assert.DoesNotContain(H.pb_hilfe.Image, Netz)
                Klick(H.bn_H_Weiter0)                               ' back to the overview
                Assert.True(H.bn_H_Weiter.Visible)
                Klick(H.bn_zurueck)
                Assert.True(H.IsDisposed)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 24: with speech on the face speaks (animation until the sound's time is over); speech on/off on the sheet
    <Fact>
    Public Sub Sprache_mit_sprechendem_Gesicht()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 1, Sprache:=True)
                Dim B = Starten(M, "Kreis")
                Assert.Equal("Sprache aus", B.bn_Sprache.Text)
                Assert.True(Warten(Function() B.pb_Hinweis.Image IsNot Nothing), "das Gesicht spricht nicht")
                Assert.Contains(B.pb_Hinweis.Image, M.Bilder.Skip(1).Take(8))
                Uhr_vorstellen(B, 3000)
                Assert.True(Warten(Function() Not B.Timer1.Enabled And B.pb_Hinweis.Image Is Nothing), "das Gesicht hört nicht auf")
                Antworten(B, B.bn_Loesung, -1)                      ' "falsch" speaks again
                Assert.True(B.Timer1.Enabled)
                Antworten(B, B.bn_Loesung, Loesungen(B, F.Menue_Prisma.pi)(0))  ' a right step waits for its sound, then goes on
                Assert.StartsWith("Richtig! Berechne bitte", B.lb_Aufforderung.Text)
                Klick(B.bn_Sprache)
                Assert.True(B.bn_Sprache.Text = "Sprache ein" And Not M.Musik)
                Klick(B.bn_Sprache)
                Assert.True(B.bn_Sprache.Text = "Sprache aus" And M.Musik)
                Verlassen(M)
            End Sub)
    End Sub

    '--- job 25: abort (nein goes on, ja back to the menu); the hidden restart by the label "Noch im Rennen:"
    <Fact>
    Public Sub Abbrechen_und_versteckter_Neustart()
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 2)
                Dim B = Starten(M, "Dreieck")
                Klick(B.bn_Ende)
                Assert.True(B.gb_Ende.Visible And Not B.bn_Loesung.Enabled)
                Klick(B.bn_Schluss)                                 ' "nein"
                Assert.True(B.Visible And B.bn_Loesung.Enabled)
                B.rb_ja.Checked = True
                Klick(B.bn_Ende)
                Klick(B.bn_Schluss)
                Assert.True(B.IsDisposed And M.Visible)
                B = Starten(M, "Dreieck")
                Klick(B.Noch_im_Rennen)
                Assert.True(B.IsDisposed And M.IsDisposed)
                Dim Neu = F.Menue_Prisma
                Assert.True(Neu.Visible And Neu.gb_Spieler_Bild.Visible)
                Klick(Neu.BeendenToolStripMenuItem1)
            End Sub)
    End Sub

    '--- rule: each step of each figure: right within ±0,05, wrong, not a number; 5 points a step; solved after the last
    <Theory, InlineData("Rechteck", 5), InlineData("Dreieck", 5), InlineData("Kreis", 6)>
    Public Sub Schritte_richtig_in_der_Toleranz_falsch_und_keine_Zahl(Figur As String, Schritte As Integer)
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 1)
                Dim B = Starten(M, Figur)
                Dim L = Loesungen(B)
                Assert.Equal(Schritte, L.Length)
                Assert.Equal(If(Figur = "Kreis", "d =", "U ="), If(Figur = "Kreis", B.lb_Loesung0, B.lb_Loesung1).Text)
                For i = 0 To L.Length - 1
                    Antworten(B, B.bn_Loesung, "zwölf")
                    Assert.Equal(M.Aufforderungen(4), B.lb_Aufforderung.Text)
                    If i < 2 Then                                   ' two wrong entries leave one try for the task
                        Antworten(B, B.bn_Loesung, L(i) + If(i = 0, 0.06, -0.06))
                        Assert.Equal(M.Aufforderungen(3) & " liebe Schlaumaus!", B.lb_Aufforderung.Text)
                    End If
                    Assert.Equal(i * 5 & " Punkte", B.lb_Punkte.Text)
                    Antworten(B, B.bn_Loesung, L(i) + If(i Mod 2 = 0, 0.04, -0.04))
                    Assert.Equal((i + 1) * 5 & " Punkte", B.lb_Punkte.Text)
                    If i < L.Length - 1 Then Assert.StartsWith("Richtig! Berechne bitte ", B.lb_Aufforderung.Text)
                Next
                Assert.StartsWith("Richtig Schlaumaus", B.lb_Aufforderung.Text)
                Assert.Equal("Gelöste Aufgaben: " & Chr(13) & "1 von 1", B.lb_Geloeste_Aufgaben.Text)
                Assert.Equal(5 * Schritte, F.Form_Start.Gesamtpunktzahl(1))
                Verlassen(M)
            End Sub)
    End Sub

    '--- rule and slip 7: pi 3 / 3,14 / full for the cylinder; the sheet shows "p = 3,141..." for the full value
    <Theory, InlineData(1, 3.0, "p = 3"), InlineData(2, 3.14, "p = 3,14"), InlineData(3, Math.PI, "p = 3,141...")>
    Public Sub Pi_fuer_den_Zylinder(Kennung As Integer, Pi As Double, Anzeige As String)
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 1, Pi:=Kennung)
                Dim B = Starten(M, "Kreis")
                Assert.True(B.lb_pi.Visible)
                Assert.Equal(Anzeige, B.lb_pi.Text)
                For Each L In Loesungen(B, Pi) : Antworten(B, B.bn_Loesung, L) : Next
                Assert.StartsWith("Richtig Schlaumaus", B.lb_Aufforderung.Text)
                Verlassen(M)
            End Sub)
    End Sub

    '--- rule: the whole solution comes after the third wrong entry of a task (not of a step), or at once with 1 try
    <Theory, InlineData(3), InlineData(1)>
    Public Sub Loesung_nach_dem_letzten_Versuch(Versuche As Integer)
        Run(Sub()
                Dim M = Oeffnen()
                Spieler(M, 1)
                Einstellen(M, 1, Versuche)
                Dim B = Starten(M, "Rechteck")
                Dim L = Loesungen(B)
                If Versuche = 3 Then
                    Antworten(B, B.bn_Loesung, -1)
                    Antworten(B, B.bn_Loesung, L(0))
                    Antworten(B, B.bn_Loesung, -1)
                    Assert.True(B.bn_Loesung.Visible And Not B.bn_Naechste_A.Visible)
                End If
                Antworten(B, B.bn_Loesung, -1)
                Assert.Equal("Hier ist das richtige Ergebnis," & Chr(13) & " liebe Schlaumaus !", B.lb_Aufforderung.Text)
                Assert.Equal(L.Select(Function(X) X.ToString()), {B.tb_Eingabe1.Text, B.tb_Eingabe2.Text, B.tb_Eingabe3.Text, B.tb_Eingabe4.Text, B.tb_Eingabe5.Text})
                Assert.True(B.bn_Naechste_A.Visible And Not B.bn_Loesung.Visible)
                Assert.Equal("Bitte auf 'Nächste Aufgabe' drücken!", B.lb_Eingabe.Text)
                Assert.Equal(If(Versuche = 3, "5 Punkte", "0 Punkte"), B.lb_Punkte.Text)
                Klick(B.bn_Naechste_A)
                Assert.Equal(0, CInt(M.geloest(1)))
                Verlassen(M)
            End Sub)
    End Sub
End Class
