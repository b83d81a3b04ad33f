' Toggles speech accompaniment by switching the Musik flag on this form and on Menue_Prisma
' together, then moves keyboard focus back to the input box for the current pass. Auswaehlen picks
' that box from Nr_Durchlauf and from whether Auswahl(Figur) is "Kreis". For a circle, pass 1
' focuses tb_Eingabe0; for any other figure it focuses tb_Eingabe1, so that mapping is shifted one
' row down. A pass number outside the handled cases leaves focus where it is.
Partial Public Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ' die Variablen Figur und Durchlauf sind sehr wichtig, da sie den eigentlichen Ablauf des Programms organisieren
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Private Sub bn_Sprache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Sprache.Click
        ' The button caption holds the state: while it reads "Sprache aus", speech is on, so this
        ' click turns it off.
        If bn_Sprache.Text = "Sprache aus" Then
            bn_Sprache.Text = "Sprache ein"
            Musik = False
            Menue_Prisma.Musik = False
        Else
            ' While Zeitgrenze is set, switching speech on is refused, and the caption and both
            ' flags stay unchanged.
            If Zeitgrenze = True Then
                MessageBox.Show("Sprachbegleitung ist nur im Übungsmodus möglich.")
            Else
                bn_Sprache.Text = "Sprache aus"
                Musik = True
                Menue_Prisma.Musik = True
            End If
        End If
        ' Runs after every click, because clicking the button takes focus away from the input box.
        Auswaehlen()
    End Sub

    Public Sub Auswaehlen()
        '------------------Auswahl des Eingabefeldes
        If Auswahl(Figur) = "Kreis" Then '----wenn die Grundfläche ein Kreis ist, wird schon bei der ersten Eingabezeile begonnen
            ' Nr_Durchlauf is treated as 1-based, so pass 3 gives case 2 and selects tb_Eingabe2.
            Select Case Nr_Durchlauf - 1
                Case 0
                    tb_Eingabe0.Select()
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
            End Select
        Else
            ' Pass 3 here selects tb_Eingabe3, and pass 6 matches no case, because there is no box
            ' after tb_Eingabe5.
            Select Case Nr_Durchlauf - 1    '----bei allen anderen Figuren wird die erste Eingabezeile übersprungen
                Case 0
                    tb_Eingabe1.Select()
                Case 1
                    tb_Eingabe2.Select()
                Case 2
                    tb_Eingabe3.Select()
                Case 3
                    tb_Eingabe4.Select()
                Case 4
                    tb_Eingabe5.Select()
            End Select
        End If

        '----------------------------------------------------------------------------------
        Dim ua, ub As Short
    End Sub

End Class
