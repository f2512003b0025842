''' <summary>
''' Die Textverarbeitung. Mit PfadToTxt bearbeitet sie dieses Dokument und setzt EditDoc, wenn es
''' dorthin gespeichert wird; mit TabelleKalorien zeigt sie die Kalorientabelle; sonst ein leeres
''' Dokument.
''' </summary>
Public Class frmTextverarbeitung

    ''' <summary>
    ''' The path of the open document. It is empty until a file is loaded or saved, and while it is
    ''' empty Save falls through to Save As.
    ''' </summary>
    Private Datei As String = ""

    Private Sub frmTextverarbeitung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A path in PfadToTxt takes precedence over TabelleKalorien.
        If PfadToTxt <> "" Then
            Datei = PfadToTxt
            txText.Load(Datei, TXTextControl.StreamType.RichTextFormat)
        ElseIf TabelleKalorien Then
            ' Resets the flag so the next opening does not show the table again.
            TabelleKalorien = False
            Dim kalorien As New frmTabelleKalorien()
            kalorien.LadeVariablen()
            txText.Text = "Kalorientabelle (kcal je 100 Gramm)" & vbCrLf & vbCrLf
            ' Starts at index 1 and skips entries with an empty name. Each line holds the name and
            ' its value separated by a tab.
            For i As Integer = 1 To kalorien.cal.GetUpperBound(0)
                If kalorien.cal(i, 0) <> "" Then txText.AppendText(kalorien.cal(i, 0) & vbTab & kalorien.cal(i, 1) & vbCrLf)
            Next
            kalorien.Dispose()
        End If
        Text = "Textverarbeitung " & Datei
    End Sub

    Private Sub Speichern(ByVal pfad As String)
        txText.Save(pfad, TXTextControl.StreamType.RichTextFormat)
        Datei = pfad
        Text = "Textverarbeitung " & Datei
        ' EditDoc is set only when the document is saved back to the path PfadToTxt handed in.
        ' Saving under another name leaves it unchanged.
        If Datei = PfadToTxt Then EditDoc = True
    End Sub

    Private Sub mnuOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOeffnen.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        txText.Load(OpenFileDialog1.FileName, TXTextControl.StreamType.RichTextFormat)
        Datei = OpenFileDialog1.FileName
        Text = "Textverarbeitung " & Datei
    End Sub

    Private Sub mnuSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeichern.Click
        If Datei = "" Then
            mnuSpeichernUnter_Click(Nothing, Nothing)
        Else
            Speichern(Datei)
        End If
    End Sub

    Private Sub mnuSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpeichernUnter.Click
        ' Suggests only the current file name; with no document yet, the suggestion is empty.
        SaveFileDialog1.FileName = IO.Path.GetFileName(Datei)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then Speichern(SaveFileDialog1.FileName)
    End Sub

    Private Sub mnuDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrucken.Click
        Dim doc As New Drawing.Printing.PrintDocument() With {.DocumentName = "Textverarbeitung"}
        PrintDialog1.Document = doc
        If PrintDialog1.ShowDialog() = DialogResult.OK Then txText.Print(doc)
    End Sub

    Private Sub mnuSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchliessen.Click
        Close()
    End Sub

End Class
