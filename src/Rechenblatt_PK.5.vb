' Builds and shows a cone problem from a random radius and height, and handles the form's
' navigation, help, board-game handoff and sound prompts. Werte, Bezeichnungen, Einheiten and
' Formelzeichen_K are parallel tables indexed by quantity. Aufgabe_Kreis rebuilds them, fills
' Werte, zeroes the two given values and rotates slots with Vertauschen_1 or Vertauschen_2. It
' then copies the resulting label order back into Bezeichnungen. Werte_in_die_Druckvorlage reads
' that rewritten layout to compose the worksheet text and sound list. The pyramid tables (the _P
' builders and vertauschen_3) use the same scheme starting at index 0.
Partial Public Class Rechenblatt_PK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes all nine cone quantities, shows two of them as given and lays out the other seven
    ''' as solution rows. For example, radius 5 and height 12 give d = 10, s = √(25 + 144) = 13, V =
    ''' A·12/3 = 4·A, M = 5·13·pi and O = M + A.
    ''' </summary>
    Public Sub Aufgabe_Kreis()
        Dim Aufgabe(10) As String 'Bezeichnungen zwischenspeichern, da sie vertauscht werden
        Dim anz_geg As Short
        Dim Ausgabefeld_geg, Ausgabefeld_ges As Short
        Dim i, k, Loesungsnr As Short
        Dim Index As Short = 0
        ' The tables are rebuilt first because later steps in this method rotate Formelzeichen_K,
        ' Einheiten and Bezeichnungen and overwrite Bezeichnungen(1..9). Rebuilding restores index
        ' order 1..9 = r, d, U, A, hK, V, s, M, O, which the Werte assignments below follow.
        Formelzeichen_K_laden()
        Einheiten_K_erstellen()
        Bezeichnungen_K_erstellen()
        lb_pi.Visible = True
        ' Nine quantities minus two givens always leaves seven unknowns, which is exactly how many
        ' solution rows the loop below fills.
        Durchlaeufe = 7
        Seite_a = RND.Next(5, 11)
        Werte(1) = Seite_a
        Seite_d = 2 * Seite_a
        Werte(2) = Seite_d
        U = Seite_d * pi
        Werte(3) = U
        A = Seite_a ^ 2 * pi
        Werte(4) = A
        h_Koerper = RND.Next(5, 16)
        Werte(5) = h_Koerper
        ' V and the later s, M and O are built from unrounded values; rounding happens once, after
        ' everything is computed.
        V = A * h_Koerper / 3
        Werte(6) = V
        s = Math.Sqrt(Seite_a ^ 2 + h_Koerper ^ 2)
        Werte(7) = s
        M = Seite_a * s * pi
        Werte(8) = M
        ' O is the sum of unrounded M and A, so after rounding it can differ by 0.01 from the sum
        ' of the rounded M and A.
        O = M + A
        Werte(9) = O
        ' Rounds every value before display, so the shown givens and the stored solutions use the
        ' same two-decimal precision.
        Loesungen_runden()
        ' anz_geg ends up as the Werte index of the first given and Ausgabefeld_geg as the second.
        ' Every branch yields two different indices, and case 6 is remapped to the pair M (8) and
        ' O (9). The easy setting always gives r (1) and hK (5).
        If Schwierigkeitsgrad Then
            anz_geg = RND.Next(1, 7)
            Select Case anz_geg
                Case 1 To 4
                    Ausgabefeld_geg = RND.Next(5, 10)
                Case 5
                    Ausgabefeld_geg = RND.Next(6, 8)
                Case 6
                    anz_geg = 8
                    Ausgabefeld_geg = 9
            End Select
        Else
            anz_geg = 1
            Ausgabefeld_geg = 5
        End If
        pb_Aufgabe1.Image = Formelzeichen_K(anz_geg)
        lb_Aufgabe1.Text = CStr(Werte(anz_geg)) & " " & Einheiten(anz_geg)
        pb_Aufgabe2.Image = Formelzeichen_K(Ausgabefeld_geg)
        lb_Aufgabe2.Text = CStr(Werte(Ausgabefeld_geg)) & " " & Einheiten(Ausgabefeld_geg)
        ' Zeroing marks the givens. The loop below keeps only Werte(i) > 0, and with the positive
        ' radius and height drawn here every other value stays above zero, so exactly seven
        ' unknowns remain.
        Werte(anz_geg) = 0
        Werte(Ausgabefeld_geg) = 0
        ' Given labels are saved before any rotation and keep their " = " suffix, so the print
        ' text reads like "Radius r = 7 cm".
        Aufgabe(1) = Bezeichnungen(anz_geg)
        Aufgabe(2) = Bezeichnungen(Ausgabefeld_geg)
        ' Rotations change the order of the unknowns. With hK and V given, Vertauschen_2 yields A,
        ' r, d, U, s, M, O, so A = 3V/hK comes first. With r and M given, Vertauschen_1 yields d,
        ' U, A, s, hK, V, O. anz_geg = 8 only occurs together with Ausgabefeld_geg = 9.
        Select Case Ausgabefeld_geg
            Case 6
                If anz_geg = 5 Then Vertauschen_2()
            Case 8, 9
                If anz_geg = 8 Then
                    Vertauschen_2()
                Else
                    Vertauschen_1()
                End If
        End Select
        ' Unknown labels go to Aufgabe(Loesungsnr + 2), so they fill Aufgabe(3..9) behind the two
        ' givens in slots 1 and 2.
        Loesungsnr = 1
        For i = 1 To 9
            If Werte(i) > 0 Then
                Loesung(Loesungsnr) = Werte(i)
                ' Drops the last three characters, the " = " that every cone label ends with, so
                ' "Volumen V = " becomes "Volumen V". That is the form the Select Case in
                ' Werte_in_die_Druckvorlage matches.
                Aufgabe(Loesungsnr + 2) = Bezeichnungen(i).Substring(0, Len(Bezeichnungen(i)) - 3)
                Select Case Loesungsnr
                    Case 1
                        pb_Loesung1.Image = Formelzeichen_K(i)
                        lb_B1.Text = Einheiten(i)
                    Case 2
                        pb_Loesung2.Image = Formelzeichen_K(i)
                        lb_B2.Text = Einheiten(i)
                    Case 3
                        pb_Loesung3.Image = Formelzeichen_K(i)
                        lb_B3.Text = Einheiten(i)
                    Case 4
                        pb_Loesung4.Image = Formelzeichen_K(i)
                        lb_B4.Text = Einheiten(i)
                    Case 5
                        pb_Loesung5.Image = Formelzeichen_K(i)
                        lb_B5.Text = Einheiten(i)
                    Case 6
                        pb_Loesung6.Image = Formelzeichen_K(i)
                        lb_B6.Text = Einheiten(i)
                    Case 7
                        pb_Loesung7.Image = Formelzeichen_K(i)
                        lb_B7.Text = Einheiten(i)
                End Select
                Loesungsnr += 1
            End If
        Next i
        ' Overwrites Bezeichnungen(1..9) with this problem's layout: the givens with suffix at 1
        ' and 2, then the unknowns without suffix at 3..9. Index 10 is left as built.
        For k = 1 To 9
            Bezeichnungen(k) = Aufgabe(k)
        Next k
        Aufgabenart = 1
        ' A cone problem has only two givens, so the third given row is hidden.
        pb_Aufgabe3.Visible = False
        lb_Aufgabe3.Visible = False
        pb_Aufgabe1.Visible = True
        lb_Aufgabe1.Visible = True
        pb_Aufgabe2.Visible = True
        lb_Aufgabe2.Visible = True
        ' In a single-line If, both colon-separated statements are conditional. The picture box
        ' lets go of the old bitmap before it is disposed, so it never paints a disposed image.
        If Bild IsNot Nothing Then pb_GeoFigur.Image = Nothing : Bild.Dispose()
        Bild = Bitmap.FromFile(Pfad & "/Bilder/Kegel" & ".jpg")
        pb_GeoFigur.Image = Bild
        ' Must follow the copy-back above because the print text reads Bezeichnungen in its
        ' rewritten layout. The third given is empty for a cone.
        If Aufgabe_in_die_Datei Then
            Werte_in_die_Druckvorlage(lb_Aufgabe1.Text, lb_Aufgabe2.Text, "")
        End If

    End Sub

    ''' <summary>
    ''' Cone labels are indexed 1..9 like Werte in Aufgabe_Kreis, each ending in " = ". Index 10 is
    ''' read by Werte_in_die_Druckvorlage only for the Rechteck text and in its sound loop.
    ''' </summary>
    Public Sub Bezeichnungen_K_erstellen()
        'Reihenfolge immer nach Seiten erst a,b, dann U, A, h, s, alle restlichen Wert nach Bedeutung
        Bezeichnungen(1) = "Radius r = " 'mm, cm
        Bezeichnungen(2) = "Durchmesser d = " 'mm, cm
        Bezeichnungen(3) = "Umfang U = " 'mm, cm
        Bezeichnungen(4) = "Grundfläche A = " 'mm², cm²
        Bezeichnungen(5) = "Körperhöhe hK = " 'mm, cm
        Bezeichnungen(6) = "Volumen V = " 'mm³, cm³
        Bezeichnungen(7) = "Mantellinie s = " 'mm, cm
        Bezeichnungen(8) = "Mantelfläche M = " 'mm², cm²
        Bezeichnungen(9) = "Oberfläche O = " 'mm², cm²
        Bezeichnungen(10) = "Leeres Feld = "
    End Sub

    ''' <summary>
    ''' The pyramid table starts at 0, one below the cone table. The pyramid branch of
    ''' Werte_in_die_Druckvorlage reads its three givens from indices 0..2.
    ''' </summary>
    Public Sub Bezeichnungen_P_erstellen()
        'Reihenfolge immer nach Seiten erst a,b, dann U, A, h, s, alle restlichen Wert nach Bedeutung
        Bezeichnungen(0) = "Seite a = " 'mm, cm
        Bezeichnungen(1) = "Seite b = " 'mm, cm
        Bezeichnungen(2) = "Umfang U = " 'mm, cm
        Bezeichnungen(3) = "Grundfläche A = " 'mm², cm²
        Bezeichnungen(4) = "Körperhöhe hK = " 'mm, cm
        Bezeichnungen(5) = "Volumen V = " 'mm³, cm³
        Bezeichnungen(6) = "Seitenhöhe ha = " 'mm, cm
        Bezeichnungen(7) = "Seitenhöhe hb = " 'mm, cm
        Bezeichnungen(8) = "Seitenkante s = " 'mm, cm
        Bezeichnungen(9) = "Mantelfläche M = " 'mm², cm²
        Bezeichnungen(10) = "Oberfläche O = " 'mm², cm²
    End Sub

    ''' <summary>
    ''' Cone units cover indices 1..9 only; index 10 is not set here.
    ''' </summary>
    Public Sub Einheiten_K_erstellen()

        'Reihenfolge immer nach Seiten erst a,b, dann U, A, h, d, alle restlichen Wert nach Bedeutung
        Einheiten(1) = "cm" 'mm, cm
        Einheiten(2) = "cm" 'mm, cm
        Einheiten(3) = "cm" 'mm, cm
        Einheiten(4) = "cm²" 'mm², cm²
        Einheiten(5) = "cm" 'mm, cm
        Einheiten(6) = "cm³" 'mm³, cm³
        Einheiten(7) = "cm" 'mm, cm
        Einheiten(8) = "cm²" 'mm², cm²
        Einheiten(9) = "cm²" 'mm², cm²
    End Sub

    ''' <summary>
    ''' Pyramid units cover 0..10, parallel to Bezeichnungen_P_erstellen and Formelzeichen_P_laden.
    ''' </summary>
    Public Sub Einheiten_P_erstellen()
        'Reihenfolge immer nach Seiten erst a,b, dann U, A, h, s, alle restlichen Wert nach Bedeutung
        Einheiten(0) = "cm" 'mm, cm
        Einheiten(1) = "cm" 'mm, cm
        Einheiten(2) = "cm" 'mm, cm
        Einheiten(3) = "cm²" 'mm², cm²
        Einheiten(4) = "cm" 'mm, cm
        Einheiten(5) = "cm³" 'mm³, cm³
        Einheiten(6) = "cm" 'mm, cm
        Einheiten(7) = "cm" 'mm, cm
        Einheiten(8) = "cm" 'mm, cm
        Einheiten(9) = "cm²" 'mm², cm²
        Einheiten(10) = "cm²" 'mm², cm²
    End Sub

    ''' <summary>
    ''' Rotates slots 5..8 in all four parallel tables at once, keeping picture, value, unit and
    ''' label aligned. Afterwards slots 5..8 hold the old 8, 7, 5, 6, that is M, s, hK, V in cone
    ''' order.
    ''' </summary>
    Public Sub Vertauschen_1()
        'kopieren von Kreis nach Pyramide
        'Spalte 4
        Dim Bild_h As Bitmap
        ' Slot 8 is saved first because it is the first slot overwritten.
        Bild_h = Formelzeichen_K(8)
        Dim Wert_h As Double
        Wert_h = Werte(8)
        Dim Einheit_h As String
        Einheit_h = Einheiten(8)
        Dim Bez_h As String
        Bez_h = Bezeichnungen(8)
        Formelzeichen_K(8) = Formelzeichen_K(6)
        Formelzeichen_K(6) = Formelzeichen_K(7)
        Formelzeichen_K(7) = Formelzeichen_K(5)
        Formelzeichen_K(5) = Bild_h
        Werte(8) = Werte(6)
        Werte(6) = Werte(7)
        Werte(7) = Werte(5)
        Werte(5) = Wert_h
        Einheiten(8) = Einheiten(6)
        Einheiten(6) = Einheiten(7)
        Einheiten(7) = Einheiten(5)
        Einheiten(5) = Einheit_h
        Bezeichnungen(8) = Bezeichnungen(6)
        Bezeichnungen(6) = Bezeichnungen(7)
        Bezeichnungen(7) = Bezeichnungen(5)
        Bezeichnungen(5) = Bez_h
    End Sub

    ''' <summary>
    ''' The first block turns slots 1..4 into the old 4, 1, 2, 3 (A, r, d, U). The second turns
    ''' slots 5..7 into the old 7, 5, 6 (s, hK, V). Slots 8 and 9 are untouched.
    ''' </summary>
    Public Sub Vertauschen_2()
        ' Spalte 1 Kreis nach Pyramide
        Dim Bild_h As Bitmap
        Dim Wert_h As Double
        Dim Einheit_h As String
        Dim Bez_h As String
        Bild_h = Formelzeichen_K(4)
        Wert_h = Werte(4)
        Einheit_h = Einheiten(4)
        Bez_h = Bezeichnungen(4)
        Formelzeichen_K(4) = Formelzeichen_K(3)
        Formelzeichen_K(3) = Formelzeichen_K(2)
        Formelzeichen_K(2) = Formelzeichen_K(1)
        Formelzeichen_K(1) = Bild_h
        Werte(4) = Werte(3)
        Werte(3) = Werte(2)
        Werte(2) = Werte(1)
        Werte(1) = Wert_h
        Einheiten(4) = Einheiten(3)
        Einheiten(3) = Einheiten(2)
        Einheiten(2) = Einheiten(1)
        Einheiten(1) = Einheit_h
        Bezeichnungen(4) = Bezeichnungen(3)
        Bezeichnungen(3) = Bezeichnungen(2)
        Bezeichnungen(2) = Bezeichnungen(1)
        Bezeichnungen(1) = Bez_h
        'Spalte 4 Kreis nach Pyramide
        Bild_h = Formelzeichen_K(7)
        Wert_h = Werte(7)
        Einheit_h = Einheiten(7)
        Bez_h = Bezeichnungen(7)
        Formelzeichen_K(7) = Formelzeichen_K(6)
        Formelzeichen_K(6) = Formelzeichen_K(5)
        Formelzeichen_K(5) = Bild_h
        Werte(7) = Werte(6)
        Werte(6) = Werte(5)
        Werte(5) = Wert_h
        Einheiten(7) = Einheiten(6)
        Einheiten(6) = Einheiten(5)
        Einheiten(5) = Einheit_h
        Bezeichnungen(7) = Bezeichnungen(6)
        Bezeichnungen(6) = Bezeichnungen(5)
        Bezeichnungen(5) = Bez_h
    End Sub

    ''' <summary>
    ''' Rotates pyramid slots 4..6 into the old 6, 4, 5, so hK, V, ha becomes ha, hK, V.
    ''' Formelzeichen_P must already be loaded.
    ''' </summary>
    Public Sub vertauschen_3()
        Dim Bild_h As Bitmap, Wert_h As Double
        Dim Einheit_h As String, Bez_h As String

        Bild_h = Formelzeichen_P(6)
        Wert_h = Werte(6)
        Einheit_h = Einheiten(6)
        Bez_h = Bezeichnungen(6)
        Formelzeichen_P(6) = Formelzeichen_P(5)
        Formelzeichen_P(5) = Formelzeichen_P(4)
        Formelzeichen_P(4) = Bild_h
        Werte(6) = Werte(5)
        Werte(5) = Werte(4)
        Werte(4) = Wert_h
        Einheiten(6) = Einheiten(5)
        Einheiten(5) = Einheiten(4)
        Einheiten(4) = Einheit_h
        Bezeichnungen(6) = Bezeichnungen(5)
        Bezeichnungen(5) = Bezeichnungen(4)
        Bezeichnungen(4) = Bez_h
    End Sub

    ''' <summary>
    ''' Rounds Werte(0..10) in place to two decimals by adding 0.5 and truncating: 31.4159 gives
    ''' Int(3141.59 + 0.5) = 3142, which is 31.42. Werte needs an index 10 or the loop throws.
    ''' </summary>
    Public Sub Loesungen_runden()
        Dim Zaehler As Short = 0
        Dim Wert_gerundet, Wert_zwischen As Double
        For Zaehler = 0 To 10
            Wert_zwischen = Werte(Zaehler)
            Wert_gerundet = Int(100 * Wert_zwischen + 0.5) / 100
            Werte(Zaehler) = Wert_gerundet
        Next
    End Sub

    ''' <summary>
    ''' Composes one worksheet entry: the number, the figure, the givens with their labels, then
    ''' every unknown with its article. It stores the text in Druck and records a sound name and
    ''' length for each unknown in Sounddatei.
    ''' </summary>
    Public Sub Werte_in_die_Druckvorlage(ByVal A1 As String, ByVal A2 As String, ByVal A3 As String)
        Dim Kopf As String = ""
        Dim Aufgabentext As String = ""
        Dim Artikel As String = ""
        Dim Nr_Wert, Nr_Sound As Short
        Dim Bez As String
        ' Numbers of two or more digits get one space after the parenthesis, and single digits get
        ' three.
        If A_Zaehler > 9 Then
            Kopf = A_Zaehler & ") "
        Else
            Kopf = A_Zaehler & ")   "
        End If
        If Auswahl(Figur) = "Kreis" Then
            Kopf &= "Kegel, gegeben: " & vbCr & "      "
            Aufgabentext = Kopf & Bezeichnungen(1) & A1 & ", "
            Aufgabentext = Aufgabentext & Bezeichnungen(2) & A2 & "." & vbCr & "      Berechne:"
        Else
            Kopf = Kopf & Auswahl(Figur) & "spyramide, gegeben: " & vbCr & "      "
            Aufgabentext = Kopf & Bezeichnungen(0) & A1 & ", "
            Aufgabentext = Aufgabentext & Bezeichnungen(1) & A2 & ", "
            Aufgabentext = Aufgabentext & Bezeichnungen(2) & A3 & "." & vbCr & "      Berechne:"
        End If
        Aufgabentext &= vbCr & "      "
        ' Within 3..9, only Nr_Wert = 7 satisfies Mod 7 = 0, so the line breaks once, after the
        ' fourth unknown.
        For Nr_Wert = 3 To 9
            If Nr_Wert Mod 7 = 0 Then Aufgabentext &= vbCr & "      "
            Artikel = CStr(Artikel_finden(Bezeichnungen(Nr_Wert)))
            Aufgabentext = Aufgabentext & Artikel & Bezeichnungen(Nr_Wert) & ", "
        Next
        ' Only the Rechteck text lists index 10, and that listing ends with a full stop.
        If Auswahl(Figur) = "Rechteck" Then
            Artikel = CStr(Artikel_finden(Bezeichnungen(10)))
            Aufgabentext = Aufgabentext & Artikel & Bezeichnungen(10) & "."
        End If
        ' Druck rows are players (S_Zaehler) and columns are problem numbers (A_Zaehler). The
        ' write is skipped when A_Zaehler exceeds the column bound.
        If A_Zaehler <= UBound(Druck, 2) Then Druck(S_Zaehler, A_Zaehler) = Aufgabentext & vbCr & vbCr & "      "
        If Arbeitsblatt_drucken Then Druck(2, A_Zaehler) = Aufgabentext & vbCr & vbCr & "      "
        ' Only labels without the " = " suffix match here. Column 1 gets the sound name and column
        ' 0 its length. Any other label, such as "Leeres Feld = ", leaves that Sounddatei row as
        ' it was.
        For Nr_Sound = 3 To 10
            Bez = Bezeichnungen(Nr_Sound)
            Select Case Bez
                Case "Radius r"
                    Sounddatei(Nr_Sound, 1) = "Geo_1"
                    Sounddatei(Nr_Sound, 0) = "1900"
                Case "Durchmesser d"
                    Sounddatei(Nr_Sound, 1) = "Geo_2"
                    Sounddatei(Nr_Sound, 0) = "2100"
                Case "Mantellinie s"
                    Sounddatei(Nr_Sound, 1) = "Geo_15"
                    Sounddatei(Nr_Sound, 0) = "2400"
                Case "Mantelfläche M"
                    Sounddatei(Nr_Sound, 1) = "Geo_11"
                    Sounddatei(Nr_Sound, 0) = "2200"
                Case "Oberfläche O"
                    Sounddatei(Nr_Sound, 1) = "Geo_12"
                    Sounddatei(Nr_Sound, 0) = "2250"
                Case "Seite a"
                    Sounddatei(Nr_Sound, 1) = "Geo_3"
                    Sounddatei(Nr_Sound, 0) = "1900"
                Case "Seite b"
                    Sounddatei(Nr_Sound, 1) = "Geo_4"
                    Sounddatei(Nr_Sound, 0) = "1900"
                Case "Umfang U"
                    Sounddatei(Nr_Sound, 1) = "Geo_8"
                    Sounddatei(Nr_Sound, 0) = "2000"
                Case "Grundfläche A"
                    Sounddatei(Nr_Sound, 1) = "Geo_9"
                    Sounddatei(Nr_Sound, 0) = "2300"
                Case "Körperhöhe hK"
                    Sounddatei(Nr_Sound, 1) = "Geo_7"
                    Sounddatei(Nr_Sound, 0) = "2450"
                Case "Volumen V"
                    Sounddatei(Nr_Sound, 1) = "Geo_10"
                    Sounddatei(Nr_Sound, 0) = "2300"
                Case "Seitenhöhe ha"
                    Sounddatei(Nr_Sound, 1) = "Geo_13"
                    Sounddatei(Nr_Sound, 0) = "3000"
                Case "Seitenhöhe hb"
                    Sounddatei(Nr_Sound, 1) = "Geo_14"
                    Sounddatei(Nr_Sound, 0) = "2800"
                Case "Seitenkante s"
                    Sounddatei(Nr_Sound, 1) = "Geo_22"
                    Sounddatei(Nr_Sound, 0) = "2600"
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Picks the accusative article that follows "Berechne:" from the first letter: "Körperhöhe"
    ''' gets "die ", "Durchmesser" gets "den " and "Volumen" gets "das ". Other letters keep the
    ''' default. An empty string makes Chars(0) throw. The result is typed Object, so callers wrap
    ''' it in CStr.
    ''' </summary>
    Public Function Artikel_finden(ByVal Wort As String) As Object
        Dim Artikel As String = "der"
        Select Case Wort.Chars(0)
            Case "G"c, "K"c, "M"c, "O"c, "S"c
                Artikel = "die "
            Case "D"c, "R"c, "U"c
                Artikel = "den "
            Case "V"c
                Artikel = "das "
        End Select
        Return Artikel
    End Function

    ''' <summary>
    ''' Incrementing S_Zaehler moves the next problems into the next player's row of Druck.
    ''' </summary>
    Private Sub bn_Naechster_Spieler_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn_Naechster_Spieler.Click
        Sprechen_abbrechen()
        bn_Naechster_Spieler.Visible = False
        S_Zaehler += 1
        tb_Eingabe3.Text = ""
        Aufgaben_Stellen()
    End Sub

    ''' <summary>
    ''' Hands results to Menue_PK and either goes straight to the evaluation (worksheet mode) or
    ''' switches the form to an "Auswertung" prompt.
    ''' </summary>
    Public Sub Spiel_vorbei()
        Dim i, j, k, n, p As Short
        If Zeitgrenze Then
            ' Under a time limit, the number of problems reached replaces the planned count,
            ' capped at 99. Each player's total is then scaled by moegl_Aufgaben_Minute.
            Anzahl_Aufgaben = A_Zaehler
            If Anzahl_Aufgaben > 99 Then Anzahl_Aufgaben = 99
            Menue_PK.Anzahl_Aufgaben = Anzahl_Aufgaben
            For i = 1 To 3
                Menue_PK.bearbeitet(i) = bearbeitet(i)
                Form_Start.Gesamtpunktzahl(i) *= Menue_PK.moegl_Aufgaben_Minute
            Next
        End If
        If Arbeitsblatt_drucken Then
            For j = 1 To 2
                For k = 1 To Anzahl_Aufgaben
                    Menue_PK.Druck(j, k) = Druck(j, k)
                Next
            Next
            Zur_Auswertung()
        Else
            ' Copies one Druck row per player, with columns up to Anzahl_Aufgaben + 1.
            For n = 1 To AZ_Spieler
                Menue_PK.geloest(n) = geloest(n)
                For p = 1 To Anzahl_Aufgaben + 1
                    Menue_PK.Druck(n, p) = Druck(n, p)
                Next
            Next
            Rechnung_weg()
            lb_Eingabe.Text = "Bitte auf 'Auswertung' klicken"
            pb_Auswertung.Visible = True
            lb_Aufforderung.Text = Aufforderungen(6)
            Auffordern("Auswertung", 1900)
            bn_Naechste_A.Visible = False
            bn_Naechster_Spieler.Visible = False
            bn_Loesung.Enabled = False
            bn_Auswertung.Visible = True
            bn_Auswertung.Select()
        End If
    End Sub

    ''' <summary>
    ''' Clears and hides all eight input rows 0..7; nothing here makes any of them visible again.
    ''' </summary>
    Public Sub Eingabefelder_loeschen()
        tb_Eingabe0.Text = ""
        tb_Eingabe1.Text = ""
        tb_Eingabe2.Text = ""
        tb_Eingabe3.Text = ""
        tb_Eingabe4.Text = ""
        tb_Eingabe5.Text = ""
        tb_Eingabe6.Text = ""
        tb_Eingabe7.Text = ""
        pb_Loesung0.Visible = False
        lb_B0.Visible = False
        tb_Eingabe0.Visible = False
        pb_Loesung1.Visible = False
        lb_B1.Visible = False
        tb_Eingabe1.Visible = False
        pb_Loesung2.Visible = False
        lb_B2.Visible = False
        tb_Eingabe2.Visible = False
        pb_Loesung3.Visible = False
        lb_B3.Visible = False
        tb_Eingabe3.Visible = False
        pb_Loesung4.Visible = False
        lb_B4.Visible = False
        tb_Eingabe4.Visible = False
        pb_Loesung5.Visible = False
        lb_B5.Visible = False
        tb_Eingabe5.Visible = False
        pb_Loesung6.Visible = False
        lb_B6.Visible = False
        tb_Eingabe6.Visible = False
        pb_Loesung7.Visible = False
        lb_B7.Visible = False
        tb_Eingabe7.Visible = False
    End Sub

    Private Sub bn_Auswertung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn_Auswertung.Click
        Sprechen_abbrechen()
        Zur_Auswertung()
    End Sub

    ''' <summary>
    ''' The form is hidden, not closed, so its state survives while the evaluation is shown.
    ''' </summary>
    Public Sub Zur_Auswertung()
        Me.Hide()
        Auswertung_Geo.Show()
    End Sub

    Public Sub Rechnung_weg()
        gb_Aufgabe.Visible = False
        pb_GeoFigur.Visible = False
        lb_Aufgabe1.Visible = False
        lb_Aufgabe2.Visible = False
        pb_Aufgabe1.Visible = False
        pb_Aufgabe2.Visible = False
        pb_Aufgabe3.Visible = False
    End Sub

    Private Sub tbKeyEvents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bn_Naechste_A.KeyPress
        If e.KeyChar = ControlChars.Cr Then
        End If
    End Sub

    Private Sub tbKeyEvents_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bn_Auswertung.KeyPress
        If e.KeyChar = ControlChars.Cr Then
        End If
    End Sub

    Private Sub tbKeyEvents_KeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles bn_Naechster_Spieler.KeyPress
        If e.KeyChar = ControlChars.Cr Then
        End If
    End Sub

    ''' <summary>
    ''' Loads ten texts, Kommentar_1.txt to Kommentar_10.txt, into Komm_Richtig(0..9). ReadAllText
    ''' throws if any file is missing.
    ''' </summary>
    Public Sub Kommentare_laden()
        Dim i As Short
        For i = 0 To 9
            Komm_Richtig(i) = System.IO.File.ReadAllText(Pfad & "/Texte/Kommentar_" & (i + 1) & ".txt")
        Next
    End Sub

    ''' <summary>
    ''' Spielbrett.Aufgabe_richtig becomes True only when the board-game solve count equals
    ''' Anzahl_Aufgaben. It is set before either Spielbrett call runs.
    ''' </summary>
    Public Sub Brettspiel_starten()
        Dim Figur_Ende_Erreicht As Boolean = False
        If geloest_Brettspiel = Anzahl_Aufgaben Then Figur_Ende_Erreicht = True
        'geloest von allen Spielern auf die, dem aktuellen dazuzählen
        For i As Short = 1 To 3
            geloest_save(i) += geloest(i)
            geloest(i) = 0
        Next
        Spielbrett.Aufgabe_richtig = Figur_Ende_Erreicht
        ' And evaluates both operands; the moves path is taken only when an event happened and
        ' Aufgabe is "4".
        If Spielbrett.Ereignis_gewesen And Spielbrett.Aufgabe = "4" Then
            Spielbrett.vor_oder_zurueck()
        Else
            Spielbrett.Fragen_beantwortet()
        End If
        geloest_Brettspiel = 0
        Me.Hide()
        Spielbrett.Show()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sets Kennzahl on this form and on Menue_PK before showing help non-modally, then returns
    ''' focus to the input box of the current pass.
    ''' </summary>
    Private Sub bn_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bn_Hilfe.Click
        Dim hilfe As New Hilfe_PK
        Sprechen_abbrechen()
        Kennzahl = Auswahl(Figur)
        Menue_PK.Kennzahl = Kennzahl
        hilfe.Show()
        ' Cone problems use boxes 1..7 for passes 1..7, and pyramid problems use boxes 0..7 for
        ' passes 1..8. Any other Nr_Durchlauf leaves focus unchanged.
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

    Public Sub Auffordern(ByVal Sounddatei As String, ByVal Laenge As Integer)
        'Soundlänge nötig, weil nur dann die angegebene Dauer abgewartet wird.
        'Dafür ist Form Pause selbst zuständig
        Pfadname = "/Sound/" & Sounddatei & ".wav"
        Soundzeit = Laenge
        Sprechen()
    End Sub

    ''' <summary>
    ''' Loads a new bitmap into each cone slot 1..9 in the same index order as
    ''' Bezeichnungen_K_erstellen. It runs at the start of every Aufgabe_Kreis call, which undoes
    ''' earlier rotations.
    ''' </summary>
    Public Sub Formelzeichen_K_laden()
        Formelzeichen_K(1) = Bitmap.FromFile(Pfad & "/Bilder/r.jpg")
        Formelzeichen_K(2) = Bitmap.FromFile(Pfad & "/Bilder/d.jpg")
        Formelzeichen_K(3) = Bitmap.FromFile(Pfad & "/Bilder/U.jpg")
        Formelzeichen_K(4) = Bitmap.FromFile(Pfad & "/Bilder/F.jpg")
        Formelzeichen_K(5) = Bitmap.FromFile(Pfad & "/Bilder/hk.jpg")
        Formelzeichen_K(6) = Bitmap.FromFile(Pfad & "/Bilder/V.jpg")
        Formelzeichen_K(7) = Bitmap.FromFile(Pfad & "/Bilder/s.jpg")
        Formelzeichen_K(8) = Bitmap.FromFile(Pfad & "/Bilder/M.jpg")
        Formelzeichen_K(9) = Bitmap.FromFile(Pfad & "/Bilder/O.jpg")

    End Sub

    ''' <summary>
    ''' Pyramid symbols use indices 0..10, parallel to Bezeichnungen_P_erstellen. Some files are
    ''' shared with the cone table.
    ''' </summary>
    Public Sub Formelzeichen_P_laden()
        Formelzeichen_P(0) = Bitmap.FromFile(Pfad & "/Bilder/a.jpg")
        Formelzeichen_P(1) = Bitmap.FromFile(Pfad & "/Bilder/b.jpg")
        Formelzeichen_P(2) = Bitmap.FromFile(Pfad & "/Bilder/U.jpg")
        Formelzeichen_P(3) = Bitmap.FromFile(Pfad & "/Bilder/F.jpg")
        Formelzeichen_P(4) = Bitmap.FromFile(Pfad & "/Bilder/hk.jpg")
        Formelzeichen_P(5) = Bitmap.FromFile(Pfad & "/Bilder/V.jpg")
        Formelzeichen_P(6) = Bitmap.FromFile(Pfad & "/Bilder/ha.jpg")
        Formelzeichen_P(7) = Bitmap.FromFile(Pfad & "/Bilder/hb.jpg")
        Formelzeichen_P(8) = Bitmap.FromFile(Pfad & "/Bilder/s.jpg")
        Formelzeichen_P(9) = Bitmap.FromFile(Pfad & "/Bilder/M.jpg")
        Formelzeichen_P(10) = Bitmap.FromFile(Pfad & "/Bilder/O.jpg")
    End Sub

    ''' <summary>
    ''' The lookup key is CStr(Nr + 1). Column 0 gives the path and column 1 the length, which is
    ''' the reverse of the Sounddatei column order.
    ''' </summary>
    Public Sub richtig()
        Pfadname = Sound_und_Laenge(CStr(Nr + 1), 0)
        Soundzeit = Sound_und_Laenge(CStr(Nr + 1), 1)
        pb_Hinweis.Visible = True
        Sprechen()
    End Sub

    ''' <summary>
    ''' WaitToComplete blocks the calling thread until the sound ends; nothing plays when Musik is
    ''' False.
    ''' </summary>
    Public Sub Richtig_1()
        If Musik Then
            My.Computer.Audio.Play(Pfad & "/Sound/Richtig.wav", AudioPlayMode.WaitToComplete)
        End If
    End Sub
End Class
