' Builds one random triangular-prism exercise on the form. Aufgabe_Dreieck draws whole-number
' sides a, b and c, a rounded height h onto side c, and a prism height hK. From these it derives
' the perimeter, base area, volume, lateral surface and total surface. A variant then decides
' which values appear in lb_Aufgabe and which become Loesung(1..5), each with its own name label
' and unit label. Finally it swaps the picture to the solid prism or its net and, if
' Aufgabe_in_die_Datei is set, calls Werte_in_die_Druckvorlage, so all solution slots must be
' filled before that call.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    ' Festlegungen der Variablen zu jeder Aufgabe 

    '-------------------------------------
    '---------------Vorlage Dreiecksprisma

    Sub Aufgabe_Dreieck()
        ' Slot 0 and its label are cleared because this template only fills slots 1 to 5, and the
        ' pi label is hidden for this prism.
        Loesung(0) = 0
        lb_Loesung0.Text = ""
        lb_pi.Visible = False
        Dim Wert As Short
        Durchlaeufe = 5

        ' The whole triangle is drawn again until the rounded height differs from both a and b.
        ' RND.Next excludes its upper bound, so a ranges from 5 to 10 and b from 5 to 12.
        Do
            'Variablenwerte

            Seite_a = RND.Next(5, 11)
            Seite_b = RND.Next(5, 13)
            ' c is drawn at least as long as the longer of a and b, so c is the longest side and
            ' the foot of the height onto c lies on c. The loop requires a + b to exceed c by more
            ' than 2, so the triangle is never nearly flat. When b is 12 and a is not larger,
            ' RND.Next(12, 13) can only return 12.
            Do
                If Seite_a > Seite_b Then
                    Seite_c = RND.Next(Seite_a, 16)
                Else
                    Seite_c = RND.Next(Seite_b, 13)
                End If
            Loop Until Seite_a + Seite_b > Seite_c + 2
            ' (b² − a² + c²)/(2c) is the distance along c from the corner shared by b and c to the
            ' foot of the height, and Pythagoras on b then gives h. Int(x + 0.5) rounds h to a
            ' whole number. Example a = 6, b = 8, c = 10: the foot lies at 128/20 = 6.4, h = √(64
            ' − 40.96) = 4.8, which rounds to 5.
            h = Int(Math.Sqrt(Seite_b ^ 2 - ((Seite_b ^ 2 - Seite_a ^ 2 + Seite_c ^ 2) / (2 * Seite_c)) ^ 2) + 0.5)
        Loop While h = Seite_a Or h = Seite_b

        ' Prism height hK ranges from 5 to 15.
        h_Koerper = RND.Next(5, 16)

        'Berechnungen und Lösungswerte

        U = Seite_a + Seite_b + Seite_c
        ' A is computed from the rounded h, so every derived value matches the numbers the student
        ' sees. Example a = 6, b = 8, c = 10, h = 5, hK = 10 gives U = 24, A = 25, V = 250, M =
        ' 240 and O = 290.
        A = Seite_c * h / 2
        V = A * h_Koerper
        M = U * h_Koerper
        O = M + 2 * A


        ' Festlegung der Aufgabenart

        If Schwierigkeitsgrad Then
            ' With Schwierigkeitsgrad set, any of the 13 variants can be chosen, since 14 is
            ' excluded. Otherwise only variant 13 is used, where every input is given.
            Wert = RND.Next(1, 14)
        Else
            Wert = 13
        End If
        ' Each case fills Loesung(n), lb_LoesungN and lb_BN as a set, so a slot's value, name and
        ' unit must always be changed together. Aufgabenart picks the picture shown afterwards.
        Select Case Wert
            ' Given A and h, c follows as 2A/h, and the other results follow from a, b and c.
            Case 1

                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "A = " & A & " cm²; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = Seite_c
                Loesung(2) = U
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "c ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "U ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' The missing side a is U minus b and c, and A follows from c and h.
            Case 2
                Aufgabenart = 1

                lb_Aufgabe.Text = "b = " & Seite_b & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "U = " & U & " cm; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = Seite_a
                Loesung(2) = A
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "a ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' c = U − a − b, and A comes from c and h.
            Case 3
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "U = " & U & " cm; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = Seite_c
                Loesung(2) = A
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "c ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' b = U − a − c, and A comes from c and h.
            Case 4

                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "U = " & U & " cm; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = Seite_b
                Loesung(2) = A
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "b ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' h is recovered as 2A/c, and U is the sum of the three sides.
            Case 5
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "c = " & Seite_c & " cm; "
                lb_Aufgabe.Text += "A = " & A & " cm²; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = h
                Loesung(2) = U
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "h ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "U ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' A = V/hK first, then h = 2A/c.
            Case 6
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "c = " & Seite_c & " cm; "
                lb_Aufgabe.Text += "V = " & V & " cm³; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = U
                Loesung(2) = A
                Loesung(3) = h
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "U ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "h ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' A = V/hK gives c = 2A/h, and then U.
            Case 7
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "V = " & V & " cm³; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = A
                Loesung(2) = Seite_c
                Loesung(3) = U
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "A ="
                lb_B1.Text = "cm²"
                lb_Loesung2.Text = "c ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "U ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"


            ' hK is not shown. It follows as V/A once A has been computed from c and h.
            Case 8
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "c = " & Seite_c & " cm; "
                lb_Aufgabe.Text += "h = " & h & " cm; " & "V = " & V & " cm³"

                Loesung(1) = U
                Loesung(2) = A
                Loesung(3) = h_Koerper
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "U ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' a = U − b − c, then A from c and h, then hK = V/A.
            Case 9
                Aufgabenart = 1
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "U = " & U & " cm; " & "V = " & V & " cm³"

                Loesung(1) = Seite_a
                Loesung(2) = A
                Loesung(3) = h_Koerper
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "a ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' b = U − a − c, then A, then hK = V/A.
            Case 10
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "U = " & U & " cm; " & "V = " & V & " cm³"

                Loesung(1) = Seite_b
                Loesung(2) = A
                Loesung(3) = h_Koerper
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "b ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "hK ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' U = M/hK, then a = U − b − c. This is one of the two cases with Aufgabenart 2, which
            ' shows the net picture.
            Case 11
                Aufgabenart = 2
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "M = " & M & " cm²; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = U
                Loesung(2) = Seite_a
                Loesung(3) = A
                Loesung(4) = V
                Loesung(5) = O
                lb_Loesung1.Text = "U ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "a ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "A ="
                lb_B3.Text = "cm²"
                lb_Loesung4.Text = "V ="
                lb_B4.Text = "cm³"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' Works like the previous case, with b as the unknown side.
            Case 12
                Aufgabenart = 2
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "c = " & Seite_c _
                & " cm; " & "h = " & h & " cm; "
                lb_Aufgabe.Text += "M = " & M & " cm²; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = U
                Loesung(2) = Seite_b
                Loesung(3) = A
                Loesung(4) = V
                Loesung(5) = O
                lb_Loesung1.Text = "U ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "b ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "A ="
                lb_B3.Text = "cm²"
                lb_Loesung4.Text = "V ="
                lb_B4.Text = "cm³"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' All inputs are shown, so every result follows directly from the formulas.
            Case 13

                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; " & "b = " & Seite_b _
                & " cm; " & "c = " & Seite_c & " cm; "
                lb_Aufgabe.Text += "h = " & h & " cm; " & "hK = " & h_Koerper _
                & " cm"

                Loesung(1) = U
                Loesung(2) = A
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "U ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"
        End Select

        ' The single-line If runs both statements only when an old picture exists. The PictureBox
        ' is detached before Dispose so it never paints a disposed image.
        If Bild IsNot Nothing Then pb_GeoFigur.Image = Nothing : Bild.Dispose()
        If Aufgabenart = 1 Then
            ' The path is Pfad plus the Bilder folder. Aufgabenart 1 shows the solid prism and 2
            ' shows its net.
            Bild = Image.FromFile(Pfad & "/Bilder" & "/Prisma_D.jpg")


        Else
            Bild = Image.FromFile(Pfad & "/Bilder" & "/Prisma_D_Netz.jpg")
        End If
        pb_GeoFigur.Image = Bild
        lb_Aufgabe.Visible = True
        ' This runs last, after lb_Aufgabe and all Loesung slots are set, and only when
        ' Aufgabe_in_die_Datei is on.
        If Aufgabe_in_die_Datei Then Werte_in_die_Druckvorlage()


    End Sub


End Class
