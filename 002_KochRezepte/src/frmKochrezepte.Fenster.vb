' On activation, runs the first-load resize once and rescales the photo. On closing, saves the
' list, copies the window's size, position and state into shared fields, then saves the options.
' In text boxes other than the shopping list, Enter is swallowed.
Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    Private Sub frmKochrezepte_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        NoRowColChange = False
        ' NoAktivate is set True below, so later activations skip the rest.
        If NoAktivate Then Exit Sub

        If fLoad Then
            fLoad = False
            frmKochrezepte_Resize(Nothing, Nothing)
        End If
        noResize = False
        Call FotoResize()
        NoAktivate = True

    End Sub
    Private Sub frmKochrezepte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' End stops the program here, skipping every save below.
        If NoSave Then End
        Call Savelist1()
        frmW = Me.Width
        frmH = Me.Height
        frmT = Me.Top
        frmL = Me.Left
        frmState = Me.WindowState
        SaveOptionen()
    End Sub
    Private Sub frmKochrezepte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If ActiveControl Is txtEinkaufszettel Then Exit Sub

        If TypeOf ActiveControl Is TextBox Then
            If e.KeyChar = ControlChars.Cr Then e.Handled = True
        End If
    End Sub


End Class
