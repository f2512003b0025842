' Sets up the recipe form and shows recipes from the List1 grid. On startup it works out where
' user data lives, creates the data, photo, RTF and HTML folders, restores the saved window size
' and position, picks a recipe database file, loads it into List1 and shows the first recipe. The
' Load handler fills shared path fields (PfadUser, PfadFotos, PfadDocs, PfadHtml, PfadFotosHtml)
' that FelderLaden later reads to find a recipe's RTF texts and photo. FelderLaden copies the
' current grid row into the edit controls and sets the fat and sugar traffic lights from the
' stored gram values. The Resize handler rescales fonts and the photo by a factor measured against
' a 1024 by 700 base size.
Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    Private Sub frmKochrezepte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oV1 As String = ""
        Dim AnzFiles As Short
        Dim i As Integer
        Dim oDriv As System.IO.DriveInfo
        Dim oTest As String = ""
        fLoad = True
        formLoad = True
        AlteBreite = 1024
        AlteHoehe = 700


        ' ProgPfad gets a trailing backslash so that file names can be appended to it directly.
        ProgPfad = My.Application.Info.DirectoryPath
        If Not ProgPfad.EndsWith("\") Then ProgPfad &= "\"
        oTest = My.Application.Info.DirectoryPath
        ' The path returned by Links is passed to GetDriveInfo to find out what kind of drive the
        ' program runs from.
        oTest = Links(oTest, 3)
        oDriv = My.Computer.FileSystem.GetDriveInfo(oTest)
        i = oDriv.DriveType
        Dim oDevice As System.Windows.Forms.Screen
        Dim oBounds As System.Drawing.Rectangle
        Dim oVH As Integer
        Dim oVW As Integer

        ' On a removable drive the data stays next to the program. On any other drive it goes
        ' under My Documents\VR-Rezept-Verwaltung, which is created if it is missing. For example,
        ' a documents folder of D:\Docs gives PfadDaten D:\Docs\VR-Rezept-Verwaltung\ and PfadUser
        ' D:\Docs\VR-Rezept-Verwaltung\Daten\.
        If i = System.IO.DriveType.Removable Then
            PfadUser = My.Application.Info.DirectoryPath
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"

        Else
            PfadUser = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
            PfadUser &= "VR-Rezept-Verwaltung"
            If Not System.IO.Directory.Exists(PfadUser) Then
                System.IO.Directory.CreateDirectory(PfadUser)
            End If
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
        End If

        ' PfadDaten keeps the parent folder and is taken before "Daten" is appended, so it never
        ' includes the Daten subfolder.
        PfadDaten = PfadUser

        PfadUser &= "Daten"

        If Not System.IO.Directory.Exists(PfadUser) Then
            System.IO.Directory.CreateDirectory(PfadUser)
        End If

        If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
        Text = PfadUser
        ' The data folder becomes the process working directory, so relative paths resolve there
        ' from this point on.
        System.IO.Directory.SetCurrentDirectory(PfadUser)
        sPfad = PfadUser

        ' Fotos, RtfDokumente and HTML are created inside the Daten folder, and each is given a
        ' trailing backslash so that file names can be appended to it.
        PfadFotos = PfadUser & "Fotos"

        If Not System.IO.Directory.Exists(PfadFotos) Then
            System.IO.Directory.CreateDirectory(PfadFotos)
        End If

        If Not PfadFotos.EndsWith("\") Then PfadFotos &= "\"

        If Not sPfad.EndsWith("\") Then sPfad &= "\"

        PfadDocs = PfadUser & "RtfDokumente"

        If Not System.IO.Directory.Exists(PfadDocs) Then
            System.IO.Directory.CreateDirectory(PfadDocs)
        End If

        If Not PfadDocs.EndsWith("\") Then PfadDocs &= "\"

        PfadHtml = PfadUser & "HTML"

        If Not System.IO.Directory.Exists(PfadHtml) Then
            System.IO.Directory.CreateDirectory(PfadHtml)
        End If

        If Not PfadHtml.EndsWith("\") Then PfadHtml &= "\"

        PfadFotosHtml = PfadHtml & "Fotos"

        If Not System.IO.Directory.Exists(PfadFotosHtml) Then
            System.IO.Directory.CreateDirectory(PfadFotosHtml)
        End If

        If Not PfadFotosHtml.EndsWith("\") Then PfadFotosHtml &= "\"

        ' LadeOptionen runs before the geometry block below, which reads frmState, frmW, frmH,
        ' frmT and frmL.
        LadeOptionen()

        oDevice = System.Windows.Forms.Screen.PrimaryScreen
        oBounds = oDevice.Bounds
        oVW = oBounds.Width
        oVH = oBounds.Height

        If frmState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Maximized

        Else
            ' A saved size larger than the primary screen is clamped to the screen. Top and Left
            ' are capped so the window stays on screen. On a 1920x1080 screen, Height 700 and frmT
            ' 900, the window gets Top = 1080 - 700 = 380.
            If frmW <= oVW Then Width = frmW Else Width = oVW
            If frmH <= oVH Then Height = frmH Else Height = oVH
            If frmT < (oVH - Height) Then Top = frmT Else Top = (oVH - Height)
            If frmL < (oVW - Width) Then Left = frmL Else Left = (oVW - Width)
        End If

        oV1 = ""

        AnzFiles = 0

        ' With NoSplash set, every *.dat file in the data folder is counted and datBank keeps the
        ' name of the last one enumerated. The splash dialog still opens when more than one file
        ' exists. Without NoSplash, the splash dialog always opens and the Open menu is enabled
        ' only when there are two or more files.
        If NoSplash = True Then

            For Each strFile As String In My.Computer.FileSystem.GetFiles(sPfad, FileIO.SearchOption.SearchTopLevelOnly, "*.dat")

                oV1 = strFile
                oV1 = System.IO.Path.GetFileName(oV1)
                datBank = oV1
                AnzFiles = AnzFiles + 1
            Next strFile

            If AnzFiles > 1 Then
                mnuAnzStart.Checked = True
                mnuOpen.Enabled = True
                frmSplash.ShowDialog()

            Else
                mnuAnzStart.Checked = False
            End If


        Else

            For Each strFile As String In My.Computer.FileSystem.GetFiles(sPfad, FileIO.SearchOption.SearchTopLevelOnly, "*.dat")
                oV1 = strFile
                oV1 = System.IO.Path.GetFileName(oV1)
                AnzFiles = AnzFiles + 1
            Next strFile
            If AnzFiles > 1 Then
                mnuOpen.Enabled = True

            End If
            mnuAnzStart.Checked = True
            frmSplash.ShowDialog()

        End If


        TabListeEinrichten()

        ' datBank holds only a file name up to this point. Prefixing PfadUser turns it into a full
        ' path inside the data folder.
        datBank = PfadUser & datBank

        If My.Computer.FileSystem.FileExists(datBank) Then
            ' NoRowColChange is raised around LoadGrid so that code checking it can ignore the row
            ' changes the load fires. The file is read as tab-separated Unicode text.
            NoRowColChange = True
            List1.LoadGrid(datBank, C1.Win.C1FlexGrid.FileFormatEnum.TextTab, C1.Win.C1FlexGrid.FileFlags.AsDisplayed, System.Text.Encoding.Unicode)
            NoRowColChange = False
        End If

        ' The list is sorted by the Bezeichnung column before any row is shown, so row 1 is the
        ' first recipe alphabetically.
        List1.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, Bezeichnung)   ' Bezeichnung Feld


        TabControl1.Multiline = True
        TabControl1.SizeMode = TabSizeMode.Normal

        ' TabColor picks the background of the alternate grid rows from a label's colour. Any
        ' value not listed falls back to lblWithe's colour.
        Select Case TabColor
            Case "Lavender"
                List1.Styles.Alternate.BackColor = lblLavender.BackColor
            Case "Cyan"
                List1.Styles.Alternate.BackColor = lblCyan.BackColor
            Case "gelb"
                List1.Styles.Alternate.BackColor = lblYellow.BackColor
            Case "White"
                List1.Styles.Alternate.BackColor = System.Drawing.Color.White
            Case Else : List1.Styles.Alternate.BackColor = lblWithe.BackColor
        End Select

        TabControl1.SelectTab(26)
        cboKategorie_Read()

        ' A Rows.Count of 1 means only the header row is present, which counts as an empty
        ' database. FelderLaden is still called in that case, but it returns early because no data
        ' row is current.
        If List1.Rows.Count > 0 Then Call FelderLaden()
        If List1.Rows.Count = 1 Or List1.Rows.Count = 0 Then Call NeuesRezept()

        Image1.AllowDrop = True
        If List1.Rows.Count > 1 Then List1.RowSel = 1

        ' fBold = 0 means a regular list font, and any other value means bold.
        If fBold = 0 Then
            List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Regular)

        Else
            List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Bold)

        End If

        noResize = False

    End Sub

    Private Sub frmKochrezepte_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' When fLoad is False, this one Resize event is skipped and the flag is set back to True.
        ' The next resize is then handled normally.
        If fLoad = False Then fLoad = True : Exit Sub
        Dim cWidth As Single
        Dim cHeigh As Single
        ' The guards stop a division by zero if either base dimension is 0.
        If AlteBreite = 0 Then Exit Sub
        If AlteHoehe = 0 Then Exit Sub
        cWidth = Width / AlteBreite

        cHeigh = Height / AlteHoehe


        ' The smaller of the two ratios is used so that scaled content fits in both directions.
        ' For example, 1536x700 gives 1.5 and 1.0, so SizeFaktor is 1.0.
        If cWidth <= cHeigh Then
            SizeFaktor = cWidth

        Else
            SizeFaktor = cHeigh

        End If

        FontAnpassen(Me, True)
        FotoResize()

        ' The base size is reset to 1024x700, so the next factor is measured against this design
        ' size and not against the previous window size.
        AlteBreite = 1024
        AlteHoehe = 700
        ' The Bezeichnung and Kategorie columns each take half the list width minus 10.
        List1.Cols(Bezeichnung).Width = (List1.Width / 2) - 10
        List1.Cols(Kategorie).Width = List1.Cols(Bezeichnung).Width
        cmdFind.Height = txtFind.Height
        ' This rescale uses Arial, unlike the Load handler which uses fName, and it only runs when
        ' fList is greater than 8.
        If fList > 8 Then List1.Font = New System.Drawing.Font("Arial", fList, If(fBold = 0, System.Drawing.FontStyle.Regular, System.Drawing.FontStyle.Bold))

    End Sub

    Private Sub FelderLaden()
        Dim akt As Integer
        Dim z() As String
        Dim strPath As String
        Dim Anz As Integer
        ' At least one row (the header) is kept. A current row of 0 or less means no recipe is
        ' selected, so the method stops before reading any data.
        If List1.Rows.Count = 0 Then List1.Rows.Count = 1
        akt = List1.Row
        If akt <= 0 Then Exit Sub
        With List1
            txtBezeichnung.Text = CStr(.GetData(akt, Bezeichnung))
            cboKategorie.Text = CStr(.GetData(akt, Kategorie))
            txtLandRegion.Text = CStr(.GetData(akt, LandRegion))
            txtPortionen.Text = CStr(.GetData(akt, Portionen))
            txtSchwierigkeit.Text = CStr(.GetData(akt, Schwierigkeit))
            txtZeitAufwand.Text = CStr(.GetData(akt, ZeitAufwand))
            txtPreiskategorie.Text = CStr(.GetData(akt, Preiskategorie))
            txtInternet.Text = CStr(.GetData(akt, Internet))
            txtKalorienKcal.Text = CStr(.GetData(akt, Kalorien))
            txtFettGramm.Text = CStr(.GetData(akt, Fett))
            ' Fat in grams sets the light: above 20 is red, below 3 is green, and 3 to 20 is
            ' yellow. The active light shows its black-variant image and the other two are reset.
            ' Val stops at a comma, so "15,5" reads as 15 and gives yellow.
            If txtFettGramm.Text <> "" Then
                If CDbl(Val(txtFettGramm.Text)) > 20 Then
                    txtAmpel.Text = "rot"
                    picRed.Image = picRotSchwarz.Image
                    picGreen.Image = picGruen.Image
                    picYellow.Image = picGelb.Image

                ElseIf CDbl(Val(txtFettGramm.Text)) < 3 Then
                    txtAmpel.Text = "grün"
                    picGreen.Image = picGruenSchwarz.Image
                    picRed.Image = picRot.Image
                    picYellow.Image = picGelb.Image

                ElseIf CDbl(Val(txtFettGramm.Text)) >= 3 And CDbl(Val(txtFettGramm.Text)) <= 20 Then
                    txtAmpel.Text = "gelb"
                    picYellow.Image = picGelbSchwarz.Image
                    picRed.Image = picRot.Image
                    picGreen.Image = picGruen.Image
                Else
                    txtAmpel.Text = ""
                    picRed.Image = picRot.Image
                    picYellow.Image = picGelb.Image
                    picGreen.Image = picGruen.Image

                End If


            Else
                txtAmpel.Text = ""
                picRed.Image = picRot.Image
                picYellow.Image = picGelb.Image
                picGreen.Image = picGruen.Image
            End If

            txtEiweiss.Text = CStr(.GetData(akt, Eiweiss))
            txtZuckerGramm.Text = CStr(.GetData(akt, Zucker))
            txtKohlehydrate.Text = CStr(.GetData(akt, Kohlehydrate))
            If txtZuckerGramm.Text <> "" Then
                ' The sugar light uses the same image rules as the fat light: above 12.5 is red,
                ' below 5 is green, and 5 to 12.5 is yellow.
                If CDbl(Val(txtZuckerGramm.Text)) > 12.5 Then
                    txtAmpelZ.Text = "rot"
                    picRedZ.Image = picRotSchwarz.Image
                    picGreenZ.Image = picGruen.Image
                    picYellowZ.Image = picGelb.Image

                ElseIf CDbl(Val(txtZuckerGramm.Text)) < 5 Then
                    txtAmpelZ.Text = "grün"
                    picGreenZ.Image = picGruenSchwarz.Image
                    picRedZ.Image = picRot.Image
                    picYellowZ.Image = picGelb.Image

                ElseIf CDbl(Val(txtZuckerGramm.Text)) >= 5 And CDbl(Val(txtZuckerGramm.Text)) <= 12.5 Then
                    txtAmpelZ.Text = "gelb"
                    picYellowZ.Image = picGelbSchwarz.Image
                    picRedZ.Image = picRot.Image
                    picGreenZ.Image = picGruen.Image

                Else
                    txtAmpelZ.Text = ""
                    picRedZ.Image = picRot.Image
                    picYellowZ.Image = picGelb.Image
                    picGreenZ.Image = picGruen.Image

                End If


            Else
                txtAmpelZ.Text = ""
                picRedZ.Image = picRot.Image
                picYellowZ.Image = picGelb.Image
                picGreenZ.Image = picGruen.Image
            End If
            txtEinkaufszettel.Text = CStr(.GetData(akt, Einkaufszettel))
            ' The text is rebuilt from its Lines array with vbNewLine after every line. This evens
            ' out the line breaks and leaves a break at the end.
            z = txtEinkaufszettel.Lines
            txtEinkaufszettel.Text = ""
            For Anz = 0 To z.Length - 1
                txtEinkaufszettel.Text = txtEinkaufszettel.Text & z(Anz) & vbNewLine
            Next
            txtKennung.Text = CStr(.GetData(akt, Kennung))
            txtFrei1.Text = CStr(.GetData(akt, Frei1))
            txtFrei2.Text = CStr(.GetData(akt, Frei2))
            txtFrei3.Text = CStr(.GetData(akt, Frei3))
            txtFrei4.Text = CStr(.GetData(akt, Frei4))
            txtFrei5.Text = CStr(.GetData(akt, Frei5))
            txtFrei6.Text = CStr(.GetData(akt, Frei6))

            ' The captions for the free fields come from row 1, the first data row, in columns
            ' lbl1 to lbl6. Every recipe therefore shows the same captions, and "Frei n" is used
            ' when a caption is empty.
            lblFrei1.Text = .GetData(1, lbl1)
            lblFrei2.Text = .GetData(1, lbl2)
            lblFrei3.Text = .GetData(1, lbl3)
            lblFrei4.Text = .GetData(1, lbl4)
            lblFrei5.Text = .GetData(1, lbl5)
            lblFrei6.Text = .GetData(1, lbl6)




            If lblFrei1.Text = "" Then lblFrei1.Text = "Frei 1"
            If lblFrei2.Text = "" Then lblFrei2.Text = "Frei 2"
            If lblFrei3.Text = "" Then lblFrei3.Text = "Frei 3"
            If lblFrei4.Text = "" Then lblFrei4.Text = "Frei 4"
            If lblFrei5.Text = "" Then lblFrei5.Text = "Frei 5"
            If lblFrei6.Text = "" Then lblFrei6.Text = "Frei 6"

            lblTitel.Text = txtBezeichnung.Text
            strPath = ""

            ' When an RTF file exists for the recipe, the formatted text is loaded from it.
            ' Otherwise the plain text stored in the grid is used. A Kennung of 17 looks for
            ' PfadDocs & DateiTitel() & "-Zutaten-17.rtf".
            strPath = PfadDocs & DateiTitel() & "-Zutaten-" & txtKennung.Text & ".rtf"
            If My.Computer.FileSystem.FileExists(strPath) Then
                txTextZutaten.Load(strPath, TXTextControl.StreamType.RichTextFormat)
            Else
                txTextZutaten.Text = CStr(.GetData(akt, Zutaten))
            End If
            strPath = PfadDocs & DateiTitel() & "-Zubereitung-" & txtKennung.Text & ".rtf"
            If My.Computer.FileSystem.FileExists(strPath) Then
                txTextZubereitung.Load(strPath, TXTextControl.StreamType.RichTextFormat)
            Else
                txTextZubereitung.Text = CStr(.GetData(akt, Zubereitung))
            End If

        End With
        ' The price text is reformatted with the named "Standard" numeric format.
        txtPreiskategorie.Text = Format(txtPreiskategorie.Text, "Standard")
        ' The photo box is cleared and resized to the panel before the photo path is checked. A
        ' recipe without a photo therefore shows an empty box at full panel size.
        Image1.Image = Nothing

        Image1.Width = PanelFoto.Width
        Image1.Height = PanelFoto.Height
        pfoto = ""

        ' An empty photo path ends the method here, with the photo already cleared.
        If List1.GetData(akt, PfadFoto) = "" Then Exit Sub
        If Not IsNothing(List1.GetData(akt, PfadFoto)) Then
            pfoto = CStr(List1.GetData(akt, PfadFoto))
            If Not PfadFotos.EndsWith("\") Then PfadFotos &= "\"
            If My.Computer.FileSystem.FileExists(PfadFotos & pfoto) Then
                ' LadeBild reads a copy, so the photo file is not kept locked while it is shown.
                If pfoto <> "" Then Image1.Image = LadeBild((PfadFotos & pfoto).Replace("\"c, IO.Path.DirectorySeparatorChar))
                FotoResize()
            End If
        Else
            Image1.Image = Nothing
            Image1.Width = PanelFoto.Width
            Image1.Height = PanelFoto.Height

        End If


    End Sub


End Class
