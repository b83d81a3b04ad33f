' Generates a random exercise on a right prism with a rectangular base. It draws the sides a and b
' and the body height hK, then derives the perimeter U, base area A, volume V, lateral area M and
' surface O. One of twelve variants shows three of these values in lb_Aufgabe. The other five go
' into Loesung(1) to Loesung(5), and each slot pairs with the name label lb_LoesungN and the unit
' label lb_BN of the same number, so indices and labels must stay in step. The picture is then
' swapped, and the values are passed to Werte_in_die_Druckvorlage when Aufgabe_in_die_Datei is
' set.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the shared fields (side lengths, derived values, Loesung, Aufgabenart, Bild) from
    ''' scratch on each call, so the values of the previous task are overwritten and none are
    ''' carried over.
    ''' </summary>
    Sub Aufgabe_Rechteck()                    'Neue Aufgabe
        ' Slot 0 and its label are cleared here, while the select below fills only slots 1 to 5.
        Loesung(0) = 0
        lb_Loesung0.Text = ""
        ' Hidden for this task type, because none of the values below involve it.
        lb_pi.Visible = False
        Durchlaeufe = 5
        ' Next excludes its upper bound, so a lies in 7..15, b in 5..10 and hK in 5..15; all are
        ' whole numbers, so every derived value below is an exact integer.
        Seite_a = RND.Next(7, 16)    'Erster Parameter: WErte
        Seite_b = RND.Next(5, 11)    '"""""""""""""""""""""""""""
        h_Koerper = RND.Next(5, 16)

        ' Worked example with a = 10, b = 6 and hK = 8: U = 32, A = 60, V = 480, M = 32 * 8 = 256,
        ' O = 256 + 2 * 60 = 376.
        U = 2 * (Seite_a + Seite_b)
        A = Seite_a * Seite_b
        V = A * h_Koerper
        ' The lateral area is the base perimeter times the body height; the surface then adds the
        ' top face and the bottom face, each of size A.
        M = U * h_Koerper
        O = M + 2 * A

        Dim Zufall As Short
        ' When the flag is True, Next(1, 13) picks one of the twelve variants evenly. Otherwise
        ' variant 12 is always used, the direct case in which a, b and hK are given.
        If Schwierigkeitsgrad = True Then
            Zufall = CShort(RND.Next(1, 13))
        Else
            Zufall = 12
        End If

        ' Each variant sets Aufgabenart, writes the three given values with their units into
        ' lb_Aufgabe, and then fills all five solution slots together with their name and unit
        ' labels. A new variant must set all fifteen of these, or labels from the previous task
        ' remain.
        Select Case Zufall
            ' Perimeter given with one side: b = U / 2 - a, for example 32 / 2 - 10 = 6.
            Case 1
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; U = " & U & " cm; "
                lb_Aufgabe.Text &= "hK = " & h_Koerper & " cm" 'Loesung
                Loesung(1) = Seite_b
                Loesung(2) = A
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "b =" 'Name der Loesung
                lb_B1.Text = "cm" ' Einheit
                lb_Loesung2.Text = "A ="
                lb_B2.Text = "cm²"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"
            ' Area given with one side: b = A / a, for example 60 / 10 = 6; the remaining values
            ' then follow as in variant 1.
            Case 2
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; A = " & A & " cm²; "
                lb_Aufgabe.Text &= "hK = " & h_Koerper & " cm" 'Loesung
                Loesung(1) = Seite_b
                Loesung(2) = U
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "b ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "U ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"
            Case 3
                Aufgabenart = 1
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; U = " & U & " cm; "
                lb_Aufgabe.Text &= "hK = " & h_Koerper & " cm" 'Loesung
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

            Case 4
                Aufgabenart = 1
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; A = " & A & " cm²; "
                lb_Aufgabe.Text &= "hK = " & h_Koerper & " cm" 'Loesung
                Loesung(1) = Seite_a
                Loesung(2) = U
                Loesung(3) = V
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "a ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "U ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "V ="
                lb_B3.Text = "cm³"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' Volume given with one side and the height: A = V / hK comes first, then b = A / a,
            ' for example 480 / 8 = 60 and 60 / 10 = 6, which is why A sits in slot 1 before b.
            Case 5
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; hK = " & h_Koerper & " cm; "
                lb_Aufgabe.Text &= "V = " & V & " cm³" 'Loesung 
                Loesung(1) = A
                Loesung(2) = Seite_b
                Loesung(3) = U
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "A ="
                lb_B1.Text = "cm²"
                lb_Loesung2.Text = "b ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "U ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            Case 6
                Aufgabenart = 1
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; hK = " & h_Koerper & " cm; "
                lb_Aufgabe.Text &= "V = " & V & " cm³" 'Loesung 
                Loesung(1) = A
                Loesung(2) = Seite_a
                Loesung(3) = U
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "A ="
                lb_B1.Text = "cm²"
                lb_Loesung2.Text = "a ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "U ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            ' Both sides and the volume are given, so the height is found as hK = V / (a * b), for
            ' example 480 / 60 = 8.
            Case 7
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; b = " & Seite_b & " cm; "
                lb_Aufgabe.Text &= "V = " & V & " cm³" 'Loesung 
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
            ' Area and volume give the height directly as hK = V / A, and the missing side as b =
            ' A / a.
            Case 8
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; A = " & A & " cm²; "
                lb_Aufgabe.Text &= "V = " & V & " cm³" 'Loesung 
                Loesung(1) = h_Koerper
                Loesung(2) = Seite_b
                Loesung(3) = U
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "hK ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "b ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "U ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"

            Case 9
                Aufgabenart = 1
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; A = " & A & " cm²; "
                lb_Aufgabe.Text &= "V = " & V & " cm³" 'Loesung 
                Loesung(1) = Seite_a
                Loesung(2) = h_Koerper
                Loesung(3) = U
                Loesung(4) = M
                Loesung(5) = O
                lb_Loesung1.Text = "a ="
                lb_B1.Text = "cm"
                lb_Loesung2.Text = "hK ="
                lb_B2.Text = "cm"
                lb_Loesung3.Text = "U ="
                lb_B3.Text = "cm"
                lb_Loesung4.Text = "M ="
                lb_B4.Text = "cm²"
                lb_Loesung5.Text = "O ="
                lb_B5.Text = "cm²"
            ' Lateral area given: U = M / hK comes first, then b = U / 2 - a, for example 256 / 8
            ' = 32 and 16 - 10 = 6. Only variants 10 and 11 set Aufgabenart to 2, which selects
            ' the net picture below.
            Case 10
                Aufgabenart = 2
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; hK = " & h_Koerper & " cm; "
                lb_Aufgabe.Text &= "M = " & M & " cm²" 'Loesung 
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

            Case 11
                Aufgabenart = 2
                lb_Aufgabe.Text = "b = " & Seite_b & " cm; hK = " & h_Koerper & " cm; "
                lb_Aufgabe.Text &= "M = " & M & " cm²" 'Loesung 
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

            ' Also the default variant when Schwierigkeitsgrad is False.
            Case 12
                Aufgabenart = 1
                lb_Aufgabe.Text = "a = " & Seite_a & " cm; b = " & Seite_b & " cm; "
                lb_Aufgabe.Text &= "hK = " & h_Koerper & " cm" 'Loesung 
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

        ' Both statements after Then belong to the single-line If. The picture box is detached
        ' first so that it never holds a disposed image, and disposing releases the file that
        ' Image.FromFile keeps open.
        If Bild IsNot Nothing Then pb_GeoFigur.Image = Nothing : Bild.Dispose()
        ' Aufgabenart 1 shows the solid prism picture and 2 shows its net; the path is built from
        ' Pfad plus a relative folder.
        If Aufgabenart = 1 Then
            Bild = Image.FromFile(Pfad & "/Bilder/Prisma_R.jpg")  'Bild festlegen...
        Else
            Bild = Image.FromFile(Pfad & "/Bilder/Prisma_R_Netz.jpg")  'Bild festlegen...
        End If

        ' Bild stays referenced in the field, so the next call can detach it and dispose of it.
        pb_GeoFigur.Image = Bild 'Bild anzeigen...
        lb_Aufgabe.Visible = True

        ' Runs last, after the labels, the solution slots and the picture are all set, so the
        ' printing template reads the values of the new task.
        If Aufgabe_in_die_Datei = True Then
            Werte_in_die_Druckvorlage()
        End If
    End Sub
End Class
