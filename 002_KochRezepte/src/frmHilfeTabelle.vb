''' <summary>Die Hilfe zur Liste und zur Tabellenansicht.</summary>
Public Class frmHilfeTabelle
    Inherits frmHilfe

    ''' <summary>
    ''' Same pattern as the photo help: the base Load calls this override, which sets the caption
    ''' and returns the text.
    ''' </summary>
    Protected Overrides Function HilfeText() As String
        Text = "Hilfe Liste und Tabelle"
        ' The table section has no blank line between its two paragraphs, so they appear as
        ' consecutive lines under one heading.
        Return _
            "Liste" & vbCrLf & _
            "Menü [Liste] zeigt alle Rezepte wieder, stellt Schriftgröße und Fettschrift der Liste ein; die Farbfelder färben jede zweite Zeile. Das Foto-Symbol zeigt die Fotos in der Liste, [+] und [-] vergrößern und verkleinern sie." & vbCrLf & vbCrLf & _
            "Tabellenansicht" & vbCrLf & _
            "Die Tabelle zeigt alle Rezepte mit ihren Spalten. Menü [Spalten] blendet Spalten ein und aus; eine Spalte, die auf einen Punkt schmal gezogen wird, ist ebenfalls ausgeblendet. Die Auswahl bleibt für das nächste Öffnen erhalten." & vbCrLf & _
            "[Filtern] filtert nach dem Wert einer Spalte, [Filter Kategorie] nach der Kategorie, [Sortieren nach] sortiert. Gedruckt werden alle, die gezeigten oder ein einzelnes Rezept mit Foto. Ein Doppelklick zeigt das Rezept im Hauptfenster."
    End Function

End Class
