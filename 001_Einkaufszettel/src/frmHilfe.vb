''' <summary>
''' Das Hilfefenster des Einkaufszettels.
''' </summary>
Public Class frmHilfe

    ''' <summary>
    ''' The help text is assigned in code on Load, so it is built each time a new instance of the
    ''' form is loaded.
    ''' </summary>
    Private Sub frmHilfe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each section is a heading line followed by its paragraph, and sections are separated by
        ' a blank line (two vbCrLf). The CSV example gives the same field order
        ' (Menge;Einheit;Artikel;Markt;Preis) that btnImport_Click in frmImportKunden reads, so
        ' changing one means changing the other.
        txtHilfe.Text = _
            "Artikel eingeben" & vbCrLf & _
            "[Artikel hinzufügen], [F3] oder die Toolbar legen eine neue Zeile an. Menge, Einheit, Artikel, Markt und Preis werden direkt in der Tabelle eingegeben; die Summe je Zeile und die Summen rechts werden berechnet." & vbCrLf & vbCrLf & _
            "Auswahl und Favoriten" & vbCrLf & _
            "Die Checkbox [Auswahl] markiert Artikel für den nächsten Einkauf, [Favoriten] die immer wieder gekauften. Ein Satz Favoriten wird über die Toolbar unter einem Namen gespeichert und über die Liste [Favoriten laden] wieder geladen." & vbCrLf & vbCrLf & _
            "Anzeigen, Filtern, Sortieren, Suchen" & vbCrLf & _
            "[Alle], [Auswahl] und [Favoriten] wechseln die Ansicht, die Liste Einkaufsort und die Toolbar filtern nach dem Markt. Die Sortierung ist alphabetisch, nach Einkaufsort oder manuell: Zeilen werden an der linken Spalte verschoben. [Suchen] findet Artikel, [Weitersuchen] den nächsten." & vbCrLf & vbCrLf & _
            "Artikel löschen" & vbCrLf & _
            "Zuerst den Artikel über den Selektor in der äußerst linken Spalte der Tabelle auswählen, dann Menü [Tabelle Artikel] / [Ausgewählten Artikel löschen]." & vbCrLf & vbCrLf & _
            "Drucken und Export" & vbCrLf & _
            "Gedruckt wird die Auswahl, alle Artikel oder die Favoriten, mit Vorschau. [Export] speichert den Einkaufszettel als Excel-Datei in einen Ordner Ihrer Wahl." & vbCrLf & vbCrLf & _
            "Import aus CSV-Datei" & vbCrLf & _
            "Eine Zeile je Artikel, die Felder durch Semikolon getrennt: Menge;Einheit;Artikel;Markt;Preis" & vbCrLf & _
            "Beispiel: 2;Stck;Brot;Bäcker;2,50" & vbCrLf & vbCrLf & _
            "Sichern und Wiederherstellen" & vbCrLf & _
            "Menü [Datei] sichert den Datenordner in einen Ordner mit dem Namen des Wochentages und stellt eine Sicherung wieder her; danach wird das Programm beendet."
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close only ends this help window; the text is set again by Load when a new instance of
        ' the form is loaded.
        Close()
    End Sub

End Class
