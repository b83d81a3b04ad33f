''' <summary>
''' Shows picture help pages for the learning game. Each page is one entry of the cb_Inhalt list and
''' has a JPEG under the Hilfe folder of the start form's path, named exactly like that entry. On
''' load the list entries are copied into Inhalt, and Hilfekennung, which the caller must set before
''' the form loads, picks the first page. Hilfenummer is the shared index of the shown page: the
''' list and the back and forward buttons all change it and then call Hilfe_aufrufen to show it.
''' Printing puts the page title and the shown picture on one sheet.
''' </summary>
Public Class Lernspielhilfe
    ''' <summary>
    ''' Holds the list entries by position, so at most 61 entries (indices 0 to 60) fit; Hilfenummer
    ''' indexes into it.
    ''' </summary>
    Dim Inhalt(60) As String
    Dim Pfad As String
    Dim Hilfenummer As Short
    ''' <summary>
    ''' Index of the last entry, not the number of entries.
    ''' </summary>
    Dim Max_Hilfenummer As Short
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown; changing it later has no
    ''' effect until the form loads again.
    ''' </summary>
    Friend Hilfekennung As Short


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pfad = Form_Start.Pfad
        Dim Text As String
        Max_Hilfenummer = 0
        ' Copies the items by position, using Max_Hilfenummer as the write index, so after the
        ' loop it equals the item count.
        For Each Text In cb_Inhalt.Items
            Inhalt(Max_Hilfenummer) = cb_Inhalt.Items(Max_Hilfenummer)
            Max_Hilfenummer += 1
        Next
        ' Turns the count into the last valid index, e.g. 25 entries give 24. An empty list gives
        ' -1, so the search in Nummer_feststellen then runs zero times.
        Max_Hilfenummer -= 1

        'Welche Hilfe soll angezeigt werden?
        Select Case Hilfekennung
            ' Each case sets the box text and loads a picture whose file name is that same text
            ' plus .jpg. The text must equal a list entry so that the search below finds its
            ' index.
            Case 0
                cb_Inhalt.Text = "Prisma_Pyramide_Kegel_Start"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Start.jpg")
            Case 1
                cb_Inhalt.Text = "Startfenster"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Startfenster.jpg")
            Case 10
                cb_Inhalt.Text = "Anzahl der Lernwilligen"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Anzahl der Lernwilligen.jpg")
            Case 11
                cb_Inhalt.Text = "Lernspiel starten-Einheiten"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Lernspiel starten-Einheiten.jpg")
            Case 12
                cb_Inhalt.Text = "Lernspiel starten-Prisma"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Lernspiel starten-Prisma.jpg")
            Case 13
                cb_Inhalt.Text = "Lernspiel starten-Pyramide und Kegel"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Lernspiel starten-Pyramide und Kegel.jpg")
            Case 14
                cb_Inhalt.Text = "Arbeitsblatt drucken"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Arbeitsblatt drucken.jpg")
            Case 15
                cb_Inhalt.Text = "Lernspiel starten-MVD"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Lernspiel starten-MVD.jpg")
            Case 2
                cb_Inhalt.Text = "Übungen-Ergebniseingabe_Einheiten"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Übungen-Ergebniseingabe_Einheiten.jpg")
            Case 20
                cb_Inhalt.Text = "Arbeitsblatt drucken-Übung"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Arbeitsblatt drucken-Übung.jpg")
            Case 21
                cb_Inhalt.Text = "Übungen-beendet"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Übungen-beendet.jpg")
            Case 22
                cb_Inhalt.Text = "Übungen-Ergebniseingabe_Prisma"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Übungen-Ergebniseingabe_Prisma.jpg")
            Case 23
                cb_Inhalt.Text = "Übungen-Ergebniseingabe_PK"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Übungen-Ergebniseingabe_PK.jpg")
            Case 24
                cb_Inhalt.Text = "Übungen_Volumen-Dichte-Masse"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Übungen_Volumen-Dichte-Masse.jpg")
            Case 3
                cb_Inhalt.Text = "Auswertungsfenster"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Auswertungsfenster.jpg")
            Case 30
                cb_Inhalt.Text = "Arbeitsblatt drucken-Titel"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Arbeitsblatt drucken-Titel.jpg")
            Case 31
                cb_Inhalt.Text = "Arbeitsblatt drucken_Auswertung"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Arbeitsblatt drucken_Auswertung.jpg")
            Case 32
                cb_Inhalt.Text = "Auswertung-Test"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Auswertung-Test.jpg")
            Case 33
                cb_Inhalt.Text = "Auswertung-Übung"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Auswertung-Übung.jpg")
            Case 4
                cb_Inhalt.Text = "Würfelspiel"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Würfelspiel.jpg")
            Case 51
                cb_Inhalt.Text = "Grundeinstellungen-Einheiten"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Grundeinstellungen-Einheiten.jpg")
            Case 52
                cb_Inhalt.Text = "Grundeinstellungen-Prisma"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Grundeinstellungen-Prisma.jpg")
            Case 53
                cb_Inhalt.Text = "Grundeinstellungen-Pyramide und Kegel"
                pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/Grundeinstellungen-Pyramide und Kegel.jpg")
        End Select

        ' Turns the chosen text back into a list index so that stepping and printing start from
        ' it. A code with no case leaves the text unchanged, and text matching no entry yields
        ' index 0.
        Hilfenummer = Nummer_feststellen(cb_Inhalt.Text)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Inhalt.SelectedIndexChanged
        ' The combo box index can be used directly as the Inhalt index because Load copied the
        ' items in the same order.
        Hilfenummer = cb_Inhalt.SelectedIndex
        Hilfe_aufrufen()
    End Sub

    ''' <summary>
    ''' Shows the page at Hilfenummer, which callers set first. The picture file is the entry text
    ''' plus .jpg, so renaming a list entry also requires renaming its picture.
    ''' </summary>
    Public Sub Hilfe_aufrufen()
        cb_Inhalt.Text = Inhalt(Hilfenummer)
        cb_Inhalt.SelectAll()
        pb_Hilfe.Image = Image.FromFile(Pfad & "/Hilfe/" & Inhalt(Hilfenummer) & ".jpg")
    End Sub


    ''' <summary>
    ''' Searches linearly from index 0 to Max_Hilfenummer and returns the first match. When nothing
    ''' matches, it returns 0, because Hilfeinhalt keeps its default value.
    ''' </summary>
    Function Nummer_feststellen(ByVal Text As String)
        Dim Hilfeinhalt As Short
        For i As Short = 0 To Max_Hilfenummer
            If Inhalt(i) = Text Then
                Hilfeinhalt = i
                Exit For
            End If
        Next i
            Return Hilfeinhalt
    End Function

    Sub Leer()
        Dim Hilfe_Auswahl As Object
        Hilfe_Auswahl = cb_Inhalt.SelectedItem
    End Sub

    Private Sub bn_zurueck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_zurueck.Click
        ' Steps back one page and wraps from the first page to the last: at index 0 with 25
        ' entries it goes to 24.
        If Hilfenummer > 0 Then
            Hilfenummer -= 1
        Else
            Hilfenummer = Max_Hilfenummer
        End If
        Hilfe_aufrufen()
    End Sub

    Private Sub bn_vor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_vor.Click
        ' Steps forward one page and wraps from the last page back to index 0.
        If Hilfenummer < Max_Hilfenummer Then
            Hilfenummer += 1
        Else
            Hilfenummer = 0
        End If
        Hilfe_aufrufen()
    End Sub

    ''' <summary>
    ''' Prints only when the dialog returns OK; printing to a file is turned off in the dialog.
    ''' </summary>
    Sub Datei_drucken()
        Dim result As DialogResult
        PD_Dialog.Document = Hilfe_drucken
        PD_Dialog.AllowPrintToFile = False
        result = PD_Dialog.ShowDialog()
        If result = DialogResult.OK Then
            Hilfe_drucken.Print()
        End If
    End Sub

    Private Sub Hilfe_drucken_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Hilfe_drucken.PrintPage
        ' Mono's printer draws text at 1 point per unit instead of 1/100 inch, but the picture in
        ' 1/100 inch; in points scaled to 1/100 inch both land where the code places them.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.PageUnit = GraphicsUnit.Point : e.Graphics.ScaleTransform(0.72, 0.72)
        Dim ukFont As Font = New Font("Microsoft Sans Serif", 12)
        Dim Rand_oben As Single = 25
        ' The title and the picture both start at the top-left corner of the page margins.
        Dim Rand_links As Single = e.MarginBounds.Left
        Dim Rand_Drucken_oben As Single = e.MarginBounds.Top
        e.Graphics.DrawString("Hilfe zu: " & Inhalt(Hilfenummer), ukFont, Brushes.Black, Rand_links, Rand_Drucken_oben)
        ' Draws the picture 50 page units below the title without fitting it to the margins. In
        ' the default printer unit of 1/100 inch, that gap is half an inch.
        e.Graphics.DrawImage(pb_Hilfe.Image, Rand_links, Rand_Drucken_oben + 50)
    End Sub

    Private Sub bn_Drucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Drucken.Click
        Datei_drucken()
    End Sub

    Private Sub bn_Ende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bn_Ende.Click
        Me.Close()
    End Sub
End Class
