''' <summary>Die Hilfe zum Hinzufügen eines Fotos.</summary>
Public Class frmHilfeFotos
    Inherits frmHilfe

    ''' <summary>
    ''' The caption is set inside the override because the base form's Load calls this method, so
    ''' caption and text change in the same step before the window is shown.
    ''' </summary>
    Protected Overrides Function HilfeText() As String
        Text = "Hilfe Fotos"
        Return _
            "Foto hinzufügen" & vbCrLf & _
            "Ziehen Sie ein Foto aus dem Dateimanager mit der Maus auf das Fotofeld des Rezeptes und lassen Sie es dort los, oder wählen Sie es über Menü [Foto] / Toolbar aus. Das Foto wird in den Ordner Fotos der Daten kopiert und beim Rezept gespeichert." & vbCrLf & vbCrLf & _
            "Ein Klick auf das Foto zeigt es groß; [Foto löschen] nimmt es vom Rezept."
    End Function

End Class
