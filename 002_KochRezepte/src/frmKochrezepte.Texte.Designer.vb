Partial Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEinkaufszettel As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txTextZutaten As TXTextControl.TextControl
    Friend WithEvents grpBoxZubereitung As System.Windows.Forms.GroupBox
    Friend WithEvents txTextZubereitung As TXTextControl.TextControl
    Friend WithEvents txtLandRegion As System.Windows.Forms.TextBox
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents _contextMenu_Text As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _mnuItem_contextMenu_Text_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuItem_contextMenu_Text_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mnuItem_contextMenu_Text_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents tlbZellenVerbinden As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbReiheUnten As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbRedo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbCut As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbTabelleEinfuegen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbForColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbAufz As System.Windows.Forms.ToolStripButton
    Friend WithEvents GesamtenTextLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswahlLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents tlbSchriftFarbe As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelFoto As System.Windows.Forms.Panel
    Friend WithEvents txtPreiskategorie As System.Windows.Forms.TextBox
    Friend WithEvents txtPortionen As System.Windows.Forms.TextBox
End Class
