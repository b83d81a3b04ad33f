<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rechenblatt_Einheiten
    Inherits System.Windows.Forms.Form

    'Für das Formular überschreibt Dispose den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rechenblatt_Einheiten))
        Me.pb_Auswertung = New System.Windows.Forms.PictureBox()
        Me.lb_Zeitanzeige = New System.Windows.Forms.Label()
        Me.lb_Prof3 = New System.Windows.Forms.Label()
        Me.lb_Prof2 = New System.Windows.Forms.Label()
        Me.lb_Prof1 = New System.Windows.Forms.Label()
        Me.lb_Aufforderung = New System.Windows.Forms.Label()
        Me.lb_Geloeste_Aufgaben = New System.Windows.Forms.Label()
        Me.tb_Eingabe = New System.Windows.Forms.TextBox()
        Me.lb_Aufgabe = New System.Windows.Forms.Label()
        Me.Noch_im_Rennen = New System.Windows.Forms.Label()
        Me.lb_Eingabe = New System.Windows.Forms.Label()
        Me.bn_Loesung = New System.Windows.Forms.Button()
        Me.bn_Auswertung = New System.Windows.Forms.Button()
        Me.bn_Naechster_Spieler = New System.Windows.Forms.Button()
        Me.bn_Naechste_A = New System.Windows.Forms.Button()
        Me.pb_Aufforderung = New System.Windows.Forms.PictureBox()
        Me.pb_Pfeil = New System.Windows.Forms.PictureBox()
        Me.pb_MassFigur = New System.Windows.Forms.PictureBox()
        Me.lb_Loesung = New System.Windows.Forms.Label()
        Me.lb_Benennung_A = New System.Windows.Forms.Label()
        Me.bn_Hilfe = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb_Aufgabe = New System.Windows.Forms.GroupBox()
        Me.pb_Hinweis = New System.Windows.Forms.PictureBox()
        Me.pb_Anzeige_Sp = New System.Windows.Forms.PictureBox()
        Me.bn_Programmhilfe = New System.Windows.Forms.Button()
        Me.gb_Ende = New System.Windows.Forms.GroupBox()
        Me.bn_Schluss = New System.Windows.Forms.Button()
        Me.rb_nein = New System.Windows.Forms.RadioButton()
        Me.rb_ja = New System.Windows.Forms.RadioButton()
        Me.bn_Ende = New System.Windows.Forms.Button()
        Me.lb_Punkte = New System.Windows.Forms.Label()
        Me.bn_Sprache = New System.Windows.Forms.Button()
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Pfeil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_MassFigur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Aufgabe.SuspendLayout()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Ende.SuspendLayout()
        Me.SuspendLayout()
        '
        'pb_Auswertung
        '
        Me.pb_Auswertung.Image = CType(resources.GetObject("pb_Auswertung.Image"), System.Drawing.Image)
        Me.pb_Auswertung.Location = New System.Drawing.Point(129, 264)
        Me.pb_Auswertung.Name = "pb_Auswertung"
        Me.pb_Auswertung.Size = New System.Drawing.Size(480, 211)
        Me.pb_Auswertung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Auswertung.TabIndex = 54
        Me.pb_Auswertung.TabStop = False
        Me.pb_Auswertung.Visible = False
        '
        'lb_Zeitanzeige
        '
        Me.lb_Zeitanzeige.AutoSize = True
        Me.lb_Zeitanzeige.BackColor = System.Drawing.Color.Transparent
        Me.lb_Zeitanzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Zeitanzeige.Location = New System.Drawing.Point(53, 16)
        Me.lb_Zeitanzeige.Name = "lb_Zeitanzeige"
        Me.lb_Zeitanzeige.Size = New System.Drawing.Size(36, 20)
        Me.lb_Zeitanzeige.TabIndex = 52
        Me.lb_Zeitanzeige.Text = "Zeit"
        '
        'lb_Prof3
        '
        Me.lb_Prof3.BackColor = System.Drawing.Color.Transparent
        Me.lb_Prof3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb_Prof3.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Prof3.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Prof3.Location = New System.Drawing.Point(518, 91)
        Me.lb_Prof3.Name = "lb_Prof3"
        Me.lb_Prof3.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof3.TabIndex = 49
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
        Me.lb_Prof2.Location = New System.Drawing.Point(284, 91)
        Me.lb_Prof2.Name = "lb_Prof2"
        Me.lb_Prof2.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof2.TabIndex = 48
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
        Me.lb_Prof1.Location = New System.Drawing.Point(52, 91)
        Me.lb_Prof1.Name = "lb_Prof1"
        Me.lb_Prof1.Size = New System.Drawing.Size(210, 28)
        Me.lb_Prof1.TabIndex = 47
        Me.lb_Prof1.Text = "Prof 1"
        Me.lb_Prof1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb_Aufforderung
        '
        Me.lb_Aufforderung.BackColor = System.Drawing.Color.White
        Me.lb_Aufforderung.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Aufforderung.ForeColor = System.Drawing.Color.Black
        Me.lb_Aufforderung.Location = New System.Drawing.Point(96, 153)
        Me.lb_Aufforderung.Name = "lb_Aufforderung"
        Me.lb_Aufforderung.Size = New System.Drawing.Size(525, 73)
        Me.lb_Aufforderung.TabIndex = 38
        Me.lb_Aufforderung.Text = "Aufforderung"
        Me.lb_Aufforderung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Geloeste_Aufgaben
        '
        Me.lb_Geloeste_Aufgaben.BackColor = System.Drawing.Color.Transparent
        Me.lb_Geloeste_Aufgaben.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Geloeste_Aufgaben.ForeColor = System.Drawing.Color.Yellow
        Me.lb_Geloeste_Aufgaben.Location = New System.Drawing.Point(388, 423)
        Me.lb_Geloeste_Aufgaben.Name = "lb_Geloeste_Aufgaben"
        Me.lb_Geloeste_Aufgaben.Size = New System.Drawing.Size(233, 60)
        Me.lb_Geloeste_Aufgaben.TabIndex = 40
        Me.lb_Geloeste_Aufgaben.Text = "Gelöste Aufgaben: 1 von 10"
        Me.lb_Geloeste_Aufgaben.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb_Eingabe
        '
        Me.tb_Eingabe.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tb_Eingabe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb_Eingabe.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_Eingabe.ForeColor = System.Drawing.Color.Black
        Me.tb_Eingabe.HideSelection = False
        Me.tb_Eingabe.Location = New System.Drawing.Point(15, 117)
        Me.tb_Eingabe.MaxLength = 14
        Me.tb_Eingabe.Name = "tb_Eingabe"
        Me.tb_Eingabe.Size = New System.Drawing.Size(240, 34)
        Me.tb_Eingabe.TabIndex = 35
        Me.tb_Eingabe.Text = "5671,23"
        Me.tb_Eingabe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tb_Eingabe.Visible = False
        '
        'lb_Aufgabe
        '
        Me.lb_Aufgabe.BackColor = System.Drawing.Color.Transparent
        Me.lb_Aufgabe.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Aufgabe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lb_Aufgabe.Location = New System.Drawing.Point(16, 14)
        Me.lb_Aufgabe.Name = "lb_Aufgabe"
        Me.lb_Aufgabe.Size = New System.Drawing.Size(240, 50)
        Me.lb_Aufgabe.TabIndex = 32
        Me.lb_Aufgabe.Text = "56,7123"
        Me.lb_Aufgabe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Noch_im_Rennen
        '
        Me.Noch_im_Rennen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Noch_im_Rennen.BackColor = System.Drawing.Color.Transparent
        Me.Noch_im_Rennen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Noch_im_Rennen.Font = New System.Drawing.Font("Comic Sans MS", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Noch_im_Rennen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Noch_im_Rennen.Location = New System.Drawing.Point(36, 54)
        Me.Noch_im_Rennen.Name = "Noch_im_Rennen"
        Me.Noch_im_Rennen.Size = New System.Drawing.Size(222, 28)
        Me.Noch_im_Rennen.TabIndex = 41
        Me.Noch_im_Rennen.Text = "Noch im Rennen:"
        Me.Noch_im_Rennen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Eingabe
        '
        Me.lb_Eingabe.AutoSize = True
        Me.lb_Eingabe.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Eingabe.Location = New System.Drawing.Point(17, 508)
        Me.lb_Eingabe.Name = "lb_Eingabe"
        Me.lb_Eingabe.Size = New System.Drawing.Size(169, 19)
        Me.lb_Eingabe.TabIndex = 34
        Me.lb_Eingabe.Text = "Bitte Ergebnis eingeben!"
        '
        'bn_Loesung
        '
        Me.bn_Loesung.AutoSize = True
        Me.bn_Loesung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Loesung.Location = New System.Drawing.Point(358, 503)
        Me.bn_Loesung.Name = "bn_Loesung"
        Me.bn_Loesung.Size = New System.Drawing.Size(47, 34)
        Me.bn_Loesung.TabIndex = 33
        Me.bn_Loesung.Text = "OK"
        Me.bn_Loesung.UseVisualStyleBackColor = True
        '
        'bn_Auswertung
        '
        Me.bn_Auswertung.AutoSize = True
        Me.bn_Auswertung.BackColor = System.Drawing.Color.Yellow
        Me.bn_Auswertung.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Auswertung.Location = New System.Drawing.Point(512, 503)
        Me.bn_Auswertung.Name = "bn_Auswertung"
        Me.bn_Auswertung.Size = New System.Drawing.Size(171, 34)
        Me.bn_Auswertung.TabIndex = 53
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
        Me.bn_Naechster_Spieler.Location = New System.Drawing.Point(554, 503)
        Me.bn_Naechster_Spieler.Name = "bn_Naechster_Spieler"
        Me.bn_Naechster_Spieler.Size = New System.Drawing.Size(95, 34)
        Me.bn_Naechster_Spieler.TabIndex = 42
        Me.bn_Naechster_Spieler.Text = "Weiter"
        Me.bn_Naechster_Spieler.UseVisualStyleBackColor = False
        Me.bn_Naechster_Spieler.Visible = False
        '
        'bn_Naechste_A
        '
        Me.bn_Naechste_A.AutoSize = True
        Me.bn_Naechste_A.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Naechste_A.Location = New System.Drawing.Point(511, 503)
        Me.bn_Naechste_A.Name = "bn_Naechste_A"
        Me.bn_Naechste_A.Size = New System.Drawing.Size(171, 34)
        Me.bn_Naechste_A.TabIndex = 39
        Me.bn_Naechste_A.Text = "Nächste Aufgabe"
        Me.bn_Naechste_A.UseVisualStyleBackColor = True
        Me.bn_Naechste_A.Visible = False
        '
        'pb_Aufforderung
        '
        Me.pb_Aufforderung.BackgroundImage = CType(resources.GetObject("pb_Aufforderung.BackgroundImage"), System.Drawing.Image)
        Me.pb_Aufforderung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Aufforderung.Location = New System.Drawing.Point(52, 131)
        Me.pb_Aufforderung.Name = "pb_Aufforderung"
        Me.pb_Aufforderung.Size = New System.Drawing.Size(629, 116)
        Me.pb_Aufforderung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Aufforderung.TabIndex = 44
        Me.pb_Aufforderung.TabStop = False
        '
        'pb_Pfeil
        '
        Me.pb_Pfeil.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Pfeil.Image = CType(resources.GetObject("pb_Pfeil.Image"), System.Drawing.Image)
        Me.pb_Pfeil.Location = New System.Drawing.Point(119, 69)
        Me.pb_Pfeil.Name = "pb_Pfeil"
        Me.pb_Pfeil.Size = New System.Drawing.Size(28, 39)
        Me.pb_Pfeil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Pfeil.TabIndex = 55
        Me.pb_Pfeil.TabStop = False
        '
        'pb_MassFigur
        '
        Me.pb_MassFigur.BackColor = System.Drawing.Color.Transparent
        Me.pb_MassFigur.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_MassFigur.Location = New System.Drawing.Point(49, 253)
        Me.pb_MassFigur.Name = "pb_MassFigur"
        Me.pb_MassFigur.Size = New System.Drawing.Size(282, 214)
        Me.pb_MassFigur.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_MassFigur.TabIndex = 56
        Me.pb_MassFigur.TabStop = False
        '
        'lb_Loesung
        '
        Me.lb_Loesung.AutoSize = True
        Me.lb_Loesung.BackColor = System.Drawing.Color.Transparent
        Me.lb_Loesung.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Loesung.ForeColor = System.Drawing.Color.White
        Me.lb_Loesung.Location = New System.Drawing.Point(258, 117)
        Me.lb_Loesung.Name = "lb_Loesung"
        Me.lb_Loesung.Size = New System.Drawing.Size(61, 33)
        Me.lb_Loesung.TabIndex = 57
        Me.lb_Loesung.Text = "cm²"
        Me.lb_Loesung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Benennung_A
        '
        Me.lb_Benennung_A.AutoSize = True
        Me.lb_Benennung_A.BackColor = System.Drawing.Color.Transparent
        Me.lb_Benennung_A.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Benennung_A.ForeColor = System.Drawing.Color.White
        Me.lb_Benennung_A.Location = New System.Drawing.Point(255, 18)
        Me.lb_Benennung_A.Name = "lb_Benennung_A"
        Me.lb_Benennung_A.Size = New System.Drawing.Size(63, 33)
        Me.lb_Benennung_A.TabIndex = 58
        Me.lb_Benennung_A.Text = "dm²"
        Me.lb_Benennung_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bn_Hilfe
        '
        Me.bn_Hilfe.Font = New System.Drawing.Font("Comic Sans MS", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Hilfe.Location = New System.Drawing.Point(592, 503)
        Me.bn_Hilfe.Name = "bn_Hilfe"
        Me.bn_Hilfe.Size = New System.Drawing.Size(73, 34)
        Me.bn_Hilfe.TabIndex = 79
        Me.bn_Hilfe.Text = "Hilfe"
        Me.bn_Hilfe.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'gb_Aufgabe
        '
        Me.gb_Aufgabe.BackColor = System.Drawing.Color.Transparent
        Me.gb_Aufgabe.Controls.Add(Me.pb_Pfeil)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Benennung_A)
        Me.gb_Aufgabe.Controls.Add(Me.tb_Eingabe)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Loesung)
        Me.gb_Aufgabe.Controls.Add(Me.lb_Aufgabe)
        Me.gb_Aufgabe.Location = New System.Drawing.Point(332, 249)
        Me.gb_Aufgabe.Name = "gb_Aufgabe"
        Me.gb_Aufgabe.Size = New System.Drawing.Size(344, 172)
        Me.gb_Aufgabe.TabIndex = 80
        Me.gb_Aufgabe.TabStop = False
        '
        'pb_Hinweis
        '
        Me.pb_Hinweis.BackgroundImage = CType(resources.GetObject("pb_Hinweis.BackgroundImage"), System.Drawing.Image)
        Me.pb_Hinweis.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pb_Hinweis.Location = New System.Drawing.Point(677, 138)
        Me.pb_Hinweis.Name = "pb_Hinweis"
        Me.pb_Hinweis.Size = New System.Drawing.Size(113, 428)
        Me.pb_Hinweis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Hinweis.TabIndex = 45
        Me.pb_Hinweis.TabStop = False
        '
        'pb_Anzeige_Sp
        '
        Me.pb_Anzeige_Sp.Image = CType(resources.GetObject("pb_Anzeige_Sp.Image"), System.Drawing.Image)
        Me.pb_Anzeige_Sp.Location = New System.Drawing.Point(740, 0)
        Me.pb_Anzeige_Sp.Name = "pb_Anzeige_Sp"
        Me.pb_Anzeige_Sp.Size = New System.Drawing.Size(50, 50)
        Me.pb_Anzeige_Sp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_Anzeige_Sp.TabIndex = 89
        Me.pb_Anzeige_Sp.TabStop = False
        '
        'bn_Programmhilfe
        '
        Me.bn_Programmhilfe.AutoSize = True
        Me.bn_Programmhilfe.BackColor = System.Drawing.Color.Gold
        Me.bn_Programmhilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Programmhilfe.Location = New System.Drawing.Point(367, 51)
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
        Me.gb_Ende.Location = New System.Drawing.Point(409, 385)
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
        Me.bn_Ende.Location = New System.Drawing.Point(411, 503)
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
        Me.lb_Punkte.Location = New System.Drawing.Point(614, 16)
        Me.lb_Punkte.Name = "lb_Punkte"
        Me.lb_Punkte.Size = New System.Drawing.Size(97, 26)
        Me.lb_Punkte.TabIndex = 177
        Me.lb_Punkte.Text = "10 Punkte"
        '
        'bn_Sprache
        '
        Me.bn_Sprache.Location = New System.Drawing.Point(341, 14)
        Me.bn_Sprache.Name = "bn_Sprache"
        Me.bn_Sprache.Size = New System.Drawing.Size(104, 28)
        Me.bn_Sprache.TabIndex = 186
        Me.bn_Sprache.Text = "Sprache aus"
        Me.bn_Sprache.UseVisualStyleBackColor = True
        '
        'Rechenblatt_Einheiten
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
        Me.Controls.Add(Me.pb_MassFigur)
        Me.Controls.Add(Me.lb_Zeitanzeige)
        Me.Controls.Add(Me.lb_Prof3)
        Me.Controls.Add(Me.lb_Prof2)
        Me.Controls.Add(Me.lb_Prof1)
        Me.Controls.Add(Me.lb_Aufforderung)
        Me.Controls.Add(Me.lb_Geloeste_Aufgaben)
        Me.Controls.Add(Me.Noch_im_Rennen)
        Me.Controls.Add(Me.lb_Eingabe)
        Me.Controls.Add(Me.bn_Loesung)
        Me.Controls.Add(Me.bn_Auswertung)
        Me.Controls.Add(Me.bn_Naechster_Spieler)
        Me.Controls.Add(Me.bn_Naechste_A)
        Me.Controls.Add(Me.pb_Aufforderung)
        Me.Controls.Add(Me.bn_Hilfe)
        Me.Controls.Add(Me.pb_Hinweis)
        Me.Controls.Add(Me.pb_Auswertung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Rechenblatt_Einheiten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geometrie/Grundlagen: Umrechnung von Einheiten / Übungen"
        CType(Me.pb_Auswertung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Aufforderung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Pfeil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_MassFigur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Aufgabe.ResumeLayout(False)
        Me.gb_Aufgabe.PerformLayout()
        CType(Me.pb_Hinweis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Ende.ResumeLayout(False)
        Me.gb_Ende.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb_Auswertung As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Zeitanzeige As System.Windows.Forms.Label
    Friend WithEvents lb_Prof3 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof2 As System.Windows.Forms.Label
    Friend WithEvents lb_Prof1 As System.Windows.Forms.Label
    Friend WithEvents lb_Aufforderung As System.Windows.Forms.Label
    Friend WithEvents lb_Geloeste_Aufgaben As System.Windows.Forms.Label
    Friend WithEvents tb_Eingabe As System.Windows.Forms.TextBox
    Friend WithEvents lb_Aufgabe As System.Windows.Forms.Label
    Friend WithEvents Noch_im_Rennen As System.Windows.Forms.Label
    Friend WithEvents lb_Eingabe As System.Windows.Forms.Label
    Friend WithEvents bn_Loesung As System.Windows.Forms.Button
    Friend WithEvents bn_Auswertung As System.Windows.Forms.Button
    Friend WithEvents bn_Naechster_Spieler As System.Windows.Forms.Button
    Friend WithEvents bn_Naechste_A As System.Windows.Forms.Button
    Friend WithEvents pb_Aufforderung As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Pfeil As System.Windows.Forms.PictureBox
    Friend WithEvents pb_MassFigur As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Loesung As System.Windows.Forms.Label
    Friend WithEvents lb_Benennung_A As System.Windows.Forms.Label
    Friend WithEvents bn_Hilfe As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gb_Aufgabe As System.Windows.Forms.GroupBox
    Friend WithEvents pb_Hinweis As System.Windows.Forms.PictureBox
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
