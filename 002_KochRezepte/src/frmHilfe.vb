''' <summary>Das Hilfefenster des Hauptfensters; frmHilfeTabelle und frmHilfeFotos zeigen darin ihren Text.</summary>
Public Class frmHilfe

    ''' <summary>
    ''' Overridable because the base Load calls it, so each derived help window replaces the whole
    ''' text. Each section is a heading line and a paragraph, with two CRLFs leaving a blank line
    ''' between sections.
    ''' </summary>
    Protected Overridable Function HilfeText() As String
        Return _
            "Rezepte" & vbCrLf & _
            "Die Liste rechts zeigt alle Rezepte; ein Klick zeigt das Rezept mit seinen Feldern, Zutaten, Zubereitung und Foto. Die Buchstaben-Reiter und [Filter Kategorie] filtern die Liste, [Alle] zeigt wieder alle Rezepte; das Suchfeld findet ein Rezept an seiner Bezeichnung." & vbCrLf & vbCrLf & _
            "Neu, Duplizieren, Löschen" & vbCrLf & _
            "Menü [Rezept] oder die Toolbar legt ein neues Rezept an (Bezeichnung, Kategorie, Land/Region), dupliziert oder löscht das angezeigte." & vbCrLf & vbCrLf & _
            "Felder und Texte" & vbCrLf & _
            "Alle Felder werden direkt bearbeitet; die Beschriftungen der freien Felder ebenso. Zutaten und Zubereitung sind formatierte Texte mit eigener Toolbar; die Ampeln zeigen Fett und Zucker je 100 g." & vbCrLf & vbCrLf & _
            "Einkaufszettel, Drucken, Export" & vbCrLf & _
            "Die Zutaten kommen mit einem Klick in den Einkaufszettel. Gedruckt werden das Rezept, die Seite, die Liste und der Einkaufszettel; exportiert wird nach Excel, HTML und RTF." & vbCrLf & vbCrLf & _
            "Datenbanken und Sicherung" & vbCrLf & _
            "Das Startfenster öffnet eine Datenbank oder legt mit [ANLEGEN] eine neue an. Menü [Datei] sichert alle Daten in einen Ordner mit dem Namen des Wochentages und stellt sie wieder her."
    End Function

    Private Sub frmHilfe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The call dispatches to a derived form's override, so its text, and the caption it sets
        ' inside the override, appear before the window is shown.
        txtHilfe.Text = HilfeText()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class
