Partial Public Class frmTabelle
    Inherits System.Windows.Forms.Form

    ''' <summary>Die sichtbaren Spalten der Tabelle so breit wie ihr Text.</summary>
    Private Sub AutoSizeTabelle()
        With grdTabelle
            For i As Integer = 1 To .Cols.Count - 1
                If .Cols(i).Visible AndAlso i <> Foto Then .AutoSizeCol(i)
            Next
        End With
    End Sub

End Class
