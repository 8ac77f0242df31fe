Partial Class Rahmen
    Inherits System.Windows.Forms.Form

    Friend WithEvents LButton As System.Windows.Forms.Button
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents LgLangAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents PxKurzAlt As System.Windows.Forms.TextBox
    Friend WithEvents PxKurzNeu As System.Windows.Forms.TextBox
    Friend WithEvents LgKurzNeu As System.Windows.Forms.TextBox
    Friend WithEvents LgKurzAlt As System.Windows.Forms.TextBox
    Friend WithEvents OptionPixelÄndern As System.Windows.Forms.RadioButton
    Friend WithEvents OptionLängeÄndern As System.Windows.Forms.RadioButton
    Friend WithEvents PxLangNeu As System.Windows.Forms.TextBox
    Friend WithEvents LgLangNeu As System.Windows.Forms.TextBox
    Friend WithEvents DPI As System.Windows.Forms.NumericUpDown
    Friend WithEvents Glühlampe5 As System.Windows.Forms.PictureBox
    Friend WithEvents Auflösung As System.Windows.Forms.Label
    Friend WithEvents URL As System.Windows.Forms.Label
    Friend WithEvents Link As System.Windows.Forms.Label
    Friend WithEvents Pfeil As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents m_Lizenz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LFM As System.Windows.Forms.Label
    Friend WithEvents DeltaY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Glühlampe6 As System.Windows.Forms.PictureBox
    Friend WithEvents BildWählenExp_B As System.Windows.Forms.Button
    Friend WithEvents m_BildWählenExp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_AnzeigeProtokoll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_FensterRücksetzen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_FüllmusterVerwalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_SystemInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Anpassung_B As System.Windows.Forms.Button
    Friend WithEvents m_StileVerwalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Korrigieren_B As System.Windows.Forms.Button
    Friend WithEvents m_ParameterZurücksetzen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_StileZurücksetzen As System.Windows.Forms.ToolStripMenuItem
End Class
