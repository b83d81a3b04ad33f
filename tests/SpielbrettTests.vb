Imports System.Reflection
Imports WindowsApplication1

Public Class SpielbrettTests
    ''' <summary>A die with fixed throws (the last one repeats), put into the board's own Random field.</summary>
    Private Class Wuerfel
        Inherits Random
        Private ReadOnly Wuerfe As Queue(Of Integer)
        Sub New(ParamArray Augen() As Integer)
            Wuerfe = New Queue(Of Integer)(Augen)
        End Sub
        Public Overrides Function [Next](minValue As Integer, maxValue As Integer) As Integer
            Return If(Wuerfe.Count > 1, Wuerfe.Dequeue(), Wuerfe.Peek())
        End Function
    End Class

    ''' <summary>Einheiten with the pictures Schlaumaus and Mr. Big, Würfelspiel on, "Übungen starten".</summary>
    Private Function Brett_starten(W As Wuerfel) As Spielbrett
        Dim S = F.Form_Start
        S.Show()
        Assert.True(Warten(Function() S.MenuStrip1.Enabled), "Titelanimation endet nicht")
        Klick(S.Einheiten_ToolStripMenuItem)
        Dim M = F.Menue_Einheiten
        Klick(M.pb_m_1) : Klick(M.pb_m_2) : Klick(M.bn_Spielerzahl_Bild)
        Klick(M.rb_Brettspiel_ja) : Klick(M.bn_Grundeinstellungen_OK)
        Assert.False(M.TestenToolStripMenuItem.Enabled)
        Klick(M.Einheitenwahl_1_ToolStripMenuItem1)
        M.CheckBox1.Checked = True : Klick(M.bn_Einstellung)
        Klick(M.rb_Start_nein) : Klick(M.bn_LSP_Start)
        Klick(M.LernspielStartenToolStripMenuItem)
        Dim B = F.Spielbrett
        Assert.True(B.Visible)
        Assert.Equal("Einheitenumrechnung, Würfelspiel", B.Text)
        GetType(Spielbrett).GetField("RND", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(B, W)
        Return B
    End Function

    ''' <summary>
    ''' One turn: 'Aufgabe' on the board, the task on the sheet for the named player, answered right
    ''' or wrong (three tries), then the sheet's 'Würfelspiel' button hands the turn back to the board.
    ''' Given the player's solved tasks before it and the task's number, the sheet's label is checked.
    ''' </summary>
    Private Sub Zug(B As Spielbrett, Spieler As String, richtig As Boolean, Optional Geloest As Integer = -1, Optional Nr As Integer = 0)
        Klick(B.bn_Aufgabe)
        Dim R = F.Rechenblatt_Einheiten
        Assert.True(R.Visible And Not B.Visible)
        Assert.Contains(Spieler & "!", R.lb_Aufforderung.Text) : Assert.False(R.bn_Hilfe.Visible)
        Dim Stand = Function(n As Integer) "Gelöste Aufgaben: " & vbCr & n & " von " & Nr
        If Geloest >= 0 Then Assert.Equal(Stand(Geloest), R.lb_Geloeste_Aufgaben.Text)
        Dim Loesung = CStr(GetType(Rechenblatt_Einheiten).GetField("Loesung", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(R))
        Do
            R.tb_Eingabe.Text = If(richtig, Loesung, Loesung & "1")
            Klick(R.bn_Loesung)
        Loop While R.bn_Loesung.Visible
        If Geloest >= 0 Then Assert.Equal(Stand(Geloest + If(richtig, 1, 0)), R.lb_Geloeste_Aufgaben.Text)
        Assert.Equal("Würfelspiel", R.bn_Naechste_A.Text)
        Klick(R.bn_Naechste_A)
        Assert.True(B.Visible And Not R.Visible)
    End Sub

    <Fact>
    Public Sub Wuerfelspiel_laeuft_bis_zur_Auswertung()
        Run(Sub()
                ' Always a 3: Schlaumaus reaches field 21 (event: right, 3 forward) and wins on her
                ' 12th task; Mr. Big misses his 2nd task and solves 10 of his 11.
                Dim B = Brett_starten(New Wuerfel(3))
                Dim Spieler = {"Schlaumaus", "Mr. Big"}, Aufgaben = {0, 0}, Geloest = {0, 0}
                Dim s = 0
                Do Until B.bn_Auswertung.Visible
                    Aufgaben(s) += 1
                    Dim richtig = Not (s = 1 And Aufgaben(s) = 2)
                    ' The sheet counts the player's own solved tasks and tasks of all turns.
                    Zug(B, Spieler(s), richtig, Geloest(s), Aufgaben(s))
                    If richtig Then Geloest(s) += 1
                    If B.bn_Wuerfeln.Enabled Then Klick(B.bn_Wuerfeln)
                    If Not B.Ereignis_gewesen And Not B.bn_Auswertung.Visible Then s = 1 - s
                    Assert.Contains(Spieler(s), B.lb_Anzeige.Text)
                Loop
                Assert.Equal({12, 11}, Aufgaben)
                Assert.Contains("Schlaumaus: Feld 35", B.lb_Spielstand.Text)
                Assert.False(B.bn_Aufgabe.Enabled Or B.bn_Wuerfeln.Enabled)

                Klick(B.bn_Auswertung)
                Dim A = F.Auswertung_Geo
                Assert.True(A.Visible)
                Assert.True(B.IsDisposed)
                Assert.Equal(12, F.Menue_Einheiten.Anzahl_Aufgaben)
                ' Each player is rated on their own tasks, and the saved list numbers them 1 to n.
                Dim Pruefen = Sub(Satz As String, n As Integer)
                                  Assert.Matches(Satz, A.lb_Auswertung.Text)
                                  Dim Pfad = IO.Path.GetTempFileName()
                                  IO.File.Delete(Pfad) : A.Datei_sichern(Pfad)
                                  Dim Nummern = Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(Pfad), "(\d+)\) ")
                                  IO.File.Delete(Pfad)
                                  Assert.Equal(Enumerable.Range(1, n), Nummern.Cast(Of Text.RegularExpressions.Match).Select(Function(m) CInt(m.Groups(1).Value)))
                              End Sub
                Pruefen("von 12 Aufgaben 12 Aufgaben +vollständig gelöst, das sind 100 Prozent. Von 60 ", 12)
                Klick(A.bn_Weiter)
                If A.pb_Lob_bn.Visible Then Klick(A.pb_Lob_bn)
                Assert.Contains("Mr. Big", A.lb_Auswertung.Text)
                Pruefen("von 11 Aufgaben 10 Aufgaben +vollständig gelöst, das sind 90,9 Prozent. Von 55 ", 11)
                Klick(A.bn_Abbrechen)
                Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub

    <Theory>
    <InlineData(True, "Feld 9")>
    <InlineData(False, "Feld 5")>
    Public Sub Ereignisfeld_richtig_vor_falsch_zurueck(richtig As Boolean, Feld As String)
        Run(Sub()
                ' Schlaumaus throws 3, Mr. Big misses, Schlaumaus throws 4 onto event field 7;
                ' the event task's new throw of 2 moves her to 9 or back to 5.
                Dim B = Brett_starten(New Wuerfel(3, 4, 2))
                Zug(B, "Schlaumaus", True) : Klick(B.bn_Wuerfeln)
                Zug(B, "Mr. Big", False)
                Zug(B, "Schlaumaus", True) : Klick(B.bn_Wuerfeln)
                Assert.Contains("Schlaumaus: Feld 7", B.lb_Spielstand.Text)
                Assert.True(B.Ereignis_gewesen)
                Assert.Equal("4", B.Aufgabe)

                Zug(B, "Schlaumaus", richtig)
                Assert.Contains("Schlaumaus: " & Feld, B.lb_Spielstand.Text)
                Assert.False(B.Ereignis_gewesen)
                Assert.Contains("Mr. Big, klicke auf 'Aufgabe'", B.lb_Anzeige.Text)

                Klick(B.bn_Ende)
                Assert.True(B.IsDisposed And F.Menue_Einheiten.Visible)
                Klick(F.Menue_Einheiten.Ende_ToolStripMenuItem)
                Assert.True(F.Form_Start.Visible)
            End Sub)
    End Sub
End Class
