<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hilfe_Prisma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hilfe_Prisma))
        Me.bn_zurueck = New System.Windows.Forms.Button
        Me.pb_hilfe = New System.Windows.Forms.PictureBox
        Me.bn_H_Weiter = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.bn_H_Weiter1 = New System.Windows.Forms.Button
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.bn_H_Weiter0 = New System.Windows.Forms.Button
        Me.lb_Hilfe = New System.Windows.Forms.Label
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bn_zurueck
        '
        Me.bn_zurueck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_zurueck.Enabled = False
        Me.bn_zurueck.Location = New System.Drawing.Point(592, 500)
        Me.bn_zurueck.Name = "bn_zurueck"
        Me.bn_zurueck.Size = New System.Drawing.Size(183, 36)
        Me.bn_zurueck.TabIndex = 0
        Me.bn_zurueck.Text = "Zurück zur Aufgabe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bn_zurueck.UseVisualStyleBackColor = False
        '
        'pb_hilfe
        '
        Me.pb_hilfe.BackColor = System.Drawing.Color.Transparent
        Me.pb_hilfe.Location = New System.Drawing.Point(45, 49)
        Me.pb_hilfe.Name = "pb_hilfe"
        Me.pb_hilfe.Size = New System.Drawing.Size(694, 441)
        Me.pb_hilfe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_hilfe.TabIndex = 1
        Me.pb_hilfe.TabStop = False
        Me.pb_hilfe.Visible = False
        '
        'bn_H_Weiter
        '
        Me.bn_H_Weiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_Weiter.Location = New System.Drawing.Point(248, 500)
        Me.bn_H_Weiter.Name = "bn_H_Weiter"
        Me.bn_H_Weiter.Size = New System.Drawing.Size(335, 36)
        Me.bn_H_Weiter.TabIndex = 6
        Me.bn_H_Weiter.Text = "Netz des Dreiecksprismas"
        Me.bn_H_Weiter.UseVisualStyleBackColor = False
        Me.bn_H_Weiter.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 700
        '
        'bn_H_Weiter1
        '
        Me.bn_H_Weiter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_Weiter1.Location = New System.Drawing.Point(248, 500)
        Me.bn_H_Weiter1.Name = "bn_H_Weiter1"
        Me.bn_H_Weiter1.Size = New System.Drawing.Size(335, 36)
        Me.bn_H_Weiter1.TabIndex = 7
        Me.bn_H_Weiter1.Text = "Weiter"
        Me.bn_H_Weiter1.UseVisualStyleBackColor = False
        Me.bn_H_Weiter1.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 800
        '
        'Timer4
        '
        Me.Timer4.Interval = 800
        '
        'bn_H_Weiter0
        '
        Me.bn_H_Weiter0.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bn_H_Weiter0.Location = New System.Drawing.Point(248, 500)
        Me.bn_H_Weiter0.Name = "bn_H_Weiter0"
        Me.bn_H_Weiter0.Size = New System.Drawing.Size(335, 36)
        Me.bn_H_Weiter0.TabIndex = 8
        Me.bn_H_Weiter0.Text = "Weiter"
        Me.bn_H_Weiter0.UseVisualStyleBackColor = False
        Me.bn_H_Weiter0.Visible = False
        '
        'lb_Hilfe
        '
        Me.lb_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lb_Hilfe.Location = New System.Drawing.Point(21, 502)
        Me.lb_Hilfe.Name = "lb_Hilfe"
        Me.lb_Hilfe.Size = New System.Drawing.Size(230, 33)
        Me.lb_Hilfe.TabIndex = 14
        Me.lb_Hilfe.Text = "Hilfe anzeigen zum Thema:"
        Me.lb_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Hilfe_Prisma
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.Controls.Add(Me.bn_H_Weiter0)
        Me.Controls.Add(Me.bn_H_Weiter1)
        Me.Controls.Add(Me.bn_H_Weiter)
        Me.Controls.Add(Me.bn_zurueck)
        Me.Controls.Add(Me.pb_hilfe)
        Me.Controls.Add(Me.lb_Hilfe)
        Me.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Hilfe_Prisma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hilfe"
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bn_zurueck As System.Windows.Forms.Button
    Friend WithEvents pb_hilfe As System.Windows.Forms.PictureBox
    Friend WithEvents bn_H_Weiter As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents bn_H_Weiter1 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents bn_H_Weiter0 As System.Windows.Forms.Button
    Friend WithEvents lb_Hilfe As System.Windows.Forms.Label
End Class
