Imports KochRezepte
Imports KochRezepte.Gobale_Variablen
Imports Tests.RezeptVerwaltungTests

''' <summary>The jobs of Rezept-Verwaltung's main window, through frmKochrezepte as a user runs it.</summary>
Public Class HauptfensterTests

    Private Shared ReadOnly Drei() As String = {
        Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Kennung, "1", Fett, "12", Zucker, "25"),
        Rezept(Bezeichnung, "Kartoffeleintopf", Kategorie, "Eintopf", Kennung, "2"),
        Rezept(Bezeichnung, "Kirschkuchen", Kategorie, "Kuchen", Kennung, "3", Fett, "4", Zucker, "1")}

    Private Shared Function MitDrei() As frmKochrezepte
        Frisch()
        Datenbank("Test.dat", Drei)
        Oeffne("Test.dat")
        Return Starten()
    End Function

    ''' <summary>Types into the field as a user does: focus, select all, type.</summary>
    Private Shared Sub Tippen(feld As Control, text As String)
        feld.Focus()
        Keys("{ctrl+a}" & text)
    End Sub

    <Fact>
    Public Sub Bearbeiten_AlleFelderBeschriftungenTexteUndEinkaufszettel_BleibenNachNeustart()
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim felder() As TextBox = {f.txtLandRegion, f.txtPortionen, f.txtZeitAufwand, f.txtPreiskategorie, f.txtInternet, f.txtKalorienKcal,
                                           f.txtFettGramm, f.txtZuckerGramm, f.txtKohlehydrate, f.txtEiweiss, f.txtFrei1, f.txtFrei6}
                For i As Integer = 0 To felder.Length - 1
                    Tippen(felder(i), CStr(10 + i))
                Next
                Tippen(f.txtBezeichnung, "Apfeltorte")
                Tippen(f.txtSchwierigkeit, "Mittel")
                Tippen(f.lblFrei1, "Backzeit")
                Tippen(f.txTextZutaten, "Mehl")
                Tippen(f.txtEinkaufszettel, "Butter")
                f.txtFind.Focus()
                Assert.Equal("13", f.List1.GetData(1, Preiskategorie).ToString())
                Assert.Equal("Backzeit", f.List1.GetData(1, lbl1))
                ' Text set by the program writes nothing.
                f.txtFrei2.Text = "nicht geschrieben"
                f.Close()
                Pump()
                Oeffne("Test.dat")
                f = Starten()
                Assert.Equal({"10", "11", "12", Format(13D, "Standard"), "14", "15", "16", "17", "18", "19", "20", "21"}, felder.Select(Function(t) t.Text))
                Assert.Equal("Apfeltorte", f.txtBezeichnung.Text)
                Assert.Equal("Mittel", f.txtSchwierigkeit.Text)
                Assert.Equal("Backzeit", f.lblFrei1.Text)
                Assert.Equal("", f.txtFrei2.Text)
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                Assert.Equal("Butter", f.txtEinkaufszettel.Text.Trim())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Blaettern_Reiter_KategorieFilter_UndSuchen()
        Run(Sub()
                Dim f As frmKochrezepte = MitDrei()
                Click(f.imgLast)
                Assert.Equal("Kirschkuchen", f.txtBezeichnung.Text)
                Click(f.imgPrev)
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                Click(f.imgFirst)
                Assert.Equal("Apfelkuchen", f.txtBezeichnung.Text)
                Click(f.imgNext)
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                ' The letter tab K shows the recipes beginning with K; Z has none and says so.
                Dim reiter As Func(Of String, Point) = Function(b) f.TabControl1.GetTabRect(f.TabControl1.TabPages.IndexOf(f.TabControl1.TabPages.Cast(Of TabPage)().First(Function(p) p.Text = b))).Location + New Size(8, 8)
                Click(f.TabControl1, reiter("K"))
                Assert.Equal({False, True, True}, Enumerable.Range(1, 3).Select(Function(r) f.List1.Rows(r).Visible).ToArray())
                Reply(DialogResult.OK)
                Click(f.TabControl1, reiter("Z"))
                Assert.Contains("Kein Rezept mit Z vorhanden.", Messages)
                Assert.True(Enumerable.Range(1, 3).All(Function(r) f.List1.Rows(r).Visible))
                Choose(f.cboFilterKategorien, "Kuchen")
                Assert.Equal({True, False, True}, Enumerable.Range(1, 3).Select(Function(r) f.List1.Rows(r).Visible).ToArray())
                Assert.True(f.btnAlle.Visible)
                f.btnAlle.PerformClick()
                Assert.True(Enumerable.Range(1, 3).All(Function(r) f.List1.Rows(r).Visible))
                ' The search box goes to the first Bezeichnung that begins with the text.
                Tippen(f.txtFind, "kar")
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                f.txtFind.Text = "kuchen"
                Reply(DialogResult.Yes)
                Reply(DialogResult.No)
                f.cmdFind.PerformClick()
                Assert.Equal("Kirschkuchen", f.txtBezeichnung.Text)
                Assert.Equal(2, Messages.Where(Function(m) m = "Weitersuchen ?").Count())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Loeschen_Duplizieren_UndAlleFelderLeeren()
        Run(Sub()
                Dim f As frmKochrezepte = MitDrei()
                Tippen(f.txTextZutaten, "Mehl")
                f.txtFind.Focus()
                Pump()
                f.mnuDatCopy.PerformClick()
                Assert.Equal("Apfelkuchen,Apfelkuchen,Kartoffeleintopf,Kirschkuchen", Liste(f))
                Dim neu As String = CStr(f.List1.GetData(f.List1.Row, Kennung))
                Assert.NotEqual("1", neu)
                Assert.True(File.Exists(Path.Combine(Daten, "RtfDokumente", "Apfelkuchen-Zutaten-" & neu & ".rtf")))
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                Reply(DialogResult.OK)
                f.tlbDelete.PerformClick()
                Assert.Equal("Apfelkuchen,Kartoffeleintopf,Kirschkuchen", Liste(f))
                Reply(DialogResult.Cancel)
                f.mnuRezeptDelete.PerformClick()
                Assert.Equal(3, f.List1.Rows.Count - 1)
                Reply(DialogResult.Yes)
                f.mnuDelAlleFelder.PerformClick()
                Assert.Equal("", f.txtBezeichnung.Text)
                Assert.Equal("1", f.txtPortionen.Text)
                Assert.Equal("Kategorie", f.lblKategorie.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Ampeln_AusFettUndZucker_UndPerKlick()
        Run(Sub()
                Dim f As frmKochrezepte = MitDrei()
                Assert.Equal("gelb", f.txtAmpel.Text)
                Assert.Equal("rot", f.txtAmpelZ.Text)
                Click(f.picGreen)
                Click(f.picYellowZ)
                Assert.Equal("grün", f.txtAmpel.Text)
                Assert.Equal("grün", f.List1.GetData(1, Ampel))
                Assert.Equal("gelb", f.List1.GetData(1, AmpelZ))
                ' Without values the lights are off.
                Click(f.imgNext)
                Assert.Equal("", f.txtAmpel.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Einkaufszettel_UndDrucken_ZettelListeZutatenZubereitung()
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept(Zutaten, "500 g Mehl" & vbLf & vbLf & "3 Eier", Zubereitung, "Alles verruehren.")
                f.mnuToEinkzettel.PerformClick()
                Assert.Equal({"500 g Mehl", "3 Eier"}, f.txtEinkaufszettel.Lines.Where(Function(l) l <> "").ToArray())
                Assert.Equal(f.txtEinkaufszettel.Text, f.List1.GetData(1, Gobale_Variablen.Einkaufszettel))
                Dim zettel As String = Printed(Sub()
                                                   Confirm(Of PrintDialog)()
                                                   Confirm(Of PageSetupDialog)()
                                                   Confirm(Of PrintDialog)()
                                                   f.tlbEinkZettDrucken.PerformClick()
                                               End Sub)
                Assert.Contains("3 Eier", zettel)
                Dim liste As String = Printed(Sub()
                                                  Reply(DialogResult.Yes)
                                                  Confirm(Of PrintDialog)()
                                                  Confirm(Of PrintDialog)()
                                                  ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                  f.mnuListeDrucken.PerformClick()
                                              End Sub)
                Assert.Contains("Liste Rezepte", liste)
                Assert.Contains("Apfelkuchen", liste)
                Assert.Contains("Seite 1 von 1", liste)
                Assert.Contains("500 g Mehl", Printed(Sub() f.mnuPrintZutaten.PerformClick()))
                Assert.Contains("Alles verruehren.", Printed(Sub() f.mnuZubereitungDrucken.PerformClick()))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Export_Excel_Html_UndRtf()
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept(Zutaten, "Mehl", Zubereitung, "Backen.")
                Dim bild As String = Path.Combine(Path.GetTempPath(), "torte.png")
                Using b As New Bitmap(800, 600)
                    b.Save(bild, Imaging.ImageFormat.Png)
                End Using
                PickFile(bild)
                f.mnuScan.PerformClick()
                Dim ziel As String = Path.Combine(Path.GetTempPath(), "rv-export-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(ziel)
                PickFile(Path.Combine(ziel, "Rezepte.xlsx"))
                Reply(DialogResult.OK)
                f.mnuExcel7.PerformClick()
                Using s As New FileStream(Path.Combine(ziel, "Rezepte.xlsx"), FileMode.Open, FileAccess.Read)
                    Dim blatt As NPOI.SS.UserModel.ISheet = New NPOI.XSSF.UserModel.XSSFWorkbook(s).GetSheetAt(0)
                    Assert.Equal("Apfelkuchen", blatt.GetRow(1).GetCell(Bezeichnung).StringCellValue)
                End Using
                ' Small, medium, large: the page and its photo in that width. Opening the page is the
                ' browser's part, which this machine lacks; the export says so.
                For Each p As Tuple(Of ToolStripMenuItem, Integer) In {Tuple.Create(f.mnuHTML, 200), Tuple.Create(f.mnuHTMLm, 400), Tuple.Create(f.mnuHTMLg, 600)}
                    Reply(DialogResult.OK)
                    Reply(DialogResult.OK)
                    p.Item1.PerformClick()
                    Dim seite As String = File.ReadAllText(Path.Combine(Daten, "HTML", "Rezept Apfelkuchen.htm"))
                    Assert.Contains("width=""" & p.Item2 & """", seite)
                    Assert.Contains("Mehl", seite)
                    Assert.Contains("Backen.", seite)
                    Using foto As Image = Image.FromFile(Path.Combine(Daten, "HTML", "Fotos", "torte.png"))
                        Assert.Equal(p.Item2, foto.Width)
                    End Using
                Next
                PickFile(Path.Combine(ziel, "Rezept.rtf"))
                f.mnuSaveZutaten.PerformClick()
                Dim rtf As New RichTextBox()
                rtf.LoadFile(Path.Combine(ziel, "Rezept.rtf"))
                Assert.Contains("Zutaten:", rtf.Text)
                Assert.Contains("Backen.", rtf.Text)
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Foto_PerDragAndDrop_UndLoeschen()
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim bild As String = Path.Combine(Path.GetTempPath(), "gezogen.png")
                Using b As New Bitmap(30, 50)
                    b.Save(bild, Imaging.ImageFormat.Png)
                End Using
                Dim ablage As New DataObject(DataFormats.FileDrop, {bild})
                Dim ziehen As New DragEventArgs(ablage, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.None)
                Dim aufrufen As Action(Of String) = Sub(n) GetType(Control).GetMethod(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.Image1, {ziehen})
                aufrufen("OnDragEnter")
                Assert.Equal(DragDropEffects.Copy, ziehen.Effect)
                aufrufen("OnDragDrop")
                Assert.Equal("gezogen.png", f.List1.GetData(1, PfadFoto))
                Assert.True(File.Exists(Path.Combine(Daten, "Fotos", "gezogen.png")))
                Assert.True(f.Image1.Height > f.Image1.Width)
                f.btnDelFoto.PerformClick()
                Assert.Equal("", f.List1.GetData(1, PfadFoto))
                Assert.Null(f.Image1.Image)
                f.Close()
            End Sub)
    End Sub

End Class
