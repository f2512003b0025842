' Fills a two-tab form: one tab turns the current recipe from frmKochrezepte into a mailto link,
' the other edits ten link/caption pairs kept in Links.dat under PfadDaten. Load picks the tab
' from Me.Tag, and switching to tab 1 runs LoadLinks through the tab change handler. For mail, the
' text box is copied line by line into the list box, and Button8 URL-encodes the list items into
' the body. Links are written by SaveLinks, from the save button or on close after a key press,
' and both file methods go through the lbl array, with slots 1–10 for link addresses and 11–20 for
' captions.
Imports System.IO
Imports System.Runtime.InteropServices


Public Class frmExtras

    ''' <summary>
    ''' Edit-control message: with wParam 1 the control's Text includes soft line breaks as CR CR LF
    ''' at each word-wrap point; with wParam 0 they are taken out again.
    ''' </summary>
    Const EM_FMTLINES As Long = 200

    ''' <summary>
    ''' The return value is never used; only the message's side effect on the text box matters.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Long

    ''' <summary>
    ''' Set by the form's KeyPress; btnClose reads it, together with the save button's visibility,
    ''' to decide whether to save links before closing.
    ''' </summary>
    Private edLinks As Boolean = False
    ''' <summary>
    ''' Holds the subject first, then the whole mail text built from it.
    ''' </summary>
    Private rez As String = ""
    ''' <summary>
    ''' Set by typing in the mail text box; tells Button8 that the list box no longer matches the
    ''' text and must be rebuilt before sending.
    ''' </summary>
    Private EdTextBox As Boolean = False

    ''' <summary>
    ''' The list is always cleared first. With OnlyHardCR each TextBox.Lines entry becomes one item;
    ''' otherwise soft wraps also split, e.g. "ab" wrapped before "cd", then CRLF and "e", reads as
    ''' "ab\r\r\ncd\r\ne", loses every CR and splits into "ab", "cd", "e".
    ''' </summary>
    Sub TextBox2ListBox(ByVal TextBox As TextBox, ByVal ListBox As ListBox, ByVal OnlyHardCR As Boolean)

        ListBox.Items.Clear()

        If OnlyHardCR = True Then
            ' --- take original content of TextBox without "soft" returns
            ListBox.Items.AddRange(TextBox.Lines)
        Else
            ' --- take content of TextBox with "soft" returns, eliminating "hard" returns (< vbCrLf, vbLf, vbCr >)
            SendMessage(TextBox.Handle, EM_FMTLINES, 1, 0)
            Dim temp As String = TextBox.Text
            ' Must follow the read, so the box's Text no longer carries the inserted soft breaks.
            SendMessage(TextBox.Handle, EM_FMTLINES, 0, 0)
            ' Dropping every CR leaves one LF per break, both soft CR CR LF and hard CRLF, so the
            ' split below gives one item per line.
            temp = temp.Replace(vbCr, "")
            ListBox.Items.AddRange(temp.Split(vbLf))
        End If

    End Sub

   
    Private Sub frmExtras_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        edLinks = True
    End Sub

    Private Sub frmExtras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Me.Tag
            Case "Email"
                TabControl1.SelectTab(0)
                btnSaveLinks.Visible = False
                ' The subject line also starts the mail text built below.
                rez = "Rezept " & frmKochrezepte.txtBezeichnung.Text
                txtBetreff.Text = rez
                Dim zutaten As String = ""
                zutaten = frmKochrezepte.txTextZutaten.Text


                Dim zubereitung As String = ""
                zubereitung = frmKochrezepte.txTextZubereitung.Text

                ' Layout: subject, blank line, "Zutaten:" with the ingredients, blank line,
                ' "Zubereitung:" with the preparation text.
                rez = rez & vbCrLf & vbCrLf & "Zutaten: " & vbCrLf & zutaten & vbCrLf & vbCrLf & "Zubereitung:" & vbCrLf & zubereitung
                TextBox.Text = rez

                ListBox.Items.Clear()
                ' Only hard breaks, so each list item is one line of the mail text; setting
                ' TextBox.Text in code raises no key event, so EdTextBox stays False.
                TextBox2ListBox(TextBox, ListBox, True)
                txtBetreff.Focus()

            Case "Links"
                ' Changing to tab 1 raises SelectedIndexChanged, which loads Links.dat into the
                ' fields.
                TabControl1.SelectTab(1)
                btnSaveLinks.Visible = True

            ' Any other or missing Tag opens the mail tab without filling in a recipe.
            Case Else
                TabControl1.SelectTab(0)
                btnSaveLinks.Visible = False
            


        End Select
    End Sub

    ''' <summary>
    ''' Builds the mailto link from the recipient box, subject and list items, then opens it.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' Resyncing only after typing keeps the list as loaded otherwise; the flag is cleared so
        ' the next send skips the rebuild until the text is edited again.
        If EdTextBox = True Then

            EdTextBox = False
            ListBox.Items.Clear()
            TextBox2ListBox(TextBox, ListBox, True)

        End If

        ' Schreibt die mailto
        '------------------------------------------------

        Dim body As String = ""
        ' Each line is URL-encoded and ends with %0a, the encoded line feed; lines "A" and "B"
        ' give "A%0aB%0a", including one after the last line.
        For i As Integer = 0 To ListBox.Items.Count - 1
            body = body & Uri.EscapeDataString(ListBox.Items(i)) & "%0a"
        Next

        ' The recipient goes in as typed, without escaping, while subject and body lines are
        ' escaped.
        Dim to_ As String = TextBox1.Text
        Dim subject As String = Uri.EscapeDataString(txtBetreff.Text)

        Dim result As String = to_ & "?subject=" & subject & "&body=" & body


        ' Shows the exact link handed to the mail client, before the mail client is asked.
        TextBox3.Text = "mailto: " & result
        Process.Start("mailto: " & result)


    End Sub

    ' Programmaufruf 
    Private Sub btnOpenLink_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_1.Click

        Try


            ' Process.Start hands the text to the shell, so a web address or a file path opens in
            ' its default program; any failure only shows the message.
            Process.Start(txtLink_1.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles btnClose.Click

        ' The save button is visible only in links mode, so mail mode never writes Links.dat; the
        ' handler ignores its Nothing arguments.
        If edLinks = True AndAlso btnSaveLinks.Visible Then
            btnSaveLinks_Click(Nothing, Nothing)
        End If
        Me.Close()

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any change to the recipient enables sending again after delKategorie disabled it.
        Button8.Enabled = True
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedIndex
            Case 0
                txtBetreff.Focus()

            Case 1

                ' Reloads from the file every time tab 1 is selected, so unsaved field edits are
                ' replaced by the stored values when the file exists.
                LoadLinks()
                btnSaveLinks.Visible = True

        End Select

    End Sub

    Private Sub btnSaveLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLinks.Click
        SaveLinks()

    End Sub

    ''' <summary>
    ''' Writes the ten addresses and ten captions to PfadDaten\Links\Links.dat, creating the folder
    ''' if needed; the file has exactly 20 quoted values, which LoadLinks reads back in the same
    ''' order.
    ''' </summary>
    Private Sub SaveLinks()

        Dim Satz As Short
        Dim FNr As Integer
        Dim verzeichniss As String

        Satz = 0
        ' Gives slots 0 to 21; only 1 to 20 are used.
        ReDim lbl(21)

        verzeichniss = PfadDaten
        ' Adds the separator only when PfadDaten lacks a trailing backslash, so the path never
        ' gets a double one.
        If verzeichniss.EndsWith("\") = False Then
            verzeichniss = verzeichniss & "\"
        End If

        verzeichniss = verzeichniss & "Links"

        If My.Computer.FileSystem.DirectoryExists(verzeichniss) = False Then
            My.Computer.FileSystem.CreateDirectory(verzeichniss)
        End If

        verzeichniss = verzeichniss & "\Links.dat"

        If My.Computer.FileSystem.FileExists(verzeichniss) = True Then
            Kill(verzeichniss)
        End If

        lbl(1) = txtLink_1.Text
        lbl(2) = txtLink_2.Text
        lbl(3) = txtLink_3.Text
        lbl(4) = txtLink_4.Text
        lbl(5) = txtLink_5.Text
        lbl(6) = txtLink_6.Text
        lbl(7) = txtLink_7.Text
        lbl(8) = txtLink_8.Text
        lbl(9) = txtLink_9.Text
        lbl(10) = txtLink_10.Text

        lbl(11) = lblText_1.Text
        lbl(12) = lblText_2.Text
        lbl(13) = lblText_3.Text
        lbl(14) = lblText_4.Text
        lbl(15) = lblText_5.Text
        lbl(16) = lblText_6.Text
        lbl(17) = lblText_7.Text
        lbl(18) = lblText_8.Text
        lbl(19) = lblText_9.Text
        lbl(20) = lblText_10.Text


        FNr = FreeFile()
        Try
            FileOpen(FNr, verzeichniss, OpenMode.Output)
            For Satz = 1 To 20
                ' WriteLine puts each value in quotes on its own line, so commas inside captions
                ' or addresses survive the Input read in LoadLinks.
                WriteLine(FNr, lbl(Satz))
            Next
            FileClose(FNr)
        Catch ex As Exception
            ' Closes the file number on failure too, so the next FreeFile call can reuse it.
            FileClose(FNr)
            MessageBox.Show("Fehler beim schreiben in Links.dat")
        End Try


    End Sub

    ''' <summary>
    ''' When Links.dat does not exist, the fields keep their current text and no error is shown.
    ''' </summary>
    Private Sub LoadLinks()

        Dim FNr As Integer = FreeFile()
        Dim Satz As Short
        Dim verzeichniss As String


        ReDim lbl(21)


        verzeichniss = PfadDaten
        If verzeichniss.EndsWith("\") = False Then
            verzeichniss = verzeichniss & "\"
        End If

        verzeichniss = verzeichniss & "Links"

        If My.Computer.FileSystem.DirectoryExists(verzeichniss) = False Then
            My.Computer.FileSystem.CreateDirectory(verzeichniss)
        End If

        verzeichniss = verzeichniss & "\Links.dat"

        If My.Computer.FileSystem.FileExists(verzeichniss) = True Then
            Try
                ' wennTextdatei vorhanden
                Satz = 0
                FNr = FreeFile()
                FileOpen(FNr, verzeichniss, OpenMode.Input)

                For Satz = 1 To 20
                    ' Reads the 20 values in the order SaveLinks wrote them; a shorter file throws
                    ' before any field is assigned, so the fields stay unchanged and only the
                    ' message appears.
                    Input(FNr, lbl(Satz))
                Next

                FileClose(FNr)

                txtLink_1.Text = lbl(1)
                txtLink_2.Text = lbl(2)
                txtLink_3.Text = lbl(3)
                txtLink_4.Text = lbl(4)
                txtLink_5.Text = lbl(5)
                txtLink_6.Text = lbl(6)
                txtLink_7.Text = lbl(7)
                txtLink_8.Text = lbl(8)
                txtLink_9.Text = lbl(9)
                txtLink_10.Text = lbl(10)


                lblText_1.Text = lbl(11)
                lblText_2.Text = lbl(12)
                lblText_3.Text = lbl(13)
                lblText_4.Text = lbl(14)
                lblText_5.Text = lbl(15)
                lblText_6.Text = lbl(16)
                lblText_7.Text = lbl(17)
                lblText_8.Text = lbl(18)
                lblText_9.Text = lbl(19)
                lblText_10.Text = lbl(20)

                

            Catch ex As Exception
                FileClose(FNr)
                MessageBox.Show("Fehler beim lesen in Links.dat")

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Same as the first link button, for the second address field.
    ''' </summary>
    Private Sub btnOpenLink_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_2.Click
        Try
            Process.Start(txtLink_2.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_3.Click
        Try
            Process.Start(txtLink_3.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_4.Click
        Try
            Process.Start(txtLink_4.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_5.Click
        Try
            Process.Start(txtLink_5.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_6.Click
        Try
            Process.Start(txtLink_6.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_7.Click
        Try
            Process.Start(txtLink_7.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_8.Click
        Try
            Process.Start(txtLink_8.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub btnOpenLink_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_9.Click
        Try
            Process.Start(txtLink_9.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern, for the tenth and last address field.
    ''' </summary>
    Private Sub btnOpenLink_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenLink_10.Click
        Try
            Process.Start(txtLink_10.Text) 'Adresse öffnen
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Dokuments!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox.KeyDown
        ' KeyDown fires for every key, arrows included, so even moving the caret marks the text as
        ' edited.
        EdTextBox = True

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox.KeyPress
        EdTextBox = True
    End Sub

    ''' <summary>
    ''' Empties the mail fields and the list; disabling Button8 comes after clearing TextBox1, since
    ''' that clearing raises TextChanged, which would enable it again.
    ''' </summary>
    Private Sub delKategorie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delKategorie.Click


        TextBox1.Text = ""
        txtBetreff.Text = ""
        TextBox3.Text = ""
        TextBox.Text = ""
        ListBox.Items.Clear()

        Button8.Enabled = False


    End Sub


End Class
