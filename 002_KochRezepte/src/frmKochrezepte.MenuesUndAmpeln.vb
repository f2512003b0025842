' Event handlers for the recipe form's menus, toolbar buttons and picture boxes. They hand the
' ingredients or preparation text to the frmTextverarbeitung dialog through an RTF file and shared
' flags, search the list's Bezeichnung column, print the text controls, set two traffic-light
' ratings, build a shopping list, and open help files or external programs. Edits go into the
' current row of List1 through SetData, in the column named by a shared index such as Ampel,
' AmpelZ, Einkaufszettel or Kalorien. Many toolbar and picture handlers just call the matching
' menu handler with Nothing arguments.
Imports System.Text
Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form


#Region " Menü "

    ''' <summary>
    ''' Saves the ingredients as RTF under PfadDocs, named from DateiTitel(), "-Zutaten-" and
    ''' txtKennung. It then sets PfadToTxt and ZutatenToTxt before opening frmTextverarbeitung
    ''' modally, so both values exist while the dialog runs.
    ''' </summary>
    Private Sub mnuZutatenToTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZutatenToTxt.Click
        ZutatenToTxt = True
        Dim fName As String = ""
        fName = PfadDocs & DateiTitel() & "-Zutaten-" & txtKennung.Text & ".rtf"
        Me.txTextZutaten.Save(fName, TXTextControl.StreamType.RichTextFormat)
        PfadToTxt = fName
        oForm = New frmTextverarbeitung()
        oForm.ShowDialog()
        ' Whatever the dialog did with the flag, it is false again after this block.
        If ZutatenToTxt Then
            ZutatenToTxt = False
        End If
        ' The path is published only while the dialog is open.
        PfadToTxt = ""
        ' The file is read back only when EditDoc was set during the dialog; otherwise changes
        ' made there never reach txTextZutaten. EditDoc is reset first, so the next call starts
        ' with it false.
        If EditDoc Then
            EditDoc = False
            Me.txTextZutaten.Load(fName, TXTextControl.StreamType.RichTextFormat)
        End If
        ' ShowDialog has already returned, so Close only releases the dialog instance held in
        ' oForm.
        oForm.Close()
    End Sub

    ''' <summary>
    ''' Same save, dialog and reload handshake as the ingredients handler, using ZubereitungToTxt,
    ''' the "-Zubereitung-" file name and txTextZubereitung.
    ''' </summary>
    Private Sub mnuZubereitungToTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZubereitungToTxt.Click
        ZubereitungToTxt = True
        Dim fName As String = ""
        fName = PfadDocs & DateiTitel() & "-Zubereitung-" & txtKennung.Text & ".rtf"
        Me.txTextZubereitung.Save(fName, TXTextControl.StreamType.RichTextFormat)
        PfadToTxt = fName
        oForm = New frmTextverarbeitung()
        oForm.ShowDialog()
        If ZubereitungToTxt Then
            ZubereitungToTxt = False
        End If
        PfadToTxt = ""
        If EditDoc Then
            EditDoc = False
            Me.txTextZubereitung.Load(fName, TXTextControl.StreamType.RichTextFormat)
        End If
        oForm.Close()
    End Sub

    ''' <summary>
    ''' Toolbar buttons pass Nothing for sender and e, so the called handlers must not use them.
    ''' </summary>
    Private Sub tlbZubereitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbZubereitung.Click
        mnuZubereitungToTxt_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbZutaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbZutaten.Click
        mnuZutatenToTxt_Click(Nothing, Nothing)
    End Sub

    Private Sub tbaBrief_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbaBrief.Click
        mnuTextverarbeitung_Click(Nothing, Nothing)
    End Sub


#End Region

#Region " Suchen in der Liste "

    ''' <summary>
    ''' Searches column Bezeichnung of List1 for txtFind as a case-insensitive substring, using
    ''' InStr with CompareMethod.Text. It scrolls to and selects the first hit, then asks whether to
    ''' go on and, on Yes, searches again from the row below that hit.
    ''' </summary>
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        Dim i As Integer
        Dim start As Long
        Dim flg As Boolean
        Dim FGEintrag As String = ""
        Dim pos As Integer
        Dim spalte As Integer = Bezeichnung
        Do
            pos = -1
            If flg = True Then
                For i = start To Me.List1.Rows.Count - 1
                    FGEintrag = Me.List1.GetData(i, spalte)
                    pos = InStr(1, FGEintrag, txtFind.Text, CompareMethod.Text)
                    If pos > 0 Then Exit For
                    If i >= Me.List1.Rows.Count Then Exit Do
                Next
            Else
                ' The first pass starts at row 1, so row 0 is never searched.
                For i = 1 To Me.List1.Rows.Count - 1
                    FGEintrag = Me.List1.GetData(i, spalte)
                    pos = InStr(1, FGEintrag, txtFind.Text, CompareMethod.Text)
                    If pos > 0 Then Exit For
                Next
            End If

            If i = 0 Then
                Me.mnuListShowAlle.Enabled = False
            ElseIf i < Me.List1.Rows.Count Then
                Me.List1.TopRow = i
                Me.List1.Row = i
                Me.List1.RowSel = i
                Me.mnuListShowAlle.Enabled = True
            End If
            ' No further match ends the search without a message.
            If i >= Me.List1.Rows.Count Then Exit Do
            If MessageBox.Show("Weitersuchen ?", "Suchen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' A hit at row 3 of 5 gives start 4, so the next pass checks only row 4. A hit on
                ' the last row ends the loop at the check below.
                start = i + 1
                If start >= Me.List1.Rows.Count Then Exit Do
                flg = True
            Else
                Exit Do
            End If
        Loop
    End Sub

#End Region

#Region " Druckmenü für Rezepte "

    Private Sub mnuPrintRezept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintRezept.Click
        mnuRezeptPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuPrintZutaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintZutaten.Click

        ' A new PrintDocument is handed to the control's Print for each click.
        Dim myPrintDoc As New System.Drawing.Printing.PrintDocument()
        txTextZutaten.Print(myPrintDoc)
    End Sub

    Private Sub mnuZubereitungDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZubereitungDrucken.Click
        Dim myPrintDoc As New System.Drawing.Printing.PrintDocument()
        txTextZubereitung.Print(myPrintDoc)
    End Sub

#End Region

#Region " Hilfe aufrufen "

    ''' <summary>
    ''' The help page opens with the program the shell associates with .htm files. If the file is
    ''' missing, nothing happens.
    ''' </summary>
    Private Sub mnuHilfeHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfeHtml.Click
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\Hilfe\Hilfe.htm") Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\Hilfe\Hilfe.htm")
        End If
    End Sub

#End Region

#Region " Ampel setzen "

    ''' <summary>
    ''' Each traffic-light click shows the *Schwarz image on the clicked lamp and the plain image on
    ''' the other two. It writes "grün", "gelb" or "rot" to txtAmpel and to column Ampel of the
    ''' current list row.
    ''' </summary>
    Private Sub picGreen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGreen.MouseClick
        Me.picGreen.Image = Me.picGruenSchwarz.Image
        Me.picRed.Image = Me.picRot.Image
        Me.picYellow.Image = Me.picGelb.Image
        Me.txtAmpel.Text = "grün"
        Me.List1.SetData(Me.List1.Row, Ampel, "grün")
    End Sub

    Private Sub picYellow_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picYellow.MouseClick
        Me.picYellow.Image = Me.picGelbSchwarz.Image
        Me.picGreen.Image = Me.picGruen.Image
        Me.picRed.Image = Me.picRot.Image
        Me.txtAmpel.Text = "gelb"
        Me.List1.SetData(Me.List1.Row, Ampel, "gelb")
    End Sub

    Private Sub picRed_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRed.MouseClick
        Me.picRed.Image = Me.picRotSchwarz.Image
        Me.picGreen.Image = Me.picGruen.Image
        Me.picYellow.Image = Me.picGelb.Image
        Me.txtAmpel.Text = "rot"
        Me.List1.SetData(Me.List1.Row, Ampel, "rot")
    End Sub

    ''' <summary>
    ''' The Z lamps follow the same scheme but write to txtAmpelZ and column AmpelZ.
    ''' </summary>
    Private Sub picRedZ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRedZ.MouseClick
        Me.picRedZ.Image = Me.picRotSchwarz.Image
        Me.picGreenZ.Image = Me.picGruen.Image
        Me.picYellowZ.Image = Me.picGelb.Image
        Me.txtAmpelZ.Text = "rot"
        Me.List1.SetData(Me.List1.Row, AmpelZ, "rot")
    End Sub

    Private Sub picGreenZ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGreenZ.MouseClick
        Me.picGreenZ.Image = Me.picGruenSchwarz.Image
        Me.picRedZ.Image = Me.picRot.Image
        Me.picYellowZ.Image = Me.picGelb.Image
        Me.txtAmpelZ.Text = "grün"
        Me.List1.SetData(Me.List1.Row, AmpelZ, "grün")
    End Sub

    Private Sub picYellowZ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picYellowZ.MouseClick
        Me.picYellowZ.Image = Me.picGelbSchwarz.Image
        Me.picGreenZ.Image = Me.picGruen.Image
        Me.picRedZ.Image = Me.picRot.Image
        Me.txtAmpelZ.Text = "gelb"
        Me.List1.SetData(Me.List1.Row, AmpelZ, "gelb")
    End Sub


#End Region

    Private Sub mnuVerkn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVerkn.Click
        Dim appPath As String = My.Application.Info.DirectoryPath
        ' A trailing backslash is added only when missing, so the exe path never gets a doubled or
        ' absent separator.
        If Not appPath.EndsWith("\") Then appPath += "\"
        'Shortcut (Verknüpfung) anlegen
        CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                       & "\" & "Rezept-Verwaltung.lnk", _
                       appPath & "Rezept-Verwaltung.exe", "", "", "")
    End Sub

    ''' <summary>
    ''' Menu and toolbar both print the shopping list through cmdDruckAnm_Click.
    ''' </summary>
    Private Sub mnuEinkZettDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEinkZettDrucken.Click
        cmdDruckAnm_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbEinkZettDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbEinkZettDrucken.Click
        cmdDruckAnm_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Moving, resizing or deleting an image in the ingredients text sets feldEd, just as these
    ''' three handlers do.
    ''' </summary>
    Private Sub txTextZutaten_ImageMoved(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZutaten.ImageMoved
        feldEd = True
    End Sub

    Private Sub txTextZutaten_ImageSized(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZutaten.ImageSized
        feldEd = True
    End Sub

    Private Sub txTextZutaten_ImageDeleted(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZutaten.ImageDeleted
        feldEd = True
    End Sub

    Private Sub tbaEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbaEmail.Click
        cmdEmail_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbHilfe.Click
        mnuHilfeHtml_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuHilfePdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfePdf.Click
        ' The PDF is opened only when GetExecApp returns a non-empty string and the file exists;
        ' otherwise the click does nothing.
        Dim executableApp As String = GetExecApp(My.Application.Info.DirectoryPath & "\Hilfe\Hilfe.pdf")
        If executableApp.Length > 0 Then
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\Hilfe\Hilfe.pdf") Then
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\Hilfe\Hilfe.pdf")
            End If
        End If

    End Sub

    Private Sub mnuToEinkzettel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToEinkzettel.Click
        picZutatenToEinkaufszettel_Click(Nothing, Nothing)
    End Sub

    Private Sub KalorienTabelleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KalorienTabelleToolStripMenuItem.Click
        ' TabelleKalorien is set before the dialog opens and is not reset here.
        TabelleKalorien = True
        oForm = New frmTextverarbeitung()
        oForm.ShowDialog()
        oForm.Close()

    End Sub

    ''' <summary>
    ''' Copies the plain text of the ingredients into txtEinkaufszettel and drops every line that is
    ''' empty or only whitespace. It stores the result in column Einkaufszettel of the current row.
    ''' </summary>
    Private Sub picZutatenToEinkaufszettel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picZutatenToEinkaufszettel.Click
        Me.txtEinkaufszettel.Text = Me.txTextZutaten.Text
        ' Leerzeilen entfernen.
        Dim sb As New StringBuilder()
        For Each line As String In txtEinkaufszettel.Lines
            If line.Trim().Length > 0 Then
                ' AppendLine ends every kept line with a line break. "Mehl", "", "  ", "Zucker"
                ' therefore becomes "Mehl" and "Zucker", each followed by a newline, including the
                ' last.
                sb.AppendLine(line)
            End If
        Next
        txtEinkaufszettel.Text = sb.ToString()
        Me.List1.SetData(Me.List1.Row, Einkaufszettel, Me.txtEinkaufszettel.Text)
    End Sub

    Private Sub mnuKalBerechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKalBerechnen.Click
        ' The calorie dialog runs modally; its result is read afterwards from the shared WertKcal.
        oTabKal = New frmTabelleKalorien
        oTabKal.ShowDialog()
        oTabKal.Close()
        ' Only a positive WertKcal prompts the user; zero or a negative value leaves the field and
        ' the list untouched.
        If WertKcal > 0 Then
            Dim antwort As DialogResult = MessageBox.Show("Soll der berechnete Kalorienwert [je 100 Gramm] übernommen werden?", "Kalorienrechner",
                                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If antwort = DialogResult.Yes Then
                ' Accepting writes the value to txtKalorienKcal and to column Kalorien of the
                ' current row.
                Me.txtKalorienKcal.Text = CStr(WertKcal)
                Me.List1.SetData(Me.List1.Row, Kalorien, Me.txtKalorienKcal.Text)
            End If
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        mnuKalBerechnen_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuEkz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEkz.Click
        ' The existence check uses the unchanged path; the separator replacement below changes
        ' nothing where the separator is already a backslash.
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Einkaufszettel.exe") Then
            Exit Sub
        End If
        System.Diagnostics.Process.Start((My.Application.Info.DirectoryPath & "\Einkaufszettel.exe").Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Sub

    Private Sub tlbEkz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbEkz.Click
        mnuEkz_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuNewRez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewRez.Click
        NeuesRezept()
    End Sub

    Private Sub mnuHTMLm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLm.Click
        ' The two HTML menus differ only in the shared BildW value (400 or 600) set before
        ' ExportHtml runs.
        BildW = 400
        ExportHtml()
    End Sub

    Private Sub mnuHTMLg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHTMLg.Click
        BildW = 600
        ExportHtml()

    End Sub

    Private Sub INFOVollversionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INFOVollversionToolStripMenuItem.Click
        ' Opens frmInfo modally through its default form instance.
        frmInfo.ShowDialog()
    End Sub

End Class
