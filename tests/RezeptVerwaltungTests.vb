Imports KochRezepte
Imports KochRezepte.Gobale_Variablen

''' <summary>
''' The jobs of Rezept-Verwaltung's start, main window and its windows, through the default
''' instance of frmKochrezepte as the program runs it.
''' </summary>
Public Class RezeptVerwaltungTests

    ''' <summary>
    ''' Root folder under My Documents that Frisch deletes whole. Daten below it holds the .dat
    ''' databases and the Fotos and RtfDokumente folders that the tests look into.
    ''' </summary>
    Friend Shared ReadOnly Basis As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "VR-Rezept-Verwaltung")
    Friend Shared ReadOnly Daten As String = Path.Combine(Basis, "Daten")

    ''' <summary>
    ''' No data yet, the options as a new process has them; the forms that the program keeps as
    ''' default instances are new.
    ''' </summary>
    Friend Shared Sub Frisch()
        ' Removing the whole tree drops every database, photo and document left by earlier tests,
        ' so the program sees a first start.
        If Directory.Exists(Basis) Then Directory.Delete(Basis, True)
        ' These shared globals outlive a test in the one test process, and tests such as the font
        ' and colour ones change them, so they are set back here.
        TabColor = "Lavender"
        fName = "Arial"
        fList = 9
        fBold = 0
        ' Set to Nothing, each default instance is created anew on its next use, so no window
        ' carries controls, flags or grid state over from the test before.
        With KochRezepte.My.MyProject.Forms
            .frmKochrezepte = Nothing
            .frmSplash = Nothing
            .frmTabelle = Nothing
            .frmExtras = Nothing
        End With
    End Sub

    ''' <summary>A recipe line of the database: column and value pairs (columns 1 to 35).</summary>
    Friend Shared Function Rezept(ParamArray felder() As Object) As String
        ' Indices 0 to 34 hold columns 1 to 35. A column that no pair names stays Nothing and is
        ' written as an empty cell.
        Dim zellen(34) As String
        ' Arguments come in column, value pairs, so Rezept(Bezeichnung, "Apfelkuchen", Kennung,
        ' "1") fills two cells. An odd count leaves the last column without a value, and reading
        ' felder(i + 1) then throws.
        For i As Integer = 0 To felder.Length - 1 Step 2
            ' A later pair for the same column overwrites an earlier one. MitRezept relies on
            ' this: MitRezept(Bezeichnung, "Pizza 1/2") replaces its default "Apfelkuchen".
            zellen(CInt(felder(i)) - 1) = CStr(felder(i + 1))
        Next
        ' A cell holding a tab, a line feed or a double quote is put in quotes with inner quotes
        ' doubled, so a"b becomes "a""b". Other cells go in as they are, with Nothing as an empty
        ' string, all joined by tabs.
        Return String.Join(vbTab, zellen.Select(Function(z) If(z Is Nothing OrElse z.IndexOfAny({CChar(vbTab), CChar(vbLf), """"c}) < 0, If(z, ""), """" & z.Replace("""", """""") & """")))
    End Function

    Friend Shared Sub Datenbank(name As String, ParamArray rezepte() As String)
        Directory.CreateDirectory(Daten)
        ' Lines are joined by CR LF, with one after the last line, and written as UTF-16
        ' (Encoding.Unicode), the encoding the tests use when they read a database back.
        File.WriteAllText(Path.Combine(Daten, name), String.Join(vbCrLf, rezepte) & vbCrLf, Text.Encoding.Unicode)
    End Sub

    ''' <summary>The start window opens the database (its next showing).</summary>
    Friend Shared Sub Oeffne(name As String)
        ' The handler runs when the program next shows frmSplash, so callers set it up before
        ' Starten.
        ExpectForm(Of frmSplash)(Sub(d)
                                     d.lstDatenbanken.SelectedItem = name
                                     d.btnOeffnen.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>The next frmNeu gets the three values typed, as a user does, and [Rezept übernehmen].</summary>
    Friend Shared Sub Neu(kategorie As String, bezeichnung As String, land As String)
        ' Each {Return} moves on to the next field, so the values land in category, name and land
        ' in that order. An empty land still sends its {Return}. The first test expects the main
        ' window to show "suppe" as "Suppe".
        ExpectForm(Of frmNeu)(Sub(d)
                                  d.cboKategorie.Focus()
                                  Keys(kategorie & "{Return}" & bezeichnung & "{Return}" & land & "{Return}")
                                  d.cmdOk.PerformClick()
                              End Sub)
    End Sub

    Friend Shared Function Starten() As frmKochrezepte
        ' This is the program's own default instance, not a new form, so handlers that reach
        ' frmKochrezepte through My.Forms act on this very window.
        Dim f As frmKochrezepte = KochRezepte.My.MyProject.Forms.frmKochrezepte
        f.Show()
        ' Puts the window at the top left of the screen before tests click at coordinates inside
        ' it.
        f.Location = Point.Empty
        ' The wait lets the load finish, along with the start or new-recipe windows that
        ' ExpectForm answers, before the caller reads the form.
        Pump(500)
        Return f
    End Function

    Friend Shared Function Liste(f As frmKochrezepte) As String
        ' Row 0 is the header, so rows 1 to Count - 1 are the recipes. With no recipe the range is
        ' empty and the result is an empty string.
        Return String.Join(",", Enumerable.Range(1, f.List1.Rows.Count - 1).Select(Function(r) CStr(f.List1.GetData(r, Bezeichnung))))
    End Function

    <Fact>
    Public Sub ErsterStart_LegtDatenbankAn_UndFragtDasErsteRezept()
        Run(Sub()
                Frisch()
                ' The first [Anlegen] comes with no name yet and gets the "Geben Sie einen Namen"
                ' message checked below. The second, with a name, creates Kochbuch.dat.
                ExpectForm(Of frmSplash)(Sub(d)
                                             d.btnAnlegen.PerformClick()
                                             d.txtName.Text = "Kochbuch"
                                             d.btnAnlegen.PerformClick()
                                         End Sub)
                ' This OK is set up in advance for a message box during the start. Neu then
                ' answers the frmNeu that asks for the first recipe.
                Reply(DialogResult.OK)
                Neu("suppe", "linsensuppe", "deutschland")
                Dim f As frmKochrezepte = Starten()
                Assert.Contains(Messages, Function(m) m.StartsWith("Geben Sie einen Namen"))
                Assert.True(File.Exists(Path.Combine(Daten, "Kochbuch.dat")))
                ' The values were typed in lower case, yet the list, the fields and the LandRegion
                ' cell show them capitalised.
                Assert.Equal("Linsensuppe", Liste(f))
                Assert.Equal("Linsensuppe", f.txtBezeichnung.Text)
                Assert.Equal("Suppe", f.cboKategorie.Text)
                Assert.Equal("Deutschland", f.List1.GetData(1, LandRegion))
                ' No Kennung was typed, yet the new recipe has one.
                Assert.NotEmpty(f.txtKennung.Text)
                f.Close()
                ' Closing saves the database, and after the pump its file holds the new recipe.
                Pump()
                Assert.Contains("Linsensuppe", File.ReadAllText(Path.Combine(Daten, "Kochbuch.dat"), Text.Encoding.Unicode))
            End Sub)
    End Sub

    <Fact>
    Public Sub SpaetererStart_OeffnetDieGewaehlteDatenbank_OhneStartfensterDirekt()
        Run(Sub()
                Frisch()
                Datenbank("A.dat", Rezept(Bezeichnung, "Apfelkuchen", Kennung, "1"))
                Datenbank("B.dat", Rezept(Bezeichnung, "Bohneneintopf", Kennung, "2"))
                ' Of the two databases, the start window opens the chosen one, B.dat.
                Oeffne("B.dat")
                Dim f As frmKochrezepte = Starten()
                Assert.Equal("Bohneneintopf", Liste(f))
                ' The start window switched off: with one database the program opens it at once.
                f.mnuAnzStart.PerformClick()
                Assert.False(f.mnuAnzStart.Checked)
                f.Close()
                ' Deleting A.dat leaves one database. Clearing the default instance makes Starten
                ' build a new main window, as a new start would. No Oeffne is registered, so the
                ' list comes from B.dat opened without the start window.
                File.Delete(Path.Combine(Daten, "A.dat"))
                KochRezepte.My.MyProject.Forms.frmKochrezepte = Nothing
                f = Starten()
                Assert.Equal("Bohneneintopf", Liste(f))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub NeuesRezept_EigeneKennung_SortiertInDerListe_AbbruchEntferntDieZeile()
        Run(Sub()
                Frisch()
                Datenbank("Test.dat", Rezept(Bezeichnung, "Möhrensuppe", Kategorie, "Suppe", Kennung, "1"))
                Oeffne("Test.dat")
                Dim f As frmKochrezepte = Starten()
                ' Set up before the menu click: category "kuchen", name "apfelstrudel" and no
                ' land.
                Neu("kuchen", "apfelstrudel", "")
                f.mnuNeuesRezept.PerformClick()
                ' The new line is sorted in ahead of Möhrensuppe and selected as row 1.
                Assert.Equal("Apfelstrudel,Möhrensuppe", Liste(f))
                Assert.Equal(1, f.List1.Row)
                Assert.Equal("Apfelstrudel", f.txtBezeichnung.Text)
                Dim neueKennung As String = CStr(f.List1.GetData(1, Kennung))
                ' The program gives the new recipe a Kennung of twelve or more digits, unlike the
                ' "1" of the written line.
                Assert.Matches("^\d{12,}$", neueKennung)
                ' This time frmNeu is cancelled. The line added for it is removed, so the list
                ' stays as before.
                ExpectForm(Of frmNeu)(Sub(d) d.cmdAbbruch.PerformClick())
                f.tlbNew.PerformClick()
                Assert.Equal("Apfelstrudel,Möhrensuppe", Liste(f))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub KlickInDieListe_ZeigtFelderTexteFotoUndAmpeln()
        Run(Sub()
                Frisch()
                ' The two recipes give opposite traffic lights: Fett 12 and Zucker 25 read gelb
                ' and rot, while Fett 25 and Zucker 2 read rot and grün. Only the first line has
                ' an lbl1 caption and only the second a photo.
                Datenbank("Test.dat",
                          Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Fett, "12", Zucker, "25", Kennung, "1", lbl1, "Backzeit"),
                          Rezept(Bezeichnung, "Bratkartoffeln", Kategorie, "Beilage", Fett, "25", Zucker, "2", Kennung, "2", PfadFoto, "brat.png", Frei1, "20 min", Zutaten, "Kartoffeln"))
                Directory.CreateDirectory(Path.Combine(Daten, "Fotos"))
                Using b As New Bitmap(40, 30)
                    b.Save(Path.Combine(Daten, "Fotos", "brat.png"), Imaging.ImageFormat.Png)
                End Using
                Oeffne("Test.dat")
                Dim f As frmKochrezepte = Starten()
                Assert.Equal("Apfelkuchen", f.txtBezeichnung.Text)
                Assert.Equal("gelb", f.txtAmpel.Text)
                Assert.Equal("rot", f.txtAmpelZ.Text)
                Assert.Null(f.Image1.Image)
                ' Y is the header height plus the first recipe's height plus 5, which lands inside
                ' row 2, Bratkartoffeln.
                Click(f.List1, New Point(40, f.List1.Rows(0).HeightDisplay + f.List1.Rows(1).HeightDisplay + 5))
                Assert.Equal(2, f.List1.Row)
                Assert.Equal("Bratkartoffeln", f.txtBezeichnung.Text)
                Assert.Equal("Bratkartoffeln", f.lblTitel.Text)
                Assert.Equal("rot", f.txtAmpel.Text)
                Assert.Equal("grün", f.txtAmpelZ.Text)
                Assert.Equal("20 min", f.txtFrei1.Text)
                ' The caption comes from the first line's lbl1 cell, although the second line is
                ' shown.
                Assert.Equal("Backzeit", f.lblFrei1.Text)
                Assert.Equal("Kartoffeln", f.txTextZutaten.Text)
                ' The photo is found by the file name in PfadFoto under Daten\Fotos and fitted
                ' within PanelFoto's width.
                Assert.NotNull(f.Image1.Image)
                Assert.True(f.Image1.Width <= f.PanelFoto.Width)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Schliessen_SpeichertListeTexteUndOptionen()
        Run(Sub()
                Frisch()
                Datenbank("Test.dat", Rezept(Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Kennung, "7"))
                Oeffne("Test.dat")
                Dim f As frmKochrezepte = Starten()
                f.txTextZutaten.Focus()
                ' {Return} starts a new line in the rich text box.
                Keys("3 Eier{Return}200 g Mehl")
                f.txTextZubereitung.Focus()
                Keys("Backen.")
                ' Moving the focus away and pumping lets the typed text reach the list's Zutaten
                ' cell. The cell ends in a line feed that the text box read back later does not
                ' have. CRs are removed so that line endings don't matter.
                f.txtFind.Focus()
                Pump()
                Assert.Equal("3 Eier" & vbLf & "200 g Mehl" & vbLf, CStr(f.List1.GetData(1, Zutaten)).Replace(vbCr, ""))
                ' Sets the list font size to 12, which is checked after reopening.
                f.mnu12.PerformClick()
                f.Close()
                Pump()
                ' The Zutaten text is saved as Bezeichnung-Zutaten-Kennung.rtf under RtfDokumente.
                Assert.True(File.Exists(Path.Combine(Daten, "RtfDokumente", "Apfelkuchen-Zutaten-7.rtf")))
                ' Opening again through the start window shows the saved texts and font size.
                Oeffne("Test.dat")
                f = Starten()
                Assert.Equal("3 Eier" & vbLf & "200 g Mehl", f.txTextZutaten.Text.Replace(vbCr, ""))
                Assert.Equal("Backen.", f.txTextZubereitung.Text)
                Assert.Equal(12.0F, f.List1.Font.Size)
                f.Close()
            End Sub)
    End Sub

    ''' <summary>A test database with one recipe, opened through the start window.</summary>
    Friend Shared Function MitRezept(ParamArray felder() As Object) As frmKochrezepte
        Frisch()
        ' Bezeichnung, Kategorie and Kennung 7 come first. Pairs from felder follow and, since
        ' Rezept lets later pairs overwrite, can replace them.
        Datenbank("Test.dat", Rezept({Bezeichnung, "Apfelkuchen", Kategorie, "Kuchen", Kennung, "7"}.Concat(felder).ToArray()))
        Oeffne("Test.dat")
        Return Starten()
    End Function

    <Fact>
    Public Sub Textverarbeitung_ZutatenZurueck_Kalorientabelle_LeeresDokument()
        Run(Sub()
                ' The title holds a character that no file name may hold.
                Dim f As frmKochrezepte = MitRezept(Zutaten, "Mehl", Bezeichnung, "Pizza 1/2")
                ' The editor opens with the Zutaten text. The changed text is saved and the window
                ' closed, which hands the text back to the main window.
                ExpectForm(Of frmTextverarbeitung)(Sub(d)
                                                       Assert.Equal("Mehl", d.txText.Text)
                                                       d.txText.Text = "Mehl" & vbLf & "Zucker"
                                                       d.mnuSpeichern.PerformClick()
                                                       d.mnuSchliessen.PerformClick()
                                                   End Sub)
                f.tlbZutaten.PerformClick()
                Assert.Equal("Mehl" & vbLf & "Zucker", f.txTextZutaten.Text)
                ' EditDoc is a shared flag that is expected back at False once the editor has
                ' closed.
                Assert.False(EditDoc)
                Dim tabelle As String = ""
                ' The calorie table comes up in the same editor, and its text is taken while it
                ' shows.
                ExpectForm(Of frmTextverarbeitung)(Sub(d) tabelle = d.txText.Text)
                f.KalorienTabelleToolStripMenuItem.PerformClick()
                Assert.Contains("Kartoffeln" & vbTab & "70", tabelle)
                Assert.False(TabelleKalorien)
                ' Opened without an ExpectForm handler, the empty editor stays open. Single also
                ' checks that exactly one editor is open.
                f.mnuTextverarbeitung.PerformClick()
                Pump()
                Dim leer As frmTextverarbeitung = Application.OpenForms.OfType(Of frmTextverarbeitung)().Single()
                Assert.Equal("", leer.txText.Text)
                leer.Close()
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Foto_AusDatei_Gespeichert_GrossAngezeigt_UndInDerListe()
        Run(Sub()
                Dim bild As String = Path.Combine(Path.GetTempPath(), "kuchen.png")
                Using b As New Bitmap(60, 40)
                    b.Save(bild, Imaging.ImageFormat.Png)
                End Using
                Dim f As frmKochrezepte = MitRezept()
                ' PickFile answers the file dialog that mnuScan opens.
                PickFile(bild)
                f.mnuScan.PerformClick()
                Assert.NotNull(f.Image1.Image)
                ' The photo is copied into Daten\Fotos, and the list keeps only its file name.
                Assert.True(File.Exists(Path.Combine(Daten, "Fotos", "kuchen.png")))
                Assert.Equal("kuchen.png", f.List1.GetData(1, PfadFoto))
                Dim gross As Image = Nothing
                ExpectForm(Of frmZeigeBild)(Sub(d) gross = d.PictureBox1.Image)
                Click(f.Image1)
                ' The large view shows the image at its own size of 60 by 40.
                Assert.Equal(New Size(60, 40), gross.Size)
                ' imgPicTab toggles the photo column of the list on and off.
                Click(f.imgPicTab)
                Assert.True(f.List1.Cols(Foto).Visible)
                Dim hoehe As Integer = f.List1.Rows(1).HeightDisplay
                Click(f.picPlus)
                ' picPlus gives the photo row a height of 72 pixels, and picMinus brings it back
                ' to 40, the bitmap's height.
                Assert.Equal(72, f.List1.Rows(1).HeightDisplay)
                Click(f.picMinus)
                Assert.Equal(40, f.List1.Rows(1).HeightDisplay)
                Click(f.imgPicTab)
                Assert.False(f.List1.Cols(Foto).Visible)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Drucken_DieseSeite_UndDasRezept()
        Run(Sub()
                ' The stored shopping list cell holds only Eier, while the text box below gets
                ' three lines.
                Dim f As frmKochrezepte = MitRezept(Zutaten, "3 Eier", Zubereitung, "Alles verruehren.", Gobale_Variablen.Einkaufszettel, "Eier", Portionen, "4")
                f.txtEinkaufszettel.Text = "Eier" & vbCrLf & "Mehl" & vbCrLf & "Butter"
                ' Printed gives the text of what the action prints. Confirm answers the print
                ' dialog before [Drucken].
                Dim seite As String = Printed(Sub()
                                                  ExpectForm(Of frmDruckSeite)(Sub(d)
                                                                                   Confirm(Of PrintDialog)()
                                                                                   d.btnDrucken.PerformClick()
                                                                                   d.btnClose.PerformClick()
                                                                               End Sub)
                                                  f.mnuSeiteDrucken.PerformClick()
                                              End Sub)
                Assert.Contains("Apfelkuchen", seite)
                Assert.Contains("Anzahl Portionen: 4", seite)
                Assert.Contains("Alles verruehren.", seite)
                ' Butter comes from the text box, not from the stored cell.
                Assert.Contains("Butter", seite)
                Dim rezept As String = Printed(Sub()
                                                   Confirm(Of PrintDialog)()
                                                   f.mnuPrintRezept.PerformClick()
                                               End Sub)
                Assert.Contains("Zutaten:", rezept)
                Assert.Contains("3 Eier", rezept)
                ' The recipe print leaves out the shopping list, so Butter is absent.
                Assert.DoesNotContain("Butter", rezept)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Sicherung_InDenWochentagsordner()
        Run(Sub()
                Dim f As frmKochrezepte = MitRezept()
                ' Sichern runs the backup through the menu and returns the weekday folder it
                ' wrote. The copy holds Daten\Test.dat with the recipe.
                Dim tag As String = Sichern(f.mnuSicherung)
                Assert.Contains("Apfelkuchen", File.ReadAllText(Path.Combine(tag, "Daten", "Test.dat"), Text.Encoding.Unicode))
                ' The program's own folder is no target: it would be copied into itself.
                Dim vorher As String() = Directory.GetDirectories(Basis)
                PickFolder(Basis)
                ' Both OKs are set up before the click, for the message boxes of this attempt.
                Reply(DialogResult.OK)
                Reply(DialogResult.OK)
                f.mnuSicherung.PerformClick()
                Assert.Contains(Messages, Function(m) m.StartsWith("Quellpfad und Zielpfad sind identisch!"))
                ' No folder was added under Basis, so nothing was copied.
                Assert.Equal(vorher, Directory.GetDirectories(Basis))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub Hilfefenster_Verknuepfung_UndInternetquelle()
        Run(Sub()
                ' The Internet column holds the address that cmdInternet passes on.
                Dim f As frmKochrezepte = MitRezept(Internet, "http://rezepte.example/kuchen")
                Dim texte As New List(Of String)
                ExpectForm(Of frmHilfe)(Sub(d) texte.Add(d.txtHilfe.Text))
                f.mnuHelp.PerformClick()
                ExpectForm(Of frmHilfeTabelle)(Sub(d) texte.Add(d.txtHilfe.Text))
                f.mnuHilfeListe.PerformClick()
                ExpectForm(Of frmHilfeFotos)(Sub(d) texte.Add(d.txtHilfe.Text))
                f.mnuHilfeFoto.PerformClick()
                ' Each of the three help windows shows a text of its own.
                Assert.Equal(3, texte.Distinct().Count())
                Assert.Contains("ANLEGEN", texte(0))
                Dim link As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Rezept-Verwaltung.lnk")
                ' Removing an old shortcut first makes the check below prove that mnuVerkn wrote
                ' it.
                If File.Exists(link) Then File.Delete(link)
                f.mnuVerkn.PerformClick()
                ' The .lnk file is read as text, and the exe name appears in it.
                Assert.Contains("Rezept-Verwaltung.exe", File.ReadAllText(link))
                Dim ausgabe As New StringWriter()
                Dim vorher As TextWriter = Console.Out
                Console.SetOut(ausgabe)
                Try
                    Click(f.cmdInternet)
                Finally
                    ' Restored in Finally, so a failing click still leaves Console.Out as it was
                    ' for later tests.
                    Console.SetOut(vorher)
                End Try
                ' The captured output holds the recipe's address.
                Assert.Contains("http://rezepte.example/kuchen", ausgabe.ToString())
                f.Close()
            End Sub)
    End Sub

End Class
