Imports KochRezepte
Imports KochRezepte.Gobale_Variablen
Imports Tests.RezeptVerwaltungTests

''' <summary>The jobs of Rezept-Verwaltung's main window, through frmKochrezepte as a user runs it.</summary>
Public Class HauptfensterTests

    ''' <summary>
    ''' Drives the recipe program's main window, frmKochrezepte, through the steps a user takes, and
    ''' checks the window's fields and its list grid List1 after each step. Some checks restart the
    ''' program and read the database file again to see what was saved. Each test runs inside Run
    ''' and starts from the state that Frisch, Datenbank, Oeffne and Starten give it. The answers to
    ''' message boxes and dialogs (Reply, Confirm, ExpectForm, PickFile) are given before the click
    ''' that opens those boxes. The three recipes in Drei are stored in Kennung order; only the two
    ''' cakes carry Fett and Zucker values, so Kartoffeleintopf is the row with none.
    ''' </summary>
    Private Shared ReadOnly Drei() As String = {
        Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Kennung, "1", Fett, "12", Zucker, "15"),
        Rezept(Bezeichnung, "Kartoffeleintopf", Kategorie, "Eintopf", Kennung, "2"),
        Rezept(Bezeichnung, "Kirschkuchen", Kategorie, "Kuchen", Kennung, "3", Fett, "4", Zucker, "1")}

    ''' <summary>
    ''' Gives a main window over exactly the three recipes in Drei, so List1 has data rows 1 to 3 in
    ''' this order: Apfelkuchen, Kartoffeleintopf, Kirschkuchen.
    ''' </summary>
    Private Shared Function MitDrei() As frmKochrezepte
        ' Clears any state left behind by an earlier test before Test.dat is written and opened.
        Frisch()
        Datenbank("Test.dat", Drei)
        Oeffne("Test.dat")
        Return Starten()
    End Function

    ''' <summary>Types into the field as a user does: focus, select all, type.</summary>
    Private Shared Sub Tippen(feld As Control, text As String)
        ' Focus comes first so the keys reach this field; ctrl+a then selects the old text, so the
        ' typed text replaces it instead of being added to it.
        feld.Focus()
        Keys("{ctrl+a}" & text)
    End Sub

    <Fact>
    Public Sub Bearbeiten_AlleFelderBeschriftungenTexteUndEinkaufszettel_BleibenNachNeustart()
        ' Types into twelve fields, a caption and the texts, then ends the program and starts it
        ' again, so the asserts after the restart check what was written to the file, not what is
        ' on screen.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim felder() As TextBox = {f.txtLandRegion, f.txtPortionen, f.txtZeitAufwand, f.txtPreiskategorie, f.txtInternet, f.txtKalorienKcal,
                                           f.txtFettGramm, f.txtZuckerGramm, f.txtKohlehydrate, f.txtEiweiss, f.txtFrei1, f.txtFrei6}
                ' Field i gets the number 10 + i, so txtLandRegion holds "10" and txtFrei6 holds
                ' "21"; txtPreiskategorie is index 3 and gets "13".
                For i As Integer = 0 To felder.Length - 1
                    Tippen(felder(i), CStr(10 + i))
                Next
                Tippen(f.txtBezeichnung, "Apfeltorte")
                ' lblFrei1 is a caption, yet it takes typed text like a field, and its text is
                ' saved in the recipe's lbl1 column.
                Tippen(f.lblFrei1, "Backzeit")
                Tippen(f.txTextZutaten, "Mehl")
                Tippen(f.txtEinkaufszettel, "Butter{Return}Milch")
                ' Moving the focus away leaves the last field typed into, and the grid checks
                ' below expect the values to be in List1 by then.
                f.txtFind.Focus()
                ' Row 1 is the first data row; row 0 of List1 is the header, which is why recipe
                ' counts elsewhere use Rows.Count - 1.
                Assert.Equal("13", f.List1.GetData(1, Preiskategorie).ToString())
                Assert.Equal("Backzeit", f.List1.GetData(1, lbl1))
                ' A value picked from the list is written to the grid at once; the value typed
                ' afterwards is the one that must survive the restart.
                Choose(f.txtSchwierigkeit, "Klein")
                Assert.Equal("Klein", f.List1.GetData(1, Schwierigkeit))
                Tippen(f.txtSchwierigkeit, "Mittel")
                ' Text set by the program writes nothing.
                f.txtFrei2.Text = "nicht geschrieben"
                ' Ends through the menu, the way a user would, and Pump lets the closing messages
                ' run before the file is opened again.
                f.mnuEnde.PerformClick()
                Pump()
                Oeffne("Test.dat")
                f = Starten()
                ' The price category comes back in the "Standard" number format, so the "13" typed
                ' earlier is shown as Format(13D, "Standard") (two decimals, with the current
                ' culture's separators), while the other eleven fields come back as typed.
                Assert.Equal({"10", "11", "12", Format(13D, "Standard"), "14", "15", "16", "17", "18", "19", "20", "21"}, felder.Select(Function(t) t.Text))
                Assert.Equal("Apfeltorte", f.txtBezeichnung.Text)
                Assert.Equal("Mittel", f.txtSchwierigkeit.Text)
                Assert.Equal("Backzeit", f.lblFrei1.Text)
                ' txtFrei2 was set by code, not typed, so after the restart it is empty.
                Assert.Equal("", f.txtFrei2.Text)
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                ' The shopping list's lines stay together in one cell of the database.
                Assert.Equal({"Butter", "Milch"}, f.txtEinkaufszettel.Lines.Where(Function(l) l <> "").ToArray())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Blaettern_Reiter_KategorieFilter_UndSuchen()
        ' Checks the four navigation buttons, the letter tabs, the category filter and the search,
        ' all on the three recipes from MitDrei.
        Run(Sub()
                Dim f As frmKochrezepte = MitDrei()
                Click(f.imgLast)
                Assert.Equal("Kirschkuchen", f.txtBezeichnung.Text)
                ' After a jump to the last of three rows the grid is still scrolled to the top,
                ' with row 1 shown first.
                Assert.Equal(1, f.List1.TopRow)
                Click(f.imgPrev)
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                Click(f.imgFirst)
                Assert.Equal("Apfelkuchen", f.txtBezeichnung.Text)
                Click(f.imgNext)
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                ' The letter tab K shows the recipes beginning with K; Z has none and says so.
                Dim reiter As Func(Of String, Point) = Function(b) f.TabControl1.GetTabRect(f.TabControl1.TabPages.IndexOf(f.TabControl1.TabPages.Cast(Of TabPage)().First(Function(p) p.Text = b))).Location + New Size(8, 8)
                Click(f.TabControl1, reiter("K"))
                ' Under K, rows 2 and 3 (Kartoffeleintopf, Kirschkuchen) stay visible and
                ' Apfelkuchen is hidden.
                Assert.Equal({False, True, True}, Enumerable.Range(1, 3).Select(Function(r) f.List1.Rows(r).Visible).ToArray())
                ' The OK is given before the Z tab is clicked, because that click shows the
                ' message box.
                Reply(DialogResult.OK)
                Click(f.TabControl1, reiter("Z"))
                Assert.Contains("Kein Rezept mit Z vorhanden.", Messages)
                ' When no recipe matches, nothing is filtered: all three rows stay visible.
                Assert.True(Enumerable.Range(1, 3).All(Function(r) f.List1.Rows(r).Visible))
                Choose(f.cboFilterKategorien, "Kuchen")
                ' The Kuchen category keeps rows 1 and 3 and hides the stew; btnAlle appears only
                ' while a filter is on, and clicking it shows every row again.
                Assert.Equal({True, False, True}, Enumerable.Range(1, 3).Select(Function(r) f.List1.Rows(r).Visible).ToArray())
                Assert.True(f.btnAlle.Visible)
                f.btnAlle.PerformClick()
                Assert.True(Enumerable.Range(1, 3).All(Function(r) f.List1.Rows(r).Visible))
                ' The answers for the new-recipe prompts are given here, and the new recipe is
                ' added by imgNew.
                Neu("suppe", "erbsensuppe", "")
                Click(f.imgNew)
                ' The lower-case name typed for the new recipe is stored with a capital first
                ' letter, and the list stays sorted by Bezeichnung, so Erbsensuppe goes between
                ' the two A-to-K recipes.
                Assert.Equal("Apfelkuchen,Erbsensuppe,Kartoffeleintopf,Kirschkuchen", Liste(f))
                ' The search box goes to the first Bezeichnung that begins with the text.
                Tippen(f.txtFind, "kar")
                Assert.Equal("Kartoffeleintopf", f.txtBezeichnung.Text)
                ' Setting the text in code does not search; only cmdFind does. The Yes and No are
                ' its answers to two "Weitersuchen ?" prompts: the search goes on after the first
                ' and stops after the second, leaving Kirschkuchen selected.
                f.txtFind.Text = "kuchen"
                Reply(DialogResult.Yes)
                Reply(DialogResult.No)
                f.cmdFind.PerformClick()
                Assert.Equal("Kirschkuchen", f.txtBezeichnung.Text)
                ' Counts the prompts to show that the search asked exactly twice, once for each
                ' answer given.
                Assert.Equal(2, Messages.Where(Function(m) m = "Weitersuchen ?").Count())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Loeschen_Duplizieren_UndAlleFelderLeeren()
        ' Duplicates and deletes a recipe that has a photo, checks that the photo file is kept
        ' while another recipe still uses it, then clears all fields of a recipe.
        Run(Sub()
                Frisch()
                ' Drei(0) is replaced here by an Apfelkuchen with PfadFoto "apfel.png" and no Fett
                ' or Zucker; the other two recipes are the same as in MitDrei.
                Datenbank("Test.dat", Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Kennung, "1", PfadFoto, "apfel.png"), Drei(1), Drei(2))
                ' The photo is placed in the Fotos folder under Daten and saved as a real 30 by 20
                ' PNG, so the later checks on whether the file exists mean something.
                Dim foto As String = Path.Combine(Daten, "Fotos", "apfel.png")
                Directory.CreateDirectory(Path.GetDirectoryName(foto))
                Using b As New Bitmap(30, 20)
                    b.Save(foto, Imaging.ImageFormat.Png)
                End Using
                Oeffne("Test.dat")
                Dim f As frmKochrezepte = Starten()
                ' Types into the ingredients first so that the duplicate has a saved text to copy.
                Tippen(f.txTextZutaten, "Mehl")
                f.txtFind.Focus()
                Pump()
                ' The copy is inserted right after the original in sorted order, and it is given a
                ' new Kennung, which also names its own copy of the ingredients RTF file.
                f.mnuDatCopy.PerformClick()
                Assert.Equal("Apfelkuchen,Apfelkuchen,Kartoffeleintopf,Kirschkuchen", Liste(f))
                Dim neu As String = CStr(f.List1.GetData(f.List1.Row, Kennung))
                Assert.NotEqual("1", neu)
                Assert.True(File.Exists(Path.Combine(Daten, "RtfDokumente", "Apfelkuchen-Zutaten-" & neu & ".rtf")))
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                ' The OK confirms deleting the copy, which is the selected row; the photo stays
                ' because the original still uses apfel.png.
                Reply(DialogResult.OK)
                f.tlbDelete.PerformClick()
                Assert.Equal("Apfelkuchen,Kartoffeleintopf,Kirschkuchen", Liste(f))
                Assert.True(File.Exists(foto))
                ' Cancel in the delete prompt leaves all three recipes in place.
                Reply(DialogResult.Cancel)
                f.mnuRezeptDelete.PerformClick()
                Assert.Equal(3, f.List1.Rows.Count - 1)
                ' The photo goes with the last recipe that shows it.
                Click(f.List1, New Point(40, f.List1.Rows(0).HeightDisplay + 5))
                Reply(DialogResult.OK)
                f.tlbDelete.PerformClick()
                Assert.Equal("Kartoffeleintopf,Kirschkuchen", Liste(f))
                ' This time no other recipe uses apfel.png, so deleting the recipe also deletes
                ' the photo file.
                Assert.False(File.Exists(foto))
                ' The Yes confirms clearing all fields. The Kennung is read first so it can be
                ' checked afterwards.
                Reply(DialogResult.Yes)
                Dim kennzahl As Object = f.List1.GetData(f.List1.Row, Kennung)
                f.mnuDelAlleFelder.PerformClick()
                Assert.Equal("", f.txtBezeichnung.Text)
                ' Clearing does not leave every field empty: Portionen goes back to "1" and the
                ' category caption goes back to "Kategorie".
                Assert.Equal("1", f.txtPortionen.Text)
                Assert.Equal("Kategorie", f.lblKategorie.Text)
                ' The cleared fields are the recipe's values; its Kennung stays.
                Assert.Equal({"", "1", "", kennzahl}, {Bezeichnung, Portionen, Fett, Kennung}.Select(Function(c) f.List1.GetData(f.List1.Row, c)))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Ampeln_AusFettUndZucker_UndPerKlick()
        ' Checks the fat and sugar traffic lights worked out from the stored values, then sets by
        ' hand with clicks and checks what is stored.
        Run(Sub()
                Dim f As frmKochrezepte = MitDrei()
                ' Apfelkuchen's Fett of 12 gives yellow and its Zucker of 15 gives red.
                Assert.Equal("gelb", f.txtAmpel.Text)
                Assert.Equal("rot", f.txtAmpelZ.Text)
                ' A click on a light overrides the computed colour; the fat light is saved in
                ' column Ampel and the sugar light in AmpelZ.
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
        ' Copies the ingredients to the shopping list, then prints the list, the recipe list, the
        ' ingredients and the preparation, and checks the printed text.
        Run(Sub()
                ' The blank line between the two ingredients tests that empty lines are left out
                ' of the shopping list.
                Dim f As frmKochrezepte = MitRezept(Zutaten, "500 g Mehl" & vbLf & vbLf & "3 Eier", Zubereitung, "Alles verruehren.")
                f.mnuToEinkzettel.PerformClick()
                Assert.Equal({"500 g Mehl", "3 Eier"}, f.txtEinkaufszettel.Lines.Where(Function(l) l <> "").ToArray())
                ' The whole shopping list text, line breaks included, is stored in one grid cell.
                Assert.Equal(f.txtEinkaufszettel.Text, f.List1.GetData(1, Gobale_Variablen.Einkaufszettel))
                ' Printed gives the text that was printed during the action. Each Confirm stands
                ' for one dialog that the click is expected to show, in the order they appear.
                Dim zettel As String = Printed(Sub()
                                                   Confirm(Of PrintDialog)()
                                                   Confirm(Of PageSetupDialog)()
                                                   Confirm(Of PrintDialog)()
                                                   f.tlbEinkZettDrucken.PerformClick()
                                               End Sub)
                Assert.Contains("3 Eier", zettel)
                Dim liste As String = Printed(Sub()
                                                  ' Yes answers the question that comes before
                                                  ' printing the list, and the printout is started
                                                  ' from the print preview window.
                                                  Reply(DialogResult.Yes)
                                                  Confirm(Of PrintDialog)()
                                                  Confirm(Of PrintDialog)()
                                                  ExpectForm(Of PrintPreviewDialog)(AddressOf PrintFromPreview)
                                                  f.mnuListeDrucken.PerformClick()
                                              End Sub)
                Assert.Contains("Liste Rezepte", liste)
                Assert.Contains("Apfelkuchen", liste)
                ' The three recipes fit on one page, so the footer reads "Seite 1 von 1".
                Assert.Contains("Seite 1 von 1", liste)
                Assert.Contains("500 g Mehl", Printed(Sub() f.mnuPrintZutaten.PerformClick()))
                Assert.Contains("Alles verruehren.", Printed(Sub() f.mnuZubereitungDrucken.PerformClick()))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Export_Excel_Html_UndRtf()
        Run(Sub()
                ' Adds a photo through mnuScan, then exports the recipe to an Excel workbook, to
                ' HTML pages in three sizes and to an RTF file, and reads each result back.
                Dim f As frmKochrezepte = MitRezept(Zutaten, "Mehl", Zubereitung, "Backen.")
                Dim bild As String = Path.Combine(Path.GetTempPath(), "torte.png")
                ' The photo is 800 by 600 pixels, wider than every export width, so the size
                ' checks later show that it was scaled down.
                Using b As New Bitmap(800, 600)
                    b.Save(bild, Imaging.ImageFormat.Png)
                End Using
                PickFile(bild)
                f.mnuScan.PerformClick()
                ' A new folder name built from a GUID in the "N" form (32 hex digits, no hyphens),
                ' so files from earlier runs cannot be found instead of the new ones.
                Dim ziel As String = Path.Combine(Path.GetTempPath(), "rv-export-" & Guid.NewGuid().ToString("N"))
                Directory.CreateDirectory(ziel)
                PickFile(Path.Combine(ziel, "Rezepte.xlsx"))
                Reply(DialogResult.OK)
                f.mnuExcel7.PerformClick()
                Using s As New FileStream(Path.Combine(ziel, "Rezepte.xlsx"), FileMode.Open, FileAccess.Read)
                    Dim blatt As NPOI.SS.UserModel.ISheet = New NPOI.XSSF.UserModel.XSSFWorkbook(s).GetSheetAt(0)
                    ' Row 0 of the sheet holds the headers, so the recipe is in row 1, in the
                    ' column given by the Bezeichnung index.
                    Assert.Equal("Apfelkuchen", blatt.GetRow(1).GetCell(Bezeichnung).StringCellValue)
                End Using
                ' Small, medium, large: the page and its photo in that width. Opening the page is the
                ' browser's part, which this machine lacks; the export says so.
                For Each p As Tuple(Of ToolStripMenuItem, Integer) In {Tuple.Create(f.mnuHTML, 200), Tuple.Create(f.mnuHTMLm, 400), Tuple.Create(f.mnuHTMLg, 600)}
                    ' Each HTML export shows two boxes, and both are answered OK before the click.
                    Reply(DialogResult.OK)
                    Reply(DialogResult.OK)
                    p.Item1.PerformClick()
                    Dim seite As String = File.ReadAllText(Path.Combine(Daten, "HTML", "Rezept Apfelkuchen.htm"))
                    Assert.Contains("width=""" & p.Item2 & """", seite)
                    ' Only the width is fixed; the height is whatever number keeps the photo's
                    ' proportions.
                    Assert.Matches("height=""\d+""><p>", seite)
                    Assert.Contains("Mehl", seite)
                    Assert.Contains("Backen.", seite)
                    ' The photo is copied next to the page and scaled to the chosen width: 200,
                    ' 400 or 600 pixels.
                    Using foto As Image = Image.FromFile(Path.Combine(Daten, "HTML", "Fotos", "torte.png"))
                        Assert.Equal(p.Item2, foto.Width)
                    End Using
                Next
                PickFile(Path.Combine(ziel, "Rezept.rtf"))
                f.mnuSaveZutaten.PerformClick()
                ' Reads the saved RTF back through a RichTextBox and checks both the "Zutaten:"
                ' heading and the preparation text.
                Dim rtf As New RichTextBox()
                rtf.LoadFile(Path.Combine(ziel, "Rezept.rtf"))
                Assert.Contains("Zutaten:", rtf.Text)
                Assert.Contains("Backen.", rtf.Text)
                ' Saving to a file does not change the ingredients shown in the window.
                Assert.Equal("Mehl", f.txTextZutaten.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Foto_PerDragAndDrop_UndLoeschen()
        ' Drops a picture file on Image1, checks that it is copied and stored, then removes it.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim bild As String = Path.Combine(Path.GetTempPath(), "gezogen.png")
                ' The picture is 30 wide and 50 high, so a taller-than-wide Image1 shows the
                ' control followed the picture's proportions.
                Using b As New Bitmap(30, 50)
                    b.Save(bild, Imaging.ImageFormat.Png)
                End Using
                Dim ablage As New DataObject(DataFormats.FileDrop, {bild})
                ' A drop of one file at point (10, 10) with no key held, where Copy is the only
                ' effect allowed.
                Dim ziehen As New DragEventArgs(ablage, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.None)
                ' OnDragEnter and OnDragDrop are protected members of Control, so they are called
                ' through reflection on Image1, both with the same event arguments.
                Dim aufrufen As Action(Of String) = Sub(n) GetType(Control).GetMethod(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.Image1, {ziehen})
                aufrufen("OnDragEnter")
                ' DragEnter has to accept the file drop by setting Copy, or the drop that follows
                ' would not be allowed.
                Assert.Equal(DragDropEffects.Copy, ziehen.Effect)
                aufrufen("OnDragDrop")
                Assert.Equal("gezogen.png", f.List1.GetData(1, PfadFoto))
                Assert.True(File.Exists(Path.Combine(Daten, "Fotos", "gezogen.png")))
                Assert.True(f.Image1.Height > f.Image1.Width)
                ' Deleting the photo empties both the PfadFoto cell and the picture control.
                f.btnDelFoto.PerformClick()
                Assert.Equal("", f.List1.GetData(1, PfadFoto))
                Assert.Null(f.Image1.Image)
                f.Close()
            End Sub)
    End Sub

    ''' <summary>Puts the focus into the text control, with the characters from start selected.</summary>
    Private Shared Sub Markieren(t As TXTextControl.TextControl, start As Integer, laenge As Integer)
        t.Focus()
        t.Select(start, laenge)
        Pump()
    End Sub

    <Fact>
    Public Sub TextToolbarUndMenues_AufBeidenTexten()
        ' Runs the text toolbar and the context menus on the ingredients (z) and the preparation
        ' (b): formatting, bullets, an inserted picture, tables, editing, undo and redo, and the
        ' settings for each text.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept(Zutaten, "Mehl" & vbLf & "Zucker", Zubereitung, "Ruehren")
                Dim z As TXTextControl.TextControl = f.txTextZutaten, b As TXTextControl.TextControl = f.txTextZubereitung
                ' Offsets 0 to 4 select "Mehl"; 5 to 11 select "Zucker", after the 4 letters and
                ' the line break.
                Markieren(z, 0, 4)
                Confirm(Of FontDialog)(Sub(d) d.Font = New Font("Arial", 20, FontStyle.Bold))
                f.tlbFont.PerformClick()
                Markieren(z, 0, 4)
                Confirm(Of ColorDialog)(Sub(d) d.Color = Color.Red)
                f.tlbSchriftFarbe.PerformClick()
                Markieren(z, 5, 6)
                Confirm(Of ColorDialog)(Sub(d) d.Color = Color.Yellow)
                f.tlbForColor.PerformClick()
                Markieren(z, 0, 4)
                Assert.True(z.SelectionFont.Bold)
                Assert.Equal(20.0F, z.SelectionFont.Size)
                Assert.Equal(Color.Red.ToArgb(), z.SelectionColor.ToArgb())
                ' The formatting is saved to the RTF file of the recipe with Kennung 7. In RTF,
                ' font sizes are given in half-points, so 20 point is written as \fs40, and red is
                ' written as an entry in the colour table.
                Dim rtf As String = File.ReadAllText(Path.Combine(Daten, "RtfDokumente", "Apfelkuchen-Zutaten-7.rtf"))
                Assert.Contains("\fs40", rtf)
                Assert.Contains("\red255\green0\blue0", rtf)
                ' Selecting the first 8 characters covers part of both lines; each line that the
                ' selection touches gets the bullet "· ".
                Markieren(z, 0, 8)
                f.tlbAufz.PerformClick()
                Assert.Equal("· Mehl" & vbLf & "· Zucker", z.Text)
                Dim bild As String = Path.Combine(Path.GetTempPath(), "kuchen.png")
                Using bmp As New Bitmap(60, 40)
                    bmp.Save(bild, Imaging.ImageFormat.Png)
                End Using
                ' An empty selection at the end of the text puts the picture after everything
                ' else; the text only shows a placeholder with the file name.
                Markieren(z, z.TextLength, 0)
                PickFile(bild)
                f.tlbHoleFoto.PerformClick()
                Assert.EndsWith("[Bild: kuchen.png]", z.Text)
                ' A table in the preparation: rows below and above, cells merged, its font set.
                Markieren(b, b.TextLength, 0)
                f.tlbTabelleEinfuegen.PerformClick()
                ' The table is added after "Ruehren": 3 rows, each two tabs, which means three
                ' cells.
                Assert.Equal("Ruehren" & vbLf & String.Join(vbLf, Enumerable.Repeat(vbTab & vbTab, 3)) & vbLf, b.Text)
                ' Offset 8 is the start of the first table row: 7 letters of "Ruehren" plus the
                ' line break.
                Markieren(b, 8, 0)
                f.tlbReiheUnten.PerformClick()
                Markieren(b, 8, 0)
                f.btnReiheOben.PerformClick()
                ' One row added below and one above make 5 empty rows.
                Assert.Equal(5, b.Text.Split(CChar(vbLf)).Count(Function(l) l = vbTab & vbTab))
                Markieren(b, 8, 0)
                f.tlbZellenVerbinden.PerformClick()
                ' Merging at offset 8 leaves one tab in that row, so its three cells have become
                ' two.
                Assert.Equal(vbTab, b.Text.Split(CChar(vbLf))(1))
                Markieren(b, 8, 0)
                Confirm(Of FontDialog)(Sub(d) d.Font = New Font("Arial", 14))
                f.btnTableEinstellen.PerformClick()
                Markieren(b, 9, 1)
                Assert.Equal(14.0F, b.SelectionFont.Size)
                ' Deletes "Rue"; everything later in this test works on text that starts with
                ' "hren".
                Markieren(b, 0, 3)
                f.AuswahlLöschenToolStripMenuItem.PerformClick()
                Assert.StartsWith("hren", b.Text)
                ' Cut, copy, paste, undo and redo.
                Markieren(b, 0, 4)
                ' Cutting "hren" leaves the line break as the first character, and pasting at 0
                ' puts it back.
                f.tlbCut.PerformClick()
                Assert.StartsWith(vbLf, b.Text)
                Markieren(b, 0, 0)
                f.tlbPaste.PerformClick()
                Assert.StartsWith("hren", b.Text)
                Markieren(b, 0, 4)
                f.tlbCopy.PerformClick()
                Markieren(b, 4, 0)
                ' The copied "hren" is pasted through the context menu after the first "hren",
                ' which gives "hrenhren".
                f._mnuItem_contextMenu_Text_Paste.PerformClick()
                Assert.StartsWith("hrenhren", b.Text)
                Dim vorher As String = b.Text
                Markieren(b, 0, 4)
                f._mnuItem_contextMenu_Text_Cut.PerformClick()
                Dim danach As String = b.Text
                ' Undo brings back the text from before the cut and makes Redo available; Redo
                ' then repeats the cut.
                f.tlbUndo.PerformClick()
                Assert.Equal(vorher, b.Text)
                Assert.True(f.tlbRedo.Enabled)
                f.tlbRedo.PerformClick()
                Assert.Equal(danach, b.Text)
                ' Standard font and background of each text; everything cleared.
                Confirm(Of FontDialog)(Sub(d) d.Font = New Font("Arial", 16))
                f.mnuFontZubereitung.PerformClick()
                Assert.Equal(16.0F, b.Font.Size)
                Confirm(Of ColorDialog)(Sub(d) d.Color = Color.Beige)
                f.mnuHintgrundZutaten.PerformClick()
                Assert.Equal(Color.Beige.ToArgb(), z.BackColor.ToArgb())
                Markieren(z, 0, 0)
                ' Clearing all the text works even with an empty selection.
                f.GesamtenTextLöschenToolStripMenuItem.PerformClick()
                Assert.Equal("", z.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Kalorienrechner_SummenJe100gUndPortion_UebernahmeInsRezept()
        ' Fills in gram amounts in the calorie table, checks the totals, copies the result into
        ' the recipe, then checks that without portions there is no figure per portion.
        Run(Sub()
                ' Four portions and 700 g of food in all, so the per-100 g and per-portion results
                ' below can be worked out from the total.
                Dim f As frmKochrezepte = MitRezept(Portionen, "4", Zutaten, "500 g Kartoffeln" & vbLf & "200 g Butter")
                Dim werte() As String = Nothing
                ExpectForm(Of frmTabelleKalorien)(Sub(d)
                                                      Dim g As C1.Win.C1FlexGrid.C1FlexGrid = d.grdTabelle
                                                      ' Finds the row by the food name in column 1,
                                                      ' starting at row 1.
                                                      Dim zeile As Func(Of String, Integer) = Function(n) g.FindRow(n, 1, 0, False, True, False)
                                                      ' Only the two foods named in the ingredients are
                                                      ' shown in the table.
                                                      Assert.Equal(2, Enumerable.Range(1, g.Rows.Count - 1).Count(Function(r) g.Rows(r).Visible))
                                                      g.Select(zeile("Butter"), 2)
                                                      Pump()
                                                      Keys("200{Return}")
                                                      g.Select(zeile("Kartoffeln"), 2)
                                                      Pump()
                                                      Keys("500{Return}")
                                                      werte = {d.txtBerechnet.Text, d.txtBerechnet100g.Text, d.txtKcalJePortion.Text}
                                                      d.cmdOK.PerformClick()
                                                  End Sub)
                ' Yes answers the question after the calculation, which puts the per-100 g value
                ' into the recipe's calorie field and grid cell.
                Reply(DialogResult.Yes)
                f.mnuKalBerechnen.PerformClick()
                ' 1858 kcal over 700 g comes to 265.4, shown as 265 kcal per 100 g; 1858 / 4
                ' portions = 464.5, shown as "464".
                Assert.Equal({"1858 kcal", "265 kcal/100g", "464"}, werte)
                Assert.Equal("265", f.txtKalorienKcal.Text)
                Assert.Equal("265", f.List1.GetData(1, Kalorien))
                ' Without a number in Portionen there is no figure per portion.
                f.txtPortionen.Text = ""
                Dim jePortion As Boolean = True
                ExpectForm(Of frmTabelleKalorien)(Sub(d)
                                                      ' Reads whether the per-portion figure is visible
                                                      ' before the window is closed.
                                                      jePortion = d.txtKcalJePortion.Visible
                                                      d.cmdOK.PerformClick()
                                                  End Sub)
                ' No this time, so the calorie value is left as it is.
                Reply(DialogResult.No)
                f.mnuKalBerechnen.PerformClick()
                Assert.False(jePortion)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Email_LinkWirdGebaut_UndLinksBleibenGespeichert()
        ' Builds a mail link from the recipe, then saves a program link and checks it is still
        ' there when the window is opened again.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept(Zutaten, "Mehl")
                Dim link As String = ""
                ExpectForm(Of frmExtras)(Sub(d)
                                             d.TextBox1.Text = "koch@example.org"
                                             d.txtBetreff.Text = "Kuchen & Co"
                                             ' Opening the link is the mail client's part, which this machine lacks.
                                             Assert.Throws(Of ComponentModel.Win32Exception)(Sub() d.Button8.PerformClick())
                                             link = d.TextBox3.Text
                                             d.btnClose.PerformClick()
                                         End Sub)
                f.mnuEmailSenden.PerformClick()
                ' The subject and body are percent-encoded: a space becomes %20, "&" becomes %26,
                ' ":" becomes %3A and a line break becomes %0a.
                Assert.StartsWith("mailto: koch@example.org?subject=Kuchen%20%26%20Co&body=Rezept%20Apfelkuchen%0a", link)
                Assert.Contains("Zutaten%3A%20%0aMehl%0a", link)
                ExpectForm(Of frmExtras)(Sub(d)
                                             d.txtLink_1.Text = "http://rezepte.example"
                                             d.lblText_1.Text = "Rezeptseite"
                                             d.btnSaveLinks.PerformClick()
                                             d.btnClose.PerformClick()
                                         End Sub)
                f.mnuProgramme.PerformClick()
                Dim wieder As String = ""
                ' This handler is for the window opened by the next click, and it reads what that
                ' window shows.
                ExpectForm(Of frmExtras)(Sub(d)
                                             wieder = d.txtLink_1.Text & "|" & d.lblText_1.Text
                                             d.btnClose.PerformClick()
                                         End Sub)
                ' Setting the default instance to Nothing disposes it, so the next menu click
                ' makes a new frmExtras, which can only show the link by loading it from what was
                ' saved.
                KochRezepte.My.MyProject.Forms.frmExtras = Nothing
                f.mnuProgramme.PerformClick()
                Assert.Equal("http://rezepte.example|Rezeptseite", wieder)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Optionen_FarbeSchriftFettStartfenster_BleibenUeberNeustart()
        ' Sets the alternate row colour, the list's font size and bold font, and the start-window
        ' option, then checks they are still set after restarts.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Click(f.lblCyan)
                Assert.Equal(f.lblCyan.BackColor, f.List1.Styles.Alternate.BackColor)
                f.mnu12.PerformClick()
                Assert.Equal(12.0F, f.List1.Font.Size)
                ' Several sizes are chosen one after another; only the last one, 8, must be kept.
                f.mnu8.PerformClick()
                f.mnuFontListe.PerformClick()
                Assert.True(f.List1.Font.Bold)
                f.mnuAnzStart.PerformClick()
                f.tlbEnde.PerformClick()
                ' Disposes the default main window so that Starten builds a new one from the saved
                ' settings.
                KochRezepte.My.MyProject.Forms.frmKochrezepte = Nothing
                f = Starten()
                Assert.Equal(f.lblCyan.BackColor, f.List1.Styles.Alternate.BackColor)
                ' Size 8 is stored as 8.25 points.
                Assert.Equal(8.25F, f.List1.Font.Size)
                Assert.True(f.List1.Font.Bold)
                ' The start-window option was checked by the click before the restart and is
                ' unchecked after it.
                Assert.False(f.mnuAnzStart.Checked)
                ' Here the program is ended with Close instead of tlbEnde, to show the size is
                ' saved that way too.
                f.mnu10.PerformClick()
                f.Close()
                KochRezepte.My.MyProject.Forms.frmKochrezepte = Nothing
                f = Starten()
                Assert.Equal(10.0F, f.List1.Font.Size)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Info_UndEinkaufszettelStarten()
        ' Reads the version on the info window, then starts the shopping-list program from the
        ' menu and from the toolbar.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim version As String = ""
                ExpectForm(Of frmInfo)(Sub(d) version = d.lblVersion.Text)
                f.mnuInfo.PerformClick()
                ' Accepts only a four-part version number of digits, such as 1.2.3.4.
                Assert.Matches("^\d+\.\d+\.\d+\.\d+$", version)
                For Each start As ToolStripItem In {f.mnuEkz, f.tlbEkz}
                    start.PerformClick()
                    ' Waits up to 20 seconds for a window with the shopping-list program's title
                    ' to appear, then ends the program so the next start is checked on its own.
                    Assert.NotEmpty(Shell("timeout 20 xdotool search --sync --name LORDETRA-Einkaufszettel"))
                    Shell("pkill -f Einkaufszettel.exe; sleep 1")
                Next
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Wiederherstellen_AusDerSicherung_BeendetDasProgramm()
        ' Makes a backup, replaces the database, restores from the backup in a process of its own,
        ' and checks the old recipe is back.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                Dim tag As String = Sichern(f.mnuSicherung)
                f.Close()
                ' The data that the restore must overwrite: one recipe called "Verloren".
                Datenbank("Test.dat", Rezept(Bezeichnung, "Verloren", Kennung, "8"))
                ' Exit code 0 means the restore ran to the end in the other process; the program
                ' ends after a restore, so it is not run in this one.
                Assert.Equal(0, ProzessTests.ImProzess("Wiederherstellen", tag))
                ' The database file is UTF-16 text, so it is read with Encoding.Unicode.
                Assert.Contains("Apfelkuchen", File.ReadAllText(Path.Combine(Daten, "Test.dat"), Text.Encoding.Unicode))
            End Sub)
    End Sub

    <Fact>
    Public Sub NeueDatenbank_UeberDasStartfenster()
        ' Turns the start window on, runs the step that makes a new database in another process,
        ' then creates the database "Zweites" from the start window.
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                f.mnuAnzStart.PerformClick()
                f.Close()
                Assert.Equal(0, ProzessTests.ImProzess("NeueDatenbank", ""))
                ' The start window comes back and makes the new database.
                KochRezepte.My.MyProject.Forms.frmKochrezepte = Nothing
                ' The start window's handler names the database and creates it; the answers for
                ' the first recipe are given just below.
                ExpectForm(Of frmSplash)(Sub(d)
                                             d.txtName.Text = "Zweites"
                                             d.btnAnlegen.PerformClick()
                                         End Sub)
                Neu("suppe", "tomatensuppe", "")
                f = Starten()
                Assert.Equal("Tomatensuppe", Liste(f))
                f.Close()
                ' The new recipe goes into Zweites.dat, and Test.dat still holds its old recipe.
                Assert.Contains("Tomatensuppe", File.ReadAllText(Path.Combine(Daten, "Zweites.dat"), Text.Encoding.Unicode))
                Assert.Contains("Apfelkuchen", File.ReadAllText(Path.Combine(Daten, "Test.dat"), Text.Encoding.Unicode))
            End Sub)
    End Sub

End Class
