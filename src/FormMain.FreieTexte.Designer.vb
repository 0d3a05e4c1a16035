Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxFreierText3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFreierText2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFreierText1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFontKlein As System.Windows.Forms.Button
    Friend WithEvents ButtonFontGroß As System.Windows.Forms.Button
    Friend WithEvents ButtonFontFrei3 As System.Windows.Forms.Button
    Friend WithEvents ButtonFontFrei2 As System.Windows.Forms.Button
    Friend WithEvents ButtonFontFrei1 As System.Windows.Forms.Button
    Friend WithEvents BestellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreischaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelSchieber As System.Windows.Forms.Panel
End Class
