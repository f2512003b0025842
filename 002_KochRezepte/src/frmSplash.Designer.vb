<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDatenbanken = New System.Windows.Forms.Label()
        Me.lstDatenbanken = New System.Windows.Forms.ListBox()
        Me.btnOeffnen = New System.Windows.Forms.Button()
        Me.lblNeu = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.btnAnlegen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDatenbanken
        '
        Me.lblDatenbanken.AutoSize = True
        Me.lblDatenbanken.Location = New System.Drawing.Point(12, 12)
        Me.lblDatenbanken.Name = "lblDatenbanken"
        Me.lblDatenbanken.Text = "Datenbank öffnen:"
        '
        'lstDatenbanken
        '
        Me.lstDatenbanken.Location = New System.Drawing.Point(12, 32)
        Me.lstDatenbanken.Name = "lstDatenbanken"
        Me.lstDatenbanken.Size = New System.Drawing.Size(260, 120)
        Me.lstDatenbanken.TabIndex = 0
        '
        'btnOeffnen
        '
        Me.btnOeffnen.Location = New System.Drawing.Point(172, 158)
        Me.btnOeffnen.Name = "btnOeffnen"
        Me.btnOeffnen.Size = New System.Drawing.Size(100, 25)
        Me.btnOeffnen.TabIndex = 1
        Me.btnOeffnen.Text = "Ö&FFNEN"
        '
        'lblNeu
        '
        Me.lblNeu.AutoSize = True
        Me.lblNeu.Location = New System.Drawing.Point(12, 198)
        Me.lblNeu.Name = "lblNeu"
        Me.lblNeu.Text = "Neue Datenbank, Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(12, 218)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(154, 20)
        Me.txtName.TabIndex = 2
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Location = New System.Drawing.Point(172, 216)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(100, 25)
        Me.btnAnlegen.TabIndex = 3
        Me.btnAnlegen.Text = "&ANLEGEN"
        '
        'frmSplash
        '
        Me.ClientSize = New System.Drawing.Size(284, 254)
        Me.Controls.Add(Me.lblDatenbanken)
        Me.Controls.Add(Me.lstDatenbanken)
        Me.Controls.Add(Me.btnOeffnen)
        Me.Controls.Add(Me.lblNeu)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnAnlegen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rezept-Verwaltung"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblDatenbanken As System.Windows.Forms.Label
    Friend WithEvents lstDatenbanken As System.Windows.Forms.ListBox
    Friend WithEvents btnOeffnen As System.Windows.Forms.Button
    Friend WithEvents lblNeu As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnAnlegen As System.Windows.Forms.Button
End Class
