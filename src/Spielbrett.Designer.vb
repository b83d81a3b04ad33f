<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Spielbrett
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
        Me.pb_Brett = New System.Windows.Forms.PictureBox()
        Me.pb_Figur_1 = New System.Windows.Forms.PictureBox()
        Me.pb_Figur_2 = New System.Windows.Forms.PictureBox()
        Me.pb_Figur_3 = New System.Windows.Forms.PictureBox()
        Me.pb_Anzeige_Sp = New System.Windows.Forms.PictureBox()
        Me.lb_Wuerfel = New System.Windows.Forms.Label()
        Me.lb_Spielstand = New System.Windows.Forms.Label()
        Me.lb_Anzeige = New System.Windows.Forms.Label()
        Me.bn_Aufgabe = New System.Windows.Forms.Button()
        Me.bn_Wuerfeln = New System.Windows.Forms.Button()
        Me.bn_Auswertung = New System.Windows.Forms.Button()
        Me.bn_Programmhilfe = New System.Windows.Forms.Button()
        Me.bn_Ende = New System.Windows.Forms.Button()
        CType(Me.pb_Brett, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Figur_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Figur_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Figur_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_Brett
        '
        Me.pb_Brett.BackColor = System.Drawing.Color.White
        Me.pb_Brett.Controls.Add(Me.pb_Figur_1)
        Me.pb_Brett.Controls.Add(Me.pb_Figur_2)
        Me.pb_Brett.Controls.Add(Me.pb_Figur_3)
        Me.pb_Brett.Location = New System.Drawing.Point(12, 43)
        Me.pb_Brett.Name = "pb_Brett"
        Me.pb_Brett.Size = New System.Drawing.Size(481, 481)
        Me.pb_Brett.TabIndex = 0
        Me.pb_Brett.TabStop = False
        '
        'pb_Figur_1
        '
        Me.pb_Figur_1.BackColor = System.Drawing.Color.Transparent
        Me.pb_Figur_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb_Figur_1.Location = New System.Drawing.Point(2, 24)
        Me.pb_Figur_1.Name = "pb_Figur_1"
        Me.pb_Figur_1.Size = New System.Drawing.Size(34, 34)
        Me.pb_Figur_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Figur_1.TabIndex = 0
        Me.pb_Figur_1.TabStop = False
        '
        'pb_Figur_2
        '
        Me.pb_Figur_2.BackColor = System.Drawing.Color.Transparent
        Me.pb_Figur_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb_Figur_2.Location = New System.Drawing.Point(44, 24)
        Me.pb_Figur_2.Name = "pb_Figur_2"
        Me.pb_Figur_2.Size = New System.Drawing.Size(34, 34)
        Me.pb_Figur_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Figur_2.TabIndex = 1
        Me.pb_Figur_2.TabStop = False
        '
        'pb_Figur_3
        '
        Me.pb_Figur_3.BackColor = System.Drawing.Color.Transparent
        Me.pb_Figur_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb_Figur_3.Location = New System.Drawing.Point(23, 44)
        Me.pb_Figur_3.Name = "pb_Figur_3"
        Me.pb_Figur_3.Size = New System.Drawing.Size(34, 34)
        Me.pb_Figur_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Figur_3.TabIndex = 2
        Me.pb_Figur_3.TabStop = False
        '
        'pb_Anzeige_Sp
        '
        Me.pb_Anzeige_Sp.Location = New System.Drawing.Point(512, 43)
        Me.pb_Anzeige_Sp.Name = "pb_Anzeige_Sp"
        Me.pb_Anzeige_Sp.Size = New System.Drawing.Size(110, 110)
        Me.pb_Anzeige_Sp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Anzeige_Sp.TabIndex = 1
        Me.pb_Anzeige_Sp.TabStop = False
        '
        'lb_Wuerfel
        '
        Me.lb_Wuerfel.BackColor = System.Drawing.Color.White
        Me.lb_Wuerfel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_Wuerfel.Font = New System.Drawing.Font("Comic Sans MS", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Wuerfel.Location = New System.Drawing.Point(660, 58)
        Me.lb_Wuerfel.Name = "lb_Wuerfel"
        Me.lb_Wuerfel.Size = New System.Drawing.Size(80, 80)
        Me.lb_Wuerfel.TabIndex = 2
        Me.lb_Wuerfel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb_Spielstand
        '
        Me.lb_Spielstand.BackColor = System.Drawing.Color.Transparent
        Me.lb_Spielstand.Font = New System.Drawing.Font("Comic Sans MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Spielstand.Location = New System.Drawing.Point(509, 170)
        Me.lb_Spielstand.Name = "lb_Spielstand"
        Me.lb_Spielstand.Size = New System.Drawing.Size(265, 80)
        Me.lb_Spielstand.TabIndex = 3
        '
        'lb_Anzeige
        '
        Me.lb_Anzeige.BackColor = System.Drawing.Color.Transparent
        Me.lb_Anzeige.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Anzeige.ForeColor = System.Drawing.Color.DarkBlue
        Me.lb_Anzeige.Location = New System.Drawing.Point(509, 260)
        Me.lb_Anzeige.Name = "lb_Anzeige"
        Me.lb_Anzeige.Size = New System.Drawing.Size(265, 110)
        Me.lb_Anzeige.TabIndex = 4
        '
        'bn_Aufgabe
        '
        Me.bn_Aufgabe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Aufgabe.Location = New System.Drawing.Point(512, 380)
        Me.bn_Aufgabe.Name = "bn_Aufgabe"
        Me.bn_Aufgabe.Size = New System.Drawing.Size(120, 40)
        Me.bn_Aufgabe.TabIndex = 5
        Me.bn_Aufgabe.Text = "Aufgabe"
        Me.bn_Aufgabe.UseVisualStyleBackColor = True
        '
        'bn_Wuerfeln
        '
        Me.bn_Wuerfeln.Enabled = False
        Me.bn_Wuerfeln.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Wuerfeln.Location = New System.Drawing.Point(650, 380)
        Me.bn_Wuerfeln.Name = "bn_Wuerfeln"
        Me.bn_Wuerfeln.Size = New System.Drawing.Size(120, 40)
        Me.bn_Wuerfeln.TabIndex = 6
        Me.bn_Wuerfeln.Text = "Würfeln"
        Me.bn_Wuerfeln.UseVisualStyleBackColor = True
        '
        'bn_Auswertung
        '
        Me.bn_Auswertung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Auswertung.Location = New System.Drawing.Point(580, 432)
        Me.bn_Auswertung.Name = "bn_Auswertung"
        Me.bn_Auswertung.Size = New System.Drawing.Size(120, 40)
        Me.bn_Auswertung.TabIndex = 7
        Me.bn_Auswertung.Text = "Auswertung"
        Me.bn_Auswertung.UseVisualStyleBackColor = True
        Me.bn_Auswertung.Visible = False
        '
        'bn_Programmhilfe
        '
        Me.bn_Programmhilfe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Programmhilfe.Location = New System.Drawing.Point(512, 490)
        Me.bn_Programmhilfe.Name = "bn_Programmhilfe"
        Me.bn_Programmhilfe.Size = New System.Drawing.Size(120, 34)
        Me.bn_Programmhilfe.TabIndex = 8
        Me.bn_Programmhilfe.Text = "Hilfe"
        Me.bn_Programmhilfe.UseVisualStyleBackColor = True
        '
        'bn_Ende
        '
        Me.bn_Ende.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn_Ende.Location = New System.Drawing.Point(650, 490)
        Me.bn_Ende.Name = "bn_Ende"
        Me.bn_Ende.Size = New System.Drawing.Size(120, 34)
        Me.bn_Ende.TabIndex = 9
        Me.bn_Ende.Text = "Beenden"
        Me.bn_Ende.UseVisualStyleBackColor = True
        '
        'Spielbrett
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.bn_Ende)
        Me.Controls.Add(Me.bn_Programmhilfe)
        Me.Controls.Add(Me.bn_Auswertung)
        Me.Controls.Add(Me.bn_Wuerfeln)
        Me.Controls.Add(Me.bn_Aufgabe)
        Me.Controls.Add(Me.lb_Anzeige)
        Me.Controls.Add(Me.lb_Spielstand)
        Me.Controls.Add(Me.lb_Wuerfel)
        Me.Controls.Add(Me.pb_Anzeige_Sp)
        Me.Controls.Add(Me.pb_Brett)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Spielbrett"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Würfelspiel"
        CType(Me.pb_Brett, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Figur_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Figur_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Figur_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_Anzeige_Sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pb_Brett As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Figur_1 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Figur_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Figur_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Anzeige_Sp As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Wuerfel As System.Windows.Forms.Label
    Friend WithEvents lb_Spielstand As System.Windows.Forms.Label
    Friend WithEvents lb_Anzeige As System.Windows.Forms.Label
    Friend WithEvents bn_Aufgabe As System.Windows.Forms.Button
    Friend WithEvents bn_Wuerfeln As System.Windows.Forms.Button
    Friend WithEvents bn_Auswertung As System.Windows.Forms.Button
    Friend WithEvents bn_Programmhilfe As System.Windows.Forms.Button
    Friend WithEvents bn_Ende As System.Windows.Forms.Button
End Class
