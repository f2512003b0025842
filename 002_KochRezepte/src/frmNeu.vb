''' <summary>
''' Collects a recipe's category, name and country/region, offers earlier entries as combo-box
''' lists, and hands the chosen values back to frmKochrezepte. On load, each list is read from a
''' text file under PfadUser and duplicates are removed. The shared newItem flag links the handlers:
''' a key press sets it, and the next LostFocus appends the typed text to that combo's list and
''' clears it. Only cmdOk_Click writes the three lists back to their files, so additions made with
''' the delete buttons or by typing are kept only when the recipe is accepted. The clipboard panel
''' (txtAdr) lets the user paste text and move a selected part into one of the boxes.
''' </summary>
Friend Class frmNeu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch path, reassigned before each list file is read or written.
    ''' </summary>
    Private sFilename As String = ""
    '-------------------------------------------------
    '-------------------------------------------------
    'Zur Überprüfung, dass nur neue Daten in Listen eingetragen werden

    Private newItem As Boolean = False

    '-------------------------------------------------
    '-------------------------------------------------

    Private Sub frmNeu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with empty boxes so that the values come only from typing, picking from the lists
        ' or the clipboard buttons.
        Me.lblMeldung.Text = "Geben Sie eine Bezeichnung und eine Kategorie ein." & vbCrLf & "Klicken Sie anschließend auf den Button [Rezept übernehmen]"
        Me.cboKategorie.Text = ""
        Me.cboBezeichnung.Text = ""
        Me.cboLandRegion.Text = ""

        ' Each list file sits in the user folder PfadUser, and its name must match the one used
        ' again in cmdOk_Click.
        sFilename = PfadUser & "ListeKategorie.txt"
        ComboKategorie_Read(sFilename)
        sFilename = PfadUser & "ListeBezeichnung.txt"
        ComboBezeichnung_Read(sFilename)
        sFilename = PfadUser & "ListeLandRegion.txt"
        ComboLandRegion_Read(sFilename)

        Me.lblMeldung1.Text = "Bestätigen Sie bitte alle Eingaben jeweils mit der " & vbCrLf & "[TAB] oder [ENTER] Taste!"

        ' The paste box and the two assign buttons appear only when the clipboard holds text when
        ' the form opens, or later through btnRezept.
        If Clipboard.ContainsText() = True Then
            Me.txtAdr.Visible = True
            Me.btnBezeichnung.Visible = True
            Me.btnKategorie.Visible = True
        End If


    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Writes into the default instance of frmKochrezepte, which is how the main form receives
        ' the new recipe's fields.
        With frmKochrezepte
            .cboKategorie.Text = cboKategorie.Text
            .txtBezeichnung.Text = cboBezeichnung.Text
            .txtLandRegion.Text = cboLandRegion.Text
        End With
        ' Clicking the button normally takes focus from the combo box first, so its LostFocus
        ' handler has already added any typed entry before the lists are written here.
        sFilename = PfadUser & "ListeKategorie.txt"
        ComboKategorie_Save(sFilename)
        sFilename = PfadUser & "ListeBezeichnung.txt"
        ComboBezeichnung_Save(sFilename)
        sFilename = PfadUser & "ListeLandRegion.txt"
        ComboLandRegion_Save(sFilename)

        ' Global flag read elsewhere to tell an accepted recipe from a cancelled one.
        RezeptUebernommen = True
        Me.Close()

    End Sub

    Private Sub cmdAbbruch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAbbruch.Click
        ' Row 0 is the grid header. Two rows with an empty Bezeichnung in row 1 means the only data
        ' row is still blank, so no recipe exists yet.
        If frmKochrezepte.List1.Rows.Count = 2 And frmKochrezepte.List1.GetData(1, Bezeichnung) = "" Then
            ' Cancel removes the blank placeholder row and ends the whole program with End. OK
            ' leaves this form open so the user can still enter the first recipe.
            If MessageBox.Show("Es wurde noch keine Rezept angelegt." & vbCrLf & _
                    "Sie müssen mindestens ein Rezept anlegen!" & vbCrLf & _
                    "Füllen Sie alle Felder aus und drücken Sie anschließend auf" & vbCrLf & _
                    "die Schaltfläche [Rezept übernehmen]", _
                    "Rezepte anlegen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                frmKochrezepte.List1.RemoveItem(1)
                End
            Else
                ' Returns without closing the form, so the user is back at the entry fields.
                Exit Sub
            End If
        End If
        ' Closing here skips the list saves and leaves RezeptUebernommen unchanged.
        Me.Close()
    End Sub

    '==================================================================
    Private Sub ComboLandRegion_Read(ByVal sFilename As String)
        Dim intfile As Integer
        Dim datein As String = ""
        If sFilename = "" Then Exit Sub
        With cboLandRegion
            ' If the file is missing, the list keeps its current items, and they are still
            ' de-duplicated below.
            If My.Computer.FileSystem.FileExists(sFilename) = True Then
                Try
                    .Items.Clear()
                    intfile = FreeFile()
                    FileOpen(intfile, sFilename, OpenMode.Input)
                    Do Until EOF(intfile)
                        ' Input reads one comma- or line-delimited field and strips the quotes
                        ' that WriteLine in the save routine put around it, so saved entries come
                        ' back as they were.
                        Input(intfile, datein)
                        .Items.Add(datein)
                    Loop
                    FileClose(intfile)
                Catch ex As Exception
                    FileClose(intfile)
                    MessageBox.Show("Fehler beim Lesen der Liste Ort")
                End Try
            End If
        End With

        ' Removes duplicates and keeps the first occurrence in order. For example, a file holding
        ' Suppe, Kuchen, Suppe gives the list Suppe, Kuchen. For an empty list, ReDim gives a
        ' zero-length array and the loop does nothing.
        Dim strArray() As String
        With cboLandRegion.Items
            ReDim strArray(.Count - 1)
            .CopyTo(strArray, 0)

            .Clear()

            For intindex As Short = 0 To (strArray.Length - 1)
                If Not cboLandRegion.Items.Contains(strArray(intindex)) Then
                    cboLandRegion.Items.Add(strArray(intindex))
                End If
            Next intindex
        End With
    End Sub

    ''' <summary>
    ''' Rewrites the file with each item in list order. LostFocus can add an entry that is already
    ''' listed, so duplicates may be saved, and they are dropped by the next read.
    ''' </summary>
    Private Sub ComboLandRegion_Save(ByVal sFilename As String)
        Dim intfile As Integer

        Try
            intfile = FreeFile()
            ' Output mode creates the file or empties an existing one, so a failure part way
            ' through leaves only the lines written so far.
            FileOpen(intfile, sFilename, OpenMode.Output)
            With cboLandRegion
                For intindex As Integer = 0 To .Items.Count - 1
                    ' WriteLine quotes each string and ends the line, which is the format the read
                    ' routine's Input expects.
                    WriteLine(intfile, .Items(intindex))
                Next intindex
            End With
            FileClose(intfile)
        Catch ex As Exception
            FileClose(intfile)
            MessageBox.Show("Fehler, " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same read-and-deduplicate steps as ComboLandRegion_Read, applied to the recipe-name list.
    ''' </summary>
    Private Sub ComboBezeichnung_Read(ByVal sFilename As String)
        Dim intfile As Integer
        Dim datein As String = ""
        If sFilename = "" Then Exit Sub
        With cboBezeichnung
            If My.Computer.FileSystem.FileExists(sFilename) = True Then
                Try
                    .Items.Clear()
                    intfile = FreeFile()
                    FileOpen(intfile, sFilename, OpenMode.Input)
                    Do Until EOF(intfile)
                        Input(intfile, datein)
                        .Items.Add(datein)
                    Loop
                    FileClose(intfile)
                Catch ex As Exception
                    FileClose(intfile)
                    MessageBox.Show("Fehler beim Lesen der Liste Ort")
                End Try
            End If
        End With

        Dim strArray() As String
        With cboBezeichnung.Items
            ReDim strArray(.Count - 1)
            .CopyTo(strArray, 0)

            .Clear()

            For intindex As Short = 0 To (strArray.Length - 1)
                If Not cboBezeichnung.Items.Contains(strArray(intindex)) Then
                    cboBezeichnung.Items.Add(strArray(intindex))
                End If
            Next intindex
        End With
    End Sub

    ''' <summary>
    ''' Same save steps as ComboLandRegion_Save, for the recipe-name list.
    ''' </summary>
    Private Sub ComboBezeichnung_Save(ByVal sFilename As String)
        Dim intfile As Integer

        Try
            intfile = FreeFile()
            FileOpen(intfile, sFilename, OpenMode.Output)
            With cboBezeichnung
                For intindex As Integer = 0 To .Items.Count - 1
                    WriteLine(intfile, .Items(intindex))
                Next intindex
            End With
            FileClose(intfile)
        Catch ex As Exception
            FileClose(intfile)
            MessageBox.Show("Fehler, " & vbCrLf & ex.Message)
        End Try
    End Sub
    '=============================================================================
    Private Sub ComboKategorie_Read(ByVal sFilename As String)
        ' Same read-and-deduplicate steps, for the category list.
        Dim intfile As Integer
        Dim datein As String = ""
        If sFilename = "" Then Exit Sub
        With cboKategorie
            If My.Computer.FileSystem.FileExists(sFilename) = True Then
                Try
                    .Items.Clear()
                    intfile = FreeFile()
                    FileOpen(intfile, sFilename, OpenMode.Input)
                    Do Until EOF(intfile)
                        Input(intfile, datein)
                        .Items.Add(datein)
                    Loop
                    FileClose(intfile)
                Catch ex As Exception
                    FileClose(intfile)
                    MessageBox.Show("Fehler beim Lesen der Liste Ort")
                End Try
            End If
        End With

        Dim strArray() As String
        With cboKategorie.Items
            ReDim strArray(.Count - 1)
            .CopyTo(strArray, 0)

            .Clear()

            For intindex As Short = 0 To (strArray.Length - 1)
                If Not cboKategorie.Items.Contains(strArray(intindex)) Then
                    cboKategorie.Items.Add(strArray(intindex))
                End If
            Next intindex
        End With

    End Sub
    ''' <summary>
    ''' Same save steps, for the category list.
    ''' </summary>
    Private Sub ComboKategorie_Save(ByVal sFilename As String)
        Dim intfile As Integer

        Try
            intfile = FreeFile()
            FileOpen(intfile, sFilename, OpenMode.Output)
            With cboKategorie
                For intindex As Integer = 0 To .Items.Count - 1
                    WriteLine(intfile, .Items(intindex))
                Next intindex
            End With
            FileClose(intfile)
        Catch ex As Exception
            FileClose(intfile)
            MessageBox.Show("Fehler, " & vbCrLf & ex.Message)
        End Try

    End Sub


    Private Sub cboKategorie_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboKategorie.TextChanged
        ' Setting .Text below raises TextChanged again. This Static flag, which keeps its value
        ' between calls, makes that nested call return at once.
        Static bChanging As Boolean = False
        Dim sPosition As Integer

        If CheckBox1.Checked = False Then Exit Sub
        If newItem = False Then Exit Sub

        If bChanging Then Exit Sub
        With cboKategorie
            sPosition = .SelectionStart
            ' Capitalises only while the caret is at position 0 or 1, in effect on the first typed
            ' character. After typing "k", the caret is at 1 and the text becomes "K". Later
            ' keystrokes leave the casing as typed.
            If sPosition > 1 Then Exit Sub
            bChanging = True
            ' ProperCase capitalises the first letter of every word, so text already present after
            ' the caret is also changed.
            .Text = StrConv(.Text, VbStrConv.ProperCase)
            ' Putting the text back resets the caret, so the saved position is restored to let
            ' typing continue where it was.
            .SelectionStart = sPosition
            bChanging = False
        End With

    End Sub

    Private Sub cboKategorie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboKategorie.KeyDown
        ' Enter moves on in the order category, name, country/region, then the OK button.
        If e.KeyCode = Keys.Enter Then cboBezeichnung.Focus()
    End Sub

    Private Sub cboKategorie_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboKategorie.KeyPress
        ' Any key press marks the current text as user-typed. This drives the capitalising and the
        ' list addition on LostFocus.
        newItem = True
    End Sub
    Private Sub cboKategorie_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboKategorie.LostFocus
        If newItem = True Then
            newItem = False
            ' Adds the text without checking for an existing entry; duplicates are removed only on
            ' the next load.
            cboKategorie.Items.Add(cboKategorie.Text)
        End If
        cboKategorie.SelectionLength = 0
    End Sub
    '=============================================================================
    Private Sub cboBezeichnung_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cboBezeichnung.DropDown
        ' Opening the name list, pressing keys in it or filling it from the clipboard enables
        ' cmdOk.
        If cmdOk.Enabled = False Then cmdOk.Enabled = True
    End Sub
    Private Sub cboBezeichnung_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboBezeichnung.TextChanged
        Static bChanging As Boolean = False
        Dim sPosition As Integer

        If CheckBox1.Checked = False Then Exit Sub
        If newItem = False Then Exit Sub

        If bChanging Then Exit Sub
        With cboBezeichnung
            sPosition = .SelectionStart
            If sPosition > 1 Then Exit Sub
            bChanging = True
            .Text = StrConv(.Text, VbStrConv.ProperCase)
            .SelectionStart = sPosition
            bChanging = False
        End With
        If cmdOk.Enabled = False Then cmdOk.Enabled = True
    End Sub

    Private Sub cboBezeichnung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBezeichnung.KeyDown
        ' Enter moves to the country/region box. Any other key only enables cmdOk.
        If e.KeyCode = Keys.Enter Then cboLandRegion.Focus()
        If cmdOk.Enabled = False Then cmdOk.Enabled = True
    End Sub

    Private Sub cboBezeichnung_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBezeichnung.KeyPress
        If cmdOk.Enabled = False Then cmdOk.Enabled = True
        newItem = True
    End Sub
    Private Sub cboBezeichnung_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboBezeichnung.LostFocus
        If newItem = True Then
            newItem = False
            cboBezeichnung.Items.Add(cboBezeichnung.Text)
        End If

        cboBezeichnung.SelectionLength = 0

    End Sub
    '=============================================================================
    Private Sub cboLandRegion_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLandRegion.TextChanged
        Static bChanging As Boolean = False
        Dim sPosition As Integer

        If CheckBox1.Checked = False Then Exit Sub
        If newItem = False Then Exit Sub

        If bChanging Then Exit Sub
        With cboLandRegion
            sPosition = .SelectionStart
            If sPosition > 1 Then Exit Sub
            bChanging = True
            .Text = StrConv(.Text, VbStrConv.ProperCase)
            .SelectionStart = sPosition
            bChanging = False
        End With
    End Sub
    Private Sub cboLandRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLandRegion.KeyDown
        ' Enter on the last field moves focus to cmdOk, which also raises LostFocus and so records
        ' the typed region.
        If e.KeyCode = Keys.Enter Then cmdOk.Focus()
    End Sub

    Private Sub cboLandRegion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboLandRegion.KeyPress
        newItem = True
    End Sub
    Private Sub cboLandRegion_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboLandRegion.LostFocus
        If newItem = True Then
            newItem = False
            cboLandRegion.Items.Add(cboLandRegion.Text)
        End If
        cboLandRegion.SelectionLength = 0
    End Sub
    '=============================================================================
    '-----------------------------------------------------------------------------------
    Private Sub DelKategorie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles delKategorie.Click
        ' SelectedIndex is -1 when the text was typed rather than picked from the list, so only a
        ' listed entry can be deleted.
        If cboKategorie.SelectedIndex = -1 Then Exit Sub
        cboKategorie.Items.RemoveAt(cboKategorie.SelectedIndex)
        ' The deletion reaches the file only if the lists are saved through cmdOk.
        cboKategorie.Text = ""
    End Sub
    Private Sub DelBezeichnung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles delBezeichnung.Click
        If cboBezeichnung.SelectedIndex = -1 Then Exit Sub
        cboBezeichnung.Items.RemoveAt(cboBezeichnung.SelectedIndex)
        cboBezeichnung.Text = ""
    End Sub
    Private Sub DelStrasse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DelStrasse.Click
        If cboLandRegion.SelectedIndex = -1 Then Exit Sub
        cboLandRegion.Items.RemoveAt(cboLandRegion.SelectedIndex)
        cboLandRegion.Text = ""
    End Sub
    '------------------------------------------------------------------------------
    Private Sub btnRezept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRezept.Click
        ' Shows the paste box and the category and name buttons, then fills the box from the
        ' clipboard.
        Me.txtAdr.Visible = True
        Me.btnBezeichnung.Visible = True
        Me.btnKategorie.Visible = True

        Me.txtAdr.Text = Clipboard.GetText()
        ' Replace is case-sensitive and removes every occurrence. For example, "Kategorie 'Suppe'"
        ' becomes " Suppe", with the leading space kept.
        Me.txtAdr.Text = Me.txtAdr.Text.Replace("'", "")
        Me.txtAdr.Text = Me.txtAdr.Text.Replace("Bezeichnung", "")
        Me.txtAdr.Text = Me.txtAdr.Text.Replace("Kategorie", "")
    End Sub

    Private Sub btnBezeichnung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBezeichnung.Click
        ' btnBezeichnung puts the highlighted clipboard text into the category box.
        Me.cboKategorie.Text = Me.txtAdr.SelectedText
    End Sub

    Private Sub btnKategorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKategorie.Click
        ' btnKategorie puts the highlighted text into the name box and enables cmdOk.
        Me.cboBezeichnung.Text = Me.txtAdr.SelectedText
        If cmdOk.Enabled = False Then cmdOk.Enabled = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Button4 puts the highlighted text into the country/region box.
        Me.cboLandRegion.Text = Me.txtAdr.SelectedText
    End Sub

    Private Sub cmdOk_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdOk.MouseDown
        ' MouseDown is raised before Click. This check warns when the name box is empty and moves
        ' focus back to it.
        If Me.cboBezeichnung.Text = "" Then
            MsgBox("Sie müssen noch einen Kategorie eingeben !")
            cboBezeichnung.Focus()
        End If


    End Sub

    '############################################################################
End Class
