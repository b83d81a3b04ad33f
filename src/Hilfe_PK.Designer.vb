<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hilfe_PK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hilfe_PK))
        Me.bn_zurueck = New System.Windows.Forms.Button
        Me.pb_hilfe = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bn_H_Weiter3 = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.bn_H_Weiter4 = New System.Windows.Forms.Button
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.bn_H_weiter1 = New System.Windows.Forms.Button
        Me.bn_H_weiter2 = New System.Windows.Forms.Button
        Me.bn_H_weiter5 = New System.Windows.Forms.Button
        Me.bn_H_weiter6 = New System.Windows.Forms.Button
        Me.bn_H_weiter0 = New System.Windows.Forms.Button
        Me.lb_Hilfe = New System.Windows.Forms.Label
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bn_zurueck
        '
        Me.bn_zurueck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_zurueck.Enabled = False
        Me.bn_zurueck.Location = New System.Drawing.Point(551, 500)
        Me.bn_zurueck.Name = "bn_zurueck"
        Me.bn_zurueck.Size = New System.Drawing.Size(221, 33)
        Me.bn_zurueck.TabIndex = 0
        Me.bn_zurueck.Text = "Zurück zur Aufgabe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bn_zurueck.UseVisualStyleBackColor = False
        '
        'pb_hilfe
        '
        Me.pb_hilfe.BackColor = System.Drawing.Color.Transparent
        Me.pb_hilfe.Location = New System.Drawing.Point(45, 46)
        Me.pb_hilfe.Name = "pb_hilfe"
        Me.pb_hilfe.Size = New System.Drawing.Size(694, 444)
        Me.pb_hilfe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_hilfe.TabIndex = 1
        Me.pb_hilfe.TabStop = False
        Me.pb_hilfe.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'bn_H_Weiter3
        '
        Me.bn_H_Weiter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_Weiter3.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_Weiter3.Name = "bn_H_Weiter3"
        Me.bn_H_Weiter3.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_Weiter3.TabIndex = 6
        Me.bn_H_Weiter3.Text = "Weiter"
        Me.bn_H_Weiter3.UseVisualStyleBackColor = False
        Me.bn_H_Weiter3.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 700
        '
        'bn_H_Weiter4
        '
        Me.bn_H_Weiter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_Weiter4.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_Weiter4.Name = "bn_H_Weiter4"
        Me.bn_H_Weiter4.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_Weiter4.TabIndex = 7
        Me.bn_H_Weiter4.Text = "Weiter"
        Me.bn_H_Weiter4.UseVisualStyleBackColor = False
        Me.bn_H_Weiter4.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 300
        '
        'bn_H_weiter1
        '
        Me.bn_H_weiter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_weiter1.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_weiter1.Name = "bn_H_weiter1"
        Me.bn_H_weiter1.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_weiter1.TabIndex = 8
        Me.bn_H_weiter1.Text = "Netz der Rechteckspyramide"
        Me.bn_H_weiter1.UseVisualStyleBackColor = False
        Me.bn_H_weiter1.Visible = False
        '
        'bn_H_weiter2
        '
        Me.bn_H_weiter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_weiter2.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_weiter2.Name = "bn_H_weiter2"
        Me.bn_H_weiter2.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_weiter2.TabIndex = 9
        Me.bn_H_weiter2.Text = "Weiter"
        Me.bn_H_weiter2.UseVisualStyleBackColor = False
        Me.bn_H_weiter2.Visible = False
        '
        'bn_H_weiter5
        '
        Me.bn_H_weiter5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_weiter5.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_weiter5.Name = "bn_H_weiter5"
        Me.bn_H_weiter5.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_weiter5.TabIndex = 10
        Me.bn_H_weiter5.Text = "Weiter"
        Me.bn_H_weiter5.UseVisualStyleBackColor = False
        Me.bn_H_weiter5.Visible = False
        '
        'bn_H_weiter6
        '
        Me.bn_H_weiter6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_weiter6.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_weiter6.Name = "bn_H_weiter6"
        Me.bn_H_weiter6.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_weiter6.TabIndex = 11
        Me.bn_H_weiter6.Text = "Weiter"
        Me.bn_H_weiter6.UseVisualStyleBackColor = False
        Me.bn_H_weiter6.Visible = False
        '
        'bn_H_weiter0
        '
        Me.bn_H_weiter0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_weiter0.Location = New System.Drawing.Point(245, 500)
        Me.bn_H_weiter0.Name = "bn_H_weiter0"
        Me.bn_H_weiter0.Size = New System.Drawing.Size(300, 33)
        Me.bn_H_weiter0.TabIndex = 12
        Me.bn_H_weiter0.Text = "Weiter"
        Me.bn_H_weiter0.UseVisualStyleBackColor = False
        Me.bn_H_weiter0.Visible = False
        '
        'lb_Hilfe
        '
        Me.lb_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lb_Hilfe.Location = New System.Drawing.Point(19, 500)
        Me.lb_Hilfe.Name = "lb_Hilfe"
        Me.lb_Hilfe.Size = New System.Drawing.Size(230, 33)
        Me.lb_Hilfe.TabIndex = 13
        Me.lb_Hilfe.Text = "Hilfe anzeigen zum Thema:"
        Me.lb_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Hilfe_PK
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.Controls.Add(Me.bn_H_weiter0)
        Me.Controls.Add(Me.bn_H_weiter6)
        Me.Controls.Add(Me.bn_H_weiter5)
        Me.Controls.Add(Me.bn_H_weiter2)
        Me.Controls.Add(Me.bn_H_weiter1)
        Me.Controls.Add(Me.bn_H_Weiter4)
        Me.Controls.Add(Me.bn_H_Weiter3)
        Me.Controls.Add(Me.bn_zurueck)
        Me.Controls.Add(Me.pb_hilfe)
        Me.Controls.Add(Me.lb_Hilfe)
        Me.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Hilfe_PK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hilfe"
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bn_zurueck As System.Windows.Forms.Button
    Friend WithEvents pb_hilfe As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bn_H_Weiter3 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents bn_H_Weiter4 As System.Windows.Forms.Button
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents bn_H_weiter1 As System.Windows.Forms.Button
    Friend WithEvents bn_H_weiter2 As System.Windows.Forms.Button
    Friend WithEvents bn_H_weiter5 As System.Windows.Forms.Button
    Friend WithEvents bn_H_weiter6 As System.Windows.Forms.Button
    Friend WithEvents bn_H_weiter0 As System.Windows.Forms.Button
    Friend WithEvents lb_Hilfe As System.Windows.Forms.Label
End Class
