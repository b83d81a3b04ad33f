Partial Class Rechenblatt_Prisma
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rechenblatt_Prisma))
        Me.bn_Loesung = New System.Windows.Forms.Button()
        Me.lb_Eingabe = New System.Windows.Forms.Label()
        Me.lb_Aufforderung = New System.Windows.Forms.Label()
        Me.bn_Naechste_A = New System.Windows.Forms.Button()
        Me.lb_Geloeste_Aufgaben = New System.Windows.Forms.Label()
        Me.Noch_im_Rennen = New System.Windows.Forms.Label()
        Me.bn_Naechster_Spieler = New System.Windows.Forms.Button()
        Me.pb_Aufforderung = New System.Windows.Forms.PictureBox()
        Me.pb_Hinweis = New System.Windows.Forms.PictureBox()
        Me.lb_Prof1 = New System.Windows.Forms.Label()
        Me.lb_Prof2 = New System.Windows.Forms.Label()
        Me.lb_Prof3 = New System.Windows.Forms.Label()
        Me.lb_Zeitanzeige = New System.Windows.Forms.Label()
        Me.bn_Auswertung = New System.Windows.Forms.Button()
        Me.pb_Auswertung = New System.Windows.Forms.PictureBox()
        Me.pb_GeoFigur = New System.Windows.Forms.PictureBox()
        Me.lb_Aufgabe = New System.Windows.Forms.Label()
        Me.bn_Hilfe = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tb_Eingabe1 = New System.Windows.Forms.TextBox()
        Me.tb_Eingabe4 = New System.Windows.Forms.TextBox()
        Me.lb_Loesung1 = New System.Windows.Forms.Label()
        Me.lb_Loesung4 = New System.Windows.Forms.Label()
        Me.lb_B4 = New System.Windows.Forms.Label()
        Me.lb_B2 = New System.Windows.Forms.Label()
        Me.lb_B1 = New System.Windows.Forms.Label()
        Me.lb_pi = New System.Windows.Forms.Label()
        Me.tb_Eingabe2 = New System.Windows.Forms.TextBox()
        Me.lb_Loesung2 = New System.Windows.Forms.Label()
        Me.gb_Aufgabe = New System.Windows.Forms.GroupBox()
        Me.lb_B0 = New System.Windows.Forms.Label()
        Me.lb_B5 = New System.Windows.Forms.Label()
        Me.lb_Loesung0 = New System.Windows.Forms.Label()
        Me.lb_Loesung5 = New System.Windows.Forms.Label()
        Me.tb_Eingabe0 = New System.Windows.Forms.TextBox()
        Me.tb_Eingabe5 = New System.Windows.Forms.TextBox()
        Me.lb_B3 = New System.Windows.Forms.Label()
        Me.lb_Loesung3 = New System.Windows.Forms.Label()
        Me.tb_Eingabe3 = New System.Windows.Forms.TextBox()
        Me.pb_Anzeige_Sp = New System.Windows.Forms.PictureBox()
        Me.bn_Programmhilfe = New System.Windows.Forms.Button()
        Me.gb_Ende = New System.Windows.Forms.GroupBox()
        Me.bn_Schluss = New System.Windows.Forms.Button()
        Me.rb_nein = New System.Windows.Forms.RadioButton()
        Me.rb_ja = New System.Windows.Forms.RadioButton()
        Me.bn_Ende = New System.Windows.Forms.Button()
        Me.lb_Punkte = New System.Windows.Forms.Label()
        Me.bn_Sprache = New System.Windows.Forms.Button()
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_GeoFigur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Aufgabe.SuspendLayout()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Ende.SuspendLayout()
        Me.SuspendLayout()
        '
        'bn_Loesung
        '
        Me.bn_Loesung.AutoSize = True
        Me.bn_Loesung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Loesung.Location = New System.Drawing.Point(372, 503)
        Me.bn_Loesung.Name = "bn_Loesung"
        Me.bn_Loesung.Size = New System.Drawing.Size(47, 34)
        Me.bn_Loesung.TabIndex = 2
        Me.bn_Loesung.Text = "OK"
        Me.bn_Loesung.UseVisualStyleBackColor = True
        '
        'lb_Eingabe
        '
        Me.lb_Eingabe.AutoSize = True
        Me.lb_Eingabe.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Eingabe.Location = New System.Drawing.Point(33, 508)
        Me.lb_Eingabe.Name = "lb_Eingabe"
        Me.lb_Eingabe.Size = New System.Drawing.Size(169, 19)
        Me.lb_Eingabe.TabIndex = 5
        Me.lb_Eingabe.Text = "Bitte Ergebnis eingeben!"
        '
        'lb_Aufforderung
        '
        Me.lb_Aufforderung.BackColor = System.Drawing.Color.White
        Me.lb_Aufforderung.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Aufforderung.ForeColor = System.Drawing.Color.Black
        Me.lb_Aufforderung.Location = New System.Drawing.Point(83, 146)
        Me.lb_Aufforderung.Name = "lb_Aufforderung"
        Me.lb_Aufforderung.Size = New System.Drawing.Size(549, 65)
        Me.lb_Aufforderung.TabIndex = 10
        Me.lb_Aufforderung.Text = "Aufforderung"
        Me.lb_Aufforderung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bn_Naechste_A
        '
        Me.bn_Naechste_A.AutoSize = True
        Me.bn_Naechste_A.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Naechste_A.Location = New System.Drawing.Point(513, 503)
        Me.bn_Naechste_A.Name = "bn_Naechste_A"
        Me.bn_Naechste_A.Size = New System.Drawing.Size(171, 34)
        Me.bn_Naechste_A.TabIndex = 11
        Me.bn_Naechste_A.Text = "Nächste Aufgabe"
        Me.bn_Naechste_A.UseVisualStyleBackColor = True
        Me.bn_Naechste_A.Visible = False
        '
        'lb_Geloeste_Aufgaben
        '
        Me.lb_Geloeste_Aufgaben.BackColor = System.Drawing.Color.Transparent
        Me.lb_Geloeste_Aufgaben.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Geloeste_Aufgaben.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Geloeste_Aufgaben.Location = New System.Drawing.Point(557, 277)
        Me.lb_Geloeste_Aufgaben.Name = "lb_Geloeste_Aufgaben"
        Me.lb_Geloeste_Aufgaben.Size = New System.Drawing.Size(124, 137)
        Me.lb_Geloeste_Aufgaben.TabIndex = 12
        Me.lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben"
        Me.lb_Geloeste_Aufgaben.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Noch_im_Rennen
        '
        Me.Noch_im_Rennen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Noch_im_Rennen.BackColor = System.Drawing.Color.Transparent
        Me.Noch_im_Rennen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Noch_im_Rennen.Font = New System.Drawing.Font("Comic Sans MS", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Noch_im_Rennen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Noch_im_Rennen.Location = New System.Drawing.Point(40, 52)
        Me.Noch_im_Rennen.Name = "Noch_im_Rennen"
        Me.Noch_im_Rennen.Size = New System.Drawing.Size(222, 28)
        Me.Noch_im_Rennen.TabIndex = 14
        Me.Noch_im_Rennen.Text = "Noch im Rennen:"
        Me.Noch_im_Rennen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bn_Naechster_Spieler
        '
        Me.bn_Naechster_Spieler.AutoSize = True
        Me.bn_Naechster_Spieler.BackColor = System.Drawing.Color.Yellow
        Me.bn_Naechster_Spieler.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Naechster_Spieler.ForeColor = System.Drawing.Color.Black
        Me.bn_Naechster_Spieler.Location = New System.Drawing.Point(577, 503)
        Me.bn_Naechster_Spieler.Name = "bn_Naechster_Spieler"
        Me.bn_Naechster_Spieler.Size = New System.Drawing.Size(95, 34)
        Me.bn_Naechster_Spieler.TabIndex = 15
        Me.bn_Naechster_Spieler.Text = "Weiter"
        Me.bn_Naechster_Spieler.UseVisualStyleBackColor = False
        Me.bn_Naechster_Spieler.Visible = False
        '
        'pb_Aufforderung
        '
        Me.pb_Aufforderung.BackgroundImage = CType(resources.GetObject("pb_Aufforderung.BackgroundImage"), System.Drawing.Image)
        Me.pb_Aufforderung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Aufforderung.Location = New System.Drawing.Point(51, 124)
        Me.pb_Aufforderung.Name = "pb_Aufforderung"
        Me.pb_Aufforderung.Size = New System.Drawing.Size(639, 109)
        Me.pb_Aufforderung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Aufforderung.TabIndex = 17
        Me.pb_Aufforderung.TabStop = False
        '
        'pb_Hinweis
        '
        Me.pb_Hinweis.BackgroundImage = CType(resources.GetObject("pb_Hinweis.BackgroundImage"), System.Drawing.Image)
        Me.pb_Hinweis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Hinweis.Location = New System.Drawing.Point(677, 138)
        Me.pb_Hinweis.Name = "pb_Hinweis"
        Me.pb_Hinweis.Size = New System.Drawing.Size(113, 428)
        Me.pb_Hinweis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Hinweis.TabIndex = 21
        Me.pb_Hinweis.TabStop = False
        '
        'lb_Prof1
        '
        Me.lb_Prof1.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof1.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof1.Location = New System.Drawing.Point(52, 87)
        Me.lb_Prof1.Name = "lb_Prof1"
        Me.lb_Prof1.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof1.TabIndex = 23
        Me.lb_Prof1.Text = "Prof 1"
        Me.lb_Prof1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb_Prof2
        '
        Me.lb_Prof2.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof2.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof2.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof2.Location = New System.Drawing.Point(284, 87)
        Me.lb_Prof2.Name = "lb_Prof2"
        Me.lb_Prof2.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof2.TabIndex = 24
        Me.lb_Prof2.Text = "Prof 2"
        Me.lb_Prof2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lb_Prof2.Visible = False
        '
        'lb_Prof3
        '
        Me.lb_Prof3.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof3.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof3.Location = New System.Drawing.Point(516, 87)
        Me.lb_Prof3.Name = "lb_Prof3"
        Me.lb_Prof3.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof3.TabIndex = 25
        Me.lb_Prof3.Text = "Prof 3"
        Me.lb_Prof3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lb_Prof3.Visible = False
        '
        'lb_Zeitanzeige
        '
        Me.lb_Zeitanzeige.AutoSize = True
        Me.lb_Zeitanzeige.BackColor = System.Drawing.Color.Transparent
        Me.lb_Zeitanzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Zeitanzeige.Location = New System.Drawing.Point(53, 15)
        Me.lb_Zeitanzeige.Name = "lb_Zeitanzeige"
        Me.lb_Zeitanzeige.Size = New System.Drawing.Size(36, 20)
        Me.lb_Zeitanzeige.TabIndex = 28
        Me.lb_Zeitanzeige.Text = "Zeit"
        '
        'bn_Auswertung
        '
        Me.bn_Auswertung.AutoSize = True
        Me.bn_Auswertung.BackColor = System.Drawing.Color.Yellow
        Me.bn_Auswertung.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Auswertung.Location = New System.Drawing.Point(514, 503)
        Me.bn_Auswertung.Name = "bn_Auswertung"
        Me.bn_Auswertung.Size = New System.Drawing.Size(171, 34)
        Me.bn_Auswertung.TabIndex = 29
        Me.bn_Auswertung.Text = "Auswertung"
        Me.bn_Auswertung.UseVisualStyleBackColor = False
        Me.bn_Auswertung.Visible = False
        '
        'pb_Auswertung
        '
        Me.pb_Auswertung.Image = CType(resources.GetObject("pb_Auswertung.Image"), System.Drawing.Image)
        Me.pb_Auswertung.Location = New System.Drawing.Point(149, 249)
        Me.pb_Auswertung.Name = "pb_Auswertung"
        Me.pb_Auswertung.Size = New System.Drawing.Size(397, 211)
        Me.pb_Auswertung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Auswertung.TabIndex = 30
        Me.pb_Auswertung.TabStop = False
        Me.pb_Auswertung.Visible = False
        '
        'pb_GeoFigur
        '
        Me.pb_GeoFigur.BackColor = System.Drawing.Color.Transparent
        Me.pb_GeoFigur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb_GeoFigur.Location = New System.Drawing.Point(6, 12)
        Me.pb_GeoFigur.Name = "pb_GeoFigur"
        Me.pb_GeoFigur.Size = New System.Drawing.Size(293, 204)
        Me.pb_GeoFigur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_GeoFigur.TabIndex = 31
        Me.pb_GeoFigur.TabStop = False
        '
        'lb_Aufgabe
        '
        Me.lb_Aufgabe.AutoSize = True
        Me.lb_Aufgabe.BackColor = System.Drawing.Color.Transparent
        Me.lb_Aufgabe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Aufgabe.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Aufgabe.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Aufgabe.Location = New System.Drawing.Point(55, 457)
        Me.lb_Aufgabe.Margin = New System.Windows.Forms.Padding(3)
        Me.lb_Aufgabe.MinimumSize = New System.Drawing.Size(496, 0)
        Me.lb_Aufgabe.Name = "lb_Aufgabe"
        Me.lb_Aufgabe.Size = New System.Drawing.Size(496, 25)
        Me.lb_Aufgabe.TabIndex = 32
        Me.lb_Aufgabe.Text = "a = 10 cm; b = 13 cm; c = 15 cm; h = 8 cm"
        Me.lb_Aufgabe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lb_Aufgabe.UseCompatibleTextRendering = True
        Me.lb_Aufgabe.Visible = False
        '
        'bn_Hilfe
        '
        Me.bn_Hilfe.Font = New System.Drawing.Font("Comic Sans MS", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Hilfe.Location = New System.Drawing.Point(598, 503)
        Me.bn_Hilfe.Name = "bn_Hilfe"
        Me.bn_Hilfe.Size = New System.Drawing.Size(73, 34)
        Me.bn_Hilfe.TabIndex = 79
        Me.bn_Hilfe.Text = "Hilfe"
        Me.bn_Hilfe.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 150
        '
        'tb_Eingabe1
        '
        Me.tb_Eingabe1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe1.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe1.HideSelection = False
        Me.tb_Eingabe1.Location = New System.Drawing.Point(355, 50)
        Me.tb_Eingabe1.MaxLength = 7
        Me.tb_Eingabe1.Name = "tb_Eingabe1"
        Me.tb_Eingabe1.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe1.TabIndex = 6
        Me.tb_Eingabe1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe1.Visible = False
        '
        'tb_Eingabe4
        '
        Me.tb_Eingabe4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe4.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe4.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe4.HideSelection = False
        Me.tb_Eingabe4.Location = New System.Drawing.Point(355, 152)
        Me.tb_Eingabe4.MaxLength = 7
        Me.tb_Eingabe4.Name = "tb_Eingabe4"
        Me.tb_Eingabe4.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe4.TabIndex = 7
        Me.tb_Eingabe4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe4.Visible = False
        '
        'lb_Loesung1
        '
        Me.lb_Loesung1.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung1.Location = New System.Drawing.Point(295, 50)
        Me.lb_Loesung1.Name = "lb_Loesung1"
        Me.lb_Loesung1.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung1.TabIndex = 38
        Me.lb_Loesung1.Text = "U ="
        Me.lb_Loesung1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung1.Visible = False
        '
        'lb_Loesung4
        '
        Me.lb_Loesung4.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung4.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung4.Location = New System.Drawing.Point(295, 152)
        Me.lb_Loesung4.Name = "lb_Loesung4"
        Me.lb_Loesung4.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung4.TabIndex = 39
        Me.lb_Loesung4.Text = "M ="
        Me.lb_Loesung4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung4.Visible = False
        '
        'lb_B4
        '
        Me.lb_B4.AutoSize = True
        Me.lb_B4.BackColor = System.Drawing.Color.Transparent
        Me.lb_B4.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B4.Location = New System.Drawing.Point(441, 152)
        Me.lb_B4.Name = "lb_B4"
        Me.lb_B4.Size = New System.Drawing.Size(39, 23)
        Me.lb_B4.TabIndex = 41
        Me.lb_B4.Text = "cm²"
        Me.lb_B4.Visible = False
        '
        'lb_B2
        '
        Me.lb_B2.AutoSize = True
        Me.lb_B2.BackColor = System.Drawing.Color.Transparent
        Me.lb_B2.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B2.Location = New System.Drawing.Point(442, 84)
        Me.lb_B2.Name = "lb_B2"
        Me.lb_B2.Size = New System.Drawing.Size(39, 23)
        Me.lb_B2.TabIndex = 44
        Me.lb_B2.Text = "cm²"
        Me.lb_B2.Visible = False
        '
        'lb_B1
        '
        Me.lb_B1.AutoSize = True
        Me.lb_B1.BackColor = System.Drawing.Color.Transparent
        Me.lb_B1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B1.Location = New System.Drawing.Point(442, 50)
        Me.lb_B1.Name = "lb_B1"
        Me.lb_B1.Size = New System.Drawing.Size(29, 23)
        Me.lb_B1.TabIndex = 40
        Me.lb_B1.Text = "cm"
        Me.lb_B1.Visible = False
        '
        'lb_pi
        '
        Me.lb_pi.BackColor = System.Drawing.Color.Transparent
        Me.lb_pi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_pi.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lb_pi.ForeColor = System.Drawing.Color.Yellow
        Me.lb_pi.Location = New System.Drawing.Point(553, 236)
        Me.lb_pi.Name = "lb_pi"
        Me.lb_pi.Size = New System.Drawing.Size(128, 30)
        Me.lb_pi.TabIndex = 45
        Me.lb_pi.Text = "p = 3"
        Me.lb_pi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lb_pi.Visible = False
        '
        'tb_Eingabe2
        '
        Me.tb_Eingabe2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe2.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe2.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe2.HideSelection = False
        Me.tb_Eingabe2.Location = New System.Drawing.Point(355, 84)
        Me.tb_Eingabe2.MaxLength = 7
        Me.tb_Eingabe2.Name = "tb_Eingabe2"
        Me.tb_Eingabe2.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe2.TabIndex = 42
        Me.tb_Eingabe2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe2.Visible = False
        '
        'lb_Loesung2
        '
        Me.lb_Loesung2.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung2.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung2.Location = New System.Drawing.Point(295, 84)
        Me.lb_Loesung2.Name = "lb_Loesung2"
        Me.lb_Loesung2.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung2.TabIndex = 43
        Me.lb_Loesung2.Text = "A ="
        Me.lb_Loesung2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung2.Visible = False
        '
        'gb_Aufgabe
        '
        Me.gb_Aufgabe.BackColor = System.Drawing.Color.Transparent
        Me.gb_Aufgabe.Controls.Add(Me.pb_GeoFigur)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B0)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B5)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung0)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung5)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe0)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe5)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B3)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung2)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung3)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe2)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe3)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B1)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B2)
        Me.gb_Aufgabe.Controls.Add(Me.lb_B4)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung4)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung1)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe4)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe1)
        Me.gb_Aufgabe.Location = New System.Drawing.Point(55, 229)
        Me.gb_Aufgabe.Name = "gb_Aufgabe"
        Me.gb_Aufgabe.Size = New System.Drawing.Size(496, 222)
        Me.gb_Aufgabe.TabIndex = 80
        Me.gb_Aufgabe.TabStop = False
        '
        'lb_B0
        '
        Me.lb_B0.AutoSize = True
        Me.lb_B0.BackColor = System.Drawing.Color.Transparent
        Me.lb_B0.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B0.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B0.Location = New System.Drawing.Point(442, 16)
        Me.lb_B0.Name = "lb_B0"
        Me.lb_B0.Size = New System.Drawing.Size(29, 23)
        Me.lb_B0.TabIndex = 83
        Me.lb_B0.Text = "cm"
        Me.lb_B0.Visible = False
        '
        'lb_B5
        '
        Me.lb_B5.AutoSize = True
        Me.lb_B5.BackColor = System.Drawing.Color.Transparent
        Me.lb_B5.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B5.Location = New System.Drawing.Point(441, 186)
        Me.lb_B5.Name = "lb_B5"
        Me.lb_B5.Size = New System.Drawing.Size(39, 23)
        Me.lb_B5.TabIndex = 86
        Me.lb_B5.Text = "cm²"
        Me.lb_B5.Visible = False
        '
        'lb_Loesung0
        '
        Me.lb_Loesung0.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung0.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung0.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung0.Location = New System.Drawing.Point(295, 16)
        Me.lb_Loesung0.Name = "lb_Loesung0"
        Me.lb_Loesung0.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung0.TabIndex = 82
        Me.lb_Loesung0.Text = "d ="
        Me.lb_Loesung0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung0.Visible = False
        '
        'lb_Loesung5
        '
        Me.lb_Loesung5.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung5.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung5.Location = New System.Drawing.Point(295, 186)
        Me.lb_Loesung5.Name = "lb_Loesung5"
        Me.lb_Loesung5.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung5.TabIndex = 85
        Me.lb_Loesung5.Text = "O ="
        Me.lb_Loesung5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung5.Visible = False
        '
        'tb_Eingabe0
        '
        Me.tb_Eingabe0.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe0.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe0.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe0.HideSelection = False
        Me.tb_Eingabe0.Location = New System.Drawing.Point(355, 16)
        Me.tb_Eingabe0.MaxLength = 7
        Me.tb_Eingabe0.Name = "tb_Eingabe0"
        Me.tb_Eingabe0.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe0.TabIndex = 81
        Me.tb_Eingabe0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe0.Visible = False
        '
        'tb_Eingabe5
        '
        Me.tb_Eingabe5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe5.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe5.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe5.HideSelection = False
        Me.tb_Eingabe5.Location = New System.Drawing.Point(355, 186)
        Me.tb_Eingabe5.MaxLength = 7
        Me.tb_Eingabe5.Name = "tb_Eingabe5"
        Me.tb_Eingabe5.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe5.TabIndex = 84
        Me.tb_Eingabe5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe5.Visible = False
        '
        'lb_B3
        '
        Me.lb_B3.AutoSize = True
        Me.lb_B3.BackColor = System.Drawing.Color.Transparent
        Me.lb_B3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_B3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_B3.Location = New System.Drawing.Point(441, 118)
        Me.lb_B3.Name = "lb_B3"
        Me.lb_B3.Size = New System.Drawing.Size(39, 23)
        Me.lb_B3.TabIndex = 83
        Me.lb_B3.Text = "cm³"
        Me.lb_B3.Visible = False
        '
        'lb_Loesung3
        '
        Me.lb_Loesung3.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lb_Loesung3.Location = New System.Drawing.Point(295, 118)
        Me.lb_Loesung3.Name = "lb_Loesung3"
        Me.lb_Loesung3.Size = New System.Drawing.Size(55, 28)
        Me.lb_Loesung3.TabIndex = 82
        Me.lb_Loesung3.Text = "V ="
        Me.lb_Loesung3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb_Loesung3.Visible = False
        '
        'tb_Eingabe3
        '
        Me.tb_Eingabe3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe3.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe3.HideSelection = False
        Me.tb_Eingabe3.Location = New System.Drawing.Point(355, 118)
        Me.tb_Eingabe3.MaxLength = 7
        Me.tb_Eingabe3.Name = "tb_Eingabe3"
        Me.tb_Eingabe3.Size = New System.Drawing.Size(86, 23)
        Me.tb_Eingabe3.TabIndex = 81
        Me.tb_Eingabe3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe3.Visible = False
        '
        'pb_Anzeige_Sp
        '
        Me.pb_Anzeige_Sp.Image = CType(resources.GetObject("pb_Anzeige_Sp.Image"), System.Drawing.Image)
        Me.pb_Anzeige_Sp.Location = New System.Drawing.Point(740, -1)
        Me.pb_Anzeige_Sp.Name = "pb_Anzeige_Sp"
        Me.pb_Anzeige_Sp.Size = New System.Drawing.Size(50, 50)
        Me.pb_Anzeige_Sp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Anzeige_Sp.TabIndex = 90
        Me.pb_Anzeige_Sp.TabStop = False
        '
        'bn_Programmhilfe
        '
        Me.bn_Programmhilfe.AutoSize = True
        Me.bn_Programmhilfe.BackColor = System.Drawing.Color.Gold
        Me.bn_Programmhilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Programmhilfe.Location = New System.Drawing.Point(365, 48)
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
        Me.gb_Ende.Location = New System.Drawing.Point(425, 391)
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
        Me.bn_Ende.Location = New System.Drawing.Point(419, 503)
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
        Me.lb_Punkte.Location = New System.Drawing.Point(601, 15)
        Me.lb_Punkte.Name = "lb_Punkte"
        Me.lb_Punkte.Size = New System.Drawing.Size(97, 26)
        Me.lb_Punkte.TabIndex = 180
        Me.lb_Punkte.Text = "10 Punkte"
        '
        'bn_Sprache
        '
        Me.bn_Sprache.Location = New System.Drawing.Point(338, 14)
        Me.bn_Sprache.Name = "bn_Sprache"
        Me.bn_Sprache.Size = New System.Drawing.Size(104, 28)
        Me.bn_Sprache.TabIndex = 187
        Me.bn_Sprache.Text = "Sprache aus"
        Me.bn_Sprache.UseVisualStyleBackColor = True
        '
        'Rechenblatt_Prisma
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
        Me.Controls.Add(Me.gb_Aufgabe)
        Me.Controls.Add(Me.lb_pi)
        Me.Controls.Add(Me.lb_Aufgabe)
        Me.Controls.Add(Me.lb_Aufforderung)
        Me.Controls.Add(Me.lb_Zeitanzeige)
        Me.Controls.Add(Me.lb_Prof3)
        Me.Controls.Add(Me.lb_Prof2)
        Me.Controls.Add(Me.lb_Prof1)
        Me.Controls.Add(Me.Noch_im_Rennen)
        Me.Controls.Add(Me.lb_Eingabe)
        Me.Controls.Add(Me.bn_Loesung)
        Me.Controls.Add(Me.bn_Auswertung)
        Me.Controls.Add(Me.bn_Naechster_Spieler)
        Me.Controls.Add(Me.bn_Naechste_A)
        Me.Controls.Add(Me.pb_Aufforderung)
        Me.Controls.Add(Me.lb_Geloeste_Aufgaben)
        Me.Controls.Add(Me.bn_Hilfe)
        Me.Controls.Add(Me.pb_Hinweis)
        Me.Controls.Add(Me.pb_Auswertung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Rechenblatt_Prisma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geometrie/Grundlagen: Prismen / Übungen"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_GeoFigur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Aufgabe.ResumeLayout(False)
        Me.gb_Aufgabe.PerformLayout()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Ende.ResumeLayout(False)
        Me.gb_Ende.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
