''' <summary>
''' Fragt den Namen eines Favoriten-Satzes ab und legt ihn in fav ab ("" bei Abbruch).
''' </summary>
Public Class frmSaveFavorit

    Private Sub frmSaveFavorit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        fav = ""
        txtName.Text = ""
        txtName.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        fav = txtName.Text.Trim()
        Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        fav = ""
        Close()
    End Sub

End Class
