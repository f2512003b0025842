Partial Class frmEinkaufszettel
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEinkaufszettel))
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.lblSumAll = New System.Windows.Forms.Label()
    Me.lblSumAusw = New System.Windows.Forms.Label()
    Me.lblSumFav = New System.Windows.Forms.Label()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.tlbWochenmarkt = New System.Windows.Forms.ToolStripButton()
    Me.tlbMetzger = New System.Windows.Forms.ToolStripButton()
    Me.tlbBaecker = New System.Windows.Forms.ToolStripButton()
    Me.tlbAlle = New System.Windows.Forms.ToolStripButton()
    Me.sep2 = New System.Windows.Forms.ToolStripSeparator()
    Me.tlbResetAusw = New System.Windows.Forms.ToolStripButton()
    Me.tlbResetFav = New System.Windows.Forms.ToolStripButton()
    Me.sepSave = New System.Windows.Forms.ToolStripSeparator()
    Me.tlbSaveFav = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.cboFav = New System.Windows.Forms.ToolStripComboBox()
    Me.tlbDelArtikel = New System.Windows.Forms.ToolStripButton()
    Me.tlbNewLine = New System.Windows.Forms.ToolStripButton()
    Me.sepHelp = New System.Windows.Forms.ToolStripSeparator()
    Me.tlbHilfe = New System.Windows.Forms.ToolStripButton()
    Me.sepEnd = New System.Windows.Forms.ToolStripSeparator()
    Me.tlbEnd = New System.Windows.Forms.ToolStripButton()
    Me.lblMarkt = New System.Windows.Forms.Label()
    Me.btnPrint = New System.Windows.Forms.Button()
    Me.btnPrintAll = New System.Windows.Forms.Button()
    Me.btnPrintFavoriten = New System.Windows.Forms.Button()
    Me.btnExport = New System.Windows.Forms.Button()
    Me.btnNewRow = New System.Windows.Forms.Button()
    Me.TabLebensmittel = New C1.Win.C1FlexGrid.C1FlexGrid()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.cboEinheit = New System.Windows.Forms.ComboBox()
    Me.chkEinkaufsort = New System.Windows.Forms.CheckBox()
    Me.btnFavoriten = New System.Windows.Forms.Button()
    Me.cmdFind = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtFind = New System.Windows.Forms.TextBox()
    Me.btnOnlyAuswahl = New System.Windows.Forms.Button()
    Me.btnAlle = New System.Windows.Forms.Button()
    Me.cboMarkt = New System.Windows.Forms.ComboBox()
    Me.btnArtikelEingeben = New System.Windows.Forms.Button()
    Me.chkAlphabet = New System.Windows.Forms.CheckBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.lblSumme = New System.Windows.Forms.Label()
    Me.lblAuswahl = New System.Windows.Forms.Label()
    Me.lblFavoriten = New System.Windows.Forms.Label()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuSicherung = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuWiederherstellen = New System.Windows.Forms.ToolStripMenuItem()
    Me.sepBeenden = New System.Windows.Forms.ToolStripSeparator()
    Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuGelb = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuGreen = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuBlau = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuOhneFarbe = New System.Windows.Forms.ToolStripMenuItem()
    Me.TabelleArtikelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuResetAusw = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuResetFav = New System.Windows.Forms.ToolStripMenuItem()
    Me.sepDel = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuDelArtikel = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuDelAlle = New System.Windows.Forms.ToolStripMenuItem()
    Me.sepImport = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuImportCSV = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
    Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.ToolStrip1.SuspendLayout()
    CType(Me.TabLebensmittel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 7
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.lblSumAll, 6, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.lblSumAusw, 6, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.lblSumFav, 6, 3)
    Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.lblMarkt, 5, 4)
    Me.TableLayoutPanel1.Controls.Add(Me.btnPrint, 0, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.btnPrintAll, 1, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.btnPrintFavoriten, 2, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.btnExport, 3, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.btnNewRow, 4, 6)
    Me.TableLayoutPanel1.Controls.Add(Me.TabLebensmittel, 0, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 5, 5)
    Me.TableLayoutPanel1.Controls.Add(Me.Label2, 5, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.lblSumme, 5, 1)
    Me.TableLayoutPanel1.Controls.Add(Me.lblAuswahl, 5, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.lblFavoriten, 5, 3)
    Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 5, 6)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 24)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 7
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 39.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(884, 640)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'lblSumAll
    '
    Me.lblSumAll.BackColor = System.Drawing.SystemColors.Control
    Me.lblSumAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSumAll.ForeColor = System.Drawing.Color.Red
    Me.lblSumAll.Location = New System.Drawing.Point(782, 39)
    Me.lblSumAll.Margin = New System.Windows.Forms.Padding(0)
    Me.lblSumAll.Name = "lblSumAll"
    Me.lblSumAll.Size = New System.Drawing.Size(96, 25)
    Me.lblSumAll.TabIndex = 20
    Me.lblSumAll.Text = "0,00"
    Me.lblSumAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblSumAusw
    '
    Me.lblSumAusw.BackColor = System.Drawing.SystemColors.Control
    Me.lblSumAusw.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSumAusw.ForeColor = System.Drawing.Color.Red
    Me.lblSumAusw.Location = New System.Drawing.Point(782, 64)
    Me.lblSumAusw.Margin = New System.Windows.Forms.Padding(0)
    Me.lblSumAusw.Name = "lblSumAusw"
    Me.lblSumAusw.Size = New System.Drawing.Size(96, 25)
    Me.lblSumAusw.TabIndex = 20
    Me.lblSumAusw.Text = "0,00"
    Me.lblSumAusw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblSumFav
    '
    Me.lblSumFav.BackColor = System.Drawing.SystemColors.Control
    Me.lblSumFav.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSumFav.ForeColor = System.Drawing.Color.Red
    Me.lblSumFav.Location = New System.Drawing.Point(782, 89)
    Me.lblSumFav.Margin = New System.Windows.Forms.Padding(0)
    Me.lblSumFav.Name = "lblSumFav"
    Me.lblSumFav.Size = New System.Drawing.Size(96, 25)
    Me.lblSumFav.TabIndex = 19
    Me.lblSumFav.Text = "0,00"
    Me.lblSumFav.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'ToolStrip1
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.ToolStrip1, 5)
    Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlbWochenmarkt, Me.tlbMetzger, Me.tlbBaecker, Me.tlbAlle, Me.sep2, Me.tlbResetAusw, Me.tlbResetFav, Me.sepSave, Me.tlbSaveFav, Me.ToolStripSeparator1, Me.cboFav, Me.tlbDelArtikel, Me.tlbNewLine, Me.sepHelp, Me.tlbHilfe, Me.sepEnd, Me.tlbEnd})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(680, 39)
    Me.ToolStrip1.TabIndex = 15
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'tlbWochenmarkt
    '
    Me.tlbWochenmarkt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbWochenmarkt.Image = CType(resources.GetObject("tlbWochenmarkt.Image"), System.Drawing.Image)
    Me.tlbWochenmarkt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbWochenmarkt.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbWochenmarkt.Name = "tlbWochenmarkt"
    Me.tlbWochenmarkt.Size = New System.Drawing.Size(36, 36)
    Me.tlbWochenmarkt.Text = "Nur Einkaufsort Markt anzeigen"
    '
    'tlbMetzger
    '
    Me.tlbMetzger.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbMetzger.Image = CType(resources.GetObject("tlbMetzger.Image"), System.Drawing.Image)
    Me.tlbMetzger.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbMetzger.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbMetzger.Name = "tlbMetzger"
    Me.tlbMetzger.Size = New System.Drawing.Size(36, 36)
    Me.tlbMetzger.Text = "Nur Einkaufsort Metzger anzeigen"
    '
    'tlbBaecker
    '
    Me.tlbBaecker.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbBaecker.Image = CType(resources.GetObject("tlbBaecker.Image"), System.Drawing.Image)
    Me.tlbBaecker.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbBaecker.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbBaecker.Name = "tlbBaecker"
    Me.tlbBaecker.Size = New System.Drawing.Size(36, 36)
    Me.tlbBaecker.Text = "Nur Einkaufsort Bäcker anzeigen"
    '
    'tlbAlle
    '
    Me.tlbAlle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbAlle.Image = CType(resources.GetObject("tlbAlle.Image"), System.Drawing.Image)
    Me.tlbAlle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbAlle.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbAlle.Name = "tlbAlle"
    Me.tlbAlle.Size = New System.Drawing.Size(36, 36)
    Me.tlbAlle.Text = "Alle Artikel anzeigen"
    '
    'sep2
    '
    Me.sep2.Name = "sep2"
    Me.sep2.Size = New System.Drawing.Size(6, 39)
    '
    'tlbResetAusw
    '
    Me.tlbResetAusw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbResetAusw.Image = CType(resources.GetObject("tlbResetAusw.Image"), System.Drawing.Image)
    Me.tlbResetAusw.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbResetAusw.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbResetAusw.Name = "tlbResetAusw"
    Me.tlbResetAusw.Size = New System.Drawing.Size(36, 36)
    Me.tlbResetAusw.Text = "Alle Checkboxen [Auswahl] deaktivieren"
    '
    'tlbResetFav
    '
    Me.tlbResetFav.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbResetFav.Image = CType(resources.GetObject("tlbResetFav.Image"), System.Drawing.Image)
    Me.tlbResetFav.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbResetFav.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbResetFav.Name = "tlbResetFav"
    Me.tlbResetFav.Size = New System.Drawing.Size(36, 36)
    Me.tlbResetFav.Text = "Alle Checkboxen [Favoriten] deaktivieren"
    '
    'sepSave
    '
    Me.sepSave.Name = "sepSave"
    Me.sepSave.Size = New System.Drawing.Size(6, 39)
    '
    'tlbSaveFav
    '
    Me.tlbSaveFav.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbSaveFav.Image = CType(resources.GetObject("tlbSaveFav.Image"), System.Drawing.Image)
    Me.tlbSaveFav.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbSaveFav.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbSaveFav.Name = "tlbSaveFav"
    Me.tlbSaveFav.Size = New System.Drawing.Size(36, 36)
    Me.tlbSaveFav.Text = "Auswahl Favoriten speichern"
    '
    'ToolStripSeparator1
    '
    Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
    Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
    '
    'cboFav
    '
    Me.cboFav.Name = "cboFav"
    Me.cboFav.Size = New System.Drawing.Size(121, 39)
    Me.cboFav.Text = "Favoriten laden"
    Me.cboFav.ToolTipText = "Gespeicherte Favoriten laden"
    '
    'tlbDelArtikel
    '
    Me.tlbDelArtikel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbDelArtikel.Image = CType(resources.GetObject("tlbDelArtikel.Image"), System.Drawing.Image)
    Me.tlbDelArtikel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbDelArtikel.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbDelArtikel.Name = "tlbDelArtikel"
    Me.tlbDelArtikel.Size = New System.Drawing.Size(36, 36)
    Me.tlbDelArtikel.Text = "Ausgewählten Artikel löschen"
    '
    'tlbNewLine
    '
    Me.tlbNewLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbNewLine.Image = CType(resources.GetObject("tlbNewLine.Image"), System.Drawing.Image)
    Me.tlbNewLine.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbNewLine.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbNewLine.Name = "tlbNewLine"
    Me.tlbNewLine.Size = New System.Drawing.Size(36, 36)
    Me.tlbNewLine.Text = "Neue Zeile anfügen (geht auch mit [F3] - Taste"
    '
    'sepHelp
    '
    Me.sepHelp.Name = "sepHelp"
    Me.sepHelp.Size = New System.Drawing.Size(6, 39)
    '
    'tlbHilfe
    '
    Me.tlbHilfe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbHilfe.Image = CType(resources.GetObject("tlbHilfe.Image"), System.Drawing.Image)
    Me.tlbHilfe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbHilfe.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbHilfe.Name = "tlbHilfe"
    Me.tlbHilfe.Size = New System.Drawing.Size(36, 36)
    Me.tlbHilfe.Text = "Hilfe"
    '
    'sepEnd
    '
    Me.sepEnd.Name = "sepEnd"
    Me.sepEnd.Size = New System.Drawing.Size(6, 39)
    '
    'tlbEnd
    '
    Me.tlbEnd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tlbEnd.Image = CType(resources.GetObject("tlbEnd.Image"), System.Drawing.Image)
    Me.tlbEnd.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    Me.tlbEnd.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tlbEnd.Name = "tlbEnd"
    Me.tlbEnd.Size = New System.Drawing.Size(36, 36)
    Me.tlbEnd.Text = "Beeenden"
    '
    'lblMarkt
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.lblMarkt, 2)
    Me.lblMarkt.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblMarkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMarkt.Location = New System.Drawing.Point(683, 114)
    Me.lblMarkt.Name = "lblMarkt"
    Me.lblMarkt.Size = New System.Drawing.Size(198, 25)
    Me.lblMarkt.TabIndex = 6
    Me.lblMarkt.Text = "Filter Markt"
    Me.lblMarkt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'btnPrint
    '
    Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
    Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnPrint.Location = New System.Drawing.Point(3, 608)
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Size = New System.Drawing.Size(130, 29)
    Me.btnPrint.TabIndex = 10
    Me.btnPrint.Text = "Auswahl "
    Me.ToolTip1.SetToolTip(Me.btnPrint, "Nur Auswahl drucken")
    Me.btnPrint.UseVisualStyleBackColor = True
    '
    'btnPrintAll
    '
    Me.btnPrintAll.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnPrintAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPrintAll.Image = CType(resources.GetObject("btnPrintAll.Image"), System.Drawing.Image)
    Me.btnPrintAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnPrintAll.Location = New System.Drawing.Point(139, 608)
    Me.btnPrintAll.Name = "btnPrintAll"
    Me.btnPrintAll.Size = New System.Drawing.Size(130, 29)
    Me.btnPrintAll.TabIndex = 11
    Me.btnPrintAll.Text = "Alle"
    Me.ToolTip1.SetToolTip(Me.btnPrintAll, "Gesamte Tabelle drucken")
    Me.btnPrintAll.UseVisualStyleBackColor = True
    '
    'btnPrintFavoriten
    '
    Me.btnPrintFavoriten.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnPrintFavoriten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPrintFavoriten.Image = CType(resources.GetObject("btnPrintFavoriten.Image"), System.Drawing.Image)
    Me.btnPrintFavoriten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnPrintFavoriten.Location = New System.Drawing.Point(275, 608)
    Me.btnPrintFavoriten.Name = "btnPrintFavoriten"
    Me.btnPrintFavoriten.Size = New System.Drawing.Size(130, 29)
    Me.btnPrintFavoriten.TabIndex = 13
    Me.btnPrintFavoriten.Text = "Favoriten"
    Me.ToolTip1.SetToolTip(Me.btnPrintFavoriten, "Nur Favoriten drucken")
    Me.btnPrintFavoriten.UseVisualStyleBackColor = True
    '
    'btnExport
    '
    Me.btnExport.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExport.Location = New System.Drawing.Point(411, 608)
    Me.btnExport.Name = "btnExport"
    Me.btnExport.Size = New System.Drawing.Size(130, 29)
    Me.btnExport.TabIndex = 12
    Me.btnExport.Text = "Export Excel"
    Me.btnExport.UseVisualStyleBackColor = True
    '
    'btnNewRow
    '
    Me.btnNewRow.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnNewRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnNewRow.Location = New System.Drawing.Point(547, 608)
    Me.btnNewRow.Name = "btnNewRow"
    Me.btnNewRow.Size = New System.Drawing.Size(130, 29)
    Me.btnNewRow.TabIndex = 13
    Me.btnNewRow.Text = "Neue Zeile [F3]"
    Me.ToolTip1.SetToolTip(Me.btnNewRow, "Neue Zeile hinzufügen")
    Me.btnNewRow.UseVisualStyleBackColor = True
    '
    'TabLebensmittel
    '
    Me.TabLebensmittel.AllowDelete = True
    Me.TabLebensmittel.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
    Me.TabLebensmittel.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    Me.TabLebensmittel.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
    Me.TabLebensmittel.ColumnInfo = resources.GetString("TabLebensmittel.ColumnInfo")
    Me.TableLayoutPanel1.SetColumnSpan(Me.TabLebensmittel, 5)
    Me.TabLebensmittel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabLebensmittel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TabLebensmittel.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
    Me.TabLebensmittel.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
    Me.TabLebensmittel.Location = New System.Drawing.Point(3, 42)
    Me.TabLebensmittel.Name = "TabLebensmittel"
    Me.TabLebensmittel.Rows.Count = 1
    Me.TabLebensmittel.Rows.DefaultSize = 18
    Me.TableLayoutPanel1.SetRowSpan(Me.TabLebensmittel, 5)
    Me.TabLebensmittel.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TabLebensmittel.Size = New System.Drawing.Size(674, 560)
    Me.TabLebensmittel.StyleInfo = resources.GetString("TabLebensmittel.StyleInfo")
    Me.TabLebensmittel.TabIndex = 1
    '
    'Panel1
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
    Me.Panel1.Controls.Add(Me.cboEinheit)
    Me.Panel1.Controls.Add(Me.chkEinkaufsort)
    Me.Panel1.Controls.Add(Me.btnFavoriten)
    Me.Panel1.Controls.Add(Me.cmdFind)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.txtFind)
    Me.Panel1.Controls.Add(Me.btnOnlyAuswahl)
    Me.Panel1.Controls.Add(Me.btnAlle)
    Me.Panel1.Controls.Add(Me.cboMarkt)
    Me.Panel1.Controls.Add(Me.btnArtikelEingeben)
    Me.Panel1.Controls.Add(Me.chkAlphabet)
    Me.Panel1.Location = New System.Drawing.Point(683, 142)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(198, 460)
    Me.Panel1.TabIndex = 3
    '
    'cboEinheit
    '
    Me.cboEinheit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cboEinheit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboEinheit.FormattingEnabled = True
    Me.cboEinheit.Location = New System.Drawing.Point(3, 411)
    Me.cboEinheit.Name = "cboEinheit"
    Me.cboEinheit.Size = New System.Drawing.Size(82, 26)
    Me.cboEinheit.TabIndex = 15
    Me.cboEinheit.Visible = False
    '
    'chkEinkaufsort
    '
    Me.chkEinkaufsort.AutoSize = True
    Me.chkEinkaufsort.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkEinkaufsort.Location = New System.Drawing.Point(9, 366)
    Me.chkEinkaufsort.Name = "chkEinkaufsort"
    Me.chkEinkaufsort.Size = New System.Drawing.Size(174, 22)
    Me.chkEinkaufsort.TabIndex = 14
    Me.chkEinkaufsort.Text = "Sortierung Einkaufsort"
    Me.chkEinkaufsort.UseVisualStyleBackColor = True
    '
    'btnFavoriten
    '
    Me.btnFavoriten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnFavoriten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnFavoriten.Location = New System.Drawing.Point(6, 109)
    Me.btnFavoriten.Name = "btnFavoriten"
    Me.btnFavoriten.Size = New System.Drawing.Size(189, 32)
    Me.btnFavoriten.TabIndex = 10
    Me.btnFavoriten.Text = "Nur &Favoriten anzeigen"
    Me.ToolTip1.SetToolTip(Me.btnFavoriten, "Nur die über die Checkboxen [Auswahl] markierten Artikelanzeigen")
    Me.btnFavoriten.UseVisualStyleBackColor = True
    '
    'cmdFind
    '
    Me.cmdFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFind.Location = New System.Drawing.Point(6, 253)
    Me.cmdFind.Name = "cmdFind"
    Me.cmdFind.Size = New System.Drawing.Size(189, 32)
    Me.cmdFind.TabIndex = 9
    Me.cmdFind.Text = "Suchen"
    Me.ToolTip1.SetToolTip(Me.cmdFind, "Nach Artikel suchen")
    Me.cmdFind.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(6, 205)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(189, 15)
    Me.Label1.TabIndex = 7
    Me.Label1.Text = "Artikel suchen"
    '
    'txtFind
    '
    Me.txtFind.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtFind.Location = New System.Drawing.Point(6, 223)
    Me.txtFind.Name = "txtFind"
    Me.txtFind.Size = New System.Drawing.Size(189, 24)
    Me.txtFind.TabIndex = 8
    '
    'btnOnlyAuswahl
    '
    Me.btnOnlyAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOnlyAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnOnlyAuswahl.Location = New System.Drawing.Point(6, 70)
    Me.btnOnlyAuswahl.Name = "btnOnlyAuswahl"
    Me.btnOnlyAuswahl.Size = New System.Drawing.Size(189, 32)
    Me.btnOnlyAuswahl.TabIndex = 3
    Me.btnOnlyAuswahl.Text = "Nur Auswahl anzeigen"
    Me.ToolTip1.SetToolTip(Me.btnOnlyAuswahl, "Nur die über die Checkboxen [Auswahl] markierten Artikelanzeigen")
    Me.btnOnlyAuswahl.UseVisualStyleBackColor = True
    '
    'btnAlle
    '
    Me.btnAlle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnAlle.Enabled = False
    Me.btnAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnAlle.Location = New System.Drawing.Point(6, 32)
    Me.btnAlle.Name = "btnAlle"
    Me.btnAlle.Size = New System.Drawing.Size(189, 32)
    Me.btnAlle.TabIndex = 2
    Me.btnAlle.Text = "Alle anzeigen"
    Me.btnAlle.UseVisualStyleBackColor = True
    '
    'cboMarkt
    '
    Me.cboMarkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cboMarkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboMarkt.FormattingEnabled = True
    Me.cboMarkt.Location = New System.Drawing.Point(6, 0)
    Me.cboMarkt.Name = "cboMarkt"
    Me.cboMarkt.Size = New System.Drawing.Size(189, 26)
    Me.cboMarkt.Sorted = True
    Me.cboMarkt.TabIndex = 1
    '
    'btnArtikelEingeben
    '
    Me.btnArtikelEingeben.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnArtikelEingeben.BackColor = System.Drawing.Color.Honeydew
    Me.btnArtikelEingeben.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnArtikelEingeben.Location = New System.Drawing.Point(6, 158)
    Me.btnArtikelEingeben.Name = "btnArtikelEingeben"
    Me.btnArtikelEingeben.Size = New System.Drawing.Size(189, 32)
    Me.btnArtikelEingeben.TabIndex = 6
    Me.btnArtikelEingeben.Text = "&Artikel hinzufügen [F3]"
    Me.ToolTip1.SetToolTip(Me.btnArtikelEingeben, "Neue Zeile hinzufügen    Aufruf über [F3]")
    Me.btnArtikelEingeben.UseVisualStyleBackColor = False
    '
    'chkAlphabet
    '
    Me.chkAlphabet.AutoSize = True
    Me.chkAlphabet.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkAlphabet.Location = New System.Drawing.Point(9, 343)
    Me.chkAlphabet.Name = "chkAlphabet"
    Me.chkAlphabet.Size = New System.Drawing.Size(181, 22)
    Me.chkAlphabet.TabIndex = 3
    Me.chkAlphabet.Text = "Sortierung alphabetisch"
    Me.chkAlphabet.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.TableLayoutPanel1.SetColumnSpan(Me.Label2, 2)
    Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Red
    Me.Label2.Location = New System.Drawing.Point(683, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(198, 39)
    Me.Label2.TabIndex = 17
    Me.Label2.Text = "Summen:"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblSumme
    '
    Me.lblSumme.BackColor = System.Drawing.SystemColors.Control
    Me.lblSumme.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblSumme.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSumme.ForeColor = System.Drawing.Color.Red
    Me.lblSumme.Location = New System.Drawing.Point(680, 39)
    Me.lblSumme.Margin = New System.Windows.Forms.Padding(0)
    Me.lblSumme.Name = "lblSumme"
    Me.lblSumme.Size = New System.Drawing.Size(102, 25)
    Me.lblSumme.TabIndex = 2
    Me.lblSumme.Text = "Alle"
    Me.lblSumme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblAuswahl
    '
    Me.lblAuswahl.BackColor = System.Drawing.SystemColors.Control
    Me.lblAuswahl.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblAuswahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAuswahl.ForeColor = System.Drawing.Color.Red
    Me.lblAuswahl.Location = New System.Drawing.Point(680, 64)
    Me.lblAuswahl.Margin = New System.Windows.Forms.Padding(0)
    Me.lblAuswahl.Name = "lblAuswahl"
    Me.lblAuswahl.Size = New System.Drawing.Size(102, 25)
    Me.lblAuswahl.TabIndex = 15
    Me.lblAuswahl.Text = "Auswahl"
    Me.lblAuswahl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblFavoriten
    '
    Me.lblFavoriten.BackColor = System.Drawing.SystemColors.Control
    Me.lblFavoriten.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblFavoriten.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFavoriten.ForeColor = System.Drawing.Color.Red
    Me.lblFavoriten.Location = New System.Drawing.Point(680, 89)
    Me.lblFavoriten.Margin = New System.Windows.Forms.Padding(0)
    Me.lblFavoriten.Name = "lblFavoriten"
    Me.lblFavoriten.Size = New System.Drawing.Size(102, 25)
    Me.lblFavoriten.TabIndex = 16
    Me.lblFavoriten.Text = "Favoriten"
    Me.lblFavoriten.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'btnClose
    '
    Me.TableLayoutPanel1.SetColumnSpan(Me.btnClose, 2)
    Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
    Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
    Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnClose.Location = New System.Drawing.Point(683, 608)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(198, 29)
    Me.btnClose.TabIndex = 14
    Me.btnClose.Text = "&Schließen"
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.OptionenToolStripMenuItem, Me.TabelleArtikelToolStripMenuItem, Me.ToolStripMenuItem1})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(884, 24)
    Me.MenuStrip1.TabIndex = 1
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'mnuFile
    '
    Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSicherung, Me.mnuWiederherstellen, Me.sepBeenden, Me.BeendenToolStripMenuItem})
    Me.mnuFile.Name = "mnuFile"
    Me.mnuFile.Size = New System.Drawing.Size(46, 20)
    Me.mnuFile.Text = "Datei"
    '
    'mnuSicherung
    '
    Me.mnuSicherung.Name = "mnuSicherung"
    Me.mnuSicherung.Size = New System.Drawing.Size(216, 22)
    Me.mnuSicherung.Text = "&Sicherungscopy erstellen"
    '
    'mnuWiederherstellen
    '
    Me.mnuWiederherstellen.Name = "mnuWiederherstellen"
    Me.mnuWiederherstellen.Size = New System.Drawing.Size(216, 22)
    Me.mnuWiederherstellen.Text = "Sicherung &wiederherstellen"
    '
    'sepBeenden
    '
    Me.sepBeenden.Name = "sepBeenden"
    Me.sepBeenden.Size = New System.Drawing.Size(213, 6)
    '
    'BeendenToolStripMenuItem
    '
    Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
    Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
    Me.BeendenToolStripMenuItem.Text = "&Beenden"
    '
    'OptionenToolStripMenuItem
    '
    Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGelb, Me.mnuGreen, Me.mnuBlau, Me.mnuOhneFarbe})
    Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
    Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
    Me.OptionenToolStripMenuItem.Text = "Optionen"
    '
    'mnuGelb
    '
    Me.mnuGelb.Image = CType(resources.GetObject("mnuGelb.Image"), System.Drawing.Image)
    Me.mnuGelb.Name = "mnuGelb"
    Me.mnuGelb.Size = New System.Drawing.Size(175, 22)
    Me.mnuGelb.Text = "Linien Tabelle gelb"
    '
    'mnuGreen
    '
    Me.mnuGreen.Image = CType(resources.GetObject("mnuGreen.Image"), System.Drawing.Image)
    Me.mnuGreen.Name = "mnuGreen"
    Me.mnuGreen.Size = New System.Drawing.Size(175, 22)
    Me.mnuGreen.Text = "Linien Tabelle grün"
    '
    'mnuBlau
    '
    Me.mnuBlau.Image = CType(resources.GetObject("mnuBlau.Image"), System.Drawing.Image)
    Me.mnuBlau.Name = "mnuBlau"
    Me.mnuBlau.Size = New System.Drawing.Size(175, 22)
    Me.mnuBlau.Text = "Linien Tabelle blau"
    '
    'mnuOhneFarbe
    '
    Me.mnuOhneFarbe.Image = CType(resources.GetObject("mnuOhneFarbe.Image"), System.Drawing.Image)
    Me.mnuOhneFarbe.Name = "mnuOhneFarbe"
    Me.mnuOhneFarbe.Size = New System.Drawing.Size(175, 22)
    Me.mnuOhneFarbe.Text = "Ohne Farbe"
    '
    'TabelleArtikelToolStripMenuItem
    '
    Me.TabelleArtikelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResetAusw, Me.mnuResetFav, Me.sepDel, Me.mnuDelArtikel, Me.mnuDelAlle, Me.sepImport, Me.mnuImportCSV})
    Me.TabelleArtikelToolStripMenuItem.Name = "TabelleArtikelToolStripMenuItem"
    Me.TabelleArtikelToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
    Me.TabelleArtikelToolStripMenuItem.Text = "&Tabelle Artikel"
    '
    'mnuResetAusw
    '
    Me.mnuResetAusw.Name = "mnuResetAusw"
    Me.mnuResetAusw.Size = New System.Drawing.Size(261, 22)
    Me.mnuResetAusw.Text = "Reset &Auswahl (Checkboxen Ausw.)"
    '
    'mnuResetFav
    '
    Me.mnuResetFav.Name = "mnuResetFav"
    Me.mnuResetFav.Size = New System.Drawing.Size(261, 22)
    Me.mnuResetFav.Text = "Reset &Favoriten (Checkboxen Fav.)"
    '
    'sepDel
    '
    Me.sepDel.Name = "sepDel"
    Me.sepDel.Size = New System.Drawing.Size(258, 6)
    '
    'mnuDelArtikel
    '
    Me.mnuDelArtikel.Image = CType(resources.GetObject("mnuDelArtikel.Image"), System.Drawing.Image)
    Me.mnuDelArtikel.Name = "mnuDelArtikel"
    Me.mnuDelArtikel.Size = New System.Drawing.Size(261, 22)
    Me.mnuDelArtikel.Text = "&Ausgewählten Artikel löschen"
    '
    'mnuDelAlle
    '
    Me.mnuDelAlle.Image = CType(resources.GetObject("mnuDelAlle.Image"), System.Drawing.Image)
    Me.mnuDelAlle.Name = "mnuDelAlle"
    Me.mnuDelAlle.Size = New System.Drawing.Size(261, 22)
    Me.mnuDelAlle.Text = "Alle Artikel löschen"
    '
    'sepImport
    '
    Me.sepImport.Name = "sepImport"
    Me.sepImport.Size = New System.Drawing.Size(258, 6)
    '
    'mnuImportCSV
    '
    Me.mnuImportCSV.Image = CType(resources.GetObject("mnuImportCSV.Image"), System.Drawing.Image)
    Me.mnuImportCSV.Name = "mnuImportCSV"
    Me.mnuImportCSV.Size = New System.Drawing.Size(261, 22)
    Me.mnuImportCSV.Text = "&Import aus CSV-Datei (siehe Hilfe)"
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem})
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
    Me.ToolStripMenuItem1.Text = "&?"
    '
    'HilfeToolStripMenuItem
    '
    Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
    Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(99, 22)
    Me.HilfeToolStripMenuItem.Text = "Hilfe"
    '
    'frmEinkaufszettel
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(884, 664)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MainMenuStrip = Me.MenuStrip1
    Me.MinimumSize = New System.Drawing.Size(800, 600)
    Me.Name = "frmEinkaufszettel"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Einkaufszettel"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel1.PerformLayout()
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    CType(Me.TabLebensmittel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
