<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hilfe_Einheiten
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hilfe_Einheiten))
        Me.bn_zurueck = New System.Windows.Forms.Button()
        Me.pb_hilfe = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bn_zurueck
        '
        Me.bn_zurueck.Location = New System.Drawing.Point(273, 502)
        Me.bn_zurueck.Name = "bn_zurueck"
        Me.bn_zurueck.Size = New System.Drawing.Size(221, 36)
        Me.bn_zurueck.TabIndex = 0
        Me.bn_zurueck.Text = "Zurück zur Aufgabe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bn_zurueck.UseVisualStyleBackColor = True
        '
        'pb_hilfe
        '
        Me.pb_hilfe.BackColor = System.Drawing.Color.Transparent
        Me.pb_hilfe.Location = New System.Drawing.Point(45, 45)
        Me.pb_hilfe.Name = "pb_hilfe"
        Me.pb_hilfe.Size = New System.Drawing.Size(695, 445)
        Me.pb_hilfe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_hilfe.TabIndex = 1
        Me.pb_hilfe.TabStop = False
        Me.pb_hilfe.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Hilfe_Einheiten
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(790, 566)
        Me.Controls.Add(Me.bn_zurueck)
        Me.Controls.Add(Me.pb_hilfe)
        Me.Font = New System.Drawing.Font("Comic Sans MS", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Hilfe_Einheiten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hilfe"
        CType(Me.pb_hilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bn_zurueck As System.Windows.Forms.Button
    Friend WithEvents pb_hilfe As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
