Imports Einkaufszettel
Imports C1.Win.C1FlexGrid

''' <summary>The jobs of the shopping list, each through frmEinkaufszettel as a user runs it.</summary>
Public Class EinkaufszettelTests

    ''' <summary>
    ''' The form keeps its files under MyDocuments in LORDETRA-Einkaufszettel\Daten; the start test
    ''' checks that this folder exists after a fresh start, and later tests read the form's files
    ''' from it.
    ''' </summary>
    Private Shared ReadOnly Daten As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "LORDETRA-Einkaufszettel", "Daten")
    ''' <summary>
    ''' The article list, written and read as UTF-16 (Text.Encoding.Unicode) both here and in the
    ''' asserts that inspect it after a save.
    ''' </summary>
    Private Shared ReadOnly Liste As String = Path.Combine(Daten, "TabelleLebensmittel.dat")

    ''' <summary>Starts with no data folder, or with the articles given as tab-separated lines.</summary>
    Private Shared Sub Frisch(ParamArray zeilen() As String)
        ' Removes the whole LORDETRA-Einkaufszettel folder, not only Daten, so no file from an
        ' earlier test carries over; the colour test, for example, relies on this to see the
        ' default colour again.
        Dim root As String = Path.GetDirectoryName(Daten)
        If Directory.Exists(root) Then Directory.Delete(root, True)
        ' With no lines, no folder is made at all, which lets a test see whether the form itself
        ' creates the data folder.
        If zeilen.Length = 0 Then Return
        Directory.CreateDirectory(Daten)
        ' Rows are joined by CRLF and end with one more CRLF; for example, two Zeile results give
        ' "row1" CRLF "row2" CRLF.
        File.WriteAllText(Liste, String.Join(vbCrLf, zeilen) & vbCrLf, Text.Encoding.Unicode)
    End Sub

    Private Shared Function Starten() As frmEinkaufszettel
        Dim f As New frmEinkaufszettel()
        f.Show()
        ' The window manager places new windows further and further; clicks need it on screen.
        f.Location = Point.Empty
        Pump(400)
        Return f

    End Function

    ''' <summary>The form goes without FormClosing, whose End would stop the test run.</summary>
    Private Shared Sub Weg(f As Form)
        f.Hide()
        f.Dispose()
        Pump()
    End Sub

    ''' <summary>
    ''' Builds one stored row: Menge, Einheit, Artikel, Markt, Preis, the total, Auswahl, Favorit
    ''' and the order number, in this column order.
    ''' </summary>
    Private Shared Function Zeile(menge As String, einheit As String, artikel As String, markt As String, preis As String, auswahl As Boolean, fav As Boolean, nr As Integer) As String
        ' Val always reads a point as the decimal sign, so Zeile("2",...,"1.5",...) gives a total
        ' of 2 * 1.5 = 3, and CStr writes it as "3"; CStr of the flags writes True or False.
        Return String.Join(vbTab, {menge, einheit, artikel, markt, preis, CStr(Val(menge) * Val(preis)), CStr(auswahl), CStr(fav), CStr(nr)})
    End Function

    <Fact>
    Public Sub Start_LegtDatenordnerAn_UndLaedtGroesseUndListe()
        Run(Sub()
                Frisch()
                Dim f As frmEinkaufszettel = Starten()
                Assert.True(Directory.Exists(Daten))
                Weg(f)

                ' Äpfel is selected and Brot is a favourite; each row has a total of 3 (2 * 1.5
                ' and 1 * 3).
                Frisch(Zeile("2", "Kg", "Äpfel", "Markt", "1.5", True, False, 2), Zeile("1", "Stck", "Brot", "Bäcker", "3", False, True, 3))
                ' The first two numbers are the width and height checked below; the last two are
                ' the further values that the closing test allows to be negative.
                File.WriteAllText(Path.Combine(Daten, "EinkzSizeInfo.dat"), "1000,700,10,20" & vbCrLf)
                f = Starten()
                Assert.Equal(1000, f.Width)
                Assert.Equal(700, f.Height)
                ' Three rows means the header row plus the two articles, so data starts at row 1.
                Assert.Equal(3, f.TabLebensmittel.Rows.Count)
                Assert.Equal("Äpfel", f.TabLebensmittel.GetData(1, 3))
                ' The overall sum is 3 + 3 = 6, the selection sum covers only Äpfel (3) and the
                ' favourite sum only Brot (3); Format "Standard" follows the current culture, as
                ' the label should.
                Assert.Equal(Format(6D, "Standard"), f.lblSumAll.Text)
                Assert.Equal(Format(3D, "Standard"), f.lblSumAusw.Text)
                Assert.Equal(Format(3D, "Standard"), f.lblSumFav.Text)
                Weg(f)
            End Sub)
    End Sub

    ''' <summary>Types into a cell the way a user does: the cursor goes there, the editor opens.</summary>
    Private Shared Sub Eintragen(g As C1FlexGrid, r As Integer, c As Integer, text As String)
        g.Select(r, c)
        Pump()
        Keys(text & "{Return}")
    End Sub

    <Fact>
    Public Sub NeueZeile_UndBearbeiten_RechnetSummenUndFuelltListen()
        Run(Sub()
                Frisch()
                Dim f As frmEinkaufszettel = Starten()
                Dim g As C1FlexGrid = f.TabLebensmittel
                ' F3 adds an empty row to the empty list, so the count goes from the header alone
                ' to 2.
                Keys("{F3}")
                Assert.Equal(2, g.Rows.Count)
                ' Columns 1 to 5 are Menge, Einheit, Artikel, Markt and Preis, filled in that
                ' order.
                Eintragen(g, 1, 1, "2")
                Eintragen(g, 1, 2, "Dose")
                Eintragen(g, 1, 3, "Bohnen")
                Eintragen(g, 1, 4, "Laden")
                Eintragen(g, 1, 5, "3")
                ' Column 6 is the total computed from the typed values: 2 * 3 = 6.
                Assert.Equal(6D, CDec(g.GetData(1, 6)))
                Assert.Equal(Format(6D, "Standard"), f.lblSumAll.Text)
                ' A unit or shop typed into a cell joins the choices of the matching combo box.
                Assert.True(f.cboEinheit.Items.Contains("Dose"))
                Assert.True(f.cboMarkt.Items.Contains("Laden"))
                ' Only digits, comma and point reach the price.
                Eintragen(g, 1, 5, "x4")
                ' The letter is dropped, so the price is 4 and the total becomes 2 * 4 = 8, the
                ' sum checked after the restart.
                Assert.Equal(4D, CDec(g.GetData(1, 5)))
                f.btnArtikelEingeben.PerformClick()
                f.tlbNewLine.PerformClick()
                Pump()
                ' After these two clicks the list holds a second article row.
                Assert.Equal(3, g.Rows.Count)
                ' Weg disposes without FormClosing, so the restart below only shows the edits if
                ' the form saved them while they were being made.
                Weg(f)
                ' The edits were saved: a new start shows them.
                f = Starten()
                Assert.Equal("Bohnen", f.TabLebensmittel.GetData(1, 3))
                Assert.Equal(Format(8D, "Standard"), f.lblSumAll.Text)
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Ansichten_UndMarktFilter()
        Run(Sub()
                Frisch(Zeile("1", "Kg", "Äpfel", "Markt", "2", True, False, 2), Zeile("1", "Stck", "Brot", "Bäcker", "3", False, True, 3), Zeile("1", "Stck", "Wurst", "Metzger", "4", True, True, 4))
                Dim f As frmEinkaufszettel = Starten()
                Dim g As C1FlexGrid = f.TabLebensmittel
                ' The article names of the rows still visible, in row order, joined by commas.
                Dim sichtbar As Func(Of String) = Function() String.Join(",", Enumerable.Range(1, g.Rows.Count - 1).Where(Function(r) g.Rows(r).Visible).Select(Function(r) CStr(g.GetData(r, 3))))
                ' Äpfel and Wurst are the selected rows; Brot and Wurst are the favourites.
                f.btnOnlyAuswahl.PerformClick()
                Assert.Equal("Äpfel,Wurst", sichtbar())
                f.btnFavoriten.PerformClick()
                Assert.Equal("Brot,Wurst", sichtbar())
                f.btnAlle.PerformClick()
                Assert.Equal("Äpfel,Brot,Wurst", sichtbar())
                ' All rows fit: none stays hidden above the top.
                Assert.Equal(1, g.TopRow)
                ' A shop filter shows only that shop's rows, and deleting an article is switched
                ' off while it is active.
                f.tlbMetzger.PerformClick()
                Assert.Equal("Wurst", sichtbar())
                Assert.False(f.mnuDelArtikel.Enabled)
                f.tlbBaecker.PerformClick()
                Assert.Equal("Brot", sichtbar())
                f.tlbAlle.PerformClick()
                Choose(f.cboMarkt, "Markt")
                Assert.Equal("Äpfel", sichtbar())
                ' Wurst is also selected but hidden, so the selection sum counts only the visible
                ' Äpfel: 1 * 2 = 2.
                Assert.Equal(Format(2D, "Standard"), f.lblSumAusw.Text)
                ' A shop without articles shows all of them and says so.
                g.SetData(1, 4, "Laden")
                Reply(DialogResult.OK)
                f.tlbWochenmarkt.PerformClick()
                Assert.Equal("Äpfel,Brot,Wurst", sichtbar())
                Assert.Contains(Messages, Function(m) m.Contains("[Markt] gefunden"))
                Weg(f)
            End Sub)
    End Sub

    ''' <summary>
    ''' Unlike sichtbar, this lists every row, hidden or not.
    ''' </summary>
    Private Shared Function Artikel(g As C1FlexGrid) As String
        Return String.Join(",", Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g.GetData(r, 3))))
    End Function

    <Fact>
    Public Sub Sortieren_Alphabetisch_Manuell_NachMarkt_UndZiehen()
        Run(Sub()
                ' The order numbers 2, 3 and 10 are chosen so that text comparison ("10" before
                ' "2") and number comparison give different orders.
                Frisch(Zeile("1", "Stck", "Brot", "Bäcker", "2", False, False, 2), Zeile("1", "Kg", "Äpfel", "Markt", "1", False, False, 3), Zeile("1", "Stck", "Wurst", "Metzger", "4", False, False, 10))
                Dim f As frmEinkaufszettel = Starten()
                Dim g As C1FlexGrid = f.TabLebensmittel
                Click(f.chkAlphabet)
                ' Äpfel comes first, so the sort compares by culture: by ordinal value Ä would
                ' come after W.
                Assert.Equal("Äpfel,Brot,Wurst", Artikel(g))
                Assert.Equal("Sortierung manuell", f.chkAlphabet.Text)
                ' Back to the manual order: the order numbers compare as numbers, 3 before 10.
                Click(f.chkAlphabet)
                Assert.Equal("Brot,Äpfel,Wurst", Artikel(g))
                ' A row dragged by its selector takes the new place in the manual order.
                Click(g, Mitte(g, 3, 0), Mitte(g, 1, 0))
                ' Wurst, dragged from row 3 onto row 1, moves to the top and the others move down
                ' one row.
                Assert.Equal("Wurst,Brot,Äpfel", Artikel(g))
                ' Column 9, the order number, is renumbered from 1 after the drag.
                Assert.Equal({"1", "2", "3"}, Enumerable.Range(1, 3).Select(Function(r) CStr(g.GetData(r, 9))).ToArray())
                ' Sorting by shop name gives Bäcker, Markt, Metzger, that is, Brot, Äpfel, Wurst.
                Click(f.chkEinkaufsort)
                Assert.Equal("Brot,Äpfel,Wurst", Artikel(g))
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Suchen_UndWeitersuchen()
        Run(Sub()
                ' Rows 1 to 4 hold Rotkohl, Milch, Brot and Salz.
                Frisch(Zeile("1", "Stck", "Rotkohl", "Markt", "2", False, False, 2), Zeile("1", "Stck", "Milch", "Markt", "1", False, False, 3), Zeile("1", "Stck", "Brot", "Bäcker", "1", False, False, 4), Zeile("1", "Stck", "Salz", "Markt", "1", False, False, 5))
                Dim f As frmEinkaufszettel = Starten()
                ' A word that no article holds leaves the cursor where it is.
                f.TabLebensmittel.Row = 2
                f.txtFind.Text = "Zucker"
                f.cmdFind.PerformClick()
                Assert.Equal(2, f.TabLebensmittel.Row)
                ' The search ignores case: "ROT" finds Rotkohl in row 1, and the button then
                ' offers to search on.
                f.txtFind.Text = "ROT"
                f.cmdFind.PerformClick()
                Assert.Equal(1, f.TabLebensmittel.Row)
                Assert.Equal("Weitersuchen", f.cmdFind.Text)
                f.cmdFind.PerformClick()
                ' The next hit is row 3, because "Brot" contains "rot"; the search looks inside
                ' the text, not only at its start.
                Assert.Equal(3, f.TabLebensmittel.Row)
                ' A new word typed after a hit is searched from the top again.
                f.txtFind.Focus()
                ' Ctrl+A selects the old search text, so the typed word replaces it.
                Keys("{ctrl+a}milch")
                f.cmdFind.PerformClick()
                Assert.Equal(2, f.TabLebensmittel.Row)
                ' A hit in the last row leaves the cells editable.
                f.txtFind.Focus()
                Keys("{ctrl+a}salz")
                f.cmdFind.PerformClick()
                Assert.Equal(4, f.TabLebensmittel.Row)
                ' The cell being edited is in row 2, not the row of the last hit.
                Eintragen(f.TabLebensmittel, 2, 3, "Quark")
                Assert.Equal("Quark", f.TabLebensmittel.GetData(2, 3))
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Drucken_AlleArtikel_VorschauUndPdf()
        Run(Sub()
                Frisch(Zeile("2", "Kg", "Äpfel", "Markt", "1.5", True, False, 2), Zeile("1", "Stck", "Brot", "Bäcker", "3", False, True, 3))
                Dim f As frmEinkaufszettel = Starten()
                ' The printed text is gathered while the print dialog is confirmed and the preview
                ' prints, both set up before the button click.
                Dim text As String = Printed(Sub()
                                                 Confirm(Of PrintDialog)()
                                                 ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                 f.btnPrintAll.PerformClick()
                                             End Sub)
                ' Header and footer on each page; the wide list goes on over pages side by side.
                Assert.Contains("Einkaufszettel Alle Artikel " & f.lblSumAll.Text, text)
                ' The back-reference makes the page count on the first page equal the number of
                ' the last page, for example "Seite 1 of 2" and then "Seite 2 of 2"; it only
                ' matches a one-digit count.
                Assert.Matches("Seite 1 of (\d)[\s\S]*Seite \1 of \1", text)

                Assert.Contains("Brot", text)
                Assert.Contains("Äpfel", text)
                ' The view and the row selectors are back after printing.
                Assert.True(f.TabLebensmittel.Cols(0).Visible)
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Drucken_AuswahlUndFavoriten_DruckenNurDiese()
        Run(Sub()
                Frisch(Zeile("2", "Kg", "Äpfel", "Markt", "1.5", True, False, 2), Zeile("1", "Stck", "Brot", "Bäcker", "3", False, True, 3))
                Dim f As frmEinkaufszettel = Starten()
                ' btnPrint prints the selected rows (Äpfel) and btnPrintFavoriten the favourites
                ' (Brot); each must leave out the other article.
                For Each b As Button In {f.btnPrint, f.btnPrintFavoriten}
                    Dim text As String = Printed(Sub()
                                                     Confirm(Of PrintDialog)()
                                                     ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                     b.PerformClick()
                                                 End Sub)
                    Assert.Contains(If(b Is f.btnPrint, "Äpfel", "Brot"), text)
                    Assert.DoesNotContain(If(b Is f.btnPrint, "Brot", "Äpfel"), text)
                Next
                ' Column 7, the selection column, is visible again after both prints.
                Assert.True(f.TabLebensmittel.Cols(7).Visible)
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Export_Excel_MitKopfzeile()
        Run(Sub()
                Frisch(Zeile("2", "Kg", "Äpfel", "Markt", "1.5", True, False, 2))
                ' A new folder named by a GUID holds only this export, so Single below finds
                ' exactly one .xls file.
                Dim ziel As String = Path.Combine(Path.GetTempPath(), "ekz-export-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(ziel)
                Dim f As frmEinkaufszettel = Starten()
                ' The folder choice and both OK replies are given before the click that asks for
                ' them.
                PickFolder(ziel)
                Reply(DialogResult.OK)
                Reply(DialogResult.OK)
                f.btnExport.PerformClick()
                Dim datei As String = Directory.GetFiles(ziel, "*.xls").Single()
                Using s As New FileStream(datei, FileMode.Open, FileAccess.Read)
                    ' NPOI's HSSF classes read the old binary .xls format, so the export must
                    ' write that format.
                    Dim blatt As NPOI.SS.UserModel.ISheet = New NPOI.HSSF.UserModel.HSSFWorkbook(s).GetSheetAt(0)
                    ' Row 0 is the header; the grid columns keep their numbers, so Menge is in
                    ' cell 1 and Artikel in cell 3.
                    Assert.Equal("Menge", blatt.GetRow(0).GetCell(1).StringCellValue)
                    Assert.Equal("Artikel", blatt.GetRow(0).GetCell(3).StringCellValue)
                    Assert.Equal("Äpfel", blatt.GetRow(1).GetCell(3).StringCellValue)
                    ' Cell 6 holds the total as a number: 2 * 1.5 = 3.
                    Assert.Equal(3.0, blatt.GetRow(1).GetCell(6).NumericCellValue)
                End Using
                ' The message after the export names the file it wrote.
                Assert.Contains(Messages, Function(m) m.Contains(Path.GetFileName(datei)))

                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Favoriten_Speichern_Laden_UndZuruecksetzen()
        Run(Sub()
                ' Brot and Wurst are favourites and Äpfel is not, which is the pattern expected
                ' back when the set is chosen after the restart.
                Frisch(Zeile("1", "Stck", "Brot", "Bäcker", "2", True, True, 2), Zeile("1", "Kg", "Äpfel", "Markt", "1", True, False, 3), Zeile("1", "Stck", "Wurst", "Metzger", "4", False, True, 4))
                Dim f As frmEinkaufszettel = Starten()
                Dim g As C1FlexGrid = f.TabLebensmittel
                ExpectForm(Of frmSaveFavorit)(Sub(d)
                                                  d.txtName.Text = "Woche"
                                                  d.btnOK.PerformClick()
                                              End Sub)
                f.tlbSaveFav.PerformClick()
                Assert.True(f.cboFav.Items.Contains("Woche"))
                Reply(DialogResult.Yes)
                ' The Yes answers the confirmation; afterwards column 8, the favourite flag, is
                ' cleared in every row.
                f.mnuResetFav.PerformClick()
                Assert.All(Enumerable.Range(1, 3), Sub(r) Assert.False(CBool(g.GetData(r, 8))))
                Reply(DialogResult.Yes)
                ' This reset clears column 7, the selection flag, after its own Yes.
                f.tlbResetAusw.PerformClick()
                Assert.All(Enumerable.Range(1, 3), Sub(r) Assert.False(CBool(g.GetData(r, 7))))
                ' A cancelled name saves nothing.
                ExpectForm(Of frmSaveFavorit)(Sub(d) d.btnAbbrechen.PerformClick())
                f.tlbSaveFav.PerformClick()
                ' Only "Woche" is in the list, so the cancelled dialog added nothing.
                Assert.Equal(1, f.cboFav.Items.Count)
                Weg(f)
                ' The set comes back on the next start, and choosing it ticks its articles again.
                f = Starten()
                g = f.TabLebensmittel
                Choose(f.cboFav.ComboBox, "Woche")
                ' Choosing the set ticks Brot and Wurst again and hides Äpfel, which is not in it.
                Assert.Equal({True, False, True}, Enumerable.Range(1, 3).Select(Function(r) CBool(g.GetData(r, 8))).ToArray())
                Assert.False(g.Rows(2).Visible)
                Weg(f)
                ' A set holds 30 articles: more are not saved, and the user is told.
                Frisch(Enumerable.Range(2, 32).Select(Function(i) Zeile("1", "Stck", "A" & i, "Markt", "1", False, True, i)).ToArray())
                f = Starten()
                ExpectForm(Of frmSaveFavorit)(Sub(d)
                                                  d.txtName.Text = "Viele"
                                                  d.btnOK.PerformClick()
                                              End Sub)
                Reply(DialogResult.OK)
                f.tlbSaveFav.PerformClick()
                Assert.Contains(Messages, Function(m) m.Contains("nur die ersten 30"))
                ' The 30th article is i = 31, so the saved set ends with that order number and A32
                ' and A33 are left out.
                Assert.EndsWith("""31""", File.ReadAllText(Path.Combine(Daten, "Favoriten.dat")).TrimEnd())
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Loeschen_NurMitSelektor_UndAlle()
        Run(Sub()
                ' Rows 1 to 3 hold Brot, Äpfel and Wurst.
                Frisch(Zeile("1", "Stck", "Brot", "Bäcker", "2", False, False, 2), Zeile("1", "Kg", "Äpfel", "Markt", "1", False, False, 3), Zeile("1", "Stck", "Wurst", "Metzger", "4", False, False, 4))
                Dim f As frmEinkaufszettel = Starten()
                Dim g As C1FlexGrid = f.TabLebensmittel
                Reply(DialogResult.OK)
                ' Without a click on a row selector there is nothing to delete: a message appears
                ' and all four rows stay.
                f.mnuDelArtikel.PerformClick()
                Assert.Contains(Messages, Function(m) m.StartsWith("Sie müssen zuerst einen Artikel"))
                Assert.Equal(4, g.Rows.Count)
                ' A click on the selector in column 0 of row 2 marks Äpfel for deletion.
                Click(g, Mitte(g, 2, 0))
                Reply(DialogResult.Yes)
                f.tlbDelArtikel.PerformClick()
                Assert.Equal("Brot,Wurst", Artikel(g))
                ' Only Brot (2) and Wurst (4) remain, so the sum is 6, and the file is written
                ' straight away without Äpfel.
                Assert.Equal(Format(6D, "Standard"), f.lblSumAll.Text)
                Assert.DoesNotContain("Äpfel", File.ReadAllText(Liste, Text.Encoding.Unicode))
                Reply(DialogResult.Yes)
                Reply(DialogResult.OK)
                ' Deleting all asks first (Yes) and reports afterwards (OK); the grid keeps two
                ' rows while the file is left empty.
                f.mnuDelAlle.PerformClick()
                Assert.Equal(2, g.Rows.Count)
                Assert.Equal("", File.ReadAllText(Liste, Text.Encoding.Unicode))
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Farben_BleibenUeberNeustart()
        Run(Sub()
                Frisch()
                Dim f As frmEinkaufszettel = Starten()
                ' With fresh data the alternate row colour is Lavender.
                Assert.Equal(Color.Lavender, f.TabLebensmittel.Styles.Alternate.BackColor)
                f.mnuGelb.PerformClick()
                ' Each colour item takes effect at once and, as the restarts show, is saved for
                ' the next start.
                Assert.Equal(Color.LightYellow, f.TabLebensmittel.Styles.Alternate.BackColor)
                Weg(f)
                f = Starten()
                Assert.Equal(Color.LightYellow, f.TabLebensmittel.Styles.Alternate.BackColor)
                f.mnuGreen.PerformClick()
                Weg(f)
                f = Starten()
                Assert.Equal(Color.MintCream, f.TabLebensmittel.Styles.Alternate.BackColor)
                f.mnuOhneFarbe.PerformClick()
                Assert.Equal(Color.White, f.TabLebensmittel.Styles.Alternate.BackColor)
                f.mnuBlau.PerformClick()
                Assert.Equal(Color.Lavender, f.TabLebensmittel.Styles.Alternate.BackColor)
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportCsv_ArtikelErscheinenInDerListe()
        Run(Sub()
                Frisch(Zeile("1", "Stck", "Brot", "Bäcker", "2", False, False, 2))
                Dim csv As String = Path.Combine(Path.GetTempPath(), "artikel.csv")
                ' The file has a header line, two articles and an all-empty line; only the two
                ' articles count as imported.
                File.WriteAllLines(csv, {"Menge;Einheit;Artikel;Markt;Preis", "2;Kg;Kartoffeln;Markt;1.5", ";;;;", "3;Stck;Eier;Markt;0.25"})
                Dim f As frmEinkaufszettel = Starten()
                ExpectForm(Of frmImportKunden)(Sub(d)
                                                   d.txtDatei.Text = csv
                                                   d.btnImport.PerformClick()
                                               End Sub)
                Reply(DialogResult.OK)
                f.mnuImportCSV.PerformClick()
                Assert.Contains("2 Artikel wurden importiert.", Messages)
                ' The imported articles come after the existing Brot, in file order.
                Assert.Equal("Brot,Kartoffeln,Eier", Artikel(f.TabLebensmittel))
                ' The total of Kartoffeln is computed on import: 2 * 1.5 = 3.
                Assert.Equal(3D, CDec(f.TabLebensmittel.GetData(2, 6)))
                ' A file that is not there is reported, and nothing changes.
                ExpectForm(Of frmImportKunden)(Sub(d)
                                                   d.txtDatei.Text = csv & ".fehlt"
                                                   d.btnImport.PerformClick()
                                                   ' After the failed import the dialog is closed
                                                   ' through its own button.
                                                   d.btnClose.PerformClick()
                                               End Sub)
                Reply(DialogResult.OK)
                f.mnuImportCSV.PerformClick()
                Assert.Contains(Messages, Function(m) m.Contains("wurde nicht gefunden"))
                ' The header plus the three articles: the failed import added no row.
                Assert.Equal(4, f.TabLebensmittel.Rows.Count)
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Sichern_InWochentagsordner_UndWiederherstellen()
        Run(Sub()
                Frisch(Zeile("1", "Stck", "Brot", "Bäcker", "2", False, False, 2), Zeile("1", "Kg", "Äpfel", "Markt", "1", False, False, 3))
                Dim f As frmEinkaufszettel = Starten()
                ' Sichern gives back the folder the backup went to, which must hold the list file.
                Dim tag As String = Sichern(f.mnuSicherung)
                Assert.True(File.Exists(Path.Combine(tag, "TabelleLebensmittel.dat")))
                ' The data folder itself is no target: it would be copied into itself.
                PickFolder(Daten)
                Reply(DialogResult.OK)
                Reply(DialogResult.OK)
                f.mnuSicherung.PerformClick()
                Assert.Contains(Messages, Function(m) m.StartsWith("Quellpfad und Zielpfad sind identisch!"))
                ' The refused backup made no folder inside Daten.
                Assert.Empty(Directory.GetDirectories(Daten))
                Weg(f)
                ' The list is emptied so that only the restore can bring Brot and Äpfel back.
                File.WriteAllText(Liste, "", Text.Encoding.Unicode)
                ' The restore ends the program by closing the form; a form that was never shown
                ' closes without FormClosing, whose End would stop the test run.
                Dim ohneFenster As New frmEinkaufszettel()
                ' The replies and the folder choice are given before the click that needs them.
                Reply(DialogResult.OK)
                PickFolder(tag)
                Reply(DialogResult.OK)
                Reply(DialogResult.Yes)
                Reply(DialogResult.OK)
                ohneFenster.mnuWiederherstellen.PerformClick()
                ohneFenster.Dispose()
                Assert.Contains(Messages, Function(m) m.Contains("wiederhergestellt"))
                f = Starten()
                ' The restore brings back both articles in their stored order.
                Assert.Equal("Brot,Äpfel", Artikel(f.TabLebensmittel))
                Weg(f)
            End Sub)
    End Sub

    <Fact>
    Public Sub Hilfe_ZeigtDasHilfefenster()
        Run(Sub()
                Frisch()
                Dim f As frmEinkaufszettel = Starten()
                Dim text As String = ""
                ' The help text is read while the window is open; it explains the row selector.
                ExpectForm(Of frmHilfe)(Sub(d) text = d.txtHilfe.Text)
                f.tlbHilfe.PerformClick()
                Assert.Contains("Selektor", text)
                ' The same window opens from the menu and is closed through its button.
                ExpectForm(Of frmHilfe)(Sub(d) d.btnClose.PerformClick())
                f.HilfeToolStripMenuItem.PerformClick()
                Weg(f)
            End Sub)
    End Sub

    ''' <summary>
    ''' Closing ends the program (End), so it runs as the user starts it: in its own process,
    ''' closed through its window.
    ''' </summary>
    <Fact>
    Public Sub Schliessen_SpeichertGroesseUndListe()
        Run(Sub()
                Frisch()
                ' The program file of the form's assembly, started under mono so the real window
                ' appears.
                Dim exe As String = GetType(frmEinkaufszettel).Assembly.Location
                ' The path is quoted so that spaces in it do not split it into more arguments.
                Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
                    ' xdotool waits for a window with this title, activates it and sends Alt+F4,
                    ' so the program closes the way a user closes it.
                    Shell("xdotool search --sync --name LORDETRA-Einkaufszettel windowactivate --sync key --clearmodifiers alt+F4")
                    ' Up to 20 seconds for the program to save and end.
                    Assert.True(p.WaitForExit(20000))
                End Using
                ' Width and height, then two values that may be negative, separated by commas.
                Assert.Matches("^\d+,\d+,-?\d+,-?\d+", File.ReadAllText(Path.Combine(Daten, "EinkzSizeInfo.dat")))
                ' Even from an empty start, closing writes a list that contains the unit "Stck".
                Assert.Contains("Stck", File.ReadAllText(Liste, Text.Encoding.Unicode))
            End Sub)
    End Sub

End Class
