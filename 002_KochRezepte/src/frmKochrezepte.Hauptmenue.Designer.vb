Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form
#Region " Vom Windows Form Designer generierter Code "

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through a Handles
    ''' clause. Removing the keyword makes every such clause a compile error. Assigning a different
    ''' control to the field moves those handlers to the new control.
    ''' </summary>
    Public WithEvents imgNext As System.Windows.Forms.PictureBox
    Public WithEvents imgFirst As System.Windows.Forms.PictureBox
    Public WithEvents imgPrev As System.Windows.Forms.PictureBox
    Public WithEvents imgNew As System.Windows.Forms.PictureBox
    Public WithEvents lblWithe As System.Windows.Forms.Label
    Public WithEvents lblCyan As System.Windows.Forms.Label
    Public WithEvents lblYellow As System.Windows.Forms.Label
    Public WithEvents lblLavender As System.Windows.Forms.Label
    Public WithEvents cmdDruckAnm As System.Windows.Forms.PictureBox
    Public WithEvents tlbRezeptDrucken As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Items under this strip are WithEvents too, so their Click handlers are bound through the
    ''' fields declared below.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuDatei As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepOpen As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSicherung As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWiederherst As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepImport As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEnde As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeiteDrucken As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuListeDrucken As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRezept As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNeuesRezept As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRezeptDelete As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepDat As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDatCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHTML As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepNewGrp As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSaveZutaten As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepExp As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFoto As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScan As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFotoLoeschen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExtras As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepMoJa As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAnsicht As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTabellenansicht As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOPt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuVerkn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents sepSicherung As System.Windows.Forms.ToolStripSeparator
#End Region

End Class
