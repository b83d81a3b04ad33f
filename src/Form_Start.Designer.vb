<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Start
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Start))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.RechentrainerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Einheiten_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Prisma_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Pyramide_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UeberDasLernspielToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeitereProdukteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer_Start = New System.Windows.Forms.Timer(Me.components)
        Me.pb_Start = New System.Windows.Forms.PictureBox
        Me.Timer_Anfang = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Startbild = New System.Windows.Forms.Timer(Me.components)
        Me.bn_Lizenz = New System.Windows.Forms.Button
        Me.lb_Info1 = New System.Windows.Forms.Label
        Me.lb_Info2 = New System.Windows.Forms.Label
        Me.VolumenMasseUndDichteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pb_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MenuStrip1.Enabled = False
        Me.MenuStrip1.Font = New System.Drawing.Font("Comic Sans MS", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RechentrainerToolStripMenuItem, Me.HilfeToolStripMenuItem, Me.InfoToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 27)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'RechentrainerToolStripMenuItem
        '
        Me.RechentrainerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Einheiten_ToolStripMenuItem, Me.Prisma_ToolStripMenuItem, Me.Pyramide_ToolStripMenuItem, Me.VolumenMasseUndDichteToolStripMenuItem})
        Me.RechentrainerToolStripMenuItem.Name = "RechentrainerToolStripMenuItem"
        Me.RechentrainerToolStripMenuItem.Size = New System.Drawing.Size(89, 23)
        Me.RechentrainerToolStripMenuItem.Text = "Lernspiele"
        '
        'Einheiten_ToolStripMenuItem
        '
        Me.Einheiten_ToolStripMenuItem.Name = "Einheiten_ToolStripMenuItem"
        Me.Einheiten_ToolStripMenuItem.Size = New System.Drawing.Size(252, 24)
        Me.Einheiten_ToolStripMenuItem.Text = "Umrechnung von Einheiten"
        '
        'Prisma_ToolStripMenuItem
        '
        Me.Prisma_ToolStripMenuItem.Name = "Prisma_ToolStripMenuItem"
        Me.Prisma_ToolStripMenuItem.Size = New System.Drawing.Size(252, 24)
        Me.Prisma_ToolStripMenuItem.Text = "Berechnungen an Prismen"
        '
        'Pyramide_ToolStripMenuItem
        '
        Me.Pyramide_ToolStripMenuItem.Name = "Pyramide_ToolStripMenuItem"
        Me.Pyramide_ToolStripMenuItem.Size = New System.Drawing.Size(252, 24)
        Me.Pyramide_ToolStripMenuItem.Text = "Pyramide und Kegel"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(55, 23)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UeberDasLernspielToolStripMenuItem, Me.WeitereProdukteToolStripMenuItem})
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(50, 23)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'UeberDasLernspielToolStripMenuItem
        '
        Me.UeberDasLernspielToolStripMenuItem.Name = "UeberDasLernspielToolStripMenuItem"
        Me.UeberDasLernspielToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.UeberDasLernspielToolStripMenuItem.Text = "Über das Lernspiel"
        '
        'WeitereProdukteToolStripMenuItem
        '
        Me.WeitereProdukteToolStripMenuItem.Name = "WeitereProdukteToolStripMenuItem"
        Me.WeitereProdukteToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.WeitereProdukteToolStripMenuItem.Text = "Weitere Produkte"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(76, 23)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'Timer_Start
        '
        Me.Timer_Start.Interval = 500
        '
        'pb_Start
        '
        Me.pb_Start.BackColor = System.Drawing.Color.Transparent
        Me.pb_Start.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Start.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pb_Start.Location = New System.Drawing.Point(0, 32)
        Me.pb_Start.Name = "pb_Start"
        Me.pb_Start.Size = New System.Drawing.Size(792, 538)
        Me.pb_Start.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Start.TabIndex = 134
        Me.pb_Start.TabStop = False
        Me.pb_Start.Visible = False
        '
        'Timer_Anfang
        '
        Me.Timer_Anfang.Interval = 500
        '
        'Timer_Startbild
        '
        Me.Timer_Startbild.Interval = 500
        '
        'bn_Lizenz
        '
        Me.bn_Lizenz.Location = New System.Drawing.Point(356, 503)
        Me.bn_Lizenz.Name = "bn_Lizenz"
        Me.bn_Lizenz.Size = New System.Drawing.Size(51, 30)
        Me.bn_Lizenz.TabIndex = 136
        Me.bn_Lizenz.Text = "OK"
        Me.bn_Lizenz.UseVisualStyleBackColor = True
        Me.bn_Lizenz.Visible = False
        '
        'lb_Info1
        '
        Me.lb_Info1.AutoSize = False
        Me.lb_Info1.BackColor = System.Drawing.Color.White
        Me.lb_Info1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Info1.Font = New System.Drawing.Font("Comic Sans MS", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Info1.Location = New System.Drawing.Point(158, 31)
        Me.lb_Info1.Name = "lb_Info1"
        Me.lb_Info1.Size = New System.Drawing.Size(166, 167)
        Me.lb_Info1.TabIndex = 138
        Me.lb_Info1.Text = "  'Umrechnung von Einheiten'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " aus der Reihe GALMEZO-Lernspiele," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "              Version 4.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Autor:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Max Mustermann" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Titelbild:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Erika Musterfrau" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    X  Info schließen"
        Me.lb_Info1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb_Info1.Visible = False
        '
        'lb_Info2
        '
        Me.lb_Info2.AutoSize = True
        Me.lb_Info2.BackColor = System.Drawing.Color.White
        Me.lb_Info2.Font = New System.Drawing.Font("Comic Sans MS", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Info2.ForeColor = System.Drawing.Color.Black
        Me.lb_Info2.Location = New System.Drawing.Point(159, 32)
        Me.lb_Info2.Name = "lb_Info2"
        Me.lb_Info2.Size = New System.Drawing.Size(155, 240)
        Me.lb_Info2.TabIndex = 139
        Me.lb_Info2.Text = resources.GetString("lb_Info2.Text")
        Me.lb_Info2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb_Info2.Visible = False
        '
        'VolumenMasseUndDichteToolStripMenuItem
        '
        Me.VolumenMasseUndDichteToolStripMenuItem.Name = "VolumenMasseUndDichteToolStripMenuItem"
        Me.VolumenMasseUndDichteToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.VolumenMasseUndDichteToolStripMenuItem.Text = "Volumen, Masse und Dichte"
        '
        'Form_Start
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(792, 560)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lb_Info2)
        Me.Controls.Add(Me.lb_Info1)
        Me.Controls.Add(Me.bn_Lizenz)
        Me.Controls.Add(Me.pb_Start)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form_Start"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geometrie: Prismen, Pyramide und Kegel (incl. Einheitenumrechnung)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pb_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents RechentrainerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Einheiten_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prisma_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pyramide_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_Start As System.Windows.Forms.Timer
    Friend WithEvents pb_Start As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_Anfang As System.Windows.Forms.Timer
    Friend WithEvents Timer_Startbild As System.Windows.Forms.Timer
    Friend WithEvents bn_Lizenz As System.Windows.Forms.Button
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UeberDasLernspielToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeitereProdukteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Info1 As System.Windows.Forms.Label
    Friend WithEvents lb_Info2 As System.Windows.Forms.Label
    Friend WithEvents VolumenMasseUndDichteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
