<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rechenblatt_MDV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rechenblatt_MDV))
        Me.pb_Auswertung = New System.Windows.Forms.PictureBox
        Me.lb_Aufforderung = New System.Windows.Forms.Label
        Me.lb_Zeitanzeige = New System.Windows.Forms.Label
        Me.lb_Prof3 = New System.Windows.Forms.Label
        Me.lb_Prof2 = New System.Windows.Forms.Label
        Me.lb_Prof1 = New System.Windows.Forms.Label
        Me.Noch_im_Rennen = New System.Windows.Forms.Label
        Me.lb_Eingabe = New System.Windows.Forms.Label
        Me.bn_Loesung = New System.Windows.Forms.Button
        Me.bn_Auswertung = New System.Windows.Forms.Button
        Me.bn_Naechster_Spieler = New System.Windows.Forms.Button
        Me.bn_Naechste_A = New System.Windows.Forms.Button
        Me.pb_Aufforderung = New System.Windows.Forms.PictureBox
        Me.lb_Geloeste_Aufgaben = New System.Windows.Forms.Label
        Me.pb_Hinweis = New System.Windows.Forms.PictureBox
        Me.bn_Hilfe = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb_Volumen = New System.Windows.Forms.GroupBox
        Me.tb_Volumen = New System.Windows.Forms.TextBox
        Me.lb_Volumen = New System.Windows.Forms.Label
        Me.lb_Benennung_V = New System.Windows.Forms.Label
        Me.gb_Dichte = New System.Windows.Forms.GroupBox
        Me.tb_Dichte = New System.Windows.Forms.TextBox
        Me.lb_Dichte_1 = New System.Windows.Forms.Label
        Me.lb_Bruchstrich = New System.Windows.Forms.Label
        Me.lb_Dichte_2 = New System.Windows.Forms.Label
        Me.lb_Nenner = New System.Windows.Forms.Label
        Me.lb_Zaehler = New System.Windows.Forms.Label
        Me.gb_Masse = New System.Windows.Forms.GroupBox
        Me.tb_Masse = New System.Windows.Forms.TextBox
        Me.lb_Benennung_M = New System.Windows.Forms.Label
        Me.lb_Masse = New System.Windows.Forms.Label
        Me.pb_Anzeige_Sp = New System.Windows.Forms.PictureBox
        Me.bn_Programmhilfe = New System.Windows.Forms.Button
        Me.gb_Ende = New System.Windows.Forms.GroupBox
        Me.bn_Schluss = New System.Windows.Forms.Button
        Me.rb_nein = New System.Windows.Forms.RadioButton
        Me.rb_ja = New System.Windows.Forms.RadioButton
        Me.bn_Ende = New System.Windows.Forms.Button
        Me.lb_Punkte = New System.Windows.Forms.Label
        Me.bn_Sprache = New System.Windows.Forms.Button
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Volumen.SuspendLayout()
        Me.gb_Dichte.SuspendLayout()
        Me.gb_Masse.SuspendLayout()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Ende.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_Auswertung
        '
        Me.pb_Auswertung.Image = CType(resources.GetObject("pb_Auswertung.Image"), System.Drawing.Image)
        Me.pb_Auswertung.Location = New System.Drawing.Point(149, 273)
        Me.pb_Auswertung.Name = "pb_Auswertung"
        Me.pb_Auswertung.Size = New System.Drawing.Size(384, 211)
        Me.pb_Auswertung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Auswertung.TabIndex = 65
        Me.pb_Auswertung.TabStop = False
        Me.pb_Auswertung.Visible = False
        '
        'lb_Aufforderung
        '
        Me.lb_Aufforderung.BackColor = System.Drawing.Color.White
        Me.lb_Aufforderung.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Aufforderung.ForeColor = System.Drawing.Color.Black
        Me.lb_Aufforderung.Location = New System.Drawing.Point(96, 156)
        Me.lb_Aufforderung.Name = "lb_Aufforderung"
        Me.lb_Aufforderung.Size = New System.Drawing.Size(520, 65)
        Me.lb_Aufforderung.TabIndex = 50
        Me.lb_Aufforderung.Text = "Aufforderung"
        Me.lb_Aufforderung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Zeitanzeige
        '
        Me.lb_Zeitanzeige.AutoSize = True
        Me.lb_Zeitanzeige.BackColor = System.Drawing.Color.Transparent
        Me.lb_Zeitanzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Zeitanzeige.Location = New System.Drawing.Point(47, 15)
        Me.lb_Zeitanzeige.Name = "lb_Zeitanzeige"
        Me.lb_Zeitanzeige.Size = New System.Drawing.Size(36, 20)
        Me.lb_Zeitanzeige.TabIndex = 63
        Me.lb_Zeitanzeige.Text = "Zeit"
        '
        'lb_Prof3
        '
        Me.lb_Prof3.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof3.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof3.Location = New System.Drawing.Point(512, 96)
        Me.lb_Prof3.Name = "lb_Prof3"
        Me.lb_Prof3.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof3.TabIndex = 60
        Me.lb_Prof3.Text = "Prof 3"
        Me.lb_Prof3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lb_Prof3.Visible = False
        '
        'lb_Prof2
        '
        Me.lb_Prof2.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof2.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof2.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof2.Location = New System.Drawing.Point(281, 96)
        Me.lb_Prof2.Name = "lb_Prof2"
        Me.lb_Prof2.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof2.TabIndex = 59
        Me.lb_Prof2.Text = "Prof 2"
        Me.lb_Prof2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lb_Prof2.Visible = False
        '
        'lb_Prof1
        '
        Me.lb_Prof1.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof1.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof1.Location = New System.Drawing.Point(49, 96)
        Me.lb_Prof1.Name = "lb_Prof1"
        Me.lb_Prof1.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof1.TabIndex = 58
        Me.lb_Prof1.Text = "Prof 1"
        Me.lb_Prof1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Noch_im_Rennen
        '
        Me.Noch_im_Rennen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Noch_im_Rennen.BackColor = System.Drawing.Color.Transparent
        Me.Noch_im_Rennen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Noch_im_Rennen.Font = New System.Drawing.Font("Comic Sans MS", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Noch_im_Rennen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Noch_im_Rennen.Location = New System.Drawing.Point(36, 55)
        Me.Noch_im_Rennen.Name = "Noch_im_Rennen"
        Me.Noch_im_Rennen.Size = New System.Drawing.Size(222, 28)
        Me.Noch_im_Rennen.TabIndex = 53
        Me.Noch_im_Rennen.Text = "Noch im Rennen:"
        Me.Noch_im_Rennen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Eingabe
        '
        Me.lb_Eingabe.AutoSize = True
        Me.lb_Eingabe.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Eingabe.Location = New System.Drawing.Point(29, 506)
        Me.lb_Eingabe.Name = "lb_Eingabe"
        Me.lb_Eingabe.Size = New System.Drawing.Size(169, 19)
        Me.lb_Eingabe.TabIndex = 47
        Me.lb_Eingabe.Text = "Bitte Ergebnis eingeben!"
        '
        'bn_Loesung
        '
        Me.bn_Loesung.AutoSize = True
        Me.bn_Loesung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Loesung.Location = New System.Drawing.Point(365, 502)
        Me.bn_Loesung.Name = "bn_Loesung"
        Me.bn_Loesung.Size = New System.Drawing.Size(47, 34)
        Me.bn_Loesung.TabIndex = 46
        Me.bn_Loesung.Text = "OK"
        Me.bn_Loesung.UseVisualStyleBackColor = True
        '
        'bn_Auswertung
        '
        Me.bn_Auswertung.AutoSize = True
        Me.bn_Auswertung.BackColor = System.Drawing.Color.Yellow
        Me.bn_Auswertung.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Auswertung.Location = New System.Drawing.Point(513, 503)
        Me.bn_Auswertung.Name = "bn_Auswertung"
        Me.bn_Auswertung.Size = New System.Drawing.Size(171, 34)
        Me.bn_Auswertung.TabIndex = 64
        Me.bn_Auswertung.Text = "Auswertung"
        Me.bn_Auswertung.UseVisualStyleBackColor = False
        Me.bn_Auswertung.Visible = False
        '
        'bn_Naechster_Spieler
        '
        Me.bn_Naechster_Spieler.AutoSize = True
        Me.bn_Naechster_Spieler.BackColor = System.Drawing.Color.Yellow
        Me.bn_Naechster_Spieler.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Naechster_Spieler.ForeColor = System.Drawing.Color.Black
        Me.bn_Naechster_Spieler.Location = New System.Drawing.Point(578, 503)
        Me.bn_Naechster_Spieler.Name = "bn_Naechster_Spieler"
        Me.bn_Naechster_Spieler.Size = New System.Drawing.Size(95, 34)
        Me.bn_Naechster_Spieler.TabIndex = 54
        Me.bn_Naechster_Spieler.Text = "Weiter"
        Me.bn_Naechster_Spieler.UseVisualStyleBackColor = False
        Me.bn_Naechster_Spieler.Visible = False
        '
        'bn_Naechste_A
        '
        Me.bn_Naechste_A.AutoSize = True
        Me.bn_Naechste_A.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Naechste_A.Location = New System.Drawing.Point(512, 503)
        Me.bn_Naechste_A.Name = "bn_Naechste_A"
        Me.bn_Naechste_A.Size = New System.Drawing.Size(171, 34)
        Me.bn_Naechste_A.TabIndex = 51
        Me.bn_Naechste_A.Text = "Nächste Aufgabe"
        Me.bn_Naechste_A.UseVisualStyleBackColor = True
        Me.bn_Naechste_A.Visible = False
        '
        'pb_Aufforderung
        '
        Me.pb_Aufforderung.BackColor = System.Drawing.Color.Transparent
        Me.pb_Aufforderung.Image = CType(resources.GetObject("pb_Aufforderung.Image"), System.Drawing.Image)
        Me.pb_Aufforderung.Location = New System.Drawing.Point(47, 138)
        Me.pb_Aufforderung.Name = "pb_Aufforderung"
        Me.pb_Aufforderung.Size = New System.Drawing.Size(643, 103)
        Me.pb_Aufforderung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Aufforderung.TabIndex = 56
        Me.pb_Aufforderung.TabStop = False
        '
        'lb_Geloeste_Aufgaben
        '
        Me.lb_Geloeste_Aufgaben.BackColor = System.Drawing.Color.Transparent
        Me.lb_Geloeste_Aufgaben.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Geloeste_Aufgaben.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Geloeste_Aufgaben.Location = New System.Drawing.Point(47, 456)
        Me.lb_Geloeste_Aufgaben.Name = "lb_Geloeste_Aufgaben"
        Me.lb_Geloeste_Aufgaben.Size = New System.Drawing.Size(630, 31)
        Me.lb_Geloeste_Aufgaben.TabIndex = 52
        Me.lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben 30 in 2 min 4 s"
        Me.lb_Geloeste_Aufgaben.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pb_Hinweis
        '
        Me.pb_Hinweis.BackgroundImage = CType(resources.GetObject("pb_Hinweis.BackgroundImage"), System.Drawing.Image)
        Me.pb_Hinweis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Hinweis.InitialImage = CType(resources.GetObject("pb_Hinweis.InitialImage"), System.Drawing.Image)
        Me.pb_Hinweis.Location = New System.Drawing.Point(677, 138)
        Me.pb_Hinweis.Name = "pb_Hinweis"
        Me.pb_Hinweis.Size = New System.Drawing.Size(113, 428)
        Me.pb_Hinweis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Hinweis.TabIndex = 57
        Me.pb_Hinweis.TabStop = False
        '
        'bn_Hilfe
        '
        Me.bn_Hilfe.Font = New System.Drawing.Font("Comic Sans MS", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Hilfe.Location = New System.Drawing.Point(597, 503)
        Me.bn_Hilfe.Name = "bn_Hilfe"
        Me.bn_Hilfe.Size = New System.Drawing.Size(73, 34)
        Me.bn_Hilfe.TabIndex = 78
        Me.bn_Hilfe.Text = "Hilfe"
        Me.bn_Hilfe.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'gb_Volumen
        '
        Me.gb_Volumen.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.gb_Volumen.Controls.Add(Me.tb_Volumen)
        Me.gb_Volumen.Controls.Add(Me.lb_Volumen)
        Me.gb_Volumen.Controls.Add(Me.lb_Benennung_V)
        Me.gb_Volumen.Location = New System.Drawing.Point(45, 242)
        Me.gb_Volumen.Name = "gb_Volumen"
        Me.gb_Volumen.Size = New System.Drawing.Size(315, 105)
        Me.gb_Volumen.TabIndex = 92
        Me.gb_Volumen.TabStop = False
        '
        'tb_Volumen
        '
        Me.tb_Volumen.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.tb_Volumen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Volumen.Font = New System.Drawing.Font("Comic Sans MS", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Volumen.ForeColor = System.Drawing.Color.White
        Me.tb_Volumen.Location = New System.Drawing.Point(4, 61)
        Me.tb_Volumen.MaxLength = 12
        Me.tb_Volumen.Name = "tb_Volumen"
        Me.tb_Volumen.Size = New System.Drawing.Size(223, 31)
        Me.tb_Volumen.TabIndex = 81
        Me.tb_Volumen.Text = "2345,45"
        Me.tb_Volumen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_Volumen
        '
        Me.lb_Volumen.BackColor = System.Drawing.Color.Transparent
        Me.lb_Volumen.Font = New System.Drawing.Font("Comic Sans MS", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Volumen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lb_Volumen.Location = New System.Drawing.Point(4, 10)
        Me.lb_Volumen.Name = "lb_Volumen"
        Me.lb_Volumen.Size = New System.Drawing.Size(176, 40)
        Me.lb_Volumen.TabIndex = 80
        Me.lb_Volumen.Text = "Volumen (V):"
        Me.lb_Volumen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_Benennung_V
        '
        Me.lb_Benennung_V.BackColor = System.Drawing.Color.Transparent
        Me.lb_Benennung_V.Font = New System.Drawing.Font("Comic Sans MS", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Benennung_V.ForeColor = System.Drawing.Color.White
        Me.lb_Benennung_V.Location = New System.Drawing.Point(230, 59)
        Me.lb_Benennung_V.Name = "lb_Benennung_V"
        Me.lb_Benennung_V.Size = New System.Drawing.Size(80, 40)
        Me.lb_Benennung_V.TabIndex = 79
        Me.lb_Benennung_V.Text = "mm³"
        Me.lb_Benennung_V.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gb_Dichte
        '
        Me.gb_Dichte.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.gb_Dichte.Controls.Add(Me.tb_Dichte)
        Me.gb_Dichte.Controls.Add(Me.lb_Dichte_1)
        Me.gb_Dichte.Controls.Add(Me.lb_Bruchstrich)
        Me.gb_Dichte.Controls.Add(Me.lb_Dichte_2)
        Me.gb_Dichte.Controls.Add(Me.lb_Nenner)
        Me.gb_Dichte.Controls.Add(Me.lb_Zaehler)
        Me.gb_Dichte.Location = New System.Drawing.Point(365, 242)
        Me.gb_Dichte.Name = "gb_Dichte"
        Me.gb_Dichte.Size = New System.Drawing.Size(315, 105)
        Me.gb_Dichte.TabIndex = 91
        Me.gb_Dichte.TabStop = False
        '
        'tb_Dichte
        '
        Me.tb_Dichte.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.tb_Dichte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Dichte.Font = New System.Drawing.Font("Comic Sans MS", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Dichte.ForeColor = System.Drawing.Color.White
        Me.tb_Dichte.Location = New System.Drawing.Point(4, 61)
        Me.tb_Dichte.MaxLength = 4
        Me.tb_Dichte.Name = "tb_Dichte"
        Me.tb_Dichte.Size = New System.Drawing.Size(223, 31)
        Me.tb_Dichte.TabIndex = 91
        Me.tb_Dichte.Text = "22,2"
        Me.tb_Dichte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_Dichte_1
        '
        Me.lb_Dichte_1.BackColor = System.Drawing.Color.Transparent
        Me.lb_Dichte_1.Font = New System.Drawing.Font("Comic Sans MS", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Dichte_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lb_Dichte_1.Location = New System.Drawing.Point(4, 10)
        Me.lb_Dichte_1.Name = "lb_Dichte_1"
        Me.lb_Dichte_1.Size = New System.Drawing.Size(107, 40)
        Me.lb_Dichte_1.TabIndex = 86
        Me.lb_Dichte_1.Text = "Dichte"
        Me.lb_Dichte_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_Bruchstrich
        '
        Me.lb_Bruchstrich.BackColor = System.Drawing.Color.White
        Me.lb_Bruchstrich.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Bruchstrich.ForeColor = System.Drawing.Color.White
        Me.lb_Bruchstrich.Location = New System.Drawing.Point(248, 74)
        Me.lb_Bruchstrich.Name = "lb_Bruchstrich"
        Me.lb_Bruchstrich.Size = New System.Drawing.Size(55, 2)
        Me.lb_Bruchstrich.TabIndex = 90
        Me.lb_Bruchstrich.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Dichte_2
        '
        Me.lb_Dichte_2.BackColor = System.Drawing.Color.Transparent
        Me.lb_Dichte_2.Font = New System.Drawing.Font("Symbol", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lb_Dichte_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lb_Dichte_2.Location = New System.Drawing.Point(110, 10)
        Me.lb_Dichte_2.Name = "lb_Dichte_2"
        Me.lb_Dichte_2.Size = New System.Drawing.Size(57, 40)
        Me.lb_Dichte_2.TabIndex = 87
        Me.lb_Dichte_2.Text = "(r):"
        Me.lb_Dichte_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_Nenner
        '
        Me.lb_Nenner.BackColor = System.Drawing.Color.Transparent
        Me.lb_Nenner.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Nenner.ForeColor = System.Drawing.Color.White
        Me.lb_Nenner.Location = New System.Drawing.Point(250, 72)
        Me.lb_Nenner.Name = "lb_Nenner"
        Me.lb_Nenner.Size = New System.Drawing.Size(55, 35)
        Me.lb_Nenner.TabIndex = 89
        Me.lb_Nenner.Text = "dm³"
        Me.lb_Nenner.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Zaehler
        '
        Me.lb_Zaehler.BackColor = System.Drawing.Color.Transparent
        Me.lb_Zaehler.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Zaehler.ForeColor = System.Drawing.Color.White
        Me.lb_Zaehler.Location = New System.Drawing.Point(248, 39)
        Me.lb_Zaehler.Name = "lb_Zaehler"
        Me.lb_Zaehler.Size = New System.Drawing.Size(55, 35)
        Me.lb_Zaehler.TabIndex = 88
        Me.lb_Zaehler.Text = "kg"
        Me.lb_Zaehler.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gb_Masse
        '
        Me.gb_Masse.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.gb_Masse.Controls.Add(Me.tb_Masse)
        Me.gb_Masse.Controls.Add(Me.lb_Benennung_M)
        Me.gb_Masse.Controls.Add(Me.lb_Masse)
        Me.gb_Masse.Location = New System.Drawing.Point(205, 348)
        Me.gb_Masse.Name = "gb_Masse"
        Me.gb_Masse.Size = New System.Drawing.Size(315, 105)
        Me.gb_Masse.TabIndex = 93
        Me.gb_Masse.TabStop = False
        '
        'tb_Masse
        '
        Me.tb_Masse.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.tb_Masse.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Masse.Font = New System.Drawing.Font("Comic Sans MS", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Masse.ForeColor = System.Drawing.Color.White
        Me.tb_Masse.Location = New System.Drawing.Point(4, 61)
        Me.tb_Masse.MaxLength = 12
        Me.tb_Masse.Name = "tb_Masse"
        Me.tb_Masse.Size = New System.Drawing.Size(223, 31)
        Me.tb_Masse.TabIndex = 84
        Me.tb_Masse.Text = "47854,90"
        Me.tb_Masse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_Benennung_M
        '
        Me.lb_Benennung_M.BackColor = System.Drawing.Color.Transparent
        Me.lb_Benennung_M.Font = New System.Drawing.Font("Comic Sans MS", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Benennung_M.ForeColor = System.Drawing.Color.White
        Me.lb_Benennung_M.Location = New System.Drawing.Point(231, 59)
        Me.lb_Benennung_M.Name = "lb_Benennung_M"
        Me.lb_Benennung_M.Size = New System.Drawing.Size(80, 40)
        Me.lb_Benennung_M.TabIndex = 81
        Me.lb_Benennung_M.Text = "mg"
        Me.lb_Benennung_M.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Masse
        '
        Me.lb_Masse.BackColor = System.Drawing.Color.Transparent
        Me.lb_Masse.Font = New System.Drawing.Font("Comic Sans MS", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Masse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lb_Masse.Location = New System.Drawing.Point(7, 12)
        Me.lb_Masse.Name = "lb_Masse"
        Me.lb_Masse.Size = New System.Drawing.Size(155, 40)
        Me.lb_Masse.TabIndex = 83
        Me.lb_Masse.Text = "Masse (m):"
        Me.lb_Masse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pb_Anzeige_Sp
        '
        Me.pb_Anzeige_Sp.Image = CType(resources.GetObject("pb_Anzeige_Sp.Image"), System.Drawing.Image)
        Me.pb_Anzeige_Sp.Location = New System.Drawing.Point(740, 0)
        Me.pb_Anzeige_Sp.Name = "pb_Anzeige_Sp"
        Me.pb_Anzeige_Sp.Size = New System.Drawing.Size(50, 50)
        Me.pb_Anzeige_Sp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Anzeige_Sp.TabIndex = 94
        Me.pb_Anzeige_Sp.TabStop = False
        '
        'bn_Programmhilfe
        '
        Me.bn_Programmhilfe.AutoSize = True
        Me.bn_Programmhilfe.BackColor = System.Drawing.Color.Gold
        Me.bn_Programmhilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Programmhilfe.Location = New System.Drawing.Point(362, 52)
        Me.bn_Programmhilfe.Name = "bn_Programmhilfe"
        Me.bn_Programmhilfe.Size = New System.Drawing.Size(50, 34)
        Me.bn_Programmhilfe.TabIndex = 160
        Me.bn_Programmhilfe.Text = "  ?  "
        Me.bn_Programmhilfe.UseVisualStyleBackColor = False
        '
        'gb_Ende
        '
        Me.gb_Ende.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gb_Ende.Controls.Add(Me.bn_Schluss)
        Me.gb_Ende.Controls.Add(Me.rb_nein)
        Me.gb_Ende.Controls.Add(Me.rb_ja)
        Me.gb_Ende.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb_Ende.ForeColor = System.Drawing.Color.Black
        Me.gb_Ende.Location = New System.Drawing.Point(415, 389)
        Me.gb_Ende.Name = "gb_Ende"
        Me.gb_Ende.Size = New System.Drawing.Size(183, 95)
        Me.gb_Ende.TabIndex = 161
        Me.gb_Ende.TabStop = False
        Me.gb_Ende.Text = "Wirklich beenden?"
        Me.gb_Ende.Visible = False
        '
        'bn_Schluss
        '
        Me.bn_Schluss.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_Schluss.Location = New System.Drawing.Point(93, 24)
        Me.bn_Schluss.Name = "bn_Schluss"
        Me.bn_Schluss.Size = New System.Drawing.Size(72, 62)
        Me.bn_Schluss.TabIndex = 2
        Me.bn_Schluss.Text = "OK"
        Me.bn_Schluss.UseVisualStyleBackColor = False
        '
        'rb_nein
        '
        Me.rb_nein.AutoSize = True
        Me.rb_nein.Checked = True
        Me.rb_nein.Location = New System.Drawing.Point(16, 58)
        Me.rb_nein.Name = "rb_nein"
        Me.rb_nein.Size = New System.Drawing.Size(56, 22)
        Me.rb_nein.TabIndex = 1
        Me.rb_nein.TabStop = True
        Me.rb_nein.Text = "Nein"
        Me.rb_nein.UseVisualStyleBackColor = True
        '
        'rb_ja
        '
        Me.rb_ja.AutoSize = True
        Me.rb_ja.Location = New System.Drawing.Point(16, 27)
        Me.rb_ja.Name = "rb_ja"
        Me.rb_ja.Size = New System.Drawing.Size(42, 22)
        Me.rb_ja.TabIndex = 0
        Me.rb_ja.Text = "Ja"
        Me.rb_ja.UseVisualStyleBackColor = True
        '
        'bn_Ende
        '
        Me.bn_Ende.AutoSize = True
        Me.bn_Ende.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Ende.Location = New System.Drawing.Point(416, 502)
        Me.bn_Ende.Name = "bn_Ende"
        Me.bn_Ende.Size = New System.Drawing.Size(93, 34)
        Me.bn_Ende.TabIndex = 162
        Me.bn_Ende.Text = "Abbruch"
        Me.bn_Ende.UseVisualStyleBackColor = True
        '
        'lb_Punkte
        '
        Me.lb_Punkte.AutoSize = True
        Me.lb_Punkte.BackColor = System.Drawing.Color.Transparent
        Me.lb_Punkte.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Punkte.ForeColor = System.Drawing.Color.Black
        Me.lb_Punkte.Location = New System.Drawing.Point(612, 14)
        Me.lb_Punkte.Name = "lb_Punkte"
        Me.lb_Punkte.Size = New System.Drawing.Size(97, 26)
        Me.lb_Punkte.TabIndex = 178
        Me.lb_Punkte.Text = "10 Punkte"
        '
        'bn_Sprache
        '
        Me.bn_Sprache.Location = New System.Drawing.Point(335, 14)
        Me.bn_Sprache.Name = "bn_Sprache"
        Me.bn_Sprache.Size = New System.Drawing.Size(104, 28)
        Me.bn_Sprache.TabIndex = 187
        Me.bn_Sprache.Text = "Sprache aus"
        Me.bn_Sprache.UseVisualStyleBackColor = True
        '
        'Rechenblatt_MDV
        '
        Me.AcceptButton = Me.bn_Loesung
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.Controls.Add(Me.bn_Sprache)
        Me.Controls.Add(Me.lb_Punkte)
        Me.Controls.Add(Me.bn_Ende)
        Me.Controls.Add(Me.gb_Ende)
        Me.Controls.Add(Me.bn_Programmhilfe)
        Me.Controls.Add(Me.pb_Anzeige_Sp)
        Me.Controls.Add(Me.pb_Auswertung)
        Me.Controls.Add(Me.gb_Masse)
        Me.Controls.Add(Me.gb_Volumen)
        Me.Controls.Add(Me.gb_Dichte)
        Me.Controls.Add(Me.lb_Aufforderung)
        Me.Controls.Add(Me.lb_Zeitanzeige)
        Me.Controls.Add(Me.lb_Prof3)
        Me.Controls.Add(Me.lb_Prof2)
        Me.Controls.Add(Me.lb_Prof1)
        Me.Controls.Add(Me.Noch_im_Rennen)
        Me.Controls.Add(Me.lb_Eingabe)
        Me.Controls.Add(Me.bn_Loesung)
        Me.Controls.Add(Me.pb_Aufforderung)
        Me.Controls.Add(Me.lb_Geloeste_Aufgaben)
        Me.Controls.Add(Me.bn_Auswertung)
        Me.Controls.Add(Me.bn_Naechster_Spieler)
        Me.Controls.Add(Me.bn_Naechste_A)
        Me.Controls.Add(Me.bn_Hilfe)
        Me.Controls.Add(Me.pb_Hinweis)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Rechenblatt_MDV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geometrie/Grundlagen: Masse, Volumen und Dichte / übungen"
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Volumen.ResumeLayout(False)
        Me.gb_Volumen.PerformLayout()
        Me.gb_Dichte.ResumeLayout(False)
        Me.gb_Dichte.PerformLayout()
        Me.gb_Masse.ResumeLayout(False)
        Me.gb_Masse.PerformLayout()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Ende.ResumeLayout(False)
        Me.gb_Ende.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb_Auswertung As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Aufforderung As System.Windows.Forms.Label
    Friend WithEvents lb_Zeitanzeige As System.Windows.Forms.Label
    Friend WithEvents lb_Prof3 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof2 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof1 As System.Windows.Forms.Label
    Friend WithEvents Noch_im_Rennen As System.Windows.Forms.Label
    Friend WithEvents lb_Eingabe As System.Windows.Forms.Label
    Friend WithEvents bn_Loesung As System.Windows.Forms.Button
    Friend WithEvents bn_Auswertung As System.Windows.Forms.Button
    Friend WithEvents bn_Naechster_Spieler As System.Windows.Forms.Button
    Friend WithEvents bn_Naechste_A As System.Windows.Forms.Button
    Friend WithEvents pb_Aufforderung As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Geloeste_Aufgaben As System.Windows.Forms.Label
    Friend WithEvents pb_Hinweis As System.Windows.Forms.PictureBox
    Friend WithEvents bn_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb_Volumen As System.Windows.Forms.GroupBox
    Friend WithEvents tb_Volumen As System.Windows.Forms.TextBox
    Friend WithEvents lb_Volumen As System.Windows.Forms.Label
    Friend WithEvents lb_Benennung_V As System.Windows.Forms.Label
    Friend WithEvents gb_Dichte As System.Windows.Forms.GroupBox
    Friend WithEvents tb_Dichte As System.Windows.Forms.TextBox
    Friend WithEvents lb_Dichte_1 As System.Windows.Forms.Label
    Friend WithEvents lb_Bruchstrich As System.Windows.Forms.Label
    Friend WithEvents lb_Dichte_2 As System.Windows.Forms.Label
    Friend WithEvents lb_Nenner As System.Windows.Forms.Label
    Friend WithEvents lb_Zaehler As System.Windows.Forms.Label
    Friend WithEvents gb_Masse As System.Windows.Forms.GroupBox
    Friend WithEvents tb_Masse As System.Windows.Forms.TextBox
    Friend WithEvents lb_Benennung_M As System.Windows.Forms.Label
    Friend WithEvents lb_Masse As System.Windows.Forms.Label
    Friend WithEvents pb_Anzeige_Sp As System.Windows.Forms.PictureBox
    Friend WithEvents bn_Programmhilfe As System.Windows.Forms.Button
    Friend WithEvents gb_Ende As System.Windows.Forms.GroupBox
    Friend WithEvents bn_Schluss As System.Windows.Forms.Button
    Friend WithEvents rb_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_ja As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Ende As System.Windows.Forms.Button
    Friend WithEvents lb_Punkte As System.Windows.Forms.Label
    Friend WithEvents bn_Sprache As System.Windows.Forms.Button
End Class
