<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportKunden
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFormat = New System.Windows.Forms.Label()
        Me.txtDatei = New System.Windows.Forms.TextBox()
        Me.btnDatei = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblFormat
        '
        Me.lblFormat.Location = New System.Drawing.Point(12, 9)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(420, 40)
        Me.lblFormat.Text = "CSV-Datei mit einem Artikel je Zeile:" & vbCrLf & "Menge;Einheit;Artikel;Markt;Preis"
        '
        'txtDatei
        '
        Me.txtDatei.Location = New System.Drawing.Point(12, 55)
        Me.txtDatei.Name = "txtDatei"
        Me.txtDatei.Size = New System.Drawing.Size(330, 20)
        Me.txtDatei.TabIndex = 0
        '
        'btnDatei
        '
        Me.btnDatei.Location = New System.Drawing.Point(348, 53)
        Me.btnDatei.Name = "btnDatei"
        Me.btnDatei.Size = New System.Drawing.Size(84, 24)
        Me.btnDatei.TabIndex = 1
        Me.btnDatei.Text = "&Durchsuchen"
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(246, 90)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(90, 25)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "&Importieren"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(342, 90)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Schließen"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        '
        'frmImportKunden
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(444, 127)
        Me.Controls.Add(Me.lblFormat)
        Me.Controls.Add(Me.txtDatei)
        Me.Controls.Add(Me.btnDatei)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportKunden"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import aus CSV-Datei"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents txtDatei As System.Windows.Forms.TextBox
    Friend WithEvents btnDatei As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
