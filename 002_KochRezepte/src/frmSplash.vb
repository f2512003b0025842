''' <summary>
''' Das Startfenster: zeigt die Datenbanken (*.dat) in sPfad; die gewählte kommt mit ihrem
''' Dateinamen in datBank, ein eingegebener Name und [ANLEGEN] legen eine neue an. datBank bleibt
''' nie leer.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstDatenbanken.Items.Clear()
        ' Only the file name goes into the list, so datBank holds a name relative to sPfad, and
        ' sPfad must end with a separator for sPfad & name below.
        For Each datei As String In IO.Directory.GetFiles(sPfad, "*.dat")
            lstDatenbanken.Items.Add(IO.Path.GetFileName(datei))
        Next
        ' With no .dat files, SelectedIndex stays -1 and Öffnen does nothing.
        If lstDatenbanken.Items.Count > 0 Then lstDatenbanken.SelectedIndex = 0
        txtName.Text = ""
    End Sub

    Private Sub btnOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOeffnen.Click, lstDatenbanken.DoubleClick
        If lstDatenbanken.SelectedIndex < 0 Then Exit Sub
        datBank = CStr(lstDatenbanken.SelectedItem)
        Close()
    End Sub

    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        Dim name As String = txtName.Text.Trim()
        If name = "" Then
            MessageBox.Show("Geben Sie einen Namen für die neue Datenbank ein.", "Datenbank anlegen", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The check ignores case, so "Suppen.DAT" stays as it is and "Suppen" becomes
        ' "Suppen.dat".
        If Not name.EndsWith(".dat", StringComparison.OrdinalIgnoreCase) Then name &= ".dat"
        ' An existing file of that name is kept unchanged; only a missing one is written.
        If Not IO.File.Exists(sPfad & name) Then IO.File.WriteAllText(sPfad & name, "", System.Text.Encoding.Unicode)
        datBank = name
        Close()
    End Sub

    Private Sub frmSplash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This covers closing without a choice; "Rezepte.dat" is not created here.
        If datBank = "" Then datBank = If(lstDatenbanken.Items.Count > 0, CStr(lstDatenbanken.Items(0)), "Rezepte.dat")
    End Sub

End Class
