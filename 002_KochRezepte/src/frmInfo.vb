''' <summary>
''' Dialog that centres itself over the main recipe form when loaded, shows the application's
''' assembly version, and passes clicks on its link labels to Process.Start to open web pages or a
''' prefilled mail; two separate controls simply close it. The position is read from the default
''' instance of frmKochrezepte.
''' </summary>
Public Class frmInfo


    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centre over the main form: with its Top 100, Height 600 and this form 200 high, Top =
        ' 100 + 400 \ 2 = 300.
        Me.Top = My.Forms.frmKochrezepte.Top + (My.Forms.frmKochrezepte.Height - Me.Height) \ 2
        Me.Left = My.Forms.frmKochrezepte.Left + (My.Forms.frmKochrezepte.Width - Me.Width) \ 2
        lblVersion.Text = My.Application.Info.Version.ToString


    End Sub

    Private Sub lblAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAbbrechen.Click
        Me.Close()
    End Sub

  
    Private Sub lblInternet_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblInternet.MouseClick

        System.Diagnostics.Process.Start("http://www.rezeptshop.example")

    End Sub

    Private Sub lblMail_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMail.MouseClick
        Dim MailAdresse As String
        Dim MailBetreff As String
        Dim ausgabe As String
        MailAdresse = lblMail.Text
        MailBetreff = "Rezeptverwaltung"
        ' The mailto query takes the address from the label's text, giving
        ' "address?subject=Rezeptverwaltung&body=Hallo,".
        ausgabe = MailAdresse & "?subject=" & MailBetreff & "&body=Hallo,"
        System.Diagnostics.Process.Start("mailto: " + ausgabe)
    End Sub

    Private Sub Label4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseClick

        System.Diagnostics.Process.Start("http://www.rezeptshop.example/rezeptverwaltung.html")

    End Sub

    Private Sub Label5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseClick

        System.Diagnostics.Process.Start("http://www.rezeptshop.example/bestellen.html")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Same action as lblAbbrechen.
        Me.Close()
    
    End Sub
End Class
