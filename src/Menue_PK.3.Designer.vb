Partial Class Menue_PK
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    Friend WithEvents lb_Professor As System.Windows.Forms.Label
    Friend WithEvents tb_SNamen As System.Windows.Forms.TextBox
    Friend WithEvents lb_Spielerzahl As System.Windows.Forms.Label
    Friend WithEvents gb_Level As System.Windows.Forms.GroupBox
    Friend WithEvents nd_Level As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lb_Level As System.Windows.Forms.Label
    Friend WithEvents bn_Level As System.Windows.Forms.Button
    Friend WithEvents lb_Info2 As System.Windows.Forms.Label
    Friend WithEvents gb_Grundeinstellungen As System.Windows.Forms.GroupBox
    Friend WithEvents gb_Pi As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Pi_original As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Pi_3_14 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Pi_3 As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Abbruch_Einst As System.Windows.Forms.Button
    Friend WithEvents gb_Schwierigkeitsgrad As System.Windows.Forms.GroupBox
    Friend WithEvents rb_schwierig As System.Windows.Forms.RadioButton
    Friend WithEvents rb_leicht As System.Windows.Forms.RadioButton
    Friend WithEvents bn_Grundeinstellungen_OK As System.Windows.Forms.Button
    Friend WithEvents gb_Brettspiel As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Brettspiel_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Brettspiel_ja As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Sprache As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Sprache_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Sprache_ja As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Loesungsversuche As System.Windows.Forms.GroupBox
    Friend WithEvents rb_3_Versuche As System.Windows.Forms.RadioButton
    Friend WithEvents rb_1_Versuch As System.Windows.Forms.RadioButton
    Friend WithEvents gb_Aufgabenreihenfolge As System.Windows.Forms.GroupBox
    Friend WithEvents rb_zufall_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_zufall_ja As System.Windows.Forms.RadioButton
    Friend WithEvents nd_Aufgabenzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb_Aufgabenzahl As System.Windows.Forms.Label
    Friend WithEvents GrundeinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lb_Wer_spielt As System.Windows.Forms.Label
    Friend WithEvents pb_Spieler_3 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Spieler_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Spieler_1 As System.Windows.Forms.PictureBox
    Friend WithEvents lb_Spieler_3 As System.Windows.Forms.Label
    Friend WithEvents lb_Spieler_2 As System.Windows.Forms.Label
    Friend WithEvents lb_Spieler_1 As System.Windows.Forms.Label
    Friend WithEvents gb_Start As System.Windows.Forms.GroupBox
    Friend WithEvents bn_LSP_Start As System.Windows.Forms.Button
    Friend WithEvents rb_Start_nein As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Start_ja As System.Windows.Forms.RadioButton
    Friend WithEvents Grundeinstellungen_1_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LernspielStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Spieler_Bild As System.Windows.Forms.GroupBox
    Friend WithEvents pb_direkt As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bn_Spielerzahl_Bild As System.Windows.Forms.Button
    Friend WithEvents lb_w_6 As System.Windows.Forms.Label
    Friend WithEvents lb_w_5 As System.Windows.Forms.Label
    Friend WithEvents lb_w_4 As System.Windows.Forms.Label
    Friend WithEvents lb_w_3 As System.Windows.Forms.Label
    Friend WithEvents lb_w_2 As System.Windows.Forms.Label
    Friend WithEvents lb_w_1 As System.Windows.Forms.Label
    Friend WithEvents lb_m_6 As System.Windows.Forms.Label
    Friend WithEvents lb_m_5 As System.Windows.Forms.Label
    Friend WithEvents lb_m_4 As System.Windows.Forms.Label
    Friend WithEvents lb_m_3 As System.Windows.Forms.Label
    Friend WithEvents lb_m_2 As System.Windows.Forms.Label
    Friend WithEvents lb_m_1 As System.Windows.Forms.Label
    Friend WithEvents pb_w_6 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_5 As System.Windows.Forms.PictureBox
    Friend WithEvents pb_w_4 As System.Windows.Forms.PictureBox
#End Region


End Class
