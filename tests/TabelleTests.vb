Imports KochRezepte
Imports KochRezepte.Gobale_Variablen
Imports Tests.RezeptVerwaltungTests

''' <summary>The jobs of the table view, through frmTabelle as the main window opens it.</summary>
Public Class TabelleTests

    ''' <summary>
    ''' Four recipes that sort differently by name, category and land. A caption in lbl1, a Frei1
    ''' value, Zutaten and Fett are spread over them for the view and print tests.
    ''' </summary>
    Private Shared Function MitVier() As frmKochrezepte
        Frisch()
        Datenbank("Test.dat",
                  Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", LandRegion, "Deutschland", Kennung, "1", lbl1, "Backzeit", Frei1, "50 min"),
                  Rezept(Bezeichnung, "Gulasch", Kategorie, "Eintopf", LandRegion, "Ungarn", Kennung, "2", Zutaten, "Rindfleisch"),
                  Rezept(Bezeichnung, "Kirschkuchen", Kategorie, "Kuchen", LandRegion, "Schweiz", Kennung, "3", Fett, "9"),
                  Rezept(Bezeichnung, "Linsensuppe", Kategorie, "Suppe", LandRegion, "Italien", Kennung, "4"))
        Oeffne("Test.dat")
        Return Starten()
    End Function

    ''' <summary>Opens the table view from the main window; the action runs while it is open.</summary>
    Private Shared Sub InDerTabelle(f As frmKochrezepte, act As Action(Of frmTabelle))
        ' Registered before the menu click, so the table's showing runs it. With the window at the
        ' top left and active, coordinate clicks and typed keys reach this window.
        ExpectForm(Of frmTabelle)(Sub(t)
                                      t.Location = Point.Empty
                                      t.Activate()
                                      ' The wait lets the table fill before act reads it.
                                      Pump(300)
                                      act(t)
                                  End Sub)
        f.mnuTabellenansicht.PerformClick()
    End Sub

    Private Shared Function Gezeigt(t As frmTabelle) As String
        ' Only rows left visible by a filter count, in their current order. Row 0 is the header.
        Return String.Join(",", Enumerable.Range(1, t.grdTabelle.Rows.Count - 1).Where(Function(r) t.grdTabelle.Rows(r).Visible).Select(Function(r) CStr(t.grdTabelle.GetData(r, Bezeichnung))))
    End Function

    <Fact>
    Public Sub Oeffnen_AlleRezepte_FreieSpaltenBeschriftet_ZurueckZumHauptfenster()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                Dim gesehen As String = "", beschriftung As String = "", groesse As Size
                InDerTabelle(f, Sub(t)
                                    gesehen = Gezeigt(t)
                                    ' Frei1's caption comes from the lbl1 cell, Backzeit. Frei2
                                    ' has no caption in the data and keeps "Frei 2".
                                    beschriftung = t.grdTabelle.Cols(Frei1).Caption & "|" & t.grdTabelle.Cols(Frei2).Caption
                                    ' The table takes the main window's size, which is checked
                                    ' after it returns.
                                    groesse = t.Size
                                    ' The help window is closed by its own button, so act goes on.
                                    ExpectForm(Of frmHilfeTabelle)(Sub(d) d.btnClose.PerformClick())
                                    t.mnuHilfeListe.PerformClick()
                                    Click(t.grdTabelle, Mitte(t.grdTabelle, 3, Bezeichnung), count:=2)
                                End Sub)
                Assert.Equal("Apfelkuchen,Gulasch,Kirschkuchen,Linsensuppe", gesehen)
                Assert.Equal("Backzeit|Frei 2", beschriftung)
                Assert.Equal(f.Size, groesse)
                ' The double-click went back to the main window on that recipe.
                Assert.Equal("Kirschkuchen", f.txtBezeichnung.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Spalten_PerMenueUndSchmalGezogen_BleibenBeimNaechstenOeffnen()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                InDerTabelle(f, Sub(t)
                                    Dim g As C1.Win.C1FlexGrid.C1FlexGrid = t.grdTabelle
                                    ' The traffic light column starts switched on.
                                    Assert.True(t.mnuAmpel.Checked)
                                    ' Each column menu item toggles both its column and its check
                                    ' mark.
                                    t.mnuPortionen.PerformClick()
                                    Assert.False(g.Cols(Portionen).Visible)
                                    Assert.False(t.mnuPortionen.Checked)
                                    t.mnuZutaten.PerformClick()
                                    Assert.True(g.Cols(Zutaten).Visible)
                                    ' The column Land Region narrowed to a pixel is hidden.
                                    Dim rechts As Point = Mitte(g, 0, LandRegion) + New Size(g.Cols(LandRegion).WidthDisplay - Math.Min(g.Cols(LandRegion).WidthDisplay \ 2, 8) - 1, 0)
                                    Click(g, rechts, rechts - New Size(g.Cols(LandRegion).WidthDisplay + 5, 0))
                                    Assert.False(g.Cols(LandRegion).Visible)
                                    Assert.False(t.mnuLandRegion.Checked)
                                End Sub)
                ' A second opening shows the column choices of the first, so the hidden columns
                ' stay hidden.
                InDerTabelle(f, Sub(t)
                                    Assert.False(t.grdTabelle.Cols(Portionen).Visible)
                                    Assert.False(t.grdTabelle.Cols(LandRegion).Visible)
                                    Assert.True(t.mnuZutaten.Checked)
                                    ' mnuAlleSpalten shows every column again, and the narrowed
                                    ' one comes back with a usable width, not one pixel.
                                    t.mnuAlleSpalten.PerformClick()
                                    Assert.True(t.grdTabelle.Cols(LandRegion).Visible)
                                    Assert.True(t.grdTabelle.Cols(LandRegion).Width > 1)
                                    Assert.True(t.mnuPortionen.Checked)
                                End Sub)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Filtern_NachSpalteUndKategorie_UndAlleZeigen()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                InDerTabelle(f, Sub(t)
                                    ' frmUmbenennen serves as the box for the filter text. It is
                                    ' answered before the column that asks for it is chosen.
                                    ExpectForm(Of frmUmbenennen)(Sub(d)
                                                                     d.txtBenutzer.Text = "kuchen"
                                                                     d.btnOK.PerformClick()
                                                                 End Sub)
                                    Choose(t.cboFilter, "Kategorie")
                                    ' The filter matches "kuchen" against the category Kuchen
                                    ' regardless of case.
                                    Assert.Equal("Apfelkuchen,Kirschkuchen", Gezeigt(t))
                                    Assert.True(t.mnuTabShowAlle.Enabled)
                                    ExpectForm(Of frmUmbenennen)(Sub(d)
                                                                     d.txtBenutzer.Text = "Fisch"
                                                                     d.btnOK.PerformClick()
                                                                 End Sub)
                                    ' The OK answers the message that no Fisch was found. The
                                    ' table then keeps all four rows.
                                    Reply(DialogResult.OK)
                                    Choose(t.cboFilter, "Kategorie")
                                    Assert.Contains(Messages, Function(m) m.Contains("Fisch] gefunden"))
                                    Assert.Equal(4, Gezeigt(t).Split(","c).Length)
                                    ' Choosing a category filters to it directly.
                                    Choose(t.cboKategorie, "Eintopf")
                                    Assert.Equal("Gulasch", Gezeigt(t))
                                    t.mnuTabShowAlle.PerformClick()
                                    Assert.Equal(4, Gezeigt(t).Split(","c).Length)
                                End Sub)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Sortieren_NachBezeichnungKategorieLandRegion()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                InDerTabelle(f, Sub(t)
                                    ' By category the order is Eintopf, Kuchen, Kuchen, Suppe,
                                    ' with the two Kuchen as Apfelkuchen, then Kirschkuchen.
                                    Choose(t.cboSortieren, "Kategorie")
                                    Assert.Equal("Gulasch,Apfelkuchen,Kirschkuchen,Linsensuppe", Gezeigt(t))
                                    Choose(t.cboSortieren, "Bezeichnung")
                                    Assert.Equal("Apfelkuchen,Gulasch,Kirschkuchen,Linsensuppe", Gezeigt(t))
                                    ' By land the order is Deutschland, Italien, Schweiz, Ungarn.
                                    Choose(t.cboSortieren, "Land Region")
                                    Assert.Equal("Apfelkuchen,Linsensuppe,Kirschkuchen,Gulasch", Gezeigt(t))
                                    ' After this sort, row 2 is Linsensuppe, so the double-click
                                    ' must follow the recipe and not its original row.
                                    Click(t.grdTabelle, Mitte(t.grdTabelle, 2, Bezeichnung), count:=2)
                                End Sub)
                ' The double-click in the sorted table went back to that recipe.
                Assert.Equal("Linsensuppe", f.txtBezeichnung.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Fotos_InDerTabelle_GroesserUndKleiner()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                Directory.CreateDirectory(Path.Combine(Daten, "Fotos"))
                Using b As New Bitmap(80, 40)
                    b.Save(Path.Combine(Daten, "Fotos", "gulasch.png"), Imaging.ImageFormat.Png)
                End Using
                ' The photo name goes into Gulasch's line of the main list before the table opens,
                ' and the table takes it from there.
                f.List1.SetData(2, PfadFoto, "gulasch.png")
                InDerTabelle(f, Sub(t)
                                    Dim g As C1.Win.C1FlexGrid.C1FlexGrid = t.grdTabelle
                                    t.mnuFotosTab.PerformClick()
                                    Assert.True(g.Cols(Foto).Visible)
                                    ' Row height and column width match the 80 by 40 bitmap.
                                    Assert.Equal(40, g.Rows(2).HeightDisplay)
                                    Assert.Equal(80, g.Cols(Foto).WidthDisplay)
                                    Click(t.picPlus)
                                    ' Plus makes the row 72 pixels high, and minus brings it back
                                    ' to 40.
                                    Assert.Equal(72, g.Rows(2).HeightDisplay)
                                    Click(t.picMinus)
                                    Assert.Equal(40, g.Rows(2).HeightDisplay)
                                    t.mnuFotosAusblenden.PerformClick()
                                    Assert.False(g.Cols(Foto).Visible)
                                End Sub)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SchriftUndFett_BleibenBeimNaechstenOeffnen_Spaltenbreite_Farben()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                InDerTabelle(f, Sub(t)
                                    ' Size 12 and bold are chosen in the table, and the second
                                    ' opening checks that both are still set.
                                    t.mnu12.PerformClick()
                                    t.mnuFontGruppe.PerformClick()
                                    Assert.True(t.grdTabelle.Font.Bold)
                                    ' A column made too narrow is widened by Autosize beyond the
                                    ' longest name, Kirschkuchen, in the current font.
                                    t.grdTabelle.Cols(Bezeichnung).Width = 20
                                    t.btnAutosize.PerformClick()
                                    Assert.True(t.grdTabelle.Cols(Bezeichnung).Width > TextRenderer.MeasureText("Kirschkuchen", t.grdTabelle.Font).Width)
                                    ' The yellow swatch colours the alternate rows and sets the
                                    ' shared TabColor to gelb.
                                    Click(t.lblYellow)
                                    Assert.Equal(t.lblYellow.BackColor, t.grdTabelle.Styles.Alternate.BackColor)
                                End Sub)
                Assert.Equal("gelb", TabColor)
                InDerTabelle(f, Sub(t)
                                    Assert.Equal(12.0F, t.grdTabelle.Font.Size)
                                    Assert.True(t.grdTabelle.Font.Bold)
                                End Sub)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Suchen_UndWeitersuchen()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                InDerTabelle(f, Sub(t)
                                    t.txtFind.Focus()
                                    ' Typed into the search box, "kir" already selects row 3,
                                    ' Kirschkuchen.
                                    Keys("kir")
                                    Assert.Equal(3, t.grdTabelle.Row)
                                    t.txtFind.Text = "kuchen"
                                    ' Answers for two Weitersuchen questions, Yes then No, are set
                                    ' before [Suchen]. The search for "kuchen" ends on row 3 with
                                    ' exactly two questions asked.
                                    Reply(DialogResult.Yes)
                                    Reply(DialogResult.No)
                                    Click(t.cmdFind)
                                    Assert.Equal(3, t.grdTabelle.Row)
                                    Assert.Equal(2, Messages.Where(Function(m) m = "Weitersuchen ?").Count())
                                End Sub)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Drucken_ListeGezeigteUndEinRezeptMitFoto_UndExcel()
        Run(Sub()
                Dim f As frmKochrezepte = MitVier()
                Dim alle As String = "", gezeigte As String = "", rezept As String = ""
                Dim excel As String = Path.Combine(Path.GetTempPath(), "tabelle-" & Guid.NewGuid().ToString("N") & ".xlsx")
                InDerTabelle(f, Sub(t)
                                    ' Only Linsensuppe stays shown.
                                    Choose(t.cboKategorie, "Suppe")
                                    t.mnuColWith.PerformClick()
                                    ' The sorted print of the whole list goes through the preview,
                                    ' which PrintFromPreview prints from. It includes Gulasch,
                                    ' hidden by the filter.
                                    alle = Printed(Sub()
                                                       Confirm(Of PrintDialog)()
                                                       ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                       t.mnuSortDruck.PerformClick()
                                                   End Sub)
                                    gezeigte = Printed(Sub()
                                                           Confirm(Of PrintDialog)()
                                                           ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                           ' mnuAuswDruckListe prints only the rows that are
                                                           ' shown.
                                                           t.mnuAuswDruckListe.PerformClick()
                                                       End Sub)
                                    Assert.Equal("Linsensuppe", Gezeigt(t))
                                    ' Row 2 is Gulasch, hidden by the filter. The toolbar button
                                    ' prints this one recipe with its Zutaten and land.
                                    t.grdTabelle.Row = 2
                                    rezept = Printed(Sub()
                                                         Confirm(Of PrintDialog)()
                                                         t._Toolbar1_Button12.PerformClick()
                                                     End Sub)
                                    ' A GUID names the file, so no earlier export is read.
                                    ' PickFile answers the save dialog, and the OK answers the
                                    ' message that follows.
                                    PickFile(excel)
                                    Reply(DialogResult.OK)
                                    t.mnuExcel7.PerformClick()
                                End Sub)
                Assert.Contains("Gulasch", alle)
                Assert.Contains("Linsensuppe", gezeigte)
                Assert.DoesNotContain("Gulasch", gezeigte)
                Assert.Contains("Gulasch", rezept)
                Assert.Contains("Rindfleisch", rezept)
                Assert.Contains("Land / Region: Ungarn", rezept)
                Using s As New FileStream(excel, FileMode.Open, FileAccess.Read)
                    ' NPOI reads the first sheet. Row 0 holds the column captions, and grid row 2,
                    ' Gulasch, sits at sheet row 2 in the same columns, so the export keeps rows
                    ' the filter hid.
                    Dim blatt As NPOI.SS.UserModel.ISheet = New NPOI.XSSF.UserModel.XSSFWorkbook(s).GetSheetAt(0)
                    Assert.Equal("Kategorie", blatt.GetRow(0).GetCell(Kategorie).StringCellValue)
                    Assert.Equal("Gulasch", blatt.GetRow(2).GetCell(Bezeichnung).StringCellValue)
                End Using
                f.Close()
            End Sub)
    End Sub

End Class
