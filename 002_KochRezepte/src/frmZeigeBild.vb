''' <summary>Zeigt das Foto pfoto (voller Pfad) groß; ein Klick schließt das Fenster.</summary>
Public Class frmZeigeBild

    Private Sub frmZeigeBild_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = pfoto
        PictureBox1.Image = LadeBild(pfoto)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Close()
    End Sub

End Class
