' Builds one random cylinder exercise on the worksheet form. It draws a radius and a body height,
' then derives the circumference, base area, volume, lateral surface and total surface. It then
' picks which two values form the task and which six become the expected answers. The chosen case
' fills lb_Aufgabe, the Loesung slots 0 to 5 and the matching lb_LoesungN name and lb_BN unit
' labels, so slot N, its label and its unit must stay aligned. Last, it loads the cylinder
' picture, shows the task and, when Aufgabe_in_die_Datei is set, calls Werte_in_die_Druckvorlage.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form


    Sub Aufgabe_Kreis()
        lb_pi.Visible = True

        ' Durchlaeufe is set to 6, the same count as the Loesung slots that each case fills below.
        Durchlaeufe = 6
        ' The radius is drawn first and the diameter is doubled from it, so d is always an even
        ' whole number. With Random.Next's exclusive upper bound, r runs from 5 to 10 cm and d
        ' from 10 to 20 cm.
        Seite_a = RND.Next(5, 11)
        Seite_d = 2 * Seite_a
        ' Int(100 * x + 0.5) / 100 rounds to two decimals. For r = 7, d = 14 gives 14·pi ≈ 43.982,
        ' so 4398.23 + 0.5 truncates to 4398 and U = 43.98.
        U = Int(100 * Seite_d * pi + 0.5) / 100
        ' The exponent binds before the multiplication, so this is r²·pi rounded the same way. For
        ' r = 7, 49·pi ≈ 153.938 gives A = 153.94.
        A = Int(100 * Seite_a ^ 2 * pi + 0.5) / 100
        h_Koerper = RND.Next(5, 16)
        ' V, M and O are built from the already rounded A and U rather than from exact pi, and
        ' they are not rounded again. With hK = 10 in the example they become 1539.4, 439.8 and
        ' 439.8 + 2·153.94 = 747.68.
        V = A * h_Koerper
        M = U * h_Koerper
        O = M + 2 * A

        ' With Schwierigkeitsgrad False the variant is fixed to 13, where r and hK are given and
        ' every other value follows directly. Otherwise any of the 13 variants is drawn at random.
        Select Case If(Schwierigkeitsgrad = True, CShort(RND.Next(1, 14)), CShort(13))
            ' Each case shows two given values and stores the six remaining quantities in Loesung,
            ' in the order they would be worked out. The answers are the generated values, not
            ' values recomputed from the rounded givens, so in case 2 d is stored as 14 rather
            ' than 43.98 / pi.
            Case 1
                Aufgabenart = 1
                lb_Aufgabe.Text = "d = " & Seite_d & " cm; "
                lb_Aufgabe.Text += "hK = " & h_Koerper & " cm"
                Loesung(0) = Seite_a : Loesung(1) = U : Loesung(2) = A : Loesung(3) = V : Loesung(4) = M : Loesung(5) = O
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V =" : lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O =" : lb_B5.Text = "cm²"
            Case 2
                Aufgabenart = 1
                lb_Aufgabe.Text = "U = " & U & " cm; "
                lb_Aufgabe.Text += "hK = " & h_Koerper & " cm"
                Loesung(0) = Seite_d : Loesung(1) = Seite_a : Loesung(2) = A : Loesung(3) = V : Loesung(4) = M : Loesung(5) = O
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "r =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V =" : lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O =" : lb_B5.Text = "cm²"
            Case 3
                Aufgabenart = 1
                lb_Aufgabe.Text = "A = " & A & " cm²; "
                lb_Aufgabe.Text += "hK = " & h_Koerper & " cm"
                Loesung(0) = Seite_a : Loesung(1) = Seite_d : Loesung(2) = U : Loesung(3) = V : Loesung(4) = M : Loesung(5) = O
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "d =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "U =" : lb_B2.Text = "cm"
                lb_Loesung3.Text = "V =" : lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O =" : lb_B5.Text = "cm²"
            ' Case 4 gives A and V, so hK = V / A is among the answers, yet Aufgabenart stays 1.
            Case 4
                Aufgabenart = 1
                lb_Aufgabe.Text = "A = " & A & " cm²; "
                lb_Aufgabe.Text += "V = " & V & " cm³"
                Loesung(0) = Seite_a : Loesung(1) = Seite_d : Loesung(2) = U : Loesung(3) = h_Koerper : Loesung(4) = M : Loesung(5) = O
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "d =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "U =" : lb_B2.Text = "cm"
                lb_Loesung3.Text = "hK =" : lb_B3.Text = "cm"
                lb_Loesung4.Text = "M =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O =" : lb_B5.Text = "cm²"
            Case 5
                ' In cases 5 to 12 one given value is M or O, the height has to be recovered from
                ' it, and Aufgabenart is 2. Cases 1 to 4 and 13 use 1.
                Aufgabenart = 2
                lb_Aufgabe.Text = "U = " & U & " cm; "
                lb_Aufgabe.Text += "M = " & M & " cm²"
                ' hK = M / U is placed before O and V because both need the height. In the
                ' example, 439.8 / 43.98 = 10.
                Loesung(0) = Seite_d : Loesung(1) = Seite_a : Loesung(2) = A : Loesung(3) = h_Koerper : Loesung(4) = O : Loesung(5) = V
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "r =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK =" : lb_B3.Text = "cm"
                lb_Loesung4.Text = "O =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 6
                Aufgabenart = 2
                lb_Aufgabe.Text = "A = " & A & " cm²; "
                lb_Aufgabe.Text += "M = " & M & " cm²"
                Loesung(0) = Seite_a : Loesung(1) = Seite_d : Loesung(2) = U : Loesung(3) = h_Koerper : Loesung(4) = O : Loesung(5) = V
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "d =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "U =" : lb_B2.Text = "cm"
                lb_Loesung3.Text = "hK =" : lb_B3.Text = "cm"
                lb_Loesung4.Text = "O =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 7
                Aufgabenart = 2
                lb_Aufgabe.Text = "r = " & Seite_a & " cm; "
                lb_Aufgabe.Text += "M = " & M & " cm²"
                Loesung(0) = Seite_d : Loesung(1) = U : Loesung(2) = A : Loesung(3) = h_Koerper : Loesung(4) = O : Loesung(5) = V
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK =" : lb_B3.Text = "cm"
                lb_Loesung4.Text = "O =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 8
                Aufgabenart = 2
                lb_Aufgabe.Text = "d = " & Seite_d & " cm; "
                lb_Aufgabe.Text += "M = " & M & " cm²"
                Loesung(0) = Seite_a : Loesung(1) = U : Loesung(2) = A : Loesung(3) = h_Koerper : Loesung(4) = O : Loesung(5) = V
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK =" : lb_B3.Text = "cm"
                lb_Loesung4.Text = "O =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 9
                Aufgabenart = 2
                lb_Aufgabe.Text = "r = " & Seite_a & " cm; "
                lb_Aufgabe.Text += "O = " & O & " cm²"
                ' When O is given (cases 9 to 12), M = O − 2A is needed before hK = M / U. That is
                ' why M sits in slot 3, ahead of hK in slot 4.
                Loesung(0) = Seite_d : Loesung(1) = U : Loesung(2) = A : Loesung(3) = M : Loesung(4) = h_Koerper : Loesung(5) = V
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "M =" : lb_B3.Text = "cm²"
                lb_Loesung4.Text = "hK =" : lb_B4.Text = "cm"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 10
                Aufgabenart = 2
                lb_Aufgabe.Text = "d = " & Seite_d & " cm; "
                lb_Aufgabe.Text += "O = " & O & " cm²"
                Loesung(0) = Seite_a : Loesung(1) = U : Loesung(2) = A : Loesung(3) = M : Loesung(4) = h_Koerper : Loesung(5) = V
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "M =" : lb_B3.Text = "cm²"
                lb_Loesung4.Text = "hK =" : lb_B4.Text = "cm"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 11
                Aufgabenart = 2
                lb_Aufgabe.Text = "A = " & A & " cm²; "
                lb_Aufgabe.Text += "O = " & O & " cm²"
                Loesung(0) = Seite_a : Loesung(1) = Seite_d : Loesung(2) = U : Loesung(3) = M : Loesung(4) = h_Koerper : Loesung(5) = V
                lb_Loesung0.Text = "r =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "d =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "U =" : lb_B2.Text = "cm"
                lb_Loesung3.Text = "M =" : lb_B3.Text = "cm²"
                lb_Loesung4.Text = "hK =" : lb_B4.Text = "cm"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            Case 12
                Aufgabenart = 2
                lb_Aufgabe.Text = "U = " & U & " cm; "
                lb_Aufgabe.Text += "O = " & O & " cm²"
                Loesung(0) = Seite_d : Loesung(1) = Seite_a : Loesung(2) = A : Loesung(3) = M : Loesung(4) = h_Koerper : Loesung(5) = V
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "r =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "M =" : lb_B3.Text = "cm²"
                lb_Loesung4.Text = "hK =" : lb_B4.Text = "cm"
                lb_Loesung5.Text = "V =" : lb_B5.Text = "cm³"
            ' This is also the only variant used when Schwierigkeitsgrad is False, so it must stay
            ' numbered 13.
            Case 13
                Aufgabenart = 1
                lb_Aufgabe.Text = "r = " & Seite_a & " cm; "
                lb_Aufgabe.Text += "hK = " & h_Koerper & " cm"
                Loesung(0) = Seite_d : Loesung(1) = U : Loesung(2) = A : Loesung(3) = V : Loesung(4) = M : Loesung(5) = O
                lb_Loesung0.Text = "d =" : lb_B0.Text = "cm"
                lb_Loesung1.Text = "U =" : lb_B1.Text = "cm"
                lb_Loesung2.Text = "A =" : lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V =" : lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M =" : lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O =" : lb_B5.Text = "cm²"
        End Select

        ' GeoFigur suchen und zuordnen
        If Bild IsNot Nothing Then pb_GeoFigur.Image = Nothing : Bild.Dispose()
        ' The previous picture is first detached from pb_GeoFigur and then disposed, so the box
        ' never holds a disposed image and the file Image.FromFile kept open is released. If the
        ' file is missing under Pfad, FromFile throws.
        Bild = Image.FromFile(Pfad & "/Bilder/Zylinder.jpg")
        pb_GeoFigur.Image = Bild

        ' The task label is shown only after the task text, answers and unit labels are all set.
        lb_Aufgabe.Visible = True
        ' This call comes last, so Werte_in_die_Druckvorlage runs after Loesung and the labels
        ' already hold the new exercise.
        If Aufgabe_in_die_Datei = True Then Werte_in_die_Druckvorlage()

    End Sub

End Class
