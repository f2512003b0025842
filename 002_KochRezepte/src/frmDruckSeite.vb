Imports System.Drawing.Printing

''' <summary>
''' "Drucken diese Seite": die Seite des aktuellen Rezeptes mit seinen Feldern und dem ganzen
''' Einkaufszettel (nLines Zeilen), mit Vorschau und Druckdialog.
''' </summary>
Public Class frmDruckSeite

    ''' <summary>
    ''' Built once in Load and used by both the preview and the print button; only its
    ''' PrintController is swapped between the two.
    ''' </summary>
    Private Dokument As PrintDocument

    Private Sub frmDruckSeite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dokument = RezeptDokument(True)
        ' Mit einer eigenen Vorschau-Steuerung bleibt Monos Vorschau nicht im Statusfenster stehen.
        Dokument.PrintController = New PreviewPrintController()
        PrintPreviewControl1.Document = Dokument
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        PrintDialog1.Document = Dokument
        If PrintDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The preview controller is replaced so that Print sends the pages to the printer chosen
        ' in the dialog.
        Dokument.PrintController = New StandardPrintController()
        Dokument.Print()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Das aktuelle Rezept des Hauptfensters als Druckdokument: Titel, Foto, Zutaten und
    ''' Zubereitung, mit ganzeSeite auch die Felder und der Einkaufszettel.
    ''' </summary>
    Friend Shared Function RezeptDokument(ByVal ganzeSeite As Boolean) As PrintDocument
        ' The texts and the title are read from the main window now, when the document is built;
        ' the handlers below draw from these captured values.
        Dim f As frmKochrezepte = My.Forms.frmKochrezepte
        Dim zeilen As New List(Of String)
        If ganzeSeite Then
            ' beschriftungen and felder are parallel, 18 entries each: beschriftungen(i) is the
            ' label of felder(i), and the loop runs over felder.Length, so both arrays must grow
            ' together.
            Dim beschriftungen() As TextBox = {f.lblKategorie, f.lblLandRegion, f.lblPortionen, f.lblSchwierigkeit, f.lblZeitAufwand, f.lblPreis, f.lblInternet,
                                               f.lblKalorien, f.lblFett, f.lblZucker, f.lblKohlehydrate, f.lblEiweiss, f.lblFrei1, f.lblFrei2, f.lblFrei3, f.lblFrei4, f.lblFrei5, f.lblFrei6}
            Dim felder() As Control = {f.cboKategorie, f.txtLandRegion, f.txtPortionen, f.txtSchwierigkeit, f.txtZeitAufwand, f.txtPreiskategorie, f.txtInternet,
                                       f.txtKalorienKcal, f.txtFettGramm, f.txtZuckerGramm, f.txtKohlehydrate, f.txtEiweiss, f.txtFrei1, f.txtFrei2, f.txtFrei3, f.txtFrei4, f.txtFrei5, f.txtFrei6}
            For i As Integer = 0 To felder.Length - 1
                zeilen.Add(beschriftungen(i).Text & ": " & felder(i).Text)
            Next
            zeilen.Add("Ampel Fett: " & f.txtAmpel.Text & "    Ampel Zucker: " & f.txtAmpelZ.Text)
            zeilen.Add("")
        End If
        zeilen.Add("Zutaten:")
        ' Dropping CR and splitting on LF turns both CRLF and LF into one break each; an empty
        ' text gives one empty line.
        zeilen.AddRange(f.txTextZutaten.Text.Replace(vbCr, "").Split(CChar(vbLf)))
        zeilen.Add("")
        zeilen.Add("Zubereitung:")
        zeilen.AddRange(f.txTextZubereitung.Text.Replace(vbCr, "").Split(CChar(vbLf)))
        If ganzeSeite AndAlso f.txtEinkaufszettel.Text <> "" Then
            zeilen.Add("")
            zeilen.Add("Einkaufszettel:")
            ' Take keeps at most nLines lines of the list; with a larger count it takes all of
            ' them.
            zeilen.AddRange(f.txtEinkaufszettel.Lines.Take(nLines))
        End If
        Dim titel As String = f.txtBezeichnung.Text
        Dim foto As Image = f.Image1.Image
        ' Nothing until the first page is laid out; after that it holds the wrapped lines still to
        ' be drawn.
        Dim rest As Queue(Of String) = Nothing
        Dim doc As New PrintDocument With {.DocumentName = "Rezept " & titel}
        ' Resetting at each print run makes the preview and the real print both start with the
        ' title page; otherwise a second run would start from the emptied queue.
        AddHandler doc.BeginPrint, Sub() rest = Nothing
        AddHandler doc.PrintPage,
            Sub(sender As Object, e As PrintPageEventArgs)
                ' Monos Druck setzt Text in Hundertstel Zoll falsch: die Seite wird in Punkt gezeichnet.
                Dim g As Graphics = e.Graphics
                g.PageUnit = GraphicsUnit.Point
                ' MarginBounds are in hundredths of an inch and a point is 1/72 inch, so the
                ' factor 0.72 converts them: a margin of 100 becomes 72 points.
                Dim links As Single = e.MarginBounds.Left * 0.72F, breite As Single = e.MarginBounds.Width * 0.72F
                Dim y As Single = e.MarginBounds.Top * 0.72F, unten As Single = e.MarginBounds.Bottom * 0.72F
                Using schrift As New Font("Arial", 10), gross As New Font("Arial", 16, FontStyle.Bold)
                    If rest Is Nothing Then
                        g.DrawString(titel, gross, Brushes.Black, links, y)
                        y += gross.GetHeight(g) * 1.5F
                        If foto IsNot Nothing Then
                            ' The photo takes half the text width but at most 200 points, with its
                            ' aspect ratio kept: with breite 468 and a 640x480 photo, w = 200 and
                            ' h = 150.
                            Dim w As Single = Math.Min(breite / 2, 200), h As Single = w * foto.Height / foto.Width
                            g.DrawImage(foto, links, y, w, h)
                            y += h + schrift.GetHeight(g)
                        End If
                        ' Wrapping is done once, measured with the first page's Graphics, and the
                        ' lines are then handed out page by page.
                        rest = New Queue(Of String)(Umbrechen(g, zeilen, schrift, breite))
                    End If
                    ' A line is drawn only if its full height still fits above the bottom margin;
                    ' the rest waits for the next page.
                    Do While rest.Count > 0 AndAlso y + schrift.GetHeight(g) <= unten
                        g.DrawString(rest.Dequeue(), schrift, Brushes.Black, links, y)
                        y += schrift.GetHeight(g)
                    Loop
                End Using
                ' Setting HasMorePages makes the framework call this handler again for another
                ' page, which continues from the queue.
                e.HasMorePages = rest.Count > 0
            End Sub
        Return doc
    End Function

    ''' <summary>Die Zeilen, jede zwischen den Wörtern in Zeilen der Breite umbrochen.</summary>
    Private Shared Function Umbrechen(ByVal g As Graphics, ByVal zeilen As List(Of String), ByVal schrift As Font, ByVal breite As Single) As List(Of String)
        ' Words are added while the measured line stays within breite; a word that alone is wider
        ' still gets its own line, since a break needs a non-empty line before it. With breite
        ' just wider than "Salz und", "Salz und Pfeffer" gives "Salz und" and "Pfeffer".
        Dim ergebnis As New List(Of String)
        For Each absatz As String In zeilen
            Dim zeile As String = ""
            For Each wort As String In absatz.Split(" "c)
                Dim neu As String = If(zeile = "", wort, zeile & " " & wort)
                If zeile <> "" AndAlso g.MeasureString(neu, schrift).Width > breite Then
                    ergebnis.Add(zeile)
                    zeile = wort
                Else
                    zeile = neu
                End If
            Next
            ' The last line of each paragraph is always added, so an empty paragraph stays as a
            ' blank line.
            ergebnis.Add(zeile)
        Next
        Return ergebnis
    End Function

End Class
