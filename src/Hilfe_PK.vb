''' <summary>
''' Steps through a series of help pictures for either a rectangular pyramid or a cone, chosen by
''' the Kennzahl value copied from Menue_PK when the form loads. Each step button hides itself,
''' loads the next picture from the Bilder folder under Pfad into pb_hilfe and reveals the following
''' button, so the buttons form a chain rather than a menu. The drawings of the net are animated by
''' Timer2 for the pyramid or Timer4 for the cone; both advance the shared Bildzaehler frame counter
''' and reveal the next button after their last frame. bn_H_weiter0 shows the start picture again
''' and makes the chain repeatable, and closing the form releases the current picture.
''' </summary>
Public Class Hilfe_PK
    Dim Pfad As String
    Dim Kennzahl As String
    Dim Bild As Image
    Dim Schwierigkeitsgrad As Boolean
    Dim Verstrichene_Zeit As Integer
    Dim Bildzaehler As Short
    Dim Nr As Short
    Dim Pfadname As String
    Dim Bildname As String
    Dim Soundzeit As Integer
    Dim Musik As Boolean
    Dim StopUhr As New Stopwatch

    Private Sub Hilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Settings are copied from Menue_PK on every load. Kennzahl is expected to be "Rechteck"
        ' or "Kreis"; any other value sets no start picture, so the picture box stays empty.
        Pfad = Menue_PK.Pfad
        Kennzahl = Menue_PK.Kennzahl
        Musik = Menue_PK.Musik
        Schwierigkeitsgrad = Menue_PK.Schwierigkeitsgrad
        Bildzaehler = 1


        bn_H_weiter0.Text = "Berechnung von Umfang und Fläche"

        bn_H_weiter1.Text = "Berechnung des Volumens V"

        ' For "Rechteck" this label is overwritten below, because that chain uses bn_H_weiter5 to
        ' start the net animation.
        bn_H_weiter5.Text = "Berechnung von 'M' und 'O'"
        bn_H_weiter6.Text = "Berechnung von 'M' und 'O'"


        Select Case Kennzahl
            Case "Rechteck"
                Me.Text = "Berechnungen an der Rechteckspyramide/Hilfe"

                ' Image.FromFile throws if the file under Pfad is missing, which would abort the
                ' load.
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Pyramide.jpg")

                bn_H_weiter2.Text = "Berechnung von 's' und 'ha'"

                bn_H_Weiter3.Text = "Berechnung von 's' und 'hb'"

                bn_H_weiter5.Text = "Das Netz der Rechteckspyramide"

            Case "Kreis"
                Me.Text = "Berechnungen am Kegel/Hilfe"

                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel.jpg")

                bn_H_weiter2.Text = "Berechnung der Mantellinie s"

                bn_H_Weiter4.Text = "Das Netz des Kegels"

        End Select

        ' The counter starts at 0 so that the first tick of either timer shows frame 1.
        Bildzaehler = 0
        pb_hilfe.Image = Bild
        pb_hilfe.Visible = True
        bn_zurueck.Enabled = True
        bn_H_weiter1.Visible = True

    End Sub


    Private Sub bn_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_zurueck.Click
        ' Closing raises FormClosed, which releases the picture held in Bild.
        Me.Close()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Bildzaehler = Bildzaehler + 1
        ' On the first run frames N1 to N5 are shown over five ticks. Because the counter is reset
        ' to 1 at the end, a repeated run shows N2 to N5.
        Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_PyramideN" & Bildzaehler & ".jpg")
        pb_hilfe.Image = Bild
        If Bildzaehler = 5 Then
            Timer2.Enabled = False
            bn_H_weiter6.Visible = True
            Bildzaehler = 1
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Bildzaehler = Bildzaehler + 1
        Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel_N" & Bildzaehler & ".jpg")
        pb_hilfe.Image = Bild
        ' From frame 7 on, the remaining frames are shown 800 ms apart.
        If Bildzaehler = 7 Then
            Timer4.Interval = 800
        End If

        ' After frame 14 the interval goes back to 300 ms for the next run. As with Timer2, the
        ' reset to 1 makes a repeated run start at frame 2.
        If Bildzaehler = 14 Then
            Timer4.Enabled = False
            bn_H_weiter5.Visible = True
            Bildzaehler = 1
            Timer4.Interval = 300
        End If
    End Sub



    Private Sub bn_H_weiter1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_weiter1.Click
        bn_H_weiter1.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Pyramide_V.jpg")

            Case "Kreis"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel_V.jpg")

        End Select

        pb_hilfe.Image = Bild

        bn_H_weiter2.Visible = True
    End Sub


    Private Sub bn_H_weiter2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_weiter2.Click
        bn_H_weiter2.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Pyramide_L.jpg")
                bn_H_Weiter3.Visible = True

            Case "Kreis"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel_L.jpg")
                bn_H_Weiter4.Visible = True

        End Select
        pb_hilfe.Image = Bild

    End Sub

    Private Sub bn_H_Weiter3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_Weiter3.Click
        bn_H_Weiter3.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Pyramide_L1.jpg")
                bn_H_weiter5.Visible = True

            Case "Kreis"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel_N.jpg")
                bn_H_Weiter4.Visible = True

        End Select
        pb_hilfe.Image = Bild
    End Sub

    Private Sub bn_H_Weiter4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_Weiter4.Click
        bn_H_Weiter4.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_PyramideN.jpg")
                bn_H_weiter5.Visible = True
                pb_hilfe.Image = Bild

            Case "Kreis"
                ' For the cone this click only starts Timer4. The pictures change on its ticks,
                ' and bn_H_weiter5 appears once the animation ends.
                Timer4.Enabled = True

        End Select

    End Sub


    Private Sub bn_H_weiter5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_weiter5.Click
        bn_H_weiter5.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Timer2.Enabled = True

            Case "Kreis"
                ' This is the picture that follows the last animation frame, N14.
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel_N15.jpg")
                pb_hilfe.Image = Bild
                bn_H_weiter0.Visible = True

        End Select
    End Sub


    Private Sub bn_H_weiter6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_weiter6.Click
        bn_H_weiter6.Visible = False
        ' This is the picture that follows the last pyramid frame, N5.
        Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_PyramideN6.jpg")
        pb_hilfe.Image = Bild
        bn_H_weiter0.Visible = True
    End Sub

    Private Sub bn_H_weiter0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_weiter0.Click
        bn_H_weiter0.Visible = False

        ' Any value other than "Rechteck" gets the cone picture here.
        If Kennzahl = "Rechteck" Then
            Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Pyramide.jpg")

        Else
            Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Kegel.jpg")
        End If

        pb_hilfe.Image = Bild
        bn_H_weiter1.Visible = True

    End Sub

    Private Sub Hilfe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The picture box is detached before Dispose so it never paints an image that has already
        ' been released.
        pb_hilfe.Image = Nothing
        If Bild IsNot Nothing Then Bild.Dispose()
        Bild = Nothing
    End Sub
End Class
