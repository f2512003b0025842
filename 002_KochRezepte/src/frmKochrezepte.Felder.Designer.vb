Partial Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtEiweiss As System.Windows.Forms.TextBox
    Friend WithEvents lblPreis As System.Windows.Forms.TextBox
    Friend WithEvents lblSchwierigkeit As System.Windows.Forms.TextBox
    Friend WithEvents lblEiweiss As System.Windows.Forms.TextBox
    Friend WithEvents lblLandRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mnuZutaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHintgrundZutaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontZutaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTableEinstellen As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuRezeptPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReiheOben As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbHoleFoto As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepFontZutaten As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtSchwierigkeit As System.Windows.Forms.ComboBox
    Friend WithEvents txtFrei4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFrei3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFrei2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFrei1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrei4 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrei3 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrei2 As System.Windows.Forms.TextBox
    Friend WithEvents lblFrei1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Public WithEvents picZutatenToEinkaufszettel As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnAlle As System.Windows.Forms.Button

    Friend WithEvents mnuZutatenToTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZubereitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHintergrungZubereitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFontZubereitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZubereitungToTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbZubereitung As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbZutaten As System.Windows.Forms.ToolStripButton
End Class
