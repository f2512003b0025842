Partial Class frmTabelle
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code "

    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcel7 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAnsicht As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTabellen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTabShowAlle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepFotos As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFotosTab As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepAlleAnz As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFontGruppe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTabFontSize As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu8 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu9 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepSave As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuColWith As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuListen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSortDruck As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepAuswDrL As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAuswDruckListe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHilfe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHilfeListe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SepInfo As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents tlbMitFotos As System.Windows.Forms.ToolStripButton
    Public WithEvents tlbOhneFotos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _Toolbar1_Button12 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents btnAutosize As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button19 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _Toolbar1_Button21 As System.Windows.Forms.ToolStripButton
    Public WithEvents _Toolbar1_Button22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents grdTabelle As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cboFilter As ComboBox
    Friend WithEvents cboKategorie As ComboBox
    Friend WithEvents cboSortieren As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Public WithEvents picPlus As PictureBox
    Public WithEvents picMinus As PictureBox
    Public WithEvents imgPicTab As PictureBox
    Public WithEvents lblWithe As Label
    Public WithEvents lblCyan As Label
    Public WithEvents lblYellow As Label
    Public WithEvents lblLavender As Label
    Public WithEvents Picture1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents mnuSpalten As ToolStripMenuItem
#End Region
End Class
