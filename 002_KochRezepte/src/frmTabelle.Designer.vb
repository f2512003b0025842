Partial Class frmTabelle
	Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabelle))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcel7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAnsicht = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBack = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTabellen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTabShowAlle = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAlleSpalten = New System.Windows.Forms.ToolStripMenuItem
        Me.sepFotos = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFotosTab = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFotosAusblenden = New System.Windows.Forms.ToolStripMenuItem
        Me.sepAlleAnz = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFontGruppe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTabFontSize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu9 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu10 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu12 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSave = New System.Windows.Forms.ToolStripSeparator
        Me.mnuColWith = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuListen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSortDruck = New System.Windows.Forms.ToolStripMenuItem
        Me.sepAuswDrL = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAuswDruckListe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSpalten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLandRegion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPortionen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSchwierigkeit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZeitaufwand = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreiskategorie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInternet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKalorienKcal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFettGramm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZuckerGramm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKohlehydrate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEiweiss = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAmpel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAmpelZ = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrei6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZutaten = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZubereitung = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEinkaufszettel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfeListe = New System.Windows.Forms.ToolStripMenuItem
        Me.SepInfo = New System.Windows.Forms.ToolStripSeparator
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.tlbMitFotos = New System.Windows.Forms.ToolStripButton
        Me.tlbOhneFotos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me._Toolbar1_Button12 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAutosize = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button19 = New System.Windows.Forms.ToolStripSeparator
        Me._Toolbar1_Button21 = New System.Windows.Forms.ToolStripButton
        Me._Toolbar1_Button22 = New System.Windows.Forms.ToolStripButton
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.cmdFind = New System.Windows.Forms.PictureBox
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.grdTabelle = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.cboKategorie = New System.Windows.Forms.ComboBox
        Me.cboSortieren = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblWithe = New System.Windows.Forms.Label
        Me.lblCyan = New System.Windows.Forms.Label
        Me.lblYellow = New System.Windows.Forms.Label
        Me.lblLavender = New System.Windows.Forms.Label
        Me.picPlus = New System.Windows.Forms.PictureBox
        Me.picMinus = New System.Windows.Forms.PictureBox
        Me.imgPicTab = New System.Windows.Forms.PictureBox
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.cmdFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPicTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExport, Me.mnuAnsicht, Me.mnuTabellen, Me.mnuListen, Me.mnuSpalten, Me.mnuHilfe})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(784, 24)
        Me.MainMenu1.TabIndex = 113
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExcel7})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(52, 20)
        Me.mnuExport.Text = "E&xport"
        '
        'mnuExcel7
        '
        Me.mnuExcel7.Name = "mnuExcel7"
        Me.mnuExcel7.Size = New System.Drawing.Size(156, 22)
        Me.mnuExcel7.Text = "EXCEL 7  (*.xlsx)"
        '
        'mnuAnsicht
        '
        Me.mnuAnsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBack})
        Me.mnuAnsicht.Name = "mnuAnsicht"
        Me.mnuAnsicht.Size = New System.Drawing.Size(59, 20)
        Me.mnuAnsicht.Text = "&Ansicht"
        '
        'mnuBack
        '
        Me.mnuBack.Name = "mnuBack"
        Me.mnuBack.Size = New System.Drawing.Size(204, 22)
        Me.mnuBack.Text = "&Zurück zur Hauptansicht"
        '
        'mnuTabellen
        '
        Me.mnuTabellen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTabShowAlle, Me.mnuAlleSpalten, Me.sepFotos, Me.mnuFotosTab, Me.mnuFotosAusblenden, Me.sepAlleAnz, Me.mnuFontGruppe, Me.mnuTabFontSize, Me.mnuSepSave, Me.mnuColWith})
        Me.mnuTabellen.Name = "mnuTabellen"
        Me.mnuTabellen.Size = New System.Drawing.Size(110, 20)
        Me.mnuTabellen.Text = "&Tabelle Optionen"
        '
        'mnuTabShowAlle
        '
        Me.mnuTabShowAlle.Enabled = False
        Me.mnuTabShowAlle.Name = "mnuTabShowAlle"
        Me.mnuTabShowAlle.Size = New System.Drawing.Size(296, 22)
        Me.mnuTabShowAlle.Text = "Alle Rezepte anzeigen"
        '
        'mnuAlleSpalten
        '
        Me.mnuAlleSpalten.Name = "mnuAlleSpalten"
        Me.mnuAlleSpalten.Size = New System.Drawing.Size(296, 22)
        Me.mnuAlleSpalten.Text = "Alle Spalten anzeigen"
        '
        'sepFotos
        '
        Me.sepFotos.Name = "sepFotos"
        Me.sepFotos.Size = New System.Drawing.Size(293, 6)
        '
        'mnuFotosTab
        '
        Me.mnuFotosTab.Name = "mnuFotosTab"
        Me.mnuFotosTab.Size = New System.Drawing.Size(296, 22)
        Me.mnuFotosTab.Text = "Fotos in Tabelle anzeigen"
        '
        'mnuFotosAusblenden
        '
        Me.mnuFotosAusblenden.Enabled = False
        Me.mnuFotosAusblenden.Name = "mnuFotosAusblenden"
        Me.mnuFotosAusblenden.Size = New System.Drawing.Size(296, 22)
        Me.mnuFotosAusblenden.Text = "Fotos aus Tabelle ausblenden"
        '
        'sepAlleAnz
        '
        Me.sepAlleAnz.Name = "sepAlleAnz"
        Me.sepAlleAnz.Size = New System.Drawing.Size(293, 6)
        '
        'mnuFontGruppe
        '
        Me.mnuFontGruppe.Name = "mnuFontGruppe"
        Me.mnuFontGruppe.Size = New System.Drawing.Size(296, 22)
        Me.mnuFontGruppe.Text = "Schrift Tabellen umschalten Fett/Standard"
        '
        'mnuTabFontSize
        '
        Me.mnuTabFontSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu8, Me.mnu9, Me.mnu10, Me.mnu12})
        Me.mnuTabFontSize.Name = "mnuTabFontSize"
        Me.mnuTabFontSize.Size = New System.Drawing.Size(296, 22)
        Me.mnuTabFontSize.Text = "Schriftgröße Tabellen anpassen"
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
        Me.mnuSepSave.Size = New System.Drawing.Size(293, 6)
        '
        'mnuColWith
        '
        Me.mnuColWith.Name = "mnuColWith"
        Me.mnuColWith.Size = New System.Drawing.Size(296, 22)
        Me.mnuColWith.Text = "Tabellenbreite an Textbreite anpassen"
        '
        'mnuListen
        '
        Me.mnuListen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSortDruck, Me.sepAuswDrL, Me.mnuAuswDruckListe})
        Me.mnuListen.Name = "mnuListen"
        Me.mnuListen.Size = New System.Drawing.Size(103, 20)
        Me.mnuListen.Text = "Tabelle drucken"
        '
        'mnuSortDruck
        '
        Me.mnuSortDruck.Name = "mnuSortDruck"
        Me.mnuSortDruck.Size = New System.Drawing.Size(299, 22)
        Me.mnuSortDruck.Text = "Rezepte drucken als Liste (Tabellenansicht)"
        '
        'sepAuswDrL
        '
        Me.sepAuswDrL.Name = "sepAuswDrL"
        Me.sepAuswDrL.Size = New System.Drawing.Size(296, 6)
        '
        'mnuAuswDruckListe
        '
        Me.mnuAuswDruckListe.Name = "mnuAuswDruckListe"
        Me.mnuAuswDruckListe.Size = New System.Drawing.Size(299, 22)
        Me.mnuAuswDruckListe.Text = "Nur ausgewählte Rezepte drucken als Liste"
        '
        'mnuSpalten
        '
        Me.mnuSpalten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose1, Me.mnuLandRegion, Me.mnuPortionen, Me.mnuSchwierigkeit, Me.mnuZeitaufwand, Me.mnuPreiskategorie, Me.mnuInternet, Me.mnuKalorienKcal, Me.mnuFettGramm, Me.mnuZuckerGramm, Me.mnuKohlehydrate, Me.mnuEiweiss, Me.mnuAmpel, Me.mnuAmpelZ, Me.mnuFrei1, Me.mnuFrei2, Me.mnuFrei3, Me.mnuFrei4, Me.mnuFrei5, Me.mnuFrei6, Me.mnuZutaten, Me.mnuZubereitung, Me.mnuEinkaufszettel, Me.mnuClose2})
        Me.mnuSpalten.Name = "mnuSpalten"
        Me.mnuSpalten.Size = New System.Drawing.Size(154, 20)
        Me.mnuSpalten.Text = "Spalten ein- / ausblenden"
        '
        'mnuClose1
        '
        Me.mnuClose1.Name = "mnuClose1"
        Me.mnuClose1.Size = New System.Drawing.Size(173, 22)
        Me.mnuClose1.Text = "Menü schließen"
        '
        'mnuLandRegion
        '
        Me.mnuLandRegion.Checked = True
        Me.mnuLandRegion.CheckOnClick = True
        Me.mnuLandRegion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuLandRegion.Name = "mnuLandRegion"
        Me.mnuLandRegion.Size = New System.Drawing.Size(173, 22)
        Me.mnuLandRegion.Text = "Land Region"
        '
        'mnuPortionen
        '
        Me.mnuPortionen.Checked = True
        Me.mnuPortionen.CheckOnClick = True
        Me.mnuPortionen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuPortionen.Name = "mnuPortionen"
        Me.mnuPortionen.Size = New System.Drawing.Size(173, 22)
        Me.mnuPortionen.Text = "Portionen"
        '
        'mnuSchwierigkeit
        '
        Me.mnuSchwierigkeit.Checked = True
        Me.mnuSchwierigkeit.CheckOnClick = True
        Me.mnuSchwierigkeit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuSchwierigkeit.Name = "mnuSchwierigkeit"
        Me.mnuSchwierigkeit.Size = New System.Drawing.Size(173, 22)
        Me.mnuSchwierigkeit.Text = "Schwierigkeitsgrad"
        '
        'mnuZeitaufwand
        '
        Me.mnuZeitaufwand.Checked = True
        Me.mnuZeitaufwand.CheckOnClick = True
        Me.mnuZeitaufwand.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuZeitaufwand.Name = "mnuZeitaufwand"
        Me.mnuZeitaufwand.Size = New System.Drawing.Size(173, 22)
        Me.mnuZeitaufwand.Text = "Zeitaufwand"
        '
        'mnuPreiskategorie
        '
        Me.mnuPreiskategorie.Checked = True
        Me.mnuPreiskategorie.CheckOnClick = True
        Me.mnuPreiskategorie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuPreiskategorie.Name = "mnuPreiskategorie"
        Me.mnuPreiskategorie.Size = New System.Drawing.Size(173, 22)
        Me.mnuPreiskategorie.Text = "Preiskategorie"
        '
        'mnuInternet
        '
        Me.mnuInternet.Checked = True
        Me.mnuInternet.CheckOnClick = True
        Me.mnuInternet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuInternet.Name = "mnuInternet"
        Me.mnuInternet.Size = New System.Drawing.Size(173, 22)
        Me.mnuInternet.Text = "Internetadresse"
        '
        'mnuKalorienKcal
        '
        Me.mnuKalorienKcal.Checked = True
        Me.mnuKalorienKcal.CheckOnClick = True
        Me.mnuKalorienKcal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuKalorienKcal.Name = "mnuKalorienKcal"
        Me.mnuKalorienKcal.Size = New System.Drawing.Size(173, 22)
        Me.mnuKalorienKcal.Text = "Kalorien kcal"
        '
        'mnuFettGramm
        '
        Me.mnuFettGramm.Checked = True
        Me.mnuFettGramm.CheckOnClick = True
        Me.mnuFettGramm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFettGramm.Name = "mnuFettGramm"
        Me.mnuFettGramm.Size = New System.Drawing.Size(173, 22)
        Me.mnuFettGramm.Text = "Fett Gramm"
        '
        'mnuZuckerGramm
        '
        Me.mnuZuckerGramm.Checked = True
        Me.mnuZuckerGramm.CheckOnClick = True
        Me.mnuZuckerGramm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuZuckerGramm.Name = "mnuZuckerGramm"
        Me.mnuZuckerGramm.Size = New System.Drawing.Size(173, 22)
        Me.mnuZuckerGramm.Text = "Zucker Gramm"
        '
        'mnuKohlehydrate
        '
        Me.mnuKohlehydrate.Checked = True
        Me.mnuKohlehydrate.CheckOnClick = True
        Me.mnuKohlehydrate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuKohlehydrate.Name = "mnuKohlehydrate"
        Me.mnuKohlehydrate.Size = New System.Drawing.Size(173, 22)
        Me.mnuKohlehydrate.Text = "Kohlenhydrate"
        '
        'mnuEiweiss
        '
        Me.mnuEiweiss.Checked = True
        Me.mnuEiweiss.CheckOnClick = True
        Me.mnuEiweiss.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuEiweiss.Name = "mnuEiweiss"
        Me.mnuEiweiss.Size = New System.Drawing.Size(173, 22)
        Me.mnuEiweiss.Text = "Eiweiß"
        '
        'mnuAmpel
        '
        Me.mnuAmpel.CheckOnClick = True
        Me.mnuAmpel.Name = "mnuAmpel"
        Me.mnuAmpel.Size = New System.Drawing.Size(173, 22)
        Me.mnuAmpel.Text = "Ampel Fett"
        '
        'mnuAmpelZ
        '
        Me.mnuAmpelZ.CheckOnClick = True
        Me.mnuAmpelZ.Name = "mnuAmpelZ"
        Me.mnuAmpelZ.Size = New System.Drawing.Size(173, 22)
        Me.mnuAmpelZ.Text = "Ampel Zucker"
        '
        'mnuFrei1
        '
        Me.mnuFrei1.CheckOnClick = True
        Me.mnuFrei1.Name = "mnuFrei1"
        Me.mnuFrei1.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei1.Text = "Frei 1"
        '
        'mnuFrei2
        '
        Me.mnuFrei2.CheckOnClick = True
        Me.mnuFrei2.Name = "mnuFrei2"
        Me.mnuFrei2.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei2.Text = "Frei 2"
        '
        'mnuFrei3
        '
        Me.mnuFrei3.CheckOnClick = True
        Me.mnuFrei3.Name = "mnuFrei3"
        Me.mnuFrei3.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei3.Text = "Frei 3"
        '
        'mnuFrei4
        '
        Me.mnuFrei4.CheckOnClick = True
        Me.mnuFrei4.Name = "mnuFrei4"
        Me.mnuFrei4.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei4.Text = "Frei 4"
        '
        'mnuFrei5
        '
        Me.mnuFrei5.CheckOnClick = True
        Me.mnuFrei5.Name = "mnuFrei5"
        Me.mnuFrei5.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei5.Text = "Frei 5"
        '
        'mnuFrei6
        '
        Me.mnuFrei6.Checked = True
        Me.mnuFrei6.CheckOnClick = True
        Me.mnuFrei6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuFrei6.Name = "mnuFrei6"
        Me.mnuFrei6.Size = New System.Drawing.Size(173, 22)
        Me.mnuFrei6.Text = "Frei 6"
        '
        'mnuZutaten
        '
        Me.mnuZutaten.CheckOnClick = True
        Me.mnuZutaten.Name = "mnuZutaten"
        Me.mnuZutaten.Size = New System.Drawing.Size(173, 22)
        Me.mnuZutaten.Text = "Zutaten"
        '
        'mnuZubereitung
        '
        Me.mnuZubereitung.CheckOnClick = True
        Me.mnuZubereitung.Name = "mnuZubereitung"
        Me.mnuZubereitung.Size = New System.Drawing.Size(173, 22)
        Me.mnuZubereitung.Text = "Zubereitung"
        '
        'mnuEinkaufszettel
        '
        Me.mnuEinkaufszettel.CheckOnClick = True
        Me.mnuEinkaufszettel.Name = "mnuEinkaufszettel"
        Me.mnuEinkaufszettel.Size = New System.Drawing.Size(173, 22)
        Me.mnuEinkaufszettel.Text = "Einkaufszettel"
        '
        'mnuClose2
        '
        Me.mnuClose2.Name = "mnuClose2"
        Me.mnuClose2.Size = New System.Drawing.Size(173, 22)
        Me.mnuClose2.Text = "Menü schließen"
        '
        'mnuHilfe
        '
        Me.mnuHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHilfeListe, Me.SepInfo})
        Me.mnuHilfe.Name = "mnuHilfe"
        Me.mnuHilfe.Size = New System.Drawing.Size(24, 20)
        Me.mnuHilfe.Text = "&?"
        '
        'mnuHilfeListe
        '
        Me.mnuHilfeListe.Name = "mnuHilfeListe"
        Me.mnuHilfeListe.Size = New System.Drawing.Size(159, 22)
        Me.mnuHilfeListe.Text = "&Hilfe zur Tabelle"
        '
        'SepInfo
        '
        Me.SepInfo.Name = "SepInfo"
        Me.SepInfo.Size = New System.Drawing.Size(156, 6)
        '
        'Toolbar1
        '
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlbMitFotos, Me.tlbOhneFotos, Me.ToolStripSeparator2, Me._Toolbar1_Button12, Me._Toolbar1_Button13, Me.ToolStripSeparator4, Me.btnAutosize, Me._Toolbar1_Button19, Me._Toolbar1_Button21, Me._Toolbar1_Button22})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(784, 42)
        Me.Toolbar1.TabIndex = 114
        '
        'tlbMitFotos
        '
        Me.tlbMitFotos.AutoSize = False
        Me.tlbMitFotos.Image = CType(resources.GetObject("tlbMitFotos.Image"), System.Drawing.Image)
        Me.tlbMitFotos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbMitFotos.Name = "tlbMitFotos"
        Me.tlbMitFotos.Size = New System.Drawing.Size(40, 39)
        Me.tlbMitFotos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbMitFotos.ToolTipText = "Fotos anzeigen"
        '
        'tlbOhneFotos
        '
        Me.tlbOhneFotos.AutoSize = False
        Me.tlbOhneFotos.Enabled = False
        Me.tlbOhneFotos.Image = CType(resources.GetObject("tlbOhneFotos.Image"), System.Drawing.Image)
        Me.tlbOhneFotos.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tlbOhneFotos.Name = "tlbOhneFotos"
        Me.tlbOhneFotos.Size = New System.Drawing.Size(40, 39)
        Me.tlbOhneFotos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tlbOhneFotos.ToolTipText = "Fotos ausblenden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 42)
        '
        '_Toolbar1_Button12
        '
        Me._Toolbar1_Button12.AutoSize = False
        Me._Toolbar1_Button12.Image = CType(resources.GetObject("_Toolbar1_Button12.Image"), System.Drawing.Image)
        Me._Toolbar1_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button12.Name = "_Toolbar1_Button12"
        Me._Toolbar1_Button12.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button12.ToolTipText = "Drucken einzelner Datensat mit Bild"
        '
        '_Toolbar1_Button13
        '
        Me._Toolbar1_Button13.AutoSize = False
        Me._Toolbar1_Button13.Image = CType(resources.GetObject("_Toolbar1_Button13.Image"), System.Drawing.Image)
        Me._Toolbar1_Button13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button13.Name = "_Toolbar1_Button13"
        Me._Toolbar1_Button13.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button13.ToolTipText = "Liste Rezepte drucken"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 42)
        '
        'btnAutosize
        '
        Me.btnAutosize.AutoSize = False
        Me.btnAutosize.Image = CType(resources.GetObject("btnAutosize.Image"), System.Drawing.Image)
        Me.btnAutosize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAutosize.Name = "btnAutosize"
        Me.btnAutosize.Size = New System.Drawing.Size(40, 39)
        Me.btnAutosize.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAutosize.ToolTipText = "Tabellenbreite an Textbreite anpassen"
        '
        '_Toolbar1_Button19
        '
        Me._Toolbar1_Button19.AutoSize = False
        Me._Toolbar1_Button19.Name = "_Toolbar1_Button19"
        Me._Toolbar1_Button19.Size = New System.Drawing.Size(6, 39)
        '
        '_Toolbar1_Button21
        '
        Me._Toolbar1_Button21.AutoSize = False
        Me._Toolbar1_Button21.Image = CType(resources.GetObject("_Toolbar1_Button21.Image"), System.Drawing.Image)
        Me._Toolbar1_Button21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button21.Name = "_Toolbar1_Button21"
        Me._Toolbar1_Button21.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button21.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button21.ToolTipText = "Zurück zur Detailansicht"
        '
        '_Toolbar1_Button22
        '
        Me._Toolbar1_Button22.AutoSize = False
        Me._Toolbar1_Button22.Enabled = False
        Me._Toolbar1_Button22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._Toolbar1_Button22.Name = "_Toolbar1_Button22"
        Me._Toolbar1_Button22.Size = New System.Drawing.Size(40, 39)
        Me._Toolbar1_Button22.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._Toolbar1_Button22.ToolTipText = "Hilfe anzeigen"
        Me._Toolbar1_Button22.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdFind, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Picture1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboFilter, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboKategorie, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboSortieren, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFind, 4, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 66)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.450734!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 94.54926!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 498)
        Me.TableLayoutPanel1.TabIndex = 115
        '
        'cmdFind
        '
        Me.cmdFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFind.Image = CType(resources.GetObject("cmdFind.Image"), System.Drawing.Image)
        Me.cmdFind.Location = New System.Drawing.Point(638, 5)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(14, 16)
        Me.cmdFind.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.cmdFind.TabIndex = 176
        Me.cmdFind.TabStop = False
        Me.cmdFind.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(3, 480)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(40, 15)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 172
        Me.Picture1.TabStop = False
        Me.Picture1.Visible = False
        '
        'GroupBox1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox1, 7)
        Me.GroupBox1.Controls.Add(Me.grdTabelle)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(778, 445)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'grdTabelle
        '
        Me.grdTabelle.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdTabelle.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.MultiColumn
        Me.grdTabelle.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.grdTabelle.ColumnInfo = resources.GetString("grdTabelle.ColumnInfo")
        Me.grdTabelle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTabelle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTabelle.Location = New System.Drawing.Point(3, 16)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.Rows.Count = 1
        Me.grdTabelle.Rows.DefaultSize = 18
        Me.grdTabelle.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.grdTabelle.Size = New System.Drawing.Size(772, 426)
        Me.grdTabelle.StyleInfo = resources.GetString("grdTabelle.StyleInfo")
        Me.grdTabelle.TabIndex = 130
        '
        'cboFilter
        '
        Me.cboFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Nachname", "PLZ", "Ort"})
        Me.cboFilter.Location = New System.Drawing.Point(3, 3)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(121, 21)
        Me.cboFilter.TabIndex = 1
        Me.cboFilter.Text = "Filter"
        Me.ToolTip1.SetToolTip(Me.cboFilter, "Daten Filtern")
        '
        'cboKategorie
        '
        Me.cboKategorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboKategorie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboKategorie.FormattingEnabled = True
        Me.cboKategorie.Location = New System.Drawing.Point(130, 3)
        Me.cboKategorie.Name = "cboKategorie"
        Me.cboKategorie.Size = New System.Drawing.Size(121, 21)
        Me.cboKategorie.TabIndex = 2
        Me.cboKategorie.Text = "Gruppe auswählen"
        Me.ToolTip1.SetToolTip(Me.cboKategorie, "Gruppe auswählen")
        '
        'cboSortieren
        '
        Me.cboSortieren.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSortieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboSortieren.FormattingEnabled = True
        Me.cboSortieren.Items.AddRange(New Object() {"Anrede", "Nachname", "Vorname", "Straße", "Postleitzahl", "Ort", "Bundesland", "Geburtsdatum", "Geburtstag", "Gruppe", "Mitglieds-Nr"})
        Me.cboSortieren.Location = New System.Drawing.Point(257, 3)
        Me.cboSortieren.Name = "cboSortieren"
        Me.cboSortieren.Size = New System.Drawing.Size(121, 21)
        Me.cboSortieren.TabIndex = 3
        Me.cboSortieren.Text = "Sortieren nach"
        Me.ToolTip1.SetToolTip(Me.cboSortieren, "Daten sortieren")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblWithe)
        Me.GroupBox2.Controls.Add(Me.lblCyan)
        Me.GroupBox2.Controls.Add(Me.lblYellow)
        Me.GroupBox2.Controls.Add(Me.lblLavender)
        Me.GroupBox2.Controls.Add(Me.picPlus)
        Me.GroupBox2.Controls.Add(Me.picMinus)
        Me.GroupBox2.Controls.Add(Me.imgPicTab)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(655, 0)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Size = New System.Drawing.Size(129, 26)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'lblWithe
        '
        Me.lblWithe.BackColor = System.Drawing.Color.White
        Me.lblWithe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWithe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWithe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblWithe.Location = New System.Drawing.Point(105, 9)
        Me.lblWithe.Margin = New System.Windows.Forms.Padding(0)
        Me.lblWithe.Name = "lblWithe"
        Me.lblWithe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWithe.Size = New System.Drawing.Size(16, 16)
        Me.lblWithe.TabIndex = 149
        '
        'lblCyan
        '
        Me.lblCyan.BackColor = System.Drawing.Color.MintCream
        Me.lblCyan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCyan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCyan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCyan.Location = New System.Drawing.Point(88, 9)
        Me.lblCyan.Margin = New System.Windows.Forms.Padding(0)
        Me.lblCyan.Name = "lblCyan"
        Me.lblCyan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCyan.Size = New System.Drawing.Size(16, 16)
        Me.lblCyan.TabIndex = 146
        '
        'lblYellow
        '
        Me.lblYellow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblYellow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblYellow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblYellow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblYellow.Location = New System.Drawing.Point(71, 9)
        Me.lblYellow.Margin = New System.Windows.Forms.Padding(0)
        Me.lblYellow.Name = "lblYellow"
        Me.lblYellow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYellow.Size = New System.Drawing.Size(16, 16)
        Me.lblYellow.TabIndex = 147
        '
        'lblLavender
        '
        Me.lblLavender.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLavender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLavender.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLavender.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLavender.Location = New System.Drawing.Point(54, 9)
        Me.lblLavender.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLavender.Name = "lblLavender"
        Me.lblLavender.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLavender.Size = New System.Drawing.Size(16, 16)
        Me.lblLavender.TabIndex = 148
        '
        'picPlus
        '
        Me.picPlus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPlus.Image = CType(resources.GetObject("picPlus.Image"), System.Drawing.Image)
        Me.picPlus.Location = New System.Drawing.Point(28, 9)
        Me.picPlus.Margin = New System.Windows.Forms.Padding(0)
        Me.picPlus.Name = "picPlus"
        Me.picPlus.Size = New System.Drawing.Size(16, 16)
        Me.picPlus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPlus.TabIndex = 144
        Me.picPlus.TabStop = False
        Me.picPlus.Visible = False
        '
        'picMinus
        '
        Me.picMinus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMinus.Image = CType(resources.GetObject("picMinus.Image"), System.Drawing.Image)
        Me.picMinus.Location = New System.Drawing.Point(28, 9)
        Me.picMinus.Name = "picMinus"
        Me.picMinus.Size = New System.Drawing.Size(16, 16)
        Me.picMinus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMinus.TabIndex = 145
        Me.picMinus.TabStop = False
        Me.picMinus.Visible = False
        '
        'imgPicTab
        '
        Me.imgPicTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgPicTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgPicTab.Image = CType(resources.GetObject("imgPicTab.Image"), System.Drawing.Image)
        Me.imgPicTab.Location = New System.Drawing.Point(6, 9)
        Me.imgPicTab.Margin = New System.Windows.Forms.Padding(0)
        Me.imgPicTab.Name = "imgPicTab"
        Me.imgPicTab.Size = New System.Drawing.Size(16, 16)
        Me.imgPicTab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPicTab.TabIndex = 143
        Me.imgPicTab.TabStop = False
        Me.ToolTip1.SetToolTip(Me.imgPicTab, "Fotos in Tabelle anzeigen")
        '
        'txtFind
        '
        Me.txtFind.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtFind.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFind.Location = New System.Drawing.Point(511, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(121, 15)
        Me.txtFind.TabIndex = 173
        Me.ToolTip1.SetToolTip(Me.txtFind, "Suchen")
        Me.txtFind.WordWrap = False
        '
        'frmTabelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTabelle"
        Me.Text = "Tabelle Rezepte"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.cmdFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.picPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMinus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPicTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
