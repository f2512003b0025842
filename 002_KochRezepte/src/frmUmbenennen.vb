''' <summary>Ein kleiner Eingabedialog; für den Filter der Tabelle fragt er den Wert ab.</summary>
Public Class frmUmbenennen

    Private Sub frmUmbenennen_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        If Filter Then
            Text = "Filtern nach " & FilterName
            lblText.Text = "Wert in der Spalte [" & FilterName & "]:"
        End If
        txtBenutzer.Text = ""
        txtBenutzer.Focus()
    End Sub

End Class
