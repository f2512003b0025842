' Sets up the recipe grid, fills the filter, category and sort combo boxes, and switches photo
' thumbnails in the grid on and off. TabListeEinrichten must run before FilterLaden and
' ComboSortLaden, because those two copy captions that it assigns, by ranges of column indexes.
' Photos flow from tlbMitFotos_Click or imgPicTab_Click into ResizePicture, which reads each row's
' PfadFoto cell, prefixes PfadFotos and places a scaled image in the Foto column. picPlus and
' picMinus only change row heights and the column width, and tlbOhneFotos_Click hides the column
' and resets the heights. The Visible flag of the Foto column is the shared state: the photo click
' handlers either test it or set it.
Imports System.IO
Imports C1.Win.C1FlexGrid

Partial Public Class frmTabelle
    Inherits System.Windows.Forms.Form

#Region "Tablle einrichten"

    ''' <summary>
    ''' Column constants such as Nr, Foto and Kalorien are used as positions, so the ranges used
    ''' here and in the combo loaders depend on their numeric order. Later settings override earlier
    ''' ones: every column from 1 becomes left-aligned String, then Kalorien to Eiweiss are
    ''' right-aligned, then Nr becomes Integer, and Preiskategorie finally becomes Decimal.
    ''' </summary>
    Private Sub TabListeEinrichten()

        With grdTabelle
            ' With 36 columns, every column constant used below must lie between 0 and 35 to
            ' address an existing column.
            .Cols.Count = 36
            .ScrollBars = ScrollBars.Both
            .ExtendLastCol = True
            .AllowResizing = AllowResizingEnum.Both
            .Cols(Nr).Width = 17
            '
            .Cols(Nr).Caption = "Nr"
            .Cols(Foto).Caption = "Foto"
            .Cols(Bezeichnung).Caption = "Bezeichnung"
            .Cols(Kategorie).Caption = "Kategorie"
            .Cols(Kalorien).Caption = "Kalorien kcal"
            .Cols(Fett).Caption = "Fett Gramm"
            .Cols(Zucker).Caption = "Zucker Gramm"
            .Cols(Kohlehydrate).Caption = "Kohlehydrate"
            .Cols(Eiweiss).Caption = "Eiweiß"
            .Cols(Portionen).Caption = "Portionen"
            .Cols(ZeitAufwand).Caption = "Zeitaufwand"
            .Cols(Preiskategorie).Caption = "Preiskategorie"
            .Cols(Internet).Caption = "Internet"
            .Cols(Ampel).Caption = "Ampel Fett"
            .Cols(AmpelZ).Caption = "Ampel Zucker"
            .Cols(Einkaufszettel).Caption = "Einkaufszettel"
            .Cols(PfadZutaten).Caption = "Pfad Zutaten"
            .Cols(PfadBeschreibung).Caption = "Pfad Beschreibung"
            .Cols(PfadFoto).Caption = "Pfad Foto"
            .Cols(Kennung).Caption = "Kennung"
            .Cols(Zutaten).Caption = "Zutaten"
            .Cols(Zubereitung).Caption = "Zubereitung"
            .Cols(LandRegion).Caption = "Land Region"
            .Cols(Schwierigkeit).Caption = "Schwierigkeitsgrad"


            ' Hidden columns still hold their data; ResizePicture reads paths from the hidden
            ' PfadFoto column, and images become visible only once tlbMitFotos_Click shows the
            ' Foto column.
            .Cols(Foto).Visible = False
            .Cols(Zubereitung).Visible = False
            .Cols(Zutaten).Visible = False
            .Cols(Einkaufszettel).Visible = False
            .Cols(PfadFoto).Visible = False
            .Cols(PfadBeschreibung).Visible = False
            .Cols(PfadZutaten).Visible = False
            .Cols(Kennung).Visible = False

            ' These six columns are hidden too but get no caption here.
            .Cols(lbl1).Visible = False
            .Cols(lbl2).Visible = False
            .Cols(lbl3).Visible = False
            .Cols(lbl4).Visible = False
            .Cols(lbl5).Visible = False
            .Cols(lbl6).Visible = False

            'Ausrichtung ab Spalte 1 links

            For i As Short = 1 To .Cols.Count - 1
                ' The loop starts at 1, so column 0 keeps its own alignment and type.
                .Cols(i).TextAlign = TextAlignEnum.LeftCenter
                .Cols(i).DataType = GetType(String)
            Next
            'Ausrichtung von Kalorien-Eiweiß
            For i As Short = Kalorien To Eiweiss
                .Cols(i).TextAlign = TextAlignEnum.RightCenter
                .Cols(i).DataType = GetType(String)
            Next
            ' Nr is set again after the loop so that it ends up visible, left-aligned and typed
            ' Integer rather than String.
            .Cols(Nr).Visible = True
            .Cols(Nr).TextAlign = TextAlignEnum.LeftCenter
            .Cols(Nr).DataType = GetType(Integer)
            'Sortierreihenfolge (Autosort) festlegen
            .Cols(Bezeichnung).Sort = SortFlags.Ascending
            ' The Sort flag only records the column's direction; this call reorders the rows
            ' already in the grid by Bezeichnung.
            .Sort(SortFlags.Ascending, Bezeichnung)
            '
            .KeyActionTab = KeyActionEnum.MoveAcross
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            .FocusRect = FocusRectEnum.Light
            ' LightYellow is only the starting color of alternate rows; the color labels below
            ' replace it.
            .Styles.Alternate.BackColor = Color.LightYellow
            ' Only columns 1 to 30 are sized to their content; columns 31 to 35 keep their default
            ' width, here and in the loop further down.
            .AutoSizeCols(1, 30, 0)

            'setzt die Ausrichtung der Überschriiftszeile
            For i As Short = 1 To .Cols.Count - 1
                ' TextAlignFixed affects the fixed header cells, not the data cells.
                .Cols(i).TextAlignFixed = TextAlignEnum.CenterCenter
            Next
            ' Word wrap is set on both styles of the long text columns, even though these columns
            ' start hidden.
            .Cols(Einkaufszettel).StyleDisplay.WordWrap = True
            .Cols(Einkaufszettel).StyleNew.WordWrap = True
            .Cols(Zutaten).StyleDisplay.WordWrap = True
            .Cols(Zutaten).StyleNew.WordWrap = True
            .Cols(Zubereitung).StyleDisplay.WordWrap = True
            .Cols(Zubereitung).StyleNew.WordWrap = True
            .Cols(Preiskategorie).DataType = GetType(Decimal)
            For i As Short = 1 To 30
                .AutoSizeCol(i)
            Next
        End With
    End Sub
#End Region

#Region "Kombos laden und Farbe setzen"


    Private Sub _Toolbar1_Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0 is "Alle anzeigen", so an item at index k (k ≥ 1) holds the caption of column
    ''' Bezeichnung + k − 1; index 1, for example, is Bezeichnung.
    ''' </summary>
    Private Sub FilterLaden()
        'Lade Spaltennamen in die ComboBox
        Dim strElemente As String                                   'Elemente
        cboFilter.Items.Clear()
        cboFilter.Items.Add("Alle anzeigen")
        Try
            ' This takes the columns Bezeichnung to Kalorien. It must run after TabListeEinrichten,
            ' because the captions are set there.
            For i As Short = Bezeichnung To Kalorien
                strElemente = grdTabelle.Cols(i).Caption
                cboFilter.Items.Add(strElemente)        ' Einfügen der Spalten in die Combo
            Next i
            ' "Filtern" is only shown as text and is never added as an item, so it cannot be
            ' picked from the list.
            cboFilter.Text = "Filtern"
        Catch ex As Exception
            MessageBox.Show("Fehler beim Laden der Filter" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies, through ToString, whatever items frmKochrezepte.cboFilterKategorien holds at call
    ''' time; if that list is empty, only "Alle anzeigen" is offered.
    ''' </summary>
    Private Sub GruppeLaden()
        'Lade Gruppen in die ComboBox
        Dim strElemente As String                                    'Elemente
        cboKategorie.Items.Clear()
        Try
            cboKategorie.Items.Add("Alle anzeigen")
            cboKategorie.Text = "Filter Kategorie"
            For i As Short = 0 To frmKochrezepte.cboFilterKategorien.Items.Count - 1
                strElemente = frmKochrezepte.cboFilterKategorien.Items(i).ToString
                cboKategorie.Items.Add(strElemente)         ' Einfügen der Kategorien in die Combo
            Next
        Catch ex As Exception
            MessageBox.Show("Fehler beim Laden der Kategorie" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the filter combo, there is no leading "Alle anzeigen" entry, so index k maps to
    ''' column Bezeichnung + k, and index 0 is Bezeichnung itself.
    ''' </summary>
    Private Sub ComboSortLaden()
        'Lade Spaltennamen in die ComboBox
        Dim strElemente As String                                    'Elemente
        cboSortieren.Items.Clear()
        Try
            For i As Short = Bezeichnung To LandRegion
                strElemente = grdTabelle.Cols(i).Caption
                cboSortieren.Items.Add(strElemente)         ' Einfügen der Spalten in die Combo
            Next i
            cboSortieren.Text = "Sortieren nach"
        Catch ex As Exception
            MessageBox.Show("Fehler in ComboBox [Sortieren] laden" & vbCrLf & ex.Message)
        End Try

    End Sub


    ' Ändern der Hintergrundfarbe des Grids
    Private Sub lblLavender_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLavender.Click
        ' Each color label copies its own BackColor into the alternate-row style and stores a
        ' color name in TabColor.
        grdTabelle.Styles.Alternate.BackColor = lblLavender.BackColor
        TabColor = "Lavender"
    End Sub

    Private Sub lblCyan_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCyan.MouseClick
        grdTabelle.Styles.Alternate.BackColor = lblCyan.BackColor
        TabColor = "Cyan"
    End Sub

    Private Sub lblYellow_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblYellow.MouseClick
        grdTabelle.Styles.Alternate.BackColor = lblYellow.BackColor
        ' Yellow is stored as "gelb", while the other labels store English names, so any
        ' comparison with TabColor has to use this exact string.
        TabColor = "gelb"

    End Sub

    Private Sub lblWithe_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblWithe.MouseClick
        ' The white label uses Color.White directly instead of its own BackColor.
        grdTabelle.Styles.Alternate.BackColor = Color.White
        TabColor = "White"
    End Sub

#End Region

#Region "Bilder anzeigen oder nicht"


    Private Sub imgPicTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgPicTab.Click
        ' The Foto column visible means photos are currently shown. The handlers are called directly
        ' because they do not use sender or e.
        If Not grdTabelle.Cols(Foto).Visible = True Then
            Call tlbMitFotos_Click(Nothing, Nothing)
        Else
            Call tlbOhneFotos_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Builds the thumbnails; the short side of each image is 75 pixels when the form is wider than
    ''' 1260 and 40 otherwise, and the long side keeps the aspect ratio. Rows whose file does not
    ''' exist keep their height and get no image.
    ''' </summary>
    Private Sub ResizePicture()

        Dim PicRatio As Single
        Dim newWidth As Long
        Dim newHeight As Long
        Dim i As Integer = 0
        Gobale_Variablen.pfoto = ""

        Picture1.Image = Nothing       'löscht das noch nicht gelöschte Bild
        Me.Cursor = Cursors.WaitCursor
        Try
            With grdTabelle
                ' Width and height start at 45; inside the loop the column only grows to the
                ' widest scaled image and never shrinks.
                .Cols(Foto).WidthDisplay = 45
                .Rows(1).HeightDisplay = 45
                .Cols(Foto).ImageAlign = ImageAlignEnum.Scale
                For i = 1 To .Rows.Count - 1
                    pfoto = CStr(grdTabelle.GetData(i, PfadFoto))
                    ' An empty path stays empty, so File.Exists returns False and the row is
                    ' skipped.
                    If Not pfoto = "" Then pfoto = PfadFotos & pfoto
                    If File.Exists(pfoto) Then
                        ' The previous picture is disposed before it is replaced, so Picture1
                        ' holds at most one loaded image, which is used only to read the aspect
                        ' ratio.
                        If Picture1.Image IsNot Nothing Then Picture1.Image.Dispose()
                        ' Backslashes are turned into the platform's directory separator; on
                        ' Windows the path is left unchanged.
                        Picture1.Image = LadeBild(pfoto.Replace("\"c, IO.Path.DirectorySeparatorChar))
                        If Not Picture1.Image Is Nothing Then
                            ' Example: an 800×600 image gives a ratio of 1.3333 and, on a wide
                            ' form, a height of 75 and a width of CLng(100.0) = 100; a 600×800
                            ' image gives a width of 75 and a height of 100; on a narrow form
                            ' 800×600 becomes 53×40.
                            PicRatio = CSng(Picture1.Image.Width / Picture1.Image.Height)
                            ' Which of picMinus or picPlus is shown depends on the form width and
                            ' is set again for every row that has an image.
                            If Me.Width > 1260 Then
                                picMinus.Visible = True
                                If PicRatio > 1 Then
                                    newHeight = 75
                                    newWidth = CLng(75 * PicRatio)
                                Else
                                    newWidth = 75
                                    newHeight = CLng(75 / PicRatio)
                                End If
                            Else
                                picPlus.Visible = True
                                If PicRatio > 1 Then
                                    newHeight = 40
                                    newWidth = CLng(40 * PicRatio)
                                Else
                                    newWidth = 40
                                    newHeight = CLng(40 / PicRatio)
                                End If
                            End If
                            ' The cell gets its own image from a second LadeBild call, apart from
                            ' the one in Picture1 that is disposed on the next row; with
                            ' ImageAlign Scale it is fitted into the cell.
                            grdTabelle.SetCellImage(i, Foto, LadeBild(pfoto.Replace("\"c, IO.Path.DirectorySeparatorChar)))
                            .Rows(i).HeightDisplay = CInt(newHeight)
                            If newWidth > .Cols(Foto).WidthDisplay Then .Cols(Foto).WidthDisplay = CInt(newWidth)
                        End If
                    End If
                Next i

            End With
        Catch ex As Exception
            ' The cursor is reset before the message box so that the dialog does not show the wait
            ' cursor; the reset after End Try covers the normal path.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enlarges rows and the Foto column to 72 without reloading images, because Scale alignment
    ''' stretches the existing cell images. Only a non-empty PfadFoto cell is tested, not whether
    ''' the file exists.
    ''' </summary>
    Private Sub picPlus_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPlus.MouseClick
        If grdTabelle.Cols(Foto).Visible = True Then
            Dim i As Integer = 0
            Gobale_Variablen.pfoto = ""
            Me.Cursor = Cursors.WaitCursor
            Try
                With grdTabelle
                    For i = 1 To .Rows.Count - 1
                        If .GetData(i, PfadFoto) <> "" Then
                            .Cols(Foto).WidthDisplay = 72
                            .Rows(i).HeightDisplay = 72
                        End If
                    Next i
                End With
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
            ' Afterwards only the shrink button is offered, so the two buttons alternate.
            picPlus.Visible = False
            picMinus.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of picPlus_MouseClick: rows with a photo path and the Foto column go back to 40, and
    ''' the grow button is offered again.
    ''' </summary>
    Private Sub picMinus_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMinus.MouseClick
        If grdTabelle.Cols(Foto).Visible = True Then
            Dim i As Integer = 0
            Gobale_Variablen.pfoto = ""
            Me.Cursor = Cursors.WaitCursor
            Try
                With grdTabelle
                    For i = 1 To .Rows.Count - 1
                        If .GetData(i, PfadFoto) <> "" Then
                            .Cols(Foto).WidthDisplay = 40
                            .Rows(i).HeightDisplay = 40
                        End If
                    Next i
                End With
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
            picPlus.Visible = True
            picMinus.Visible = False
        End If
    End Sub

    ' einblenden aller Fotos in der Tabelle
    Private Sub tlbMitFotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbMitFotos.Click, mnuFotosTab.Click
        ' The column is made visible before ResizePicture, because imgPicTab, picPlus and picMinus
        ' decide by this flag.
        grdTabelle.Cols(Foto).Visible = True
        Call ResizePicture()
        tlbMitFotos.Enabled = False
        tlbOhneFotos.Enabled = True
        picPlus.Visible = True
        ' Both size buttons are shown here, overriding the one that ResizePicture chose.
        picMinus.Visible = True
        mnuFotosAusblenden.Enabled = True
        mnuFotosTab.Enabled = False
        ' Turning off mnuAlleSpalten while photos are shown keeps that menu from acting on the
        ' columns until tlbOhneFotos_Click enables it again.
        mnuAlleSpalten.Enabled = False
    End Sub

    Private Sub tlbOhneFotos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbOhneFotos.Click, mnuFotosAusblenden.Click
        grdTabelle.Cols(Foto).Visible = False
        Dim i As Integer = 0
        For i = 1 To grdTabelle.Rows.Count - 1
            ' Every data row gets the height of the header row 0, which undoes the thumbnail
            ' heights.
            grdTabelle.Rows(i).HeightDisplay = grdTabelle.Rows(0).HeightDisplay
        Next i
        picPlus.Visible = False
        picMinus.Visible = False
        tlbMitFotos.Enabled = True
        tlbOhneFotos.Enabled = False
        mnuFotosAusblenden.Enabled = False
        mnuFotosTab.Enabled = True
        mnuAlleSpalten.Enabled = True
        picPlus.Visible = False
        picMinus.Visible = False
    End Sub

    ''' <summary>Die Häkchen der Spaltenmenüs zeigen, welche Spalten zu sehen sind.</summary>
    Private Sub SpaltenEinAus()
        ' Checked is copied once and not bound, so this must run again after any change in column
        ' visibility to keep the ticks correct.
        For Each m As KeyValuePair(Of ToolStripMenuItem, Integer) In SpaltenMenues()
            m.Key.Checked = grdTabelle.Cols(m.Value).Visible
        Next
    End Sub
#End Region

End Class
