''' <summary>
''' Help window for the prism, triangular prism and cylinder calculations, driven by the Kennzahl
''' value read from Menue_Prisma. It shows a start picture, then plays a picture sequence with one
''' of three timers, then a final picture, then returns to the start picture. The buttons form a
''' cycle: bn_H_Weiter starts a timer, the timer's end reveals bn_H_Weiter1, that reveals
''' bn_H_Weiter0, and that reveals bn_H_Weiter again. Each step loads its picture into the shared
''' Bild field, and the timers share Bildzaehler as their frame counter.
''' </summary>
Public Class Hilfe_Prisma
    Dim Pfad As String
    Dim Kennzahl As String
    Dim Bild As Image
    Dim Schwierigkeitsgrad As Boolean
    Dim Verstrichene_Zeit As Integer
    Dim Bildzaehler As Int16
    Dim Nr As Int16
    Dim Pfadname As String
    Dim Bildname As String
    Dim Soundzeit As Integer
    Dim Musik As Boolean
    Dim StopUhr As New Stopwatch


    ''' <summary>
    ''' The path and settings are taken from other forms. Kennzahl alone picks the title, the start
    ''' picture and the label of bn_H_Weiter. Any value other than the three cases leaves Bild as
    ''' Nothing, so the picture box stays empty.
    ''' </summary>
    Private Sub Hilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pfad = Form_Start.Pfad
        Kennzahl = Menue_Prisma.Kennzahl
        Musik = Menue_Prisma.Musik
        Schwierigkeitsgrad = Menue_Prisma.Schwierigkeitsgrad
        Bildzaehler = 1
        bn_H_Weiter0.Text = "Umfang, Grundfläche und Volumen"
        bn_H_Weiter1.Text = "Mantel- und Oberfläche"

        Select Case Kennzahl
            Case "Rechteck"
                Me.Text = "Berechnungen am Rechtecksprisma/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_R_Prisma.jpg")
                bn_H_Weiter.Text = "Netz des Rechtecksprismas"
            Case "Dreieck"
                Me.Text = "Berechnungen am Dreiecksprisma/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_D_Prisma.jpg")
                bn_H_Weiter.Text = "Netz des Dreiecksprismas"
            Case "Kreis"
                Me.Text = "Berechnungen am Zylinder/Hilfe"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Zylinder.jpg")
                bn_H_Weiter.Text = "Netz des Zylinders"
        End Select
        ' Whatever value is set here is overwritten, because bn_H_Weiter_Click sets the counter to
        ' 1 before any timer runs.
        Bildzaehler = 0
        pb_hilfe.Image = Bild
        pb_hilfe.Visible = True
        bn_zurueck.Enabled = True
        bn_H_Weiter.Visible = True
    End Sub

    ''' <summary>
    ''' The counter is raised before loading, so starting from 1 the ticks show Prisma_2 through
    ''' Prisma_6. That takes five ticks, after which the timer stops itself and bn_H_Weiter1
    ''' appears.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Bildzaehler = Bildzaehler + 1
        Bild = Image.FromFile(Pfad & "/Bilder/Prisma_" & Bildzaehler & ".jpg")
        pb_hilfe.Image = Bild

        If Bildzaehler = 6 Then
            Timer2.Enabled = False
            bn_H_Weiter1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same stepping as Timer2, but with the Prisma_D_ pictures: Prisma_D_2 through Prisma_D_7 over
    ''' six ticks.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Bildzaehler = Bildzaehler + 1
        Bild = Image.FromFile(Pfad & "/Bilder/Prisma_D_" & Bildzaehler & ".jpg")
        pb_hilfe.Image = Bild

        If Bildzaehler = 7 Then
            Timer3.Enabled = False
            bn_H_Weiter1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same stepping with the Zylinder_ pictures: Zylinder_2 through Zylinder_7 over six ticks.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Bildzaehler = Bildzaehler + 1
        Bild = Image.FromFile(Pfad & "/Bilder/Zylinder_" & Bildzaehler & ".jpg")
        pb_hilfe.Image = Bild

        If Bildzaehler = 7 Then
            Timer4.Enabled = False
            bn_H_Weiter1.Visible = True
        End If
    End Sub

    Private Sub bn_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_zurueck.Click
        Close()
    End Sub

    ''' <summary>
    ''' Hiding the button keeps a running sequence from being restarted. Setting the counter to 1
    ''' makes the first tick show picture 2. A Kennzahl outside the three cases starts no timer.
    ''' </summary>
    Private Sub bn_H_Weiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_Weiter.Click
        bn_H_Weiter.Visible = False
        Bildzaehler = 1
        Select Case Kennzahl
            Case "Rechteck"
                Timer2.Enabled = True
            Case "Dreieck"
                Timer3.Enabled = True
            Case "Kreis"
                Timer4.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Loads the picture numbered one past each timer's last frame, for example Prisma_7 after
    ''' Prisma_6.
    ''' </summary>
    Private Sub bn_H_Weiter1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_Weiter1.Click
        bn_H_Weiter1.Visible = False

        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Prisma_7.jpg")
            Case "Dreieck"
                Bild = Image.FromFile(Pfad & "/Bilder/Prisma_D_8.jpg")
            Case "Kreis"
                Bild = Image.FromFile(Pfad & "/Bilder/Zylinder_8.jpg")
        End Select
        pb_hilfe.Image = Bild
        bn_H_Weiter0.Visible = True
    End Sub

    ''' <summary>
    ''' Case Else gives the cylinder picture to any Kennzahl that is not Rechteck or Dreieck, unlike
    ''' the other selects. Showing bn_H_Weiter again closes the cycle.
    ''' </summary>
    Private Sub bn_H_Weiter0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_H_Weiter0.Click
        bn_H_Weiter0.Visible = False
        Select Case Kennzahl
            Case "Rechteck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_R_Prisma.jpg")
            Case "Dreieck"
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_D_Prisma.jpg")
            Case Else
                Bild = Image.FromFile(Pfad & "/Bilder/Hilfe_Zylinder.jpg")
        End Select
        pb_hilfe.Image = Bild
        bn_H_Weiter.Visible = True
    End Sub

    ''' <summary>
    ''' The picture box is cleared first so it no longer points at the image being disposed. Only
    ''' the picture currently held in Bild is disposed.
    ''' </summary>
    Private Sub Hilfe_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        pb_hilfe.Image = Nothing
        If Bild IsNot Nothing Then Bild.Dispose()
        Bild = Nothing
    End Sub
End Class
