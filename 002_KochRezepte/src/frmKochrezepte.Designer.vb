Partial Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKochrezepte))
        Me.picDelete = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.lblKohlehydrate = New System.Windows.Forms.TextBox
        Me.picZutatenToEinkaufszettel = New System.Windows.Forms.PictureBox
        Me.lblLandRegion = New System.Windows.Forms.TextBox
        Me.List1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.a = New System.Windows.Forms.TabPage
        Me.b = New System.Windows.Forms.TabPage
        Me.c = New System.Windows.Forms.TabPage
        Me.d = New System.Windows.Forms.TabPage
        Me.e = New System.Windows.Forms.TabPage
        Me.f = New System.Windows.Forms.TabPage
        Me.g = New System.Windows.Forms.TabPage
        Me.h = New System.Windows.Forms.TabPage
        Me.i = New System.Windows.Forms.TabPage
        Me.j = New System.Windows.Forms.TabPage
        Me.k = New System.Windows.Forms.TabPage
        Me.l = New System.Windows.Forms.TabPage
        Me.m = New System.Windows.Forms.TabPage
        Me.n = New System.Windows.Forms.TabPage
        Me.o = New System.Windows.Forms.TabPage
        Me.p = New System.Windows.Forms.TabPage
        Me.q = New System.Windows.Forms.TabPage
        Me.r = New System.Windows.Forms.TabPage
        Me.s = New System.Windows.Forms.TabPage
        Me.t = New System.Windows.Forms.TabPage
        Me.u = New System.Windows.Forms.TabPage
        Me.v = New System.Windows.Forms.TabPage
        Me.w = New System.Windows.Forms.TabPage
        Me.x = New System.Windows.Forms.TabPage
        Me.y = New System.Windows.Forms.TabPage
        Me.z = New System.Windows.Forms.TabPage
        Me.NoAusw = New System.Windows.Forms.TabPage
        Me.cboFilterKategorien = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtEinkaufszettel = New System.Windows.Forms.TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txTextZutaten = New TXTextControl.TextControl
        Me._contextMenu_Text = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me._mnuItem_contextMenu_Text_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuItem_contextMenu_Text_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuItem_contextMenu_Text_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.menuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.GesamtenTextLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AuswahlLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.grpBoxZubereitung = New System.Windows.Forms.GroupBox
        Me.txTextZubereitung = New TXTextControl.TextControl
        Me.lblPortionen = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelFoto = New System.Windows.Forms.Panel
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.txtAmpel = New System.Windows.Forms.TextBox
        Me.grdPrint = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblTitel = New System.Windows.Forms.Label
        Me.lblBezeichnung = New System.Windows.Forms.TextBox
        Me.txtBezeichnung = New System.Windows.Forms.TextBox
        Me.lblKategorie = New System.Windows.Forms.TextBox
        Me.txtLandRegion = New System.Windows.Forms.TextBox
        Me.cboKategorie = New System.Windows.Forms.ComboBox
        Me.lblZeitAufwand = New System.Windows.Forms.TextBox
        Me.txtZeitAufwand = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.imgNew = New System.Windows.Forms.PictureBox
        Me.imgPrev = New System.Windows.Forms.PictureBox
        Me.imgFirst = New System.Windows.Forms.PictureBox
        Me.imgNext = New System.Windows.Forms.PictureBox
        Me.imgLast = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.picMinus = New System.Windows.Forms.PictureBox
        Me.imgPicTab = New System.Windows.Forms.PictureBox
        Me.picPlus = New System.Windows.Forms.PictureBox
        Me.lblWithe = New System.Windows.Forms.Label
        Me.lblLavender = New System.Windows.Forms.Label
        Me.lblYellow = New System.Windows.Forms.Label
        Me.lblCyan = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.txtKennung = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPortionen = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.picGruenSchwarz = New System.Windows.Forms.PictureBox
        Me.picGelbSchwarz = New System.Windows.Forms.PictureBox
        Me.picRotSchwarz = New System.Windows.Forms.PictureBox
        Me.picGruen = New System.Windows.Forms.PictureBox
        Me.picGelb = New System.Windows.Forms.PictureBox
        Me.picRot = New System.Windows.Forms.PictureBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.delKategorie = New System.Windows.Forms.Button
        Me.btnAlle = New System.Windows.Forms.Button
        Me.lblEmail = New System.Windows.Forms.TextBox
        Me.cmdEmail = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.picRed = New System.Windows.Forms.PictureBox
        Me.picYellow = New System.Windows.Forms.PictureBox
        Me.picGreen = New System.Windows.Forms.PictureBox
        Me.picRedZ = New System.Windows.Forms.PictureBox
        Me.picYellowZ = New System.Windows.Forms.PictureBox
        Me.picGreenZ = New System.Windows.Forms.PictureBox
        Me.lblFettRed = New System.Windows.Forms.Label
        Me.lblFettYellow = New System.Windows.Forms.Label
        Me.lblFettGreen = New System.Windows.Forms.Label
        Me.lblZuckerRed = New System.Windows.Forms.Label
        Me.lblZuckerYellow = New System.Windows.Forms.Label
        Me.lblZuckerGreen = New System.Windows.Forms.Label
        Me.txtAmpelZ = New System.Windows.Forms.TextBox
        Me.lblSchwierigkeit = New System.Windows.Forms.TextBox
        Me.txtSchwierigkeit = New System.Windows.Forms.ComboBox
        Me.lblPreis = New System.Windows.Forms.TextBox
        Me.txtPreiskategorie = New System.Windows.Forms.TextBox
        Me.lblInternet = New System.Windows.Forms.TextBox
        Me.txtInternet = New System.Windows.Forms.TextBox
        Me.cmdInternet = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblKalorien = New System.Windows.Forms.TextBox
        Me.lblFett = New System.Windows.Forms.TextBox
        Me.lblZucker = New System.Windows.Forms.TextBox
        Me.txtKalorienKcal = New System.Windows.Forms.TextBox
        Me.txtFettGramm = New System.Windows.Forms.TextBox
        Me.txtZuckerGramm = New System.Windows.Forms.TextBox
        Me.lblFrei2 = New System.Windows.Forms.TextBox
        Me.txtFrei2 = New System.Windows.Forms.TextBox
        Me.lblFrei3 = New System.Windows.Forms.TextBox
        Me.txtFrei3 = New System.Windows.Forms.TextBox
        Me.lblFrei5 = New System.Windows.Forms.TextBox
        Me.txtFrei5 = New System.Windows.Forms.TextBox
        Me.lblFrei4 = New System.Windows.Forms.TextBox
        Me.txtFrei4 = New System.Windows.Forms.TextBox
        Me.lblFrei1 = New System.Windows.Forms.TextBox
        Me.txtFrei1 = New System.Windows.Forms.TextBox
        Me.lblEiweiss = New System.Windows.Forms.TextBox
        Me.txtEiweiss = New System.Windows.Forms.TextBox
        Me.txtKohlehydrate = New System.Windows.Forms.TextBox
        Me.cmdDruckAnm = New System.Windows.Forms.PictureBox
        Me.txtFrei6 = New System.Windows.Forms.TextBox
        Me.lblFrei6 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tlbRezeptDrucken = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuDatei = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewRez = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewDB = New System.Windows.Forms.ToolStripMenuItem
        Me.sepOpen = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSicherung = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWiederherst = New System.Windows.Forms.ToolStripMenuItem
        Me.sepImport = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEnde = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRezeptPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSeiteDrucken = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuListeDrucken = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEinkZettDrucken = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRezept = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNeuesRezept = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRezeptDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepDat = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDatCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDelAlleFelder = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintRezept = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKalBerechnen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZutatenToTxt = New System.Windows.Forms.ToolStripMenuItem
        Me.sepFontZutaten = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHintgrundZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFontZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToEinkzettel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZubereitung = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZubereitungToTxt = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHintergrungZubereitung = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFontZubereitung = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZubereitungDrucken = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcel7 = New System.Windows.Forms.ToolStripMenuItem
        Me.sepHtml = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHTML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHTMLm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHTMLg = New System.Windows.Forms.ToolStripMenuItem
        Me.sepNewGrp = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExp = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFoto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScan = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFotoLoeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTextverarbeitung = New System.Windows.Forms.ToolStripMenuItem
        Me.sepEkz = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEkz = New System.Windows.Forms.ToolStripMenuItem
        Me.sepText = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEmailSenden = New System.Windows.Forms.ToolStripMenuItem
        Me.sepMoJa = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProgramme = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnsicht = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTabellenansicht = New System.Windows.Forms.ToolStripMenuItem
        Me.KalorienTabelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTabellen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuListShowAlle = New System.Windows.Forms.ToolStripMenuItem
        Me.sepAlleAnz = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTabFontSize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu9 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu10 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu12 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSave = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFontListe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOPt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVerkn = New System.Windows.Forms.ToolStripMenuItem
        Me.sepSicherung = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAnzStart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfeHtml = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfePdf = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfeListe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfeFoto = New System.Windows.Forms.ToolStripMenuItem
        Me.SepInfo = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.tlbListeDrucken = New System.Windows.Forms.ToolStripButton
        Me.sep3 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbEinkZettDrucken = New System.Windows.Forms.ToolStripButton
        Me.tlbTabelle = New System.Windows.Forms.ToolStripButton
        Me.btnDelFoto = New System.Windows.Forms.ToolStripButton
        Me.tlbFoto = New System.Windows.Forms.ToolStripButton
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me._Toolbar1_Button1 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbNew = New System.Windows.Forms.ToolStripButton
        Me.tlbDelete = New System.Windows.Forms.ToolStripButton
        Me.sep5 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbZutaten = New System.Windows.Forms.ToolStripButton
        Me.tlbZubereitung = New System.Windows.Forms.ToolStripButton
        Me.sep13 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbDuplizieren = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me.sep4 = New System.Windows.Forms.ToolStripSeparator
        Me.tbaBrief = New System.Windows.Forms.ToolStripButton
        Me.sep9 = New System.Windows.Forms.ToolStripSeparator
        Me.tbaEmail = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbEkz = New System.Windows.Forms.ToolStripButton
        Me.sep10 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbHilfe = New System.Windows.Forms.ToolStripButton
        Me.tlbEnde = New System.Windows.Forms.ToolStripButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.tlbUndo = New System.Windows.Forms.ToolStripButton
        Me.tlbRedo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbCut = New System.Windows.Forms.ToolStripButton
        Me.tlbCopy = New System.Windows.Forms.ToolStripButton
        Me.tlbPaste = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbFont = New System.Windows.Forms.ToolStripButton
        Me.tlbSchriftFarbe = New System.Windows.Forms.ToolStripButton
        Me.tlbForColor = New System.Windows.Forms.ToolStripButton
        Me.tlbAufz = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.tlbTabelleEinfuegen = New System.Windows.Forms.ToolStripButton
        Me.btnTableEinstellen = New System.Windows.Forms.ToolStripButton
        Me.tlbZellenVerbinden = New System.Windows.Forms.ToolStripButton
        Me.tlbReiheUnten = New System.Windows.Forms.ToolStripButton
        Me.btnReiheOben = New System.Windows.Forms.ToolStripButton
        Me.tlbHoleFoto = New System.Windows.Forms.ToolStripButton
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.INFOVollversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.picZutatenToEinkaufszettel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.List1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me._contextMenu_Text.SuspendLayout()
        Me.grpBoxZubereitung.SuspendLayout()
        Me.PanelFoto.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.imgNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPrev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPicTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picGruenSchwarz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGelbSchwarz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRotSchwarz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGruen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGelb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.cmdEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYellow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRedZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYellowZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGreenZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdInternet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDruckAnm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'picDelete
        '
        Me.picDelete.Image = CType(resources.GetObject("picDelete.Image"), System.Drawing.Image)
        Me.picDelete.Location = New System.Drawing.Point(116, 1)
        Me.picDelete.Margin = New System.Windows.Forms.Padding(0)
        Me.picDelete.Name = "picDelete"
        Me.picDelete.Size = New System.Drawing.Size(16, 16)
        Me.picDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelete.TabIndex = 162
        Me.picDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picDelete, "Adresse löschen")
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 10
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.29365!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.0119!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.547619!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 4.265873!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.952381!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.777778!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 6.746032!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 2.678571!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.93415!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.556437!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblKohlehydrate, 1, 17)
        Me.TableLayoutPanel2.Controls.Add(Me.picZutatenToEinkaufszettel, 7, 21)
        Me.TableLayoutPanel2.Controls.Add(Me.lblLandRegion, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.List1, 8, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox2, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cboFilterKategorien, 8, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox7, 1, 19)
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPortionen, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelFoto, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAmpel, 4, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.grdPrint, 7, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTitel, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblBezeichnung, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.txtBezeichnung, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lblKategorie, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.txtLandRegion, 2, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.cboKategorie, 2, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZeitAufwand, 4, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.txtZeitAufwand, 6, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 8, 19)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 8, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFind, 8, 21)
        Me.TableLayoutPanel2.Controls.Add(Me.txtKennung, 8, 22)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 9, 22)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPortionen, 2, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 6, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdFind, 9, 21)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 9, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lblEmail, 4, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdEmail, 7, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.picRed, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.picYellow, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.picGreen, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.picRedZ, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.picYellowZ, 7, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.picGreenZ, 7, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFettRed, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFettYellow, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFettGreen, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZuckerRed, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZuckerYellow, 6, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZuckerGreen, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtAmpelZ, 6, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSchwierigkeit, 4, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSchwierigkeit, 6, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPreis, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPreiskategorie, 2, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lblInternet, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.txtInternet, 2, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdInternet, 7, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.lblKalorien, 1, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFett, 1, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.lblZucker, 1, 16)
        Me.TableLayoutPanel2.Controls.Add(Me.txtKalorienKcal, 2, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFettGramm, 2, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.txtZuckerGramm, 2, 16)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei2, 3, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei2, 5, 14)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei3, 3, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei3, 5, 15)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei5, 3, 17)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei5, 5, 17)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei4, 3, 16)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei4, 5, 16)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei1, 3, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei1, 5, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.lblEiweiss, 1, 18)
        Me.TableLayoutPanel2.Controls.Add(Me.txtEiweiss, 2, 18)
        Me.TableLayoutPanel2.Controls.Add(Me.txtKohlehydrate, 2, 17)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdDruckAnm, 7, 20)
        Me.TableLayoutPanel2.Controls.Add(Me.txtFrei6, 5, 18)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrei6, 3, 18)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox1, 5, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox1, 2, 13)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 66)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 22
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.5!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1008, 598)
        Me.TableLayoutPanel2.TabIndex = 123
        '
        'lblKohlehydrate
        '
        Me.lblKohlehydrate.BackColor = System.Drawing.Color.Lavender
        Me.lblKohlehydrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKohlehydrate.Location = New System.Drawing.Point(389, 445)
        Me.lblKohlehydrate.Name = "lblKohlehydrate"
        Me.lblKohlehydrate.ReadOnly = True
        Me.lblKohlehydrate.Size = New System.Drawing.Size(105, 20)
        Me.lblKohlehydrate.TabIndex = 172
        Me.lblKohlehydrate.TabStop = False
        Me.lblKohlehydrate.Text = "Kohlenhydrate"
        Me.lblKohlehydrate.WordWrap = False
        '
        'picZutatenToEinkaufszettel
        '
        Me.picZutatenToEinkaufszettel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picZutatenToEinkaufszettel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picZutatenToEinkaufszettel.Image = CType(resources.GetObject("picZutatenToEinkaufszettel.Image"), System.Drawing.Image)
        Me.picZutatenToEinkaufszettel.Location = New System.Drawing.Point(765, 551)
        Me.picZutatenToEinkaufszettel.Name = "picZutatenToEinkaufszettel"
        Me.picZutatenToEinkaufszettel.Size = New System.Drawing.Size(21, 22)
        Me.picZutatenToEinkaufszettel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picZutatenToEinkaufszettel.TabIndex = 151
        Me.picZutatenToEinkaufszettel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picZutatenToEinkaufszettel, "Werte aus Textfeld Zutaten in Einkaufszettel übernehmen")
        '
        'lblLandRegion
        '
        Me.lblLandRegion.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblLandRegion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLandRegion.Location = New System.Drawing.Point(389, 237)
        Me.lblLandRegion.Name = "lblLandRegion"
        Me.lblLandRegion.ReadOnly = True
        Me.lblLandRegion.Size = New System.Drawing.Size(105, 20)
        Me.lblLandRegion.TabIndex = 42
        Me.lblLandRegion.TabStop = False
        Me.lblLandRegion.Text = "Land / Region"
        Me.lblLandRegion.WordWrap = False
        '
        'List1
        '
        Me.List1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.MultiColumn
        Me.List1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.List1.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.TableLayoutPanel2.SetColumnSpan(Me.List1, 2)
        Me.List1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveDown
        Me.List1.Location = New System.Drawing.Point(792, 185)
        Me.List1.Name = "List1"
        Me.List1.Rows.Count = 1
        Me.List1.Rows.DefaultSize = 18
        Me.TableLayoutPanel2.SetRowSpan(Me.List1, 12)
        Me.List1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.List1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.List1.Size = New System.Drawing.Size(213, 306)
        Me.List1.StyleInfo = resources.GetString("List1.StyleInfo")
        Me.List1.TabIndex = 131
        '
        'GroupBox2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Controls.Add(Me.TabControl1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(790, 1)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(1)
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox2, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(217, 154)
        Me.GroupBox2.TabIndex = 168
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.a)
        Me.TabControl1.Controls.Add(Me.b)
        Me.TabControl1.Controls.Add(Me.c)
        Me.TabControl1.Controls.Add(Me.d)
        Me.TabControl1.Controls.Add(Me.e)
        Me.TabControl1.Controls.Add(Me.f)
        Me.TabControl1.Controls.Add(Me.g)
        Me.TabControl1.Controls.Add(Me.h)
        Me.TabControl1.Controls.Add(Me.i)
        Me.TabControl1.Controls.Add(Me.j)
        Me.TabControl1.Controls.Add(Me.k)
        Me.TabControl1.Controls.Add(Me.l)
        Me.TabControl1.Controls.Add(Me.m)
        Me.TabControl1.Controls.Add(Me.n)
        Me.TabControl1.Controls.Add(Me.o)
        Me.TabControl1.Controls.Add(Me.p)
        Me.TabControl1.Controls.Add(Me.q)
        Me.TabControl1.Controls.Add(Me.r)
        Me.TabControl1.Controls.Add(Me.s)
        Me.TabControl1.Controls.Add(Me.t)
        Me.TabControl1.Controls.Add(Me.u)
        Me.TabControl1.Controls.Add(Me.v)
        Me.TabControl1.Controls.Add(Me.w)
        Me.TabControl1.Controls.Add(Me.x)
        Me.TabControl1.Controls.Add(Me.y)
        Me.TabControl1.Controls.Add(Me.z)
        Me.TabControl1.Controls.Add(Me.NoAusw)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(21, 25)
        Me.TabControl1.Location = New System.Drawing.Point(1, 14)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(1, 1)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(215, 139)
        Me.TabControl1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TabControl1, "Filtern nach ausgewähltem Zeichen  [ * ] = alle Rezepte)")
        '
        'a
        '
        Me.a.Location = New System.Drawing.Point(4, 141)
        Me.a.Name = "a"
        Me.a.Padding = New System.Windows.Forms.Padding(3)
        Me.a.Size = New System.Drawing.Size(207, 0)
        Me.a.TabIndex = 0
        Me.a.Text = "A"
        Me.a.UseVisualStyleBackColor = True
        '
        'b
        '
        Me.b.AutoScroll = True
        Me.b.Location = New System.Drawing.Point(4, 141)
        Me.b.Name = "b"
        Me.b.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.b.Size = New System.Drawing.Size(207, 0)
        Me.b.TabIndex = 1
        Me.b.Text = "B"
        Me.b.UseVisualStyleBackColor = True
        '
        'c
        '
        Me.c.Location = New System.Drawing.Point(4, 141)
        Me.c.Name = "c"
        Me.c.Size = New System.Drawing.Size(207, 0)
        Me.c.TabIndex = 2
        Me.c.Text = "C"
        Me.c.UseVisualStyleBackColor = True
        '
        'd
        '
        Me.d.Location = New System.Drawing.Point(4, 141)
        Me.d.Name = "d"
        Me.d.Size = New System.Drawing.Size(207, 0)
        Me.d.TabIndex = 3
        Me.d.Text = "D"
        Me.d.UseVisualStyleBackColor = True
        '
        'e
        '
        Me.e.Location = New System.Drawing.Point(4, 141)
        Me.e.Name = "e"
        Me.e.Size = New System.Drawing.Size(207, 0)
        Me.e.TabIndex = 4
        Me.e.Text = "E"
        Me.e.UseVisualStyleBackColor = True
        '
        'f
        '
        Me.f.Location = New System.Drawing.Point(4, 141)
        Me.f.Name = "f"
        Me.f.Size = New System.Drawing.Size(207, 0)
        Me.f.TabIndex = 5
        Me.f.Text = "F"
        Me.f.UseVisualStyleBackColor = True
        '
        'g
        '
        Me.g.Location = New System.Drawing.Point(4, 141)
        Me.g.Name = "g"
        Me.g.Size = New System.Drawing.Size(207, 0)
        Me.g.TabIndex = 6
        Me.g.Text = "G"
        Me.g.UseVisualStyleBackColor = True
        '
        'h
        '
        Me.h.Location = New System.Drawing.Point(4, 141)
        Me.h.Name = "h"
        Me.h.Size = New System.Drawing.Size(207, 0)
        Me.h.TabIndex = 7
        Me.h.Text = "H"
        Me.h.UseVisualStyleBackColor = True
        '
        'i
        '
        Me.i.Location = New System.Drawing.Point(4, 141)
        Me.i.Name = "i"
        Me.i.Size = New System.Drawing.Size(207, 0)
        Me.i.TabIndex = 25
        Me.i.Text = "I"
        Me.i.UseVisualStyleBackColor = True
        '
        'j
        '
        Me.j.Location = New System.Drawing.Point(4, 141)
        Me.j.Name = "j"
        Me.j.Size = New System.Drawing.Size(207, 0)
        Me.j.TabIndex = 8
        Me.j.Text = "J"
        Me.j.UseVisualStyleBackColor = True
        '
        'k
        '
        Me.k.Location = New System.Drawing.Point(4, 141)
        Me.k.Name = "k"
        Me.k.Size = New System.Drawing.Size(207, 0)
        Me.k.TabIndex = 9
        Me.k.Text = "K"
        Me.k.UseVisualStyleBackColor = True
        '
        'l
        '
        Me.l.Location = New System.Drawing.Point(4, 141)
        Me.l.Name = "l"
        Me.l.Size = New System.Drawing.Size(207, 0)
        Me.l.TabIndex = 10
        Me.l.Text = "L"
        Me.l.UseVisualStyleBackColor = True
        '
        'm
        '
        Me.m.Location = New System.Drawing.Point(4, 141)
        Me.m.Name = "m"
        Me.m.Size = New System.Drawing.Size(207, 0)
        Me.m.TabIndex = 11
        Me.m.Text = "M"
        Me.m.UseVisualStyleBackColor = True
        '
        'n
        '
        Me.n.Location = New System.Drawing.Point(4, 141)
        Me.n.Name = "n"
        Me.n.Size = New System.Drawing.Size(207, 0)
        Me.n.TabIndex = 12
        Me.n.Text = "N"
        Me.n.UseVisualStyleBackColor = True
        '
        'o
        '
        Me.o.Location = New System.Drawing.Point(4, 141)
        Me.o.Name = "o"
        Me.o.Size = New System.Drawing.Size(207, 0)
        Me.o.TabIndex = 13
        Me.o.Text = "O"
        Me.o.UseVisualStyleBackColor = True
        '
        'p
        '
        Me.p.Location = New System.Drawing.Point(4, 141)
        Me.p.Name = "p"
        Me.p.Size = New System.Drawing.Size(207, 0)
        Me.p.TabIndex = 14
        Me.p.Text = "P"
        Me.p.UseVisualStyleBackColor = True
        '
        'q
        '
        Me.q.Location = New System.Drawing.Point(4, 141)
        Me.q.Name = "q"
        Me.q.Size = New System.Drawing.Size(207, 0)
        Me.q.TabIndex = 15
        Me.q.Text = "Q"
        Me.q.UseVisualStyleBackColor = True
        '
        'r
        '
        Me.r.Location = New System.Drawing.Point(4, 141)
        Me.r.Name = "r"
        Me.r.Size = New System.Drawing.Size(207, 0)
        Me.r.TabIndex = 16
        Me.r.Text = "R"
        Me.r.UseVisualStyleBackColor = True
        '
        's
        '
        Me.s.Location = New System.Drawing.Point(4, 141)
        Me.s.Name = "s"
        Me.s.Size = New System.Drawing.Size(207, 0)
        Me.s.TabIndex = 17
        Me.s.Text = "S"
        Me.s.UseVisualStyleBackColor = True
        '
        't
        '
        Me.t.Location = New System.Drawing.Point(4, 141)
        Me.t.Name = "t"
        Me.t.Size = New System.Drawing.Size(207, 0)
        Me.t.TabIndex = 18
        Me.t.Text = "T"
        Me.t.UseVisualStyleBackColor = True
        '
        'u
        '
        Me.u.Location = New System.Drawing.Point(4, 141)
        Me.u.Name = "u"
        Me.u.Size = New System.Drawing.Size(207, 0)
        Me.u.TabIndex = 19
        Me.u.Text = "U"
        Me.u.UseVisualStyleBackColor = True
        '
        'v
        '
        Me.v.Location = New System.Drawing.Point(4, 141)
        Me.v.Name = "v"
        Me.v.Size = New System.Drawing.Size(207, 0)
        Me.v.TabIndex = 20
        Me.v.Text = "V"
        Me.v.UseVisualStyleBackColor = True
        '
        'w
        '
        Me.w.Location = New System.Drawing.Point(4, 141)
        Me.w.Name = "w"
        Me.w.Size = New System.Drawing.Size(207, 0)
        Me.w.TabIndex = 21
        Me.w.Text = "W"
        Me.w.UseVisualStyleBackColor = True
        '
        'x
        '
        Me.x.Location = New System.Drawing.Point(4, 141)
        Me.x.Name = "x"
        Me.x.Size = New System.Drawing.Size(207, 0)
        Me.x.TabIndex = 22
        Me.x.Text = "X"
        Me.x.UseVisualStyleBackColor = True
        '
        'y
        '
        Me.y.Location = New System.Drawing.Point(4, 141)
        Me.y.Name = "y"
        Me.y.Size = New System.Drawing.Size(207, 0)
        Me.y.TabIndex = 23
        Me.y.Text = "Y"
        Me.y.UseVisualStyleBackColor = True
        '
        'z
        '
        Me.z.Location = New System.Drawing.Point(4, 141)
        Me.z.Name = "z"
        Me.z.Size = New System.Drawing.Size(207, 0)
        Me.z.TabIndex = 24
        Me.z.Text = "Z"
        Me.z.UseVisualStyleBackColor = True
        '
        'NoAusw
        '
        Me.NoAusw.Location = New System.Drawing.Point(4, 141)
        Me.NoAusw.Name = "NoAusw"
        Me.NoAusw.Size = New System.Drawing.Size(207, 0)
        Me.NoAusw.TabIndex = 26
        Me.NoAusw.Text = "Alle"
        Me.NoAusw.UseVisualStyleBackColor = True
        '
        'cboFilterKategorien
        '
        Me.cboFilterKategorien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFilterKategorien.FormattingEnabled = True
        Me.cboFilterKategorien.Location = New System.Drawing.Point(792, 159)
        Me.cboFilterKategorien.Name = "cboFilterKategorien"
        Me.cboFilterKategorien.Size = New System.Drawing.Size(124, 21)
        Me.cboFilterKategorien.TabIndex = 233
        Me.cboFilterKategorien.Text = "Filter Kategorie"
        Me.ToolTip1.SetToolTip(Me.cboFilterKategorien, "Nur ausgewählte Kategorie anzeigen")
        '
        'GroupBox7
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox7, 6)
        Me.GroupBox7.Controls.Add(Me.txtEinkaufszettel)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(389, 497)
        Me.GroupBox7.Name = "GroupBox7"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox7, 4)
        Me.GroupBox7.Size = New System.Drawing.Size(370, 98)
        Me.GroupBox7.TabIndex = 258
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Einkaufszettel"
        '
        'txtEinkaufszettel
        '
        Me.txtEinkaufszettel.AcceptsReturn = True
        Me.txtEinkaufszettel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEinkaufszettel.Location = New System.Drawing.Point(3, 16)
        Me.txtEinkaufszettel.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.txtEinkaufszettel.Multiline = True
        Me.txtEinkaufszettel.Name = "txtEinkaufszettel"
        Me.txtEinkaufszettel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEinkaufszettel.Size = New System.Drawing.Size(364, 79)
        Me.txtEinkaufszettel.TabIndex = 20
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 29)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grpBoxZubereitung)
        Me.TableLayoutPanel2.SetRowSpan(Me.SplitContainer1, 22)
        Me.SplitContainer1.Size = New System.Drawing.Size(380, 566)
        Me.SplitContainer1.SplitterDistance = 345
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 259
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txTextZutaten)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(376, 341)
        Me.GroupBox4.TabIndex = 257
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zutaten"
        '
        'txTextZutaten
        '
        Me.txTextZutaten.AllowDrag = True
        Me.txTextZutaten.AllowDrop = True
        Me.txTextZutaten.ContextMenuStrip = Me._contextMenu_Text
        Me.txTextZutaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txTextZutaten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTextZutaten.Location = New System.Drawing.Point(3, 16)
        Me.txTextZutaten.Name = "txTextZutaten"
        Me.txTextZutaten.PageMargins.Bottom = 79.03
        Me.txTextZutaten.PageMargins.Left = 79.03
        Me.txTextZutaten.PageMargins.Right = 79.03
        Me.txTextZutaten.PageMargins.Top = 79.03
        Me.txTextZutaten.Size = New System.Drawing.Size(370, 322)
        Me.txTextZutaten.TabIndex = 1
        Me.txTextZutaten.ViewMode = CType(1024, TXTextControl.ViewMode)
        '
        '_contextMenu_Text
        '
        Me._contextMenu_Text.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuItem_contextMenu_Text_Cut, Me._mnuItem_contextMenu_Text_Copy, Me._mnuItem_contextMenu_Text_Paste, Me.menuItem1, Me.GesamtenTextLöschenToolStripMenuItem, Me.AuswahlLöschenToolStripMenuItem})
        Me._contextMenu_Text.Name = "ContextMenu_Text"
        Me._contextMenu_Text.Size = New System.Drawing.Size(197, 120)
        '
        '_mnuItem_contextMenu_Text_Cut
        '
        Me._mnuItem_contextMenu_Text_Cut.MergeIndex = 0
        Me._mnuItem_contextMenu_Text_Cut.Name = "_mnuItem_contextMenu_Text_Cut"
        Me._mnuItem_contextMenu_Text_Cut.Size = New System.Drawing.Size(196, 22)
        Me._mnuItem_contextMenu_Text_Cut.Text = "Ausschneiden"
        '
        '_mnuItem_contextMenu_Text_Copy
        '
        Me._mnuItem_contextMenu_Text_Copy.MergeIndex = 1
        Me._mnuItem_contextMenu_Text_Copy.Name = "_mnuItem_contextMenu_Text_Copy"
        Me._mnuItem_contextMenu_Text_Copy.Size = New System.Drawing.Size(196, 22)
        Me._mnuItem_contextMenu_Text_Copy.Text = "Kopieren"
        '
        '_mnuItem_contextMenu_Text_Paste
        '
        Me._mnuItem_contextMenu_Text_Paste.MergeIndex = 2
        Me._mnuItem_contextMenu_Text_Paste.Name = "_mnuItem_contextMenu_Text_Paste"
        Me._mnuItem_contextMenu_Text_Paste.Size = New System.Drawing.Size(196, 22)
        Me._mnuItem_contextMenu_Text_Paste.Text = "Einfügen"
        '
        'menuItem1
        '
        Me.menuItem1.MergeIndex = 7
        Me.menuItem1.Name = "menuItem1"
        Me.menuItem1.Size = New System.Drawing.Size(193, 6)
        '
        'GesamtenTextLöschenToolStripMenuItem
        '
        Me.GesamtenTextLöschenToolStripMenuItem.Name = "GesamtenTextLöschenToolStripMenuItem"
        Me.GesamtenTextLöschenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.GesamtenTextLöschenToolStripMenuItem.Text = "Gesamten Text löschen"
        '
        'AuswahlLöschenToolStripMenuItem
        '
        Me.AuswahlLöschenToolStripMenuItem.Name = "AuswahlLöschenToolStripMenuItem"
        Me.AuswahlLöschenToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AuswahlLöschenToolStripMenuItem.Text = "Auswahl löschen"
        '
        'grpBoxZubereitung
        '
        Me.grpBoxZubereitung.Controls.Add(Me.txTextZubereitung)
        Me.grpBoxZubereitung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpBoxZubereitung.Location = New System.Drawing.Point(0, 0)
        Me.grpBoxZubereitung.Name = "grpBoxZubereitung"
        Me.grpBoxZubereitung.Size = New System.Drawing.Size(376, 211)
        Me.grpBoxZubereitung.TabIndex = 258
        Me.grpBoxZubereitung.TabStop = False
        Me.grpBoxZubereitung.Text = "Zubereitung"
        '
        'txTextZubereitung
        '
        Me.txTextZubereitung.AllowDrag = True
        Me.txTextZubereitung.AllowDrop = True
        Me.txTextZubereitung.ContextMenuStrip = Me._contextMenu_Text
        Me.txTextZubereitung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txTextZubereitung.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txTextZubereitung.Location = New System.Drawing.Point(3, 16)
        Me.txTextZubereitung.Name = "txTextZubereitung"
        Me.txTextZubereitung.PageMargins.Bottom = 79.03
        Me.txTextZubereitung.PageMargins.Left = 79.03
        Me.txTextZubereitung.PageMargins.Right = 79.03
        Me.txTextZubereitung.PageMargins.Top = 79.03
        Me.txTextZubereitung.Size = New System.Drawing.Size(370, 192)
        Me.txTextZubereitung.TabIndex = 2
        Me.txTextZubereitung.ViewMode = CType(512, TXTextControl.ViewMode)
        '
        'lblPortionen
        '
        Me.lblPortionen.BackColor = System.Drawing.Color.Lavender
        Me.lblPortionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPortionen.Location = New System.Drawing.Point(389, 263)
        Me.lblPortionen.Name = "lblPortionen"
        Me.lblPortionen.ReadOnly = True
        Me.lblPortionen.Size = New System.Drawing.Size(105, 20)
        Me.lblPortionen.TabIndex = 43
        Me.lblPortionen.TabStop = False
        Me.lblPortionen.Text = "Anzahl Portionen"
        Me.lblPortionen.WordWrap = False
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 20)
        Me.Panel1.TabIndex = 261
        '
        'PanelFoto
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelFoto, 3)
        Me.PanelFoto.Controls.Add(Me.Image1)
        Me.PanelFoto.Controls.Add(Me.Picture1)
        Me.PanelFoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFoto.Location = New System.Drawing.Point(386, 0)
        Me.PanelFoto.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFoto.Name = "PanelFoto"
        Me.TableLayoutPanel2.SetRowSpan(Me.PanelFoto, 6)
        Me.PanelFoto.Size = New System.Drawing.Size(220, 156)
        Me.PanelFoto.TabIndex = 262
        '
        'Image1
        '
        Me.Image1.BackColor = System.Drawing.Color.Lavender
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Image1.Location = New System.Drawing.Point(95, 52)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(55, 55)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Image1.TabIndex = 170
        Me.Image1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Image1, "Bild mit Windows-Fotoanzeige vergrößert anzeigen")
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(178, 104)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(19, 20)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 171
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'txtAmpel
        '
        Me.txtAmpel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAmpel.Location = New System.Drawing.Point(609, 107)
        Me.txtAmpel.Name = "txtAmpel"
        Me.txtAmpel.ReadOnly = True
        Me.txtAmpel.Size = New System.Drawing.Size(54, 20)
        Me.txtAmpel.TabIndex = 24
        Me.txtAmpel.TabStop = False
        '
        'grdPrint
        '
        Me.grdPrint.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.grdPrint.ColumnInfo = "1,0,0,0,0,85,Columns:"
        Me.grdPrint.Location = New System.Drawing.Point(765, 107)
        Me.grdPrint.Name = "grdPrint"
        Me.grdPrint.Rows.Count = 10
        Me.grdPrint.Rows.DefaultSize = 17
        Me.grdPrint.Rows.Fixed = 0
        Me.grdPrint.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdPrint.Size = New System.Drawing.Size(21, 16)
        Me.grdPrint.StyleInfo = resources.GetString("grdPrint.StyleInfo")
        Me.grdPrint.TabIndex = 250
        Me.grdPrint.Visible = False
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblTitel, 7)
        Me.lblTitel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTitel.Location = New System.Drawing.Point(389, 156)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(397, 26)
        Me.lblTitel.TabIndex = 260
        Me.lblTitel.Text = "Titel"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBezeichnung
        '
        Me.lblBezeichnung.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblBezeichnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBezeichnung.Location = New System.Drawing.Point(389, 185)
        Me.lblBezeichnung.Name = "lblBezeichnung"
        Me.lblBezeichnung.ReadOnly = True
        Me.lblBezeichnung.Size = New System.Drawing.Size(105, 20)
        Me.lblBezeichnung.TabIndex = 40
        Me.lblBezeichnung.TabStop = False
        Me.lblBezeichnung.Text = "Bezeichnung"
        Me.lblBezeichnung.WordWrap = False
        '
        'txtBezeichnung
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtBezeichnung, 6)
        Me.txtBezeichnung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBezeichnung.Location = New System.Drawing.Point(500, 185)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(286, 20)
        Me.txtBezeichnung.TabIndex = 1
        '
        'lblKategorie
        '
        Me.lblKategorie.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lblKategorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKategorie.Location = New System.Drawing.Point(389, 211)
        Me.lblKategorie.Name = "lblKategorie"
        Me.lblKategorie.ReadOnly = True
        Me.lblKategorie.Size = New System.Drawing.Size(105, 20)
        Me.lblKategorie.TabIndex = 41
        Me.lblKategorie.TabStop = False
        Me.lblKategorie.Text = "Kategorie"
        Me.lblKategorie.WordWrap = False
        '
        'txtLandRegion
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtLandRegion, 4)
        Me.txtLandRegion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLandRegion.Location = New System.Drawing.Point(500, 237)
        Me.txtLandRegion.Name = "txtLandRegion"
        Me.txtLandRegion.Size = New System.Drawing.Size(191, 20)
        Me.txtLandRegion.TabIndex = 3
        '
        'cboKategorie
        '
        Me.cboKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel2.SetColumnSpan(Me.cboKategorie, 4)
        Me.cboKategorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboKategorie.FormattingEnabled = True
        Me.cboKategorie.Location = New System.Drawing.Point(500, 211)
        Me.cboKategorie.Name = "cboKategorie"
        Me.cboKategorie.Size = New System.Drawing.Size(191, 21)
        Me.cboKategorie.TabIndex = 2
        '
        'lblZeitAufwand
        '
        Me.lblZeitAufwand.BackColor = System.Drawing.Color.Lavender
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblZeitAufwand, 2)
        Me.lblZeitAufwand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblZeitAufwand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZeitAufwand.Location = New System.Drawing.Point(609, 289)
        Me.lblZeitAufwand.Name = "lblZeitAufwand"
        Me.lblZeitAufwand.ReadOnly = True
        Me.lblZeitAufwand.Size = New System.Drawing.Size(82, 20)
        Me.lblZeitAufwand.TabIndex = 66
        Me.lblZeitAufwand.TabStop = False
        Me.lblZeitAufwand.Text = "Zeitaufwand:"
        Me.lblZeitAufwand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.lblZeitAufwand, "Zeitaufwand in Minuten")
        Me.lblZeitAufwand.WordWrap = False
        '
        'txtZeitAufwand
        '
        Me.txtZeitAufwand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZeitAufwand.Location = New System.Drawing.Point(697, 289)
        Me.txtZeitAufwand.Name = "txtZeitAufwand"
        Me.txtZeitAufwand.Size = New System.Drawing.Size(62, 20)
        Me.txtZeitAufwand.TabIndex = 7
        Me.txtZeitAufwand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtZeitAufwand, "Zeitaufwand in Minuten")
        '
        'Panel2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.picDelete)
        Me.Panel2.Controls.Add(Me.imgNew)
        Me.Panel2.Controls.Add(Me.imgPrev)
        Me.Panel2.Controls.Add(Me.imgFirst)
        Me.Panel2.Controls.Add(Me.imgNext)
        Me.Panel2.Controls.Add(Me.imgLast)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(792, 497)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(213, 20)
        Me.Panel2.TabIndex = 264
        '
        'imgNew
        '
        Me.imgNew.Image = CType(resources.GetObject("imgNew.Image"), System.Drawing.Image)
        Me.imgNew.Location = New System.Drawing.Point(91, 1)
        Me.imgNew.Margin = New System.Windows.Forms.Padding(0)
        Me.imgNew.Name = "imgNew"
        Me.imgNew.Size = New System.Drawing.Size(16, 16)
        Me.imgNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgNew.TabIndex = 159
        Me.imgNew.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgNew, "Neue Adresse anlegen")
        '
        'imgPrev
        '
        Me.imgPrev.Image = CType(resources.GetObject("imgPrev.Image"), System.Drawing.Image)
        Me.imgPrev.Location = New System.Drawing.Point(66, 1)
        Me.imgPrev.Margin = New System.Windows.Forms.Padding(0)
        Me.imgPrev.Name = "imgPrev"
        Me.imgPrev.Size = New System.Drawing.Size(16, 16)
        Me.imgPrev.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgPrev.TabIndex = 157
        Me.imgPrev.TabStop = False
        '
        'imgFirst
        '
        Me.imgFirst.Image = CType(resources.GetObject("imgFirst.Image"), System.Drawing.Image)
        Me.imgFirst.Location = New System.Drawing.Point(41, 1)
        Me.imgFirst.Margin = New System.Windows.Forms.Padding(0)
        Me.imgFirst.Name = "imgFirst"
        Me.imgFirst.Size = New System.Drawing.Size(16, 16)
        Me.imgFirst.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgFirst.TabIndex = 156
        Me.imgFirst.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgFirst, "Erste Adresse")
        '
        'imgNext
        '
        Me.imgNext.Image = CType(resources.GetObject("imgNext.Image"), System.Drawing.Image)
        Me.imgNext.Location = New System.Drawing.Point(141, 1)
        Me.imgNext.Margin = New System.Windows.Forms.Padding(0)
        Me.imgNext.Name = "imgNext"
        Me.imgNext.Size = New System.Drawing.Size(16, 16)
        Me.imgNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgNext.TabIndex = 158
        Me.imgNext.TabStop = False
        '
        'imgLast
        '
        Me.imgLast.Image = CType(resources.GetObject("imgLast.Image"), System.Drawing.Image)
        Me.imgLast.Location = New System.Drawing.Point(166, 1)
        Me.imgLast.Margin = New System.Windows.Forms.Padding(0)
        Me.imgLast.Name = "imgLast"
        Me.imgLast.Size = New System.Drawing.Size(16, 16)
        Me.imgLast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgLast.TabIndex = 160
        Me.imgLast.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgLast, "Letzte Adresse")
        '
        'Panel3
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel3, 2)
        Me.Panel3.Controls.Add(Me.picMinus)
        Me.Panel3.Controls.Add(Me.imgPicTab)
        Me.Panel3.Controls.Add(Me.picPlus)
        Me.Panel3.Controls.Add(Me.lblWithe)
        Me.Panel3.Controls.Add(Me.lblLavender)
        Me.Panel3.Controls.Add(Me.lblYellow)
        Me.Panel3.Controls.Add(Me.lblCyan)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(792, 523)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(213, 22)
        Me.Panel3.TabIndex = 265
        '
        'picMinus
        '
        Me.picMinus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMinus.Image = CType(resources.GetObject("picMinus.Image"), System.Drawing.Image)
        Me.picMinus.Location = New System.Drawing.Point(41, 3)
        Me.picMinus.Name = "picMinus"
        Me.picMinus.Size = New System.Drawing.Size(16, 16)
        Me.picMinus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMinus.TabIndex = 142
        Me.picMinus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picMinus, "Bilder in Tabelle kleiner")
        Me.picMinus.Visible = False
        '
        'imgPicTab
        '
        Me.imgPicTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgPicTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgPicTab.Image = CType(resources.GetObject("imgPicTab.Image"), System.Drawing.Image)
        Me.imgPicTab.Location = New System.Drawing.Point(3, 3)
        Me.imgPicTab.Margin = New System.Windows.Forms.Padding(0)
        Me.imgPicTab.Name = "imgPicTab"
        Me.imgPicTab.Size = New System.Drawing.Size(16, 16)
        Me.imgPicTab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPicTab.TabIndex = 140
        Me.imgPicTab.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPicTab, "Bilder in Tabelle ein- / ausblenden")
        '
        'picPlus
        '
        Me.picPlus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPlus.Image = CType(resources.GetObject("picPlus.Image"), System.Drawing.Image)
        Me.picPlus.Location = New System.Drawing.Point(22, 3)
        Me.picPlus.Margin = New System.Windows.Forms.Padding(0)
        Me.picPlus.Name = "picPlus"
        Me.picPlus.Size = New System.Drawing.Size(16, 16)
        Me.picPlus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPlus.TabIndex = 141
        Me.picPlus.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPlus, "Bilder in Tabelle größer")
        Me.picPlus.Visible = False
        '
        'lblWithe
        '
        Me.lblWithe.BackColor = System.Drawing.Color.White
        Me.lblWithe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWithe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWithe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblWithe.Location = New System.Drawing.Point(192, 3)
        Me.lblWithe.Margin = New System.Windows.Forms.Padding(3)
        Me.lblWithe.Name = "lblWithe"
        Me.lblWithe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWithe.Size = New System.Drawing.Size(16, 16)
        Me.lblWithe.TabIndex = 139
        Me.ToolTip1.SetToolTip(Me.lblWithe, "Alternative Farben für Tabelle")
        '
        'lblLavender
        '
        Me.lblLavender.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLavender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLavender.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLavender.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLavender.Location = New System.Drawing.Point(127, 3)
        Me.lblLavender.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLavender.Name = "lblLavender"
        Me.lblLavender.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLavender.Size = New System.Drawing.Size(16, 16)
        Me.lblLavender.TabIndex = 138
        Me.ToolTip1.SetToolTip(Me.lblLavender, "Alternative Farben für Tabelle")
        '
        'lblYellow
        '
        Me.lblYellow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblYellow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYellow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblYellow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblYellow.Location = New System.Drawing.Point(149, 3)
        Me.lblYellow.Margin = New System.Windows.Forms.Padding(3)
        Me.lblYellow.Name = "lblYellow"
        Me.lblYellow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYellow.Size = New System.Drawing.Size(16, 16)
        Me.lblYellow.TabIndex = 137
        Me.ToolTip1.SetToolTip(Me.lblYellow, "Alternative Farben für Tabelle")
        '
        'lblCyan
        '
        Me.lblCyan.BackColor = System.Drawing.Color.MintCream
        Me.lblCyan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCyan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCyan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCyan.Location = New System.Drawing.Point(170, 3)
        Me.lblCyan.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCyan.Name = "lblCyan"
        Me.lblCyan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCyan.Size = New System.Drawing.Size(16, 16)
        Me.lblCyan.TabIndex = 136
        Me.ToolTip1.SetToolTip(Me.lblCyan, "Alternative Farben für Tabelle")
        '
        'txtFind
        '
        Me.txtFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFind.Location = New System.Drawing.Point(792, 551)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(124, 20)
        Me.txtFind.TabIndex = 161
        Me.txtFind.Text = "Suchwort eingeben"
        '
        'txtKennung
        '
        Me.txtKennung.BackColor = System.Drawing.Color.Honeydew
        Me.txtKennung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKennung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKennung.ForeColor = System.Drawing.Color.DarkGray
        Me.txtKennung.Location = New System.Drawing.Point(792, 579)
        Me.txtKennung.Name = "txtKennung"
        Me.txtKennung.Size = New System.Drawing.Size(124, 20)
        Me.txtKennung.TabIndex = 225
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(922, 576)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 22)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Kennung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPortionen
        '
        Me.txtPortionen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPortionen.Location = New System.Drawing.Point(500, 263)
        Me.txtPortionen.Name = "txtPortionen"
        Me.txtPortionen.Size = New System.Drawing.Size(60, 20)
        Me.txtPortionen.TabIndex = 4
        Me.txtPortionen.Text = "1"
        Me.txtPortionen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(697, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TableLayoutPanel2.SetRowSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(89, 46)
        Me.GroupBox1.TabIndex = 268
        Me.GroupBox1.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.picGruenSchwarz)
        Me.Panel5.Controls.Add(Me.picGelbSchwarz)
        Me.Panel5.Controls.Add(Me.picRotSchwarz)
        Me.Panel5.Controls.Add(Me.picGruen)
        Me.Panel5.Controls.Add(Me.picGelb)
        Me.Panel5.Controls.Add(Me.picRot)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(83, 27)
        Me.Panel5.TabIndex = 276
        '
        'picGruenSchwarz
        '
        Me.picGruenSchwarz.Image = CType(resources.GetObject("picGruenSchwarz.Image"), System.Drawing.Image)
        Me.picGruenSchwarz.Location = New System.Drawing.Point(28, 49)
        Me.picGruenSchwarz.Name = "picGruenSchwarz"
        Me.picGruenSchwarz.Size = New System.Drawing.Size(19, 21)
        Me.picGruenSchwarz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGruenSchwarz.TabIndex = 5
        Me.picGruenSchwarz.TabStop = False
        Me.picGruenSchwarz.Visible = False
        '
        'picGelbSchwarz
        '
        Me.picGelbSchwarz.Image = CType(resources.GetObject("picGelbSchwarz.Image"), System.Drawing.Image)
        Me.picGelbSchwarz.Location = New System.Drawing.Point(28, 26)
        Me.picGelbSchwarz.Name = "picGelbSchwarz"
        Me.picGelbSchwarz.Size = New System.Drawing.Size(19, 21)
        Me.picGelbSchwarz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGelbSchwarz.TabIndex = 4
        Me.picGelbSchwarz.TabStop = False
        Me.picGelbSchwarz.Visible = False
        '
        'picRotSchwarz
        '
        Me.picRotSchwarz.Image = CType(resources.GetObject("picRotSchwarz.Image"), System.Drawing.Image)
        Me.picRotSchwarz.Location = New System.Drawing.Point(28, 3)
        Me.picRotSchwarz.Name = "picRotSchwarz"
        Me.picRotSchwarz.Size = New System.Drawing.Size(19, 21)
        Me.picRotSchwarz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRotSchwarz.TabIndex = 3
        Me.picRotSchwarz.TabStop = False
        Me.picRotSchwarz.Visible = False
        '
        'picGruen
        '
        Me.picGruen.Image = CType(resources.GetObject("picGruen.Image"), System.Drawing.Image)
        Me.picGruen.Location = New System.Drawing.Point(3, 48)
        Me.picGruen.Name = "picGruen"
        Me.picGruen.Size = New System.Drawing.Size(19, 21)
        Me.picGruen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGruen.TabIndex = 2
        Me.picGruen.TabStop = False
        Me.picGruen.Visible = False
        '
        'picGelb
        '
        Me.picGelb.Image = CType(resources.GetObject("picGelb.Image"), System.Drawing.Image)
        Me.picGelb.Location = New System.Drawing.Point(3, 26)
        Me.picGelb.Name = "picGelb"
        Me.picGelb.Size = New System.Drawing.Size(19, 21)
        Me.picGelb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGelb.TabIndex = 1
        Me.picGelb.TabStop = False
        Me.picGelb.Visible = False
        '
        'picRot
        '
        Me.picRot.Image = CType(resources.GetObject("picRot.Image"), System.Drawing.Image)
        Me.picRot.Location = New System.Drawing.Point(3, 3)
        Me.picRot.Name = "picRot"
        Me.picRot.Size = New System.Drawing.Size(19, 21)
        Me.picRot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRot.TabIndex = 0
        Me.picRot.TabStop = False
        Me.picRot.Visible = False
        '
        'cmdFind
        '
        Me.cmdFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmdFind.Location = New System.Drawing.Point(919, 551)
        Me.cmdFind.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(89, 22)
        Me.cmdFind.TabIndex = 269
        Me.cmdFind.Text = "Weitersuchen"
        Me.cmdFind.UseVisualStyleBackColor = True
        Me.cmdFind.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.delKategorie)
        Me.Panel4.Controls.Add(Me.btnAlle)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(920, 157)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(87, 24)
        Me.Panel4.TabIndex = 270
        '
        'delKategorie
        '
        Me.delKategorie.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.delKategorie.AutoSize = True
        Me.delKategorie.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.delKategorie.BackgroundImage = CType(resources.GetObject("delKategorie.BackgroundImage"), System.Drawing.Image)
        Me.delKategorie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.delKategorie.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.delKategorie.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.delKategorie.Location = New System.Drawing.Point(-1, 4)
        Me.delKategorie.Margin = New System.Windows.Forms.Padding(1)
        Me.delKategorie.Name = "delKategorie"
        Me.delKategorie.Size = New System.Drawing.Size(16, 17)
        Me.delKategorie.TabIndex = 234
        Me.ToolTip1.SetToolTip(Me.delKategorie, "Aktuellen Eintrag aus Filter Kategorie löschen")
        Me.delKategorie.UseVisualStyleBackColor = False
        '
        'btnAlle
        '
        Me.btnAlle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlle.Location = New System.Drawing.Point(24, 2)
        Me.btnAlle.Name = "btnAlle"
        Me.btnAlle.Size = New System.Drawing.Size(62, 20)
        Me.btnAlle.TabIndex = 0
        Me.btnAlle.Text = "Alle"
        Me.ToolTip1.SetToolTip(Me.btnAlle, "Alle anzeigen")
        Me.btnAlle.UseVisualStyleBackColor = True
        Me.btnAlle.Visible = False
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Lavender
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblEmail, 3)
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.Location = New System.Drawing.Point(609, 133)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.ReadOnly = True
        Me.lblEmail.Size = New System.Drawing.Size(150, 20)
        Me.lblEmail.TabIndex = 67
        Me.lblEmail.TabStop = False
        Me.lblEmail.Text = "Rezept Email versenden"
        Me.ToolTip1.SetToolTip(Me.lblEmail, "Rezept per Email versenden")
        Me.lblEmail.WordWrap = False
        '
        'cmdEmail
        '
        Me.cmdEmail.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEmail.Image = CType(resources.GetObject("cmdEmail.Image"), System.Drawing.Image)
        Me.cmdEmail.Location = New System.Drawing.Point(763, 137)
        Me.cmdEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(16, 11)
        Me.cmdEmail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdEmail.TabIndex = 139
        Me.cmdEmail.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdEmail, "Email senden (Standard Emailprogramm)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label5, 2)
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(697, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 26)
        Me.Label5.TabIndex = 275
        Me.Label5.Text = "Zucker je 100 g"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.Label4, 2)
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(609, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 26)
        Me.Label4.TabIndex = 274
        Me.Label4.Text = "Fett je 100 g"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picRed
        '
        Me.picRed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRed.Image = CType(resources.GetObject("picRed.Image"), System.Drawing.Image)
        Me.picRed.Location = New System.Drawing.Point(666, 26)
        Me.picRed.Margin = New System.Windows.Forms.Padding(0)
        Me.picRed.Name = "picRed"
        Me.picRed.Size = New System.Drawing.Size(28, 26)
        Me.picRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRed.TabIndex = 272
        Me.picRed.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRed, "Klicke wenn mehr als 20 g Fett je 100 g")
        '
        'picYellow
        '
        Me.picYellow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picYellow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picYellow.Image = CType(resources.GetObject("picYellow.Image"), System.Drawing.Image)
        Me.picYellow.Location = New System.Drawing.Point(666, 52)
        Me.picYellow.Margin = New System.Windows.Forms.Padding(0)
        Me.picYellow.Name = "picYellow"
        Me.picYellow.Size = New System.Drawing.Size(28, 26)
        Me.picYellow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picYellow.TabIndex = 273
        Me.picYellow.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picYellow, "Klicke bei 3 - 20 g Fett je 100 g")
        '
        'picGreen
        '
        Me.picGreen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picGreen.Image = CType(resources.GetObject("picGreen.Image"), System.Drawing.Image)
        Me.picGreen.Location = New System.Drawing.Point(666, 78)
        Me.picGreen.Margin = New System.Windows.Forms.Padding(0)
        Me.picGreen.Name = "picGreen"
        Me.picGreen.Size = New System.Drawing.Size(28, 26)
        Me.picGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGreen.TabIndex = 273
        Me.picGreen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picGreen, "Klicke wenn weniger als 3 g Fett je 100 g")
        '
        'picRedZ
        '
        Me.picRedZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picRedZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRedZ.Image = CType(resources.GetObject("picRedZ.Image"), System.Drawing.Image)
        Me.picRedZ.Location = New System.Drawing.Point(762, 26)
        Me.picRedZ.Margin = New System.Windows.Forms.Padding(0)
        Me.picRedZ.Name = "picRedZ"
        Me.picRedZ.Size = New System.Drawing.Size(27, 26)
        Me.picRedZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRedZ.TabIndex = 273
        Me.picRedZ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picRedZ, "Klicke wenn mehr als 12,5 g Zucker je 100g")
        '
        'picYellowZ
        '
        Me.picYellowZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picYellowZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picYellowZ.Image = CType(resources.GetObject("picYellowZ.Image"), System.Drawing.Image)
        Me.picYellowZ.Location = New System.Drawing.Point(762, 52)
        Me.picYellowZ.Margin = New System.Windows.Forms.Padding(0)
        Me.picYellowZ.Name = "picYellowZ"
        Me.picYellowZ.Size = New System.Drawing.Size(27, 26)
        Me.picYellowZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picYellowZ.TabIndex = 274
        Me.picYellowZ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picYellowZ, "Klicke bei 5 - 12,5 g Zucker je 100 g")
        '
        'picGreenZ
        '
        Me.picGreenZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picGreenZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picGreenZ.Image = CType(resources.GetObject("picGreenZ.Image"), System.Drawing.Image)
        Me.picGreenZ.Location = New System.Drawing.Point(762, 78)
        Me.picGreenZ.Margin = New System.Windows.Forms.Padding(0)
        Me.picGreenZ.Name = "picGreenZ"
        Me.picGreenZ.Size = New System.Drawing.Size(27, 26)
        Me.picGreenZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGreenZ.TabIndex = 274
        Me.picGreenZ.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picGreenZ, "Klicke wenn weniger als 5 g Zucker je 100g")
        '
        'lblFettRed
        '
        Me.lblFettRed.AutoSize = True
        Me.lblFettRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFettRed.Location = New System.Drawing.Point(606, 26)
        Me.lblFettRed.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFettRed.Name = "lblFettRed"
        Me.lblFettRed.Size = New System.Drawing.Size(60, 26)
        Me.lblFettRed.TabIndex = 276
        Me.lblFettRed.Tag = ""
        Me.lblFettRed.Text = "> 20 g"
        Me.lblFettRed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFettYellow
        '
        Me.lblFettYellow.AutoSize = True
        Me.lblFettYellow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFettYellow.Location = New System.Drawing.Point(606, 52)
        Me.lblFettYellow.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFettYellow.Name = "lblFettYellow"
        Me.lblFettYellow.Size = New System.Drawing.Size(60, 26)
        Me.lblFettYellow.TabIndex = 277
        Me.lblFettYellow.Text = "3 - 20 gr"
        Me.lblFettYellow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFettGreen
        '
        Me.lblFettGreen.AutoSize = True
        Me.lblFettGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFettGreen.Location = New System.Drawing.Point(606, 78)
        Me.lblFettGreen.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFettGreen.Name = "lblFettGreen"
        Me.lblFettGreen.Size = New System.Drawing.Size(60, 26)
        Me.lblFettGreen.TabIndex = 278
        Me.lblFettGreen.Text = "< 3 g"
        Me.lblFettGreen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZuckerRed
        '
        Me.lblZuckerRed.AutoSize = True
        Me.lblZuckerRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZuckerRed.Location = New System.Drawing.Point(694, 26)
        Me.lblZuckerRed.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZuckerRed.Name = "lblZuckerRed"
        Me.lblZuckerRed.Size = New System.Drawing.Size(68, 26)
        Me.lblZuckerRed.TabIndex = 279
        Me.lblZuckerRed.Tag = ""
        Me.lblZuckerRed.Text = "> 12,5 g"
        Me.lblZuckerRed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZuckerYellow
        '
        Me.lblZuckerYellow.AutoSize = True
        Me.lblZuckerYellow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZuckerYellow.Location = New System.Drawing.Point(694, 52)
        Me.lblZuckerYellow.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZuckerYellow.Name = "lblZuckerYellow"
        Me.lblZuckerYellow.Size = New System.Drawing.Size(68, 26)
        Me.lblZuckerYellow.TabIndex = 280
        Me.lblZuckerYellow.Text = "5 - 12,5 g"
        Me.lblZuckerYellow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZuckerGreen
        '
        Me.lblZuckerGreen.AutoSize = True
        Me.lblZuckerGreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZuckerGreen.Location = New System.Drawing.Point(694, 78)
        Me.lblZuckerGreen.Margin = New System.Windows.Forms.Padding(0)
        Me.lblZuckerGreen.Name = "lblZuckerGreen"
        Me.lblZuckerGreen.Size = New System.Drawing.Size(68, 26)
        Me.lblZuckerGreen.TabIndex = 281
        Me.lblZuckerGreen.Text = "< 5 g"
        Me.lblZuckerGreen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAmpelZ
        '
        Me.txtAmpelZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAmpelZ.Location = New System.Drawing.Point(697, 107)
        Me.txtAmpelZ.Name = "txtAmpelZ"
        Me.txtAmpelZ.ReadOnly = True
        Me.txtAmpelZ.Size = New System.Drawing.Size(62, 20)
        Me.txtAmpelZ.TabIndex = 25
        Me.txtAmpelZ.TabStop = False
        '
        'lblSchwierigkeit
        '
        Me.lblSchwierigkeit.BackColor = System.Drawing.Color.Lavender
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblSchwierigkeit, 2)
        Me.lblSchwierigkeit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSchwierigkeit.Location = New System.Drawing.Point(609, 263)
        Me.lblSchwierigkeit.Name = "lblSchwierigkeit"
        Me.lblSchwierigkeit.ReadOnly = True
        Me.lblSchwierigkeit.Size = New System.Drawing.Size(82, 20)
        Me.lblSchwierigkeit.TabIndex = 44
        Me.lblSchwierigkeit.TabStop = False
        Me.lblSchwierigkeit.Text = "Schwierigkeit:"
        Me.lblSchwierigkeit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblSchwierigkeit.WordWrap = False
        '
        'txtSchwierigkeit
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtSchwierigkeit, 2)
        Me.txtSchwierigkeit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSchwierigkeit.FormattingEnabled = True
        Me.txtSchwierigkeit.Items.AddRange(New Object() {"Sehr klein", "Klein", "Mittel", "Groß", "Sehr groß"})
        Me.txtSchwierigkeit.Location = New System.Drawing.Point(697, 263)
        Me.txtSchwierigkeit.Name = "txtSchwierigkeit"
        Me.txtSchwierigkeit.Size = New System.Drawing.Size(89, 21)
        Me.txtSchwierigkeit.TabIndex = 5
        '
        'lblPreis
        '
        Me.lblPreis.BackColor = System.Drawing.Color.Lavender
        Me.lblPreis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPreis.Location = New System.Drawing.Point(389, 289)
        Me.lblPreis.Name = "lblPreis"
        Me.lblPreis.ReadOnly = True
        Me.lblPreis.Size = New System.Drawing.Size(105, 20)
        Me.lblPreis.TabIndex = 45
        Me.lblPreis.TabStop = False
        Me.lblPreis.Text = "Preiskategorie in €"
        Me.lblPreis.WordWrap = False
        '
        'txtPreiskategorie
        '
        Me.txtPreiskategorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPreiskategorie.Location = New System.Drawing.Point(500, 289)
        Me.txtPreiskategorie.Name = "txtPreiskategorie"
        Me.txtPreiskategorie.Size = New System.Drawing.Size(60, 20)
        Me.txtPreiskategorie.TabIndex = 6
        Me.txtPreiskategorie.Tag = ""
        Me.txtPreiskategorie.Text = "0,00"
        Me.txtPreiskategorie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInternet
        '
        Me.lblInternet.BackColor = System.Drawing.Color.Lavender
        Me.lblInternet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInternet.Location = New System.Drawing.Point(389, 315)
        Me.lblInternet.Name = "lblInternet"
        Me.lblInternet.ReadOnly = True
        Me.lblInternet.Size = New System.Drawing.Size(105, 20)
        Me.lblInternet.TabIndex = 46
        Me.lblInternet.TabStop = False
        Me.lblInternet.Text = "Quelle Internet"
        Me.lblInternet.WordWrap = False
        '
        'txtInternet
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtInternet, 5)
        Me.txtInternet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInternet.Location = New System.Drawing.Point(500, 315)
        Me.txtInternet.Name = "txtInternet"
        Me.txtInternet.Size = New System.Drawing.Size(259, 20)
        Me.txtInternet.TabIndex = 8
        '
        'cmdInternet
        '
        Me.cmdInternet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdInternet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInternet.Image = CType(resources.GetObject("cmdInternet.Image"), System.Drawing.Image)
        Me.cmdInternet.Location = New System.Drawing.Point(763, 317)
        Me.cmdInternet.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdInternet.Name = "cmdInternet"
        Me.cmdInternet.Size = New System.Drawing.Size(16, 16)
        Me.cmdInternet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdInternet.TabIndex = 140
        Me.cmdInternet.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdInternet, "Internetseite des Autors anzeigen")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(389, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 26)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Werte Je 100 Gramm"
        '
        'lblKalorien
        '
        Me.lblKalorien.BackColor = System.Drawing.Color.Lavender
        Me.lblKalorien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblKalorien.Location = New System.Drawing.Point(389, 367)
        Me.lblKalorien.Name = "lblKalorien"
        Me.lblKalorien.ReadOnly = True
        Me.lblKalorien.Size = New System.Drawing.Size(105, 20)
        Me.lblKalorien.TabIndex = 47
        Me.lblKalorien.TabStop = False
        Me.lblKalorien.Text = "Kalorien in kcal "
        Me.lblKalorien.WordWrap = False
        '
        'lblFett
        '
        Me.lblFett.BackColor = System.Drawing.Color.Lavender
        Me.lblFett.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFett.Location = New System.Drawing.Point(389, 393)
        Me.lblFett.Name = "lblFett"
        Me.lblFett.ReadOnly = True
        Me.lblFett.Size = New System.Drawing.Size(105, 20)
        Me.lblFett.TabIndex = 48
        Me.lblFett.TabStop = False
        Me.lblFett.Text = "Fett in Gramm"
        Me.lblFett.WordWrap = False
        '
        'lblZucker
        '
        Me.lblZucker.BackColor = System.Drawing.Color.Lavender
        Me.lblZucker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblZucker.Location = New System.Drawing.Point(389, 419)
        Me.lblZucker.Name = "lblZucker"
        Me.lblZucker.ReadOnly = True
        Me.lblZucker.Size = New System.Drawing.Size(105, 20)
        Me.lblZucker.TabIndex = 49
        Me.lblZucker.TabStop = False
        Me.lblZucker.Text = "Zucker in Gramm"
        Me.lblZucker.WordWrap = False
        '
        'txtKalorienKcal
        '
        Me.txtKalorienKcal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKalorienKcal.Location = New System.Drawing.Point(500, 367)
        Me.txtKalorienKcal.Name = "txtKalorienKcal"
        Me.txtKalorienKcal.Size = New System.Drawing.Size(60, 20)
        Me.txtKalorienKcal.TabIndex = 9
        Me.txtKalorienKcal.Text = "0"
        Me.txtKalorienKcal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFettGramm
        '
        Me.txtFettGramm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFettGramm.Location = New System.Drawing.Point(500, 393)
        Me.txtFettGramm.Name = "txtFettGramm"
        Me.txtFettGramm.Size = New System.Drawing.Size(60, 20)
        Me.txtFettGramm.TabIndex = 10
        Me.txtFettGramm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZuckerGramm
        '
        Me.txtZuckerGramm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZuckerGramm.Location = New System.Drawing.Point(500, 419)
        Me.txtZuckerGramm.Name = "txtZuckerGramm"
        Me.txtZuckerGramm.Size = New System.Drawing.Size(60, 20)
        Me.txtZuckerGramm.TabIndex = 11
        Me.txtZuckerGramm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFrei2
        '
        Me.lblFrei2.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei2, 2)
        Me.lblFrei2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei2.Location = New System.Drawing.Point(578, 367)
        Me.lblFrei2.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei2.Name = "lblFrei2"
        Me.lblFrei2.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei2.TabIndex = 22
        Me.lblFrei2.TabStop = False
        Me.lblFrei2.Text = "Frei"
        Me.lblFrei2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblFrei2.WordWrap = False
        '
        'txtFrei2
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei2, 3)
        Me.txtFrei2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei2.Location = New System.Drawing.Point(669, 367)
        Me.txtFrei2.Name = "txtFrei2"
        Me.txtFrei2.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei2.TabIndex = 15
        '
        'lblFrei3
        '
        Me.lblFrei3.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei3, 2)
        Me.lblFrei3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei3.Location = New System.Drawing.Point(578, 393)
        Me.lblFrei3.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei3.Name = "lblFrei3"
        Me.lblFrei3.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei3.TabIndex = 23
        Me.lblFrei3.TabStop = False
        Me.lblFrei3.Text = "Frei"
        Me.lblFrei3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblFrei3.WordWrap = False
        '
        'txtFrei3
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei3, 3)
        Me.txtFrei3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei3.Location = New System.Drawing.Point(669, 393)
        Me.txtFrei3.Name = "txtFrei3"
        Me.txtFrei3.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei3.TabIndex = 16
        '
        'lblFrei5
        '
        Me.lblFrei5.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei5, 2)
        Me.lblFrei5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei5.Location = New System.Drawing.Point(578, 445)
        Me.lblFrei5.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei5.Name = "lblFrei5"
        Me.lblFrei5.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei5.TabIndex = 25
        Me.lblFrei5.TabStop = False
        Me.lblFrei5.Text = "Frei"
        Me.lblFrei5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblFrei5.WordWrap = False
        '
        'txtFrei5
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei5, 3)
        Me.txtFrei5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei5.Location = New System.Drawing.Point(669, 445)
        Me.txtFrei5.Name = "txtFrei5"
        Me.txtFrei5.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei5.TabIndex = 18
        '
        'lblFrei4
        '
        Me.lblFrei4.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei4, 2)
        Me.lblFrei4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei4.Location = New System.Drawing.Point(578, 419)
        Me.lblFrei4.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei4.Name = "lblFrei4"
        Me.lblFrei4.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei4.TabIndex = 24
        Me.lblFrei4.TabStop = False
        Me.lblFrei4.Text = "Frei"
        Me.lblFrei4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblFrei4.WordWrap = False
        '
        'txtFrei4
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei4, 3)
        Me.txtFrei4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei4.Location = New System.Drawing.Point(669, 419)
        Me.txtFrei4.Name = "txtFrei4"
        Me.txtFrei4.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei4.TabIndex = 17
        '
        'lblFrei1
        '
        Me.lblFrei1.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei1, 2)
        Me.lblFrei1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei1.Location = New System.Drawing.Point(578, 341)
        Me.lblFrei1.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei1.Name = "lblFrei1"
        Me.lblFrei1.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei1.TabIndex = 21
        Me.lblFrei1.TabStop = False
        Me.lblFrei1.Text = "Frei"
        Me.lblFrei1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblFrei1.WordWrap = False
        '
        'txtFrei1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei1, 3)
        Me.txtFrei1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei1.Location = New System.Drawing.Point(669, 341)
        Me.txtFrei1.Name = "txtFrei1"
        Me.txtFrei1.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei1.TabIndex = 14
        '
        'lblEiweiss
        '
        Me.lblEiweiss.BackColor = System.Drawing.Color.Lavender
        Me.lblEiweiss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEiweiss.Location = New System.Drawing.Point(389, 471)
        Me.lblEiweiss.Name = "lblEiweiss"
        Me.lblEiweiss.ReadOnly = True
        Me.lblEiweiss.Size = New System.Drawing.Size(105, 20)
        Me.lblEiweiss.TabIndex = 50
        Me.lblEiweiss.TabStop = False
        Me.lblEiweiss.Text = "Eiweiß in Gramm"
        Me.lblEiweiss.WordWrap = False
        '
        'txtEiweiss
        '
        Me.txtEiweiss.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEiweiss.Location = New System.Drawing.Point(500, 471)
        Me.txtEiweiss.Name = "txtEiweiss"
        Me.txtEiweiss.Size = New System.Drawing.Size(60, 20)
        Me.txtEiweiss.TabIndex = 13
        Me.txtEiweiss.Text = "0"
        Me.txtEiweiss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKohlehydrate
        '
        Me.txtKohlehydrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtKohlehydrate.Location = New System.Drawing.Point(500, 445)
        Me.txtKohlehydrate.Name = "txtKohlehydrate"
        Me.txtKohlehydrate.Size = New System.Drawing.Size(60, 20)
        Me.txtKohlehydrate.TabIndex = 12
        Me.txtKohlehydrate.Text = "0"
        Me.txtKohlehydrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdDruckAnm
        '
        Me.cmdDruckAnm.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdDruckAnm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDruckAnm.Image = CType(resources.GetObject("cmdDruckAnm.Image"), System.Drawing.Image)
        Me.cmdDruckAnm.Location = New System.Drawing.Point(765, 526)
        Me.cmdDruckAnm.Name = "cmdDruckAnm"
        Me.cmdDruckAnm.Size = New System.Drawing.Size(16, 15)
        Me.cmdDruckAnm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdDruckAnm.TabIndex = 150
        Me.cmdDruckAnm.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmdDruckAnm, "Einkaufszettel drucken")
        '
        'txtFrei6
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtFrei6, 3)
        Me.txtFrei6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFrei6.Location = New System.Drawing.Point(669, 471)
        Me.txtFrei6.Name = "txtFrei6"
        Me.txtFrei6.Size = New System.Drawing.Size(117, 20)
        Me.txtFrei6.TabIndex = 19
        '
        'lblFrei6
        '
        Me.lblFrei6.BackColor = System.Drawing.Color.Azure
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFrei6, 2)
        Me.lblFrei6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrei6.Location = New System.Drawing.Point(578, 471)
        Me.lblFrei6.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.lblFrei6.Name = "lblFrei6"
        Me.lblFrei6.Size = New System.Drawing.Size(85, 20)
        Me.lblFrei6.TabIndex = 26
        Me.lblFrei6.TabStop = False
        Me.lblFrei6.Text = "Frei"
        Me.lblFrei6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.Location = New System.Drawing.Point(669, 107)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(16, 19)
        Me.TextBox1.TabIndex = 282
        Me.TextBox1.TabStop = False
        Me.TextBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(497, 338)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(66, 26)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 283
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Kalorien berechnen")
        '
        'tlbRezeptDrucken
        '
        Me.tlbRezeptDrucken.AutoSize = False
        Me.tlbRezeptDrucken.Image = CType(resources.GetObject("tlbRezeptDrucken.Image"), System.Drawing.Image)
        Me.tlbRezeptDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbRezeptDrucken.Name = "tlbRezeptDrucken"
        Me.tlbRezeptDrucken.Size = New System.Drawing.Size(40, 39)
        Me.tlbRezeptDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbRezeptDrucken.ToolTipText = "Rezept drucken"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatei, Me.mnuPrint, Me.mnuRezept, Me.mnuZutaten, Me.mnuZubereitung, Me.mnuExport, Me.mnuFoto, Me.mnuExtras, Me.mnuAnsicht, Me.mnuTabellen, Me.mnuOPt, Me.mnuHilfe, Me.INFOVollversionToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 42)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1008, 24)
        Me.MainMenu1.TabIndex = 121
        '
        'mnuDatei
        '
        Me.mnuDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewRez, Me.mnuOpen, Me.mnuNewDB, Me.sepOpen, Me.mnuSicherung, Me.mnuWiederherst, Me.sepImport, Me.mnuEnde})
        Me.mnuDatei.Name = "mnuDatei"
        Me.mnuDatei.Size = New System.Drawing.Size(46, 20)
        Me.mnuDatei.Text = "Datei"
        '
        'mnuNewRez
        '
        Me.mnuNewRez.Name = "mnuNewRez"
        Me.mnuNewRez.Size = New System.Drawing.Size(250, 22)
        Me.mnuNewRez.Text = "&Neues Rezept anlegen"
        '
        'mnuOpen
        '
        Me.mnuOpen.Enabled = False
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(250, 22)
        Me.mnuOpen.Text = "Datenbank öffnen"
        '
        'mnuNewDB
        '
        Me.mnuNewDB.Name = "mnuNewDB"
        Me.mnuNewDB.Size = New System.Drawing.Size(250, 22)
        Me.mnuNewDB.Text = "Neue Datenbank anlegen"
        '
        'sepOpen
        '
        Me.sepOpen.Name = "sepOpen"
        Me.sepOpen.Size = New System.Drawing.Size(247, 6)
        '
        'mnuSicherung
        '
        Me.mnuSicherung.Name = "mnuSicherung"
        Me.mnuSicherung.Size = New System.Drawing.Size(250, 22)
        Me.mnuSicherung.Text = "Sicherungs&kopie erstellen"
        '
        'mnuWiederherst
        '
        Me.mnuWiederherst.Name = "mnuWiederherst"
        Me.mnuWiederherst.Size = New System.Drawing.Size(250, 22)
        Me.mnuWiederherst.Text = "Sicherungskopie &wiederherstellen"
        '
        'sepImport
        '
        Me.sepImport.Name = "sepImport"
        Me.sepImport.Size = New System.Drawing.Size(247, 6)
        '
        'mnuEnde
        '
        Me.mnuEnde.Name = "mnuEnde"
        Me.mnuEnde.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuEnde.Size = New System.Drawing.Size(250, 22)
        Me.mnuEnde.Text = "&Beenden"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRezeptPrint, Me.mnuSep2, Me.mnuSeiteDrucken, Me.mnuListeDrucken, Me.mnuEinkZettDrucken})
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(63, 20)
        Me.mnuPrint.Text = "&Drucken"
        '
        'mnuRezeptPrint
        '
        Me.mnuRezeptPrint.Name = "mnuRezeptPrint"
        Me.mnuRezeptPrint.Size = New System.Drawing.Size(384, 22)
        Me.mnuRezeptPrint.Text = "Rezept drucken"
        '
        'mnuSep2
        '
        Me.mnuSep2.Name = "mnuSep2"
        Me.mnuSep2.Size = New System.Drawing.Size(381, 6)
        '
        'mnuSeiteDrucken
        '
        Me.mnuSeiteDrucken.Name = "mnuSeiteDrucken"
        Me.mnuSeiteDrucken.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuSeiteDrucken.Size = New System.Drawing.Size(384, 22)
        Me.mnuSeiteDrucken.Text = "&Drucken diese Seite "
        '
        'mnuListeDrucken
        '
        Me.mnuListeDrucken.Name = "mnuListeDrucken"
        Me.mnuListeDrucken.Size = New System.Drawing.Size(384, 22)
        Me.mnuListeDrucken.Text = "Drucken &Liste nur Rezept-Titel (Siehe auch Ansicht Tabelle)"
        '
        'mnuEinkZettDrucken
        '
        Me.mnuEinkZettDrucken.Name = "mnuEinkZettDrucken"
        Me.mnuEinkZettDrucken.Size = New System.Drawing.Size(384, 22)
        Me.mnuEinkZettDrucken.Text = "&Einkaufszettel drucken"
        '
        'mnuRezept
        '
        Me.mnuRezept.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNeuesRezept, Me.mnuRezeptDelete, Me.mnuSepDat, Me.mnuDatCopy, Me.ToolStripSeparator2, Me.mnuDelAlleFelder, Me.ToolStripSeparator1, Me.mnuPrintRezept, Me.mnuKalBerechnen})
        Me.mnuRezept.Name = "mnuRezept"
        Me.mnuRezept.Size = New System.Drawing.Size(54, 20)
        Me.mnuRezept.Text = "Rezept"
        '
        'mnuNeuesRezept
        '
        Me.mnuNeuesRezept.Name = "mnuNeuesRezept"
        Me.mnuNeuesRezept.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNeuesRezept.Size = New System.Drawing.Size(244, 22)
        Me.mnuNeuesRezept.Text = "&Neues Rezept anlegen"
        '
        'mnuRezeptDelete
        '
        Me.mnuRezeptDelete.Name = "mnuRezeptDelete"
        Me.mnuRezeptDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuRezeptDelete.Size = New System.Drawing.Size(244, 22)
        Me.mnuRezeptDelete.Text = "aktuelles Rezept &löschen"
        '
        'mnuSepDat
        '
        Me.mnuSepDat.Name = "mnuSepDat"
        Me.mnuSepDat.Size = New System.Drawing.Size(241, 6)
        '
        'mnuDatCopy
        '
        Me.mnuDatCopy.Name = "mnuDatCopy"
        Me.mnuDatCopy.Size = New System.Drawing.Size(244, 22)
        Me.mnuDatCopy.Text = "Rezept duplizieren "
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(241, 6)
        '
        'mnuDelAlleFelder
        '
        Me.mnuDelAlleFelder.Name = "mnuDelAlleFelder"
        Me.mnuDelAlleFelder.Size = New System.Drawing.Size(244, 22)
        Me.mnuDelAlleFelder.Text = "Alle Felder löschen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(241, 6)
        '
        'mnuPrintRezept
        '
        Me.mnuPrintRezept.Name = "mnuPrintRezept"
        Me.mnuPrintRezept.Size = New System.Drawing.Size(244, 22)
        Me.mnuPrintRezept.Text = "Rezept drucken"
        '
        'mnuKalBerechnen
        '
        Me.mnuKalBerechnen.Name = "mnuKalBerechnen"
        Me.mnuKalBerechnen.Size = New System.Drawing.Size(244, 22)
        Me.mnuKalBerechnen.Text = "Kalorien berechnen"
        '
        'mnuZutaten
        '
        Me.mnuZutaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZutatenToTxt, Me.sepFontZutaten, Me.mnuHintgrundZutaten, Me.mnuFontZutaten, Me.ToolStripSeparator3, Me.mnuPrintZutaten, Me.ToolStripSeparator4, Me.mnuToEinkzettel})
        Me.mnuZutaten.Name = "mnuZutaten"
        Me.mnuZutaten.Size = New System.Drawing.Size(60, 20)
        Me.mnuZutaten.Text = "&Zutaten"
        '
        'mnuZutatenToTxt
        '
        Me.mnuZutatenToTxt.Name = "mnuZutatenToTxt"
        Me.mnuZutatenToTxt.Size = New System.Drawing.Size(290, 22)
        Me.mnuZutatenToTxt.Text = "Zutaten in Textverarbeitung bearbeiten"
        '
        'sepFontZutaten
        '
        Me.sepFontZutaten.Name = "sepFontZutaten"
        Me.sepFontZutaten.Size = New System.Drawing.Size(287, 6)
        '
        'mnuHintgrundZutaten
        '
        Me.mnuHintgrundZutaten.Image = CType(resources.GetObject("mnuHintgrundZutaten.Image"), System.Drawing.Image)
        Me.mnuHintgrundZutaten.Name = "mnuHintgrundZutaten"
        Me.mnuHintgrundZutaten.Size = New System.Drawing.Size(290, 22)
        Me.mnuHintgrundZutaten.Text = "Hintergrundfarbe Textfeld Zutaten"
        '
        'mnuFontZutaten
        '
        Me.mnuFontZutaten.Image = CType(resources.GetObject("mnuFontZutaten.Image"), System.Drawing.Image)
        Me.mnuFontZutaten.Name = "mnuFontZutaten"
        Me.mnuFontZutaten.Size = New System.Drawing.Size(290, 22)
        Me.mnuFontZutaten.Text = "Standardschrift und Schriftgröße Zutaten"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(287, 6)
        '
        'mnuPrintZutaten
        '
        Me.mnuPrintZutaten.Name = "mnuPrintZutaten"
        Me.mnuPrintZutaten.Size = New System.Drawing.Size(290, 22)
        Me.mnuPrintZutaten.Text = "Zutaten drucken"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(287, 6)
        '
        'mnuToEinkzettel
        '
        Me.mnuToEinkzettel.Name = "mnuToEinkzettel"
        Me.mnuToEinkzettel.Size = New System.Drawing.Size(290, 22)
        Me.mnuToEinkzettel.Text = "Zutaten an &Einkaufszettel übergeben"
        '
        'mnuZubereitung
        '
        Me.mnuZubereitung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZubereitungToTxt, Me.ToolStripSeparator7, Me.mnuHintergrungZubereitung, Me.mnuFontZubereitung, Me.mnuZubereitungDrucken})
        Me.mnuZubereitung.Name = "mnuZubereitung"
        Me.mnuZubereitung.Size = New System.Drawing.Size(84, 20)
        Me.mnuZubereitung.Text = "Zubereitung"
        '
        'mnuZubereitungToTxt
        '
        Me.mnuZubereitungToTxt.Name = "mnuZubereitungToTxt"
        Me.mnuZubereitungToTxt.Size = New System.Drawing.Size(314, 22)
        Me.mnuZubereitungToTxt.Text = "Zubereitung in Textverarbeitung bearbeiten"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(311, 6)
        '
        'mnuHintergrungZubereitung
        '
        Me.mnuHintergrungZubereitung.Name = "mnuHintergrungZubereitung"
        Me.mnuHintergrungZubereitung.Size = New System.Drawing.Size(314, 22)
        Me.mnuHintergrungZubereitung.Text = "Hintergrundfarbe Textfeld Zubereitung"
        '
        'mnuFontZubereitung
        '
        Me.mnuFontZubereitung.Name = "mnuFontZubereitung"
        Me.mnuFontZubereitung.Size = New System.Drawing.Size(314, 22)
        Me.mnuFontZubereitung.Text = "Standardschrift und Schriftgröße Zubereitung"
        '
        'mnuZubereitungDrucken
        '
        Me.mnuZubereitungDrucken.Name = "mnuZubereitungDrucken"
        Me.mnuZubereitungDrucken.Size = New System.Drawing.Size(314, 22)
        Me.mnuZubereitungDrucken.Text = "Zubereitung drucken"
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExcel7, Me.sepHtml, Me.mnuHTML, Me.mnuHTMLm, Me.mnuHTMLg, Me.sepNewGrp, Me.mnuSaveZutaten, Me.mnuSepExp})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(52, 20)
        Me.mnuExport.Text = "E&xport"
        '
        'mnuExcel7
        '
        Me.mnuExcel7.Name = "mnuExcel7"
        Me.mnuExcel7.Size = New System.Drawing.Size(208, 22)
        Me.mnuExcel7.Text = "EXCEL 7  (*.xlsx)"
        '
        'sepHtml
        '
        Me.sepHtml.Name = "sepHtml"
        Me.sepHtml.Size = New System.Drawing.Size(205, 6)
        '
        'mnuHTML
        '
        Me.mnuHTML.Name = "mnuHTML"
        Me.mnuHTML.Size = New System.Drawing.Size(208, 22)
        Me.mnuHTML.Text = "HTML (kleines Bild)"
        '
        'mnuHTMLm
        '
        Me.mnuHTMLm.Name = "mnuHTMLm"
        Me.mnuHTMLm.Size = New System.Drawing.Size(208, 22)
        Me.mnuHTMLm.Text = "HTML (mittelgroßes Bild)"
        '
        'mnuHTMLg
        '
        Me.mnuHTMLg.Name = "mnuHTMLg"
        Me.mnuHTMLg.Size = New System.Drawing.Size(208, 22)
        Me.mnuHTMLg.Text = "HTML (großes Bild)"
        '
        'sepNewGrp
        '
        Me.sepNewGrp.Name = "sepNewGrp"
        Me.sepNewGrp.Size = New System.Drawing.Size(205, 6)
        '
        'mnuSaveZutaten
        '
        Me.mnuSaveZutaten.Name = "mnuSaveZutaten"
        Me.mnuSaveZutaten.Size = New System.Drawing.Size(208, 22)
        Me.mnuSaveZutaten.Text = "Rezept speichern unter"
        '
        'mnuSepExp
        '
        Me.mnuSepExp.Name = "mnuSepExp"
        Me.mnuSepExp.Size = New System.Drawing.Size(205, 6)
        '
        'mnuFoto
        '
        Me.mnuFoto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScan, Me.mnuFotoLoeschen})
        Me.mnuFoto.Name = "mnuFoto"
        Me.mnuFoto.Size = New System.Drawing.Size(43, 20)
        Me.mnuFoto.Text = "&Foto"
        '
        'mnuScan
        '
        Me.mnuScan.Name = "mnuScan"
        Me.mnuScan.Size = New System.Drawing.Size(447, 22)
        Me.mnuScan.Text = "Foto einfügen aus Datei (Alternativ per Drag an Drop aus dem Explorer)"
        '
        'mnuFotoLoeschen
        '
        Me.mnuFotoLoeschen.Name = "mnuFotoLoeschen"
        Me.mnuFotoLoeschen.Size = New System.Drawing.Size(447, 22)
        Me.mnuFotoLoeschen.Text = "Foto löschen"
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTextverarbeitung, Me.sepEkz, Me.mnuEkz, Me.sepText, Me.mnuEmailSenden, Me.sepMoJa, Me.mnuProgramme})
        Me.mnuExtras.Name = "mnuExtras"
        Me.mnuExtras.Size = New System.Drawing.Size(49, 20)
        Me.mnuExtras.Text = "&Extras"
        '
        'mnuTextverarbeitung
        '
        Me.mnuTextverarbeitung.Name = "mnuTextverarbeitung"
        Me.mnuTextverarbeitung.Size = New System.Drawing.Size(218, 22)
        Me.mnuTextverarbeitung.Text = "Textverarbeitung"
        '
        'sepEkz
        '
        Me.sepEkz.Name = "sepEkz"
        Me.sepEkz.Size = New System.Drawing.Size(215, 6)
        '
        'mnuEkz
        '
        Me.mnuEkz.Name = "mnuEkz"
        Me.mnuEkz.Size = New System.Drawing.Size(218, 22)
        Me.mnuEkz.Text = "Einkaufszettel"
        '
        'sepText
        '
        Me.sepText.Name = "sepText"
        Me.sepText.Size = New System.Drawing.Size(215, 6)
        '
        'mnuEmailSenden
        '
        Me.mnuEmailSenden.Name = "mnuEmailSenden"
        Me.mnuEmailSenden.Size = New System.Drawing.Size(218, 22)
        Me.mnuEmailSenden.Text = "Rezept per Email versenden"
        '
        'sepMoJa
        '
        Me.sepMoJa.Name = "sepMoJa"
        Me.sepMoJa.Size = New System.Drawing.Size(215, 6)
        '
        'mnuProgramme
        '
        Me.mnuProgramme.Name = "mnuProgramme"
        Me.mnuProgramme.Size = New System.Drawing.Size(218, 22)
        Me.mnuProgramme.Text = "Hyperlinks starten"
        '
        'mnuAnsicht
        '
        Me.mnuAnsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTabellenansicht, Me.KalorienTabelleToolStripMenuItem})
        Me.mnuAnsicht.Name = "mnuAnsicht"
        Me.mnuAnsicht.Size = New System.Drawing.Size(59, 20)
        Me.mnuAnsicht.Text = "&Ansicht"
        '
        'mnuTabellenansicht
        '
        Me.mnuTabellenansicht.Name = "mnuTabellenansicht"
        Me.mnuTabellenansicht.Size = New System.Drawing.Size(160, 22)
        Me.mnuTabellenansicht.Text = "&Tabellenansicht"
        '
        'KalorienTabelleToolStripMenuItem
        '
        Me.KalorienTabelleToolStripMenuItem.Name = "KalorienTabelleToolStripMenuItem"
        Me.KalorienTabelleToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.KalorienTabelleToolStripMenuItem.Text = "Kalorien-Tabelle"
        '
        'mnuTabellen
        '
        Me.mnuTabellen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListShowAlle, Me.sepAlleAnz, Me.mnuTabFontSize, Me.mnuSepSave, Me.mnuFontListe})
        Me.mnuTabellen.Name = "mnuTabellen"
        Me.mnuTabellen.Size = New System.Drawing.Size(113, 20)
        Me.mnuTabellen.Text = "&Tabelle einrichten"
        '
        'mnuListShowAlle
        '
        Me.mnuListShowAlle.Enabled = False
        Me.mnuListShowAlle.Name = "mnuListShowAlle"
        Me.mnuListShowAlle.Size = New System.Drawing.Size(281, 22)
        Me.mnuListShowAlle.Text = "Alle anzeigen"
        '
        'sepAlleAnz
        '
        Me.sepAlleAnz.Name = "sepAlleAnz"
        Me.sepAlleAnz.Size = New System.Drawing.Size(278, 6)
        '
        'mnuTabFontSize
        '
        Me.mnuTabFontSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu8, Me.mnu9, Me.mnu10, Me.mnu12})
        Me.mnuTabFontSize.Name = "mnuTabFontSize"
        Me.mnuTabFontSize.Size = New System.Drawing.Size(281, 22)
        Me.mnuTabFontSize.Text = "Schriftgröße in Liste anpassen"
        '
        'mnu8
        '
        Me.mnu8.Name = "mnu8"
        Me.mnu8.Size = New System.Drawing.Size(86, 22)
        Me.mnu8.Text = "8"
        '
        'mnu9
        '
        Me.mnu9.Name = "mnu9"
        Me.mnu9.Size = New System.Drawing.Size(86, 22)
        Me.mnu9.Text = "9"
        '
        'mnu10
        '
        Me.mnu10.Name = "mnu10"
        Me.mnu10.Size = New System.Drawing.Size(86, 22)
        Me.mnu10.Text = "10"
        '
        'mnu12
        '
        Me.mnu12.Name = "mnu12"
        Me.mnu12.Size = New System.Drawing.Size(86, 22)
        Me.mnu12.Text = "12"
        '
        'mnuSepSave
        '
        Me.mnuSepSave.Name = "mnuSepSave"
        Me.mnuSepSave.Size = New System.Drawing.Size(278, 6)
        '
        'mnuFontListe
        '
        Me.mnuFontListe.Name = "mnuFontListe"
        Me.mnuFontListe.Size = New System.Drawing.Size(281, 22)
        Me.mnuFontListe.Text = "Schrift Liste umschalten Fett / Standard"
        '
        'mnuOPt
        '
        Me.mnuOPt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVerkn, Me.sepSicherung, Me.mnuAnzStart, Me.ToolStripSeparator6})
        Me.mnuOPt.Name = "mnuOPt"
        Me.mnuOPt.Size = New System.Drawing.Size(69, 20)
        Me.mnuOPt.Text = "&Optionen"
        '
        'mnuVerkn
        '
        Me.mnuVerkn.Name = "mnuVerkn"
        Me.mnuVerkn.Size = New System.Drawing.Size(292, 22)
        Me.mnuVerkn.Text = "Verknüpfung auf dem Desktop einrichten"
        '
        'sepSicherung
        '
        Me.sepSicherung.Name = "sepSicherung"
        Me.sepSicherung.Size = New System.Drawing.Size(289, 6)
        '
        'mnuAnzStart
        '
        Me.mnuAnzStart.Checked = True
        Me.mnuAnzStart.CheckOnClick = True
        Me.mnuAnzStart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuAnzStart.Name = "mnuAnzStart"
        Me.mnuAnzStart.Size = New System.Drawing.Size(292, 22)
        Me.mnuAnzStart.Text = "Bei Programmstart Startfenster Anzeigen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(289, 6)
        '
        'mnuHilfe
        '
        Me.mnuHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHilfeHtml, Me.mnuHilfePdf, Me.mnuHelp, Me.mnuHilfeListe, Me.mnuHilfeFoto, Me.SepInfo, Me.mnuInfo})
        Me.mnuHilfe.Name = "mnuHilfe"
        Me.mnuHilfe.Size = New System.Drawing.Size(24, 20)
        Me.mnuHilfe.Text = "&?"
        '
        'mnuHilfeHtml
        '
        Me.mnuHilfeHtml.Name = "mnuHilfeHtml"
        Me.mnuHilfeHtml.Size = New System.Drawing.Size(289, 22)
        Me.mnuHilfeHtml.Text = "Hilfe (Html)"
        '
        'mnuHilfePdf
        '
        Me.mnuHilfePdf.Name = "mnuHilfePdf"
        Me.mnuHilfePdf.Size = New System.Drawing.Size(289, 22)
        Me.mnuHilfePdf.Text = "Hilfe (PDF)"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(289, 22)
        Me.mnuHelp.Text = "&Hilfe dieses Fenster"
        '
        'mnuHilfeListe
        '
        Me.mnuHilfeListe.Name = "mnuHilfeListe"
        Me.mnuHilfeListe.Size = New System.Drawing.Size(289, 22)
        Me.mnuHilfeListe.Text = "Hilfe &Listen- u. Gruppenansicht"
        '
        'mnuHilfeFoto
        '
        Me.mnuHilfeFoto.Name = "mnuHilfeFoto"
        Me.mnuHilfeFoto.Size = New System.Drawing.Size(289, 22)
        Me.mnuHilfeFoto.Text = "Hilfe &Foto hinzufügen per Drag and Drop"
        '
        'SepInfo
        '
        Me.SepInfo.Name = "SepInfo"
        Me.SepInfo.Size = New System.Drawing.Size(286, 6)
        '
        'mnuInfo
        '
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.Size = New System.Drawing.Size(289, 22)
        Me.mnuInfo.Text = "&Info"
        '
        'tlbListeDrucken
        '
        Me.tlbListeDrucken.AutoSize = False
        Me.tlbListeDrucken.Image = CType(resources.GetObject("tlbListeDrucken.Image"), System.Drawing.Image)
        Me.tlbListeDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbListeDrucken.Name = "tlbListeDrucken"
        Me.tlbListeDrucken.Size = New System.Drawing.Size(40, 39)
        Me.tlbListeDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbListeDrucken.ToolTipText = "Liste Rezepte drucken"
        '
        'sep3
        '
        Me.sep3.Name = "sep3"
        Me.sep3.Size = New System.Drawing.Size(6, 42)
        '
        'tlbEinkZettDrucken
        '
        Me.tlbEinkZettDrucken.AutoSize = False
        Me.tlbEinkZettDrucken.Image = CType(resources.GetObject("tlbEinkZettDrucken.Image"), System.Drawing.Image)
        Me.tlbEinkZettDrucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbEinkZettDrucken.Name = "tlbEinkZettDrucken"
        Me.tlbEinkZettDrucken.Size = New System.Drawing.Size(40, 39)
        Me.tlbEinkZettDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbEinkZettDrucken.ToolTipText = "Einkaufszettel drucken"
        '
        'tlbTabelle
        '
        Me.tlbTabelle.AutoSize = False
        Me.tlbTabelle.Image = CType(resources.GetObject("tlbTabelle.Image"), System.Drawing.Image)
        Me.tlbTabelle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbTabelle.Name = "tlbTabelle"
        Me.tlbTabelle.Size = New System.Drawing.Size(40, 39)
        Me.tlbTabelle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbTabelle.ToolTipText = "Ansicht Tabelle"
        '
        'btnDelFoto
        '
        Me.btnDelFoto.AutoSize = False
        Me.btnDelFoto.Image = CType(resources.GetObject("btnDelFoto.Image"), System.Drawing.Image)
        Me.btnDelFoto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDelFoto.Name = "btnDelFoto"
        Me.btnDelFoto.Size = New System.Drawing.Size(40, 39)
        Me.btnDelFoto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelFoto.ToolTipText = "Bild löschen"
        '
        'tlbFoto
        '
        Me.tlbFoto.AutoSize = False
        Me.tlbFoto.Image = CType(resources.GetObject("tlbFoto.Image"), System.Drawing.Image)
        Me.tlbFoto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbFoto.Name = "tlbFoto"
        Me.tlbFoto.Size = New System.Drawing.Size(40, 39)
        Me.tlbFoto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbFoto.ToolTipText = "Foto aus Datei"
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._Toolbar1_Button1, Me.tlbNew, Me.tlbDelete, Me.sep5, Me.tlbZutaten, Me.tlbZubereitung, Me.sep13, Me.tlbDuplizieren, Me.sep1, Me.tlbFoto, Me.btnDelFoto, Me.sep3, Me.tlbTabelle, Me.sep2, Me.tlbRezeptDrucken, Me.tlbListeDrucken, Me.tlbEinkZettDrucken, Me.sep4, Me.tbaBrief, Me.sep9, Me.tbaEmail, Me.ToolStripSeparator5, Me.tlbEkz, Me.sep10, Me.tlbHilfe, Me.tlbEnde})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(1008, 42)
        Me.Toolbar1.TabIndex = 122
        '
        '_Toolbar1_Button1
        '
        Me._Toolbar1_Button1.AutoSize = False
        Me._Toolbar1_Button1.Name = "_Toolbar1_Button1"
        Me._Toolbar1_Button1.Size = New System.Drawing.Size(0, 39)
        '
        'tlbNew
        '
        Me.tlbNew.AutoSize = False
        Me.tlbNew.Image = CType(resources.GetObject("tlbNew.Image"), System.Drawing.Image)
        Me.tlbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbNew.Name = "tlbNew"
        Me.tlbNew.Size = New System.Drawing.Size(40, 39)
        Me.tlbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbNew.ToolTipText = "Neues Rezept hinzufügen"
        '
        'tlbDelete
        '
        Me.tlbDelete.AutoSize = False
        Me.tlbDelete.Image = CType(resources.GetObject("tlbDelete.Image"), System.Drawing.Image)
        Me.tlbDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbDelete.Name = "tlbDelete"
        Me.tlbDelete.Size = New System.Drawing.Size(40, 39)
        Me.tlbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbDelete.ToolTipText = "Löscht aktuelles Rezept"
        '
        'sep5
        '
        Me.sep5.Name = "sep5"
        Me.sep5.Size = New System.Drawing.Size(6, 42)
        '
        'tlbZutaten
        '
        Me.tlbZutaten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbZutaten.Image = CType(resources.GetObject("tlbZutaten.Image"), System.Drawing.Image)
        Me.tlbZutaten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbZutaten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbZutaten.Name = "tlbZutaten"
        Me.tlbZutaten.Size = New System.Drawing.Size(36, 39)
        Me.tlbZutaten.Text = "Zutaten bearbeiten"
        '
        'tlbZubereitung
        '
        Me.tlbZubereitung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbZubereitung.Image = CType(resources.GetObject("tlbZubereitung.Image"), System.Drawing.Image)
        Me.tlbZubereitung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbZubereitung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbZubereitung.Name = "tlbZubereitung"
        Me.tlbZubereitung.Size = New System.Drawing.Size(36, 39)
        Me.tlbZubereitung.Text = "Zubereitung bearbeiten"
        '
        'sep13
        '
        Me.sep13.Name = "sep13"
        Me.sep13.Size = New System.Drawing.Size(6, 42)
        '
        'tlbDuplizieren
        '
        Me.tlbDuplizieren.AutoSize = False
        Me.tlbDuplizieren.Image = CType(resources.GetObject("tlbDuplizieren.Image"), System.Drawing.Image)
        Me.tlbDuplizieren.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbDuplizieren.Name = "tlbDuplizieren"
        Me.tlbDuplizieren.Size = New System.Drawing.Size(40, 39)
        Me.tlbDuplizieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbDuplizieren.ToolTipText = "Aktuelles Rezept duplizieren"
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 42)
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(6, 42)
        '
        'sep4
        '
        Me.sep4.Name = "sep4"
        Me.sep4.Size = New System.Drawing.Size(6, 42)
        '
        'tbaBrief
        '
        Me.tbaBrief.AutoSize = False
        Me.tbaBrief.Image = CType(resources.GetObject("tbaBrief.Image"), System.Drawing.Image)
        Me.tbaBrief.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbaBrief.Name = "tbaBrief"
        Me.tbaBrief.Size = New System.Drawing.Size(40, 39)
        Me.tbaBrief.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tbaBrief.ToolTipText = "Textverarbeitung"
        '
        'sep9
        '
        Me.sep9.AutoSize = False
        Me.sep9.Name = "sep9"
        Me.sep9.Size = New System.Drawing.Size(6, 39)
        '
        'tbaEmail
        '
        Me.tbaEmail.AutoSize = False
        Me.tbaEmail.Image = CType(resources.GetObject("tbaEmail.Image"), System.Drawing.Image)
        Me.tbaEmail.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbaEmail.Name = "tbaEmail"
        Me.tbaEmail.Size = New System.Drawing.Size(40, 39)
        Me.tbaEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tbaEmail.ToolTipText = "Rezept per Email versenden"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 42)
        '
        'tlbEkz
        '
        Me.tlbEkz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbEkz.Image = CType(resources.GetObject("tlbEkz.Image"), System.Drawing.Image)
        Me.tlbEkz.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbEkz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbEkz.Name = "tlbEkz"
        Me.tlbEkz.Size = New System.Drawing.Size(36, 39)
        Me.tlbEkz.Text = "Einkaufszettel"
        '
        'sep10
        '
        Me.sep10.AutoSize = False
        Me.sep10.Name = "sep10"
        Me.sep10.Size = New System.Drawing.Size(6, 39)
        '
        'tlbHilfe
        '
        Me.tlbHilfe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbHilfe.Image = CType(resources.GetObject("tlbHilfe.Image"), System.Drawing.Image)
        Me.tlbHilfe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbHilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbHilfe.Name = "tlbHilfe"
        Me.tlbHilfe.Size = New System.Drawing.Size(36, 39)
        Me.tlbHilfe.Text = "Hilfe"
        '
        'tlbEnde
        '
        Me.tlbEnde.AutoSize = False
        Me.tlbEnde.Image = CType(resources.GetObject("tlbEnde.Image"), System.Drawing.Image)
        Me.tlbEnde.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbEnde.Name = "tlbEnde"
        Me.tlbEnde.Size = New System.Drawing.Size(40, 39)
        Me.tlbEnde.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbEnde.ToolTipText = "Beenden"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Enabled = False
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlbUndo, Me.tlbRedo, Me.ToolStripSeparator10, Me.tlbCut, Me.tlbCopy, Me.tlbPaste, Me.ToolStripSeparator11, Me.tlbFont, Me.tlbSchriftFarbe, Me.tlbForColor, Me.tlbAufz, Me.ToolStripSeparator18, Me.tlbTabelleEinfuegen, Me.btnTableEinstellen, Me.tlbZellenVerbinden, Me.tlbReiheUnten, Me.btnReiheOben, Me.tlbHoleFoto})
        Me.ToolStrip2.Location = New System.Drawing.Point(9, 65)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(375, 25)
        Me.ToolStrip2.TabIndex = 7
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tlbUndo
        '
        Me.tlbUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbUndo.Enabled = False
        Me.tlbUndo.Image = CType(resources.GetObject("tlbUndo.Image"), System.Drawing.Image)
        Me.tlbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbUndo.Name = "tlbUndo"
        Me.tlbUndo.Size = New System.Drawing.Size(23, 22)
        Me.tlbUndo.Text = "Rückgängig"
        '
        'tlbRedo
        '
        Me.tlbRedo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbRedo.Enabled = False
        Me.tlbRedo.Image = CType(resources.GetObject("tlbRedo.Image"), System.Drawing.Image)
        Me.tlbRedo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbRedo.Name = "tlbRedo"
        Me.tlbRedo.Size = New System.Drawing.Size(23, 22)
        Me.tlbRedo.Text = "Wiederherstellen"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'tlbCut
        '
        Me.tlbCut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbCut.Image = CType(resources.GetObject("tlbCut.Image"), System.Drawing.Image)
        Me.tlbCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbCut.Name = "tlbCut"
        Me.tlbCut.Size = New System.Drawing.Size(23, 22)
        Me.tlbCut.Text = "Ausschneiden"
        '
        'tlbCopy
        '
        Me.tlbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbCopy.Image = CType(resources.GetObject("tlbCopy.Image"), System.Drawing.Image)
        Me.tlbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbCopy.Name = "tlbCopy"
        Me.tlbCopy.Size = New System.Drawing.Size(23, 22)
        Me.tlbCopy.Text = "kopieren"
        '
        'tlbPaste
        '
        Me.tlbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbPaste.Image = CType(resources.GetObject("tlbPaste.Image"), System.Drawing.Image)
        Me.tlbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbPaste.Name = "tlbPaste"
        Me.tlbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tlbPaste.Text = "Einfügen"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'tlbFont
        '
        Me.tlbFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbFont.Image = CType(resources.GetObject("tlbFont.Image"), System.Drawing.Image)
        Me.tlbFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbFont.Name = "tlbFont"
        Me.tlbFont.Size = New System.Drawing.Size(23, 22)
        Me.tlbFont.Text = "Schrift einstellen"
        '
        'tlbSchriftFarbe
        '
        Me.tlbSchriftFarbe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbSchriftFarbe.Image = CType(resources.GetObject("tlbSchriftFarbe.Image"), System.Drawing.Image)
        Me.tlbSchriftFarbe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbSchriftFarbe.Name = "tlbSchriftFarbe"
        Me.tlbSchriftFarbe.Size = New System.Drawing.Size(23, 22)
        Me.tlbSchriftFarbe.Text = "Schriftfarbe einstellen"
        '
        'tlbForColor
        '
        Me.tlbForColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbForColor.Image = CType(resources.GetObject("tlbForColor.Image"), System.Drawing.Image)
        Me.tlbForColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbForColor.Name = "tlbForColor"
        Me.tlbForColor.Size = New System.Drawing.Size(23, 22)
        Me.tlbForColor.Text = "Schrift markieren"
        '
        'tlbAufz
        '
        Me.tlbAufz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbAufz.Image = CType(resources.GetObject("tlbAufz.Image"), System.Drawing.Image)
        Me.tlbAufz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbAufz.Name = "tlbAufz"
        Me.tlbAufz.Size = New System.Drawing.Size(23, 22)
        Me.tlbAufz.Text = "Aufzählung"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'tlbTabelleEinfuegen
        '
        Me.tlbTabelleEinfuegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbTabelleEinfuegen.Image = CType(resources.GetObject("tlbTabelleEinfuegen.Image"), System.Drawing.Image)
        Me.tlbTabelleEinfuegen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbTabelleEinfuegen.Name = "tlbTabelleEinfuegen"
        Me.tlbTabelleEinfuegen.Size = New System.Drawing.Size(23, 22)
        Me.tlbTabelleEinfuegen.Text = "Tabelle einfügen"
        '
        'btnTableEinstellen
        '
        Me.btnTableEinstellen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTableEinstellen.Image = CType(resources.GetObject("btnTableEinstellen.Image"), System.Drawing.Image)
        Me.btnTableEinstellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTableEinstellen.Name = "btnTableEinstellen"
        Me.btnTableEinstellen.Size = New System.Drawing.Size(23, 22)
        Me.btnTableEinstellen.Text = "Tabelle bearbeiten"
        '
        'tlbZellenVerbinden
        '
        Me.tlbZellenVerbinden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbZellenVerbinden.Image = CType(resources.GetObject("tlbZellenVerbinden.Image"), System.Drawing.Image)
        Me.tlbZellenVerbinden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbZellenVerbinden.Name = "tlbZellenVerbinden"
        Me.tlbZellenVerbinden.Size = New System.Drawing.Size(23, 22)
        Me.tlbZellenVerbinden.Text = "Zellen verbinden"
        '
        'tlbReiheUnten
        '
        Me.tlbReiheUnten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbReiheUnten.Image = CType(resources.GetObject("tlbReiheUnten.Image"), System.Drawing.Image)
        Me.tlbReiheUnten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbReiheUnten.Name = "tlbReiheUnten"
        Me.tlbReiheUnten.Size = New System.Drawing.Size(23, 22)
        Me.tlbReiheUnten.Text = "Zeile unten hinzufügen"
        '
        'btnReiheOben
        '
        Me.btnReiheOben.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReiheOben.Image = CType(resources.GetObject("btnReiheOben.Image"), System.Drawing.Image)
        Me.btnReiheOben.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReiheOben.Name = "btnReiheOben"
        Me.btnReiheOben.Size = New System.Drawing.Size(23, 22)
        Me.btnReiheOben.Text = "Zeile oben hinzufügen"
        '
        'tlbHoleFoto
        '
        Me.tlbHoleFoto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlbHoleFoto.Image = CType(resources.GetObject("tlbHoleFoto.Image"), System.Drawing.Image)
        Me.tlbHoleFoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlbHoleFoto.Name = "tlbHoleFoto"
        Me.tlbHoleFoto.Size = New System.Drawing.Size(23, 22)
        Me.tlbHoleFoto.Text = "Bild einfügen"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'INFOVollversionToolStripMenuItem
        '
        Me.INFOVollversionToolStripMenuItem.Name = "INFOVollversionToolStripMenuItem"
        Me.INFOVollversionToolStripMenuItem.Size = New System.Drawing.Size(107, 20)
        Me.INFOVollversionToolStripMenuItem.Text = "INFO Vollversion"
        '
        'frmKochrezepte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 664)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmKochrezepte"
        Me.Text = "Koch- und Backrezepte"
        CType(Me.picDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.picZutatenToEinkaufszettel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.List1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me._contextMenu_Text.ResumeLayout(False)
        Me.grpBoxZubereitung.ResumeLayout(False)
        Me.PanelFoto.ResumeLayout(False)
        Me.PanelFoto.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.imgNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPrev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPicTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.picGruenSchwarz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGelbSchwarz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRotSchwarz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGruen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGelb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.cmdEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYellow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRedZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYellowZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGreenZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdInternet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDruckAnm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
