<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertung_Geo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertung_Geo))
        Me.bn_Weiter = New System.Windows.Forms.Button()
        Me.bn_Abbrechen = New System.Windows.Forms.Button()
        Me.lb_Auswertung = New System.Windows.Forms.Label()
        Me.bn_Neues_Spiel = New System.Windows.Forms.Button()
        Me.lb_Note = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PD_Drucken = New System.Drawing.Printing.PrintDocument()
        Me.gb_fertig = New System.Windows.Forms.GroupBox()
        Me.bn_fertig = New System.Windows.Forms.Button()
        Me.PD_Vorschau = New System.Windows.Forms.PrintPreviewDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.VorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorschauLoesungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenLoesungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gb_Titel_Arbeitsblatt = New System.Windows.Forms.GroupBox()
        Me.bn_Titel_Arbeitsblatt = New System.Windows.Forms.Button()
        Me.tb_Titel_Arbeitsblatt = New System.Windows.Forms.TextBox()
        Me.pb_Sprechblase = New System.Windows.Forms.PictureBox()
        Me.pb_Hinweis = New System.Windows.Forms.PictureBox()
        Me.AufgabenProZeile_1_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AufgabenProZeile_2_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PD_Dialog = New System.Windows.Forms.PrintDialog()
        Me.pb_Lob = New System.Windows.Forms.PictureBox()
        Me.pb_Lob_bn = New System.Windows.Forms.PictureBox()
        Me.lb_OK = New System.Windows.Forms.Label()
        Me.gb_fertig.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.gb_Titel_Arbeitsblatt.SuspendLayout()
        CType(Me.pb_Sprechblase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Lob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Lob_bn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bn_Weiter
        '
        resources.ApplyResources(Me.bn_Weiter, "bn_Weiter")
        Me.bn_Weiter.Name = "bn_Weiter"
        Me.bn_Weiter.UseVisualStyleBackColor = True
        '
        'bn_Abbrechen
        '
        Me.bn_Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.bn_Abbrechen, "bn_Abbrechen")
        Me.bn_Abbrechen.Name = "bn_Abbrechen"
        Me.bn_Abbrechen.UseVisualStyleBackColor = True
        '
        'lb_Auswertung
        '
        Me.lb_Auswertung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lb_Auswertung, "lb_Auswertung")
        Me.lb_Auswertung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lb_Auswertung.Name = "lb_Auswertung"
        '
        'bn_Neues_Spiel
        '
        resources.ApplyResources(Me.bn_Neues_Spiel, "bn_Neues_Spiel")
        Me.bn_Neues_Spiel.Name = "bn_Neues_Spiel"
        Me.bn_Neues_Spiel.UseVisualStyleBackColor = True
        '
        'lb_Note
        '
        Me.lb_Note.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lb_Note, "lb_Note")
        Me.lb_Note.Name = "lb_Note"
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'PD_Drucken
        '
        Me.PD_Drucken.DocumentName = "Auswertung"
        '
        'gb_fertig
        '
        Me.gb_fertig.Controls.Add(Me.bn_fertig)
        resources.ApplyResources(Me.gb_fertig, "gb_fertig")
        Me.gb_fertig.Name = "gb_fertig"
        Me.gb_fertig.TabStop = False
        '
        'bn_fertig
        '
        resources.ApplyResources(Me.bn_fertig, "bn_fertig")
        Me.bn_fertig.Name = "bn_fertig"
        Me.bn_fertig.UseVisualStyleBackColor = True
        '
        'PD_Vorschau
        '
        resources.ApplyResources(Me.PD_Vorschau, "PD_Vorschau")
        Me.PD_Vorschau.Document = Me.PD_Drucken
        Me.PD_Vorschau.Name = "PrintPreviewDialog1"
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VorschauToolStripMenuItem, Me.VorschauLoesungenToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.DruckenLoesungenToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'VorschauToolStripMenuItem
        '
        Me.VorschauToolStripMenuItem.Name = "VorschauToolStripMenuItem"
        resources.ApplyResources(Me.VorschauToolStripMenuItem, "VorschauToolStripMenuItem")
        '
        'VorschauLoesungenToolStripMenuItem
        '
        Me.VorschauLoesungenToolStripMenuItem.Name = "VorschauLoesungenToolStripMenuItem"
        resources.ApplyResources(Me.VorschauLoesungenToolStripMenuItem, "VorschauLoesungenToolStripMenuItem")
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.DruckerToolStripMenuItem})
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        resources.ApplyResources(Me.DruckenToolStripMenuItem, "DruckenToolStripMenuItem")
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        resources.ApplyResources(Me.DateiToolStripMenuItem, "DateiToolStripMenuItem")
        '
        'DruckerToolStripMenuItem
        '
        Me.DruckerToolStripMenuItem.Name = "DruckerToolStripMenuItem"
        resources.ApplyResources(Me.DruckerToolStripMenuItem, "DruckerToolStripMenuItem")
        '
        'DruckenLoesungenToolStripMenuItem
        '
        Me.DruckenLoesungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem1, Me.DruckerToolStripMenuItem1})
        Me.DruckenLoesungenToolStripMenuItem.Name = "DruckenLoesungenToolStripMenuItem"
        resources.ApplyResources(Me.DruckenLoesungenToolStripMenuItem, "DruckenLoesungenToolStripMenuItem")
        '
        'DateiToolStripMenuItem1
        '
        Me.DateiToolStripMenuItem1.Name = "DateiToolStripMenuItem1"
        resources.ApplyResources(Me.DateiToolStripMenuItem1, "DateiToolStripMenuItem1")
        '
        'DruckerToolStripMenuItem1
        '
        Me.DruckerToolStripMenuItem1.Name = "DruckerToolStripMenuItem1"
        resources.ApplyResources(Me.DruckerToolStripMenuItem1, "DruckerToolStripMenuItem1")
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        resources.ApplyResources(Me.HilfeToolStripMenuItem, "HilfeToolStripMenuItem")
        '
        'gb_Titel_Arbeitsblatt
        '
        Me.gb_Titel_Arbeitsblatt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.gb_Titel_Arbeitsblatt.Controls.Add(Me.bn_Titel_Arbeitsblatt)
        Me.gb_Titel_Arbeitsblatt.Controls.Add(Me.tb_Titel_Arbeitsblatt)
        resources.ApplyResources(Me.gb_Titel_Arbeitsblatt, "gb_Titel_Arbeitsblatt")
        Me.gb_Titel_Arbeitsblatt.Name = "gb_Titel_Arbeitsblatt"
        Me.gb_Titel_Arbeitsblatt.TabStop = False
        '
        'bn_Titel_Arbeitsblatt
        '
        Me.bn_Titel_Arbeitsblatt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.bn_Titel_Arbeitsblatt, "bn_Titel_Arbeitsblatt")
        Me.bn_Titel_Arbeitsblatt.Name = "bn_Titel_Arbeitsblatt"
        Me.bn_Titel_Arbeitsblatt.UseVisualStyleBackColor = False
        '
        'tb_Titel_Arbeitsblatt
        '
        Me.tb_Titel_Arbeitsblatt.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tb_Titel_Arbeitsblatt, "tb_Titel_Arbeitsblatt")
        Me.tb_Titel_Arbeitsblatt.Name = "tb_Titel_Arbeitsblatt"
        '
        'pb_Sprechblase
        '
        resources.ApplyResources(Me.pb_Sprechblase, "pb_Sprechblase")
        Me.pb_Sprechblase.Name = "pb_Sprechblase"
        Me.pb_Sprechblase.TabStop = False
        '
        'pb_Hinweis
        '
        resources.ApplyResources(Me.pb_Hinweis, "pb_Hinweis")
        Me.pb_Hinweis.Name = "pb_Hinweis"
        Me.pb_Hinweis.TabStop = False
        '
        'AufgabenProZeile_1_ToolStripMenuItem
        '
        Me.AufgabenProZeile_1_ToolStripMenuItem.Checked = True
        Me.AufgabenProZeile_1_ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AufgabenProZeile_1_ToolStripMenuItem.Name = "AufgabenProZeile_1_ToolStripMenuItem"
        resources.ApplyResources(Me.AufgabenProZeile_1_ToolStripMenuItem, "AufgabenProZeile_1_ToolStripMenuItem")
        '
        'AufgabenProZeile_2_ToolStripMenuItem
        '
        Me.AufgabenProZeile_2_ToolStripMenuItem.Name = "AufgabenProZeile_2_ToolStripMenuItem"
        resources.ApplyResources(Me.AufgabenProZeile_2_ToolStripMenuItem, "AufgabenProZeile_2_ToolStripMenuItem")
        '
        'PD_Dialog
        '
        Me.PD_Dialog.Document = Me.PD_Drucken
        Me.PD_Dialog.UseEXDialog = True
        '
        'pb_Lob
        '
        Me.pb_Lob.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.pb_Lob, "pb_Lob")
        Me.pb_Lob.Name = "pb_Lob"
        Me.pb_Lob.TabStop = False
        '
        'pb_Lob_bn
        '
        Me.pb_Lob_bn.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.pb_Lob_bn, "pb_Lob_bn")
        Me.pb_Lob_bn.Image = My.Resources.Resources.Lob_bn
        Me.pb_Lob_bn.Name = "pb_Lob_bn"
        Me.pb_Lob_bn.TabStop = False
        '
        'lb_OK
        '
        resources.ApplyResources(Me.lb_OK, "lb_OK")
        Me.lb_OK.BackColor = System.Drawing.Color.Gainsboro
        Me.lb_OK.Name = "lb_OK"
        '
        'Auswertung_Geo
        '
        Me.AcceptButton = Me.bn_Weiter
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.bn_Abbrechen
        Me.Controls.Add(Me.gb_Titel_Arbeitsblatt)
        Me.Controls.Add(Me.lb_OK)
        Me.Controls.Add(Me.gb_fertig)
        Me.Controls.Add(Me.pb_Lob_bn)
        Me.Controls.Add(Me.pb_Lob)
        Me.Controls.Add(Me.bn_Abbrechen)
        Me.Controls.Add(Me.bn_Neues_Spiel)
        Me.Controls.Add(Me.lb_Note)
        Me.Controls.Add(Me.pb_Sprechblase)
        Me.Controls.Add(Me.pb_Hinweis)
        Me.Controls.Add(Me.lb_Auswertung)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.bn_Weiter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Auswertung_Geo"
        Me.gb_fertig.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gb_Titel_Arbeitsblatt.ResumeLayout(False)
        Me.gb_Titel_Arbeitsblatt.PerformLayout()
        CType(Me.pb_Sprechblase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Lob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Lob_bn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bn_Weiter As System.Windows.Forms.Button
    Friend WithEvents bn_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents lb_Auswertung As System.Windows.Forms.Label
    Friend WithEvents bn_Neues_Spiel As System.Windows.Forms.Button
    Friend WithEvents lb_Note As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PD_Drucken As System.Drawing.Printing.PrintDocument
    Friend WithEvents gb_fertig As System.Windows.Forms.GroupBox
    Friend WithEvents bn_fertig As System.Windows.Forms.Button
    Friend WithEvents PD_Vorschau As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents VorschauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorschauLoesungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenLoesungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Titel_Arbeitsblatt As System.Windows.Forms.GroupBox
    Friend WithEvents bn_Titel_Arbeitsblatt As System.Windows.Forms.Button
    Friend WithEvents tb_Titel_Arbeitsblatt As System.Windows.Forms.TextBox
    Friend WithEvents pb_Sprechblase As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Hinweis As System.Windows.Forms.PictureBox
    Friend WithEvents AufgabenProZeile_1_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufgabenProZeile_2_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PD_Dialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pb_Lob As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Lob_bn As System.Windows.Forms.PictureBox
    Friend WithEvents lb_OK As System.Windows.Forms.Label
End Class
