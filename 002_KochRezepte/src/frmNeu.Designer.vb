<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeu
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cboBezeichnung As System.Windows.Forms.ComboBox
    Public WithEvents cboKategorie As System.Windows.Forms.ComboBox
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdAbbruch As System.Windows.Forms.Button
    Public WithEvents cboLandRegion As System.Windows.Forms.ComboBox
    Public WithEvents lblBezeichnung As System.Windows.Forms.Label
    Public WithEvents lblKategorie As System.Windows.Forms.Label
    Public WithEvents lblMeldung As System.Windows.Forms.Label
    Public WithEvents lblStrasse As System.Windows.Forms.Label
    Public WithEvents lblMeldung1 As System.Windows.Forms.Label

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNeu))
        Me.cboBezeichnung = New System.Windows.Forms.ComboBox
        Me.cboKategorie = New System.Windows.Forms.ComboBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdAbbruch = New System.Windows.Forms.Button
        Me.cboLandRegion = New System.Windows.Forms.ComboBox
        Me.lblBezeichnung = New System.Windows.Forms.Label
        Me.lblKategorie = New System.Windows.Forms.Label
        Me.lblMeldung = New System.Windows.Forms.Label
        Me.lblStrasse = New System.Windows.Forms.Label
        Me.lblMeldung1 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.delKategorie = New System.Windows.Forms.Button
        Me.DelStrasse = New System.Windows.Forms.Button
        Me.delBezeichnung = New System.Windows.Forms.Button
        Me.txtAdr = New System.Windows.Forms.TextBox
        Me.btnRezept = New System.Windows.Forms.Button
        Me.btnBezeichnung = New System.Windows.Forms.Button
        Me.btnKategorie = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cboBezeichnung
        '
        Me.cboBezeichnung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboBezeichnung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboBezeichnung.BackColor = System.Drawing.SystemColors.Window
        Me.cboBezeichnung.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBezeichnung.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBezeichnung.Location = New System.Drawing.Point(238, 307)
        Me.cboBezeichnung.Name = "cboBezeichnung"
        Me.cboBezeichnung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBezeichnung.Size = New System.Drawing.Size(298, 21)
        Me.cboBezeichnung.Sorted = True
        Me.cboBezeichnung.TabIndex = 5
        '
        'cboKategorie
        '
        Me.cboKategorie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboKategorie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboKategorie.BackColor = System.Drawing.SystemColors.Window
        Me.cboKategorie.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKategorie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKategorie.Location = New System.Drawing.Point(238, 271)
        Me.cboKategorie.Name = "cboKategorie"
        Me.cboKategorie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKategorie.Size = New System.Drawing.Size(298, 21)
        Me.cboKategorie.Sorted = True
        Me.cboKategorie.TabIndex = 3
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Enabled = False
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(546, 514)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(222, 31)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "&Rezept übernehmen"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAbbruch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAbbruch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbbruch.Location = New System.Drawing.Point(23, 514)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAbbruch.Size = New System.Drawing.Size(104, 31)
        Me.cmdAbbruch.TabIndex = 13
        Me.cmdAbbruch.Text = "&Abbrechen"
        Me.cmdAbbruch.UseVisualStyleBackColor = False
        '
        'cboLandRegion
        '
        Me.cboLandRegion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLandRegion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLandRegion.BackColor = System.Drawing.SystemColors.Window
        Me.cboLandRegion.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLandRegion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLandRegion.Items.AddRange(New Object() {"bayrisch", "elsässisch", "französisch", "italienisch", "reihnisch", "thailändisch"})
        Me.cboLandRegion.Location = New System.Drawing.Point(238, 343)
        Me.cboLandRegion.Name = "cboLandRegion"
        Me.cboLandRegion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLandRegion.Size = New System.Drawing.Size(298, 21)
        Me.cboLandRegion.Sorted = True
        Me.cboLandRegion.TabIndex = 7
        '
        'lblBezeichnung
        '
        Me.lblBezeichnung.BackColor = System.Drawing.SystemColors.Control
        Me.lblBezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBezeichnung.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBezeichnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBezeichnung.Location = New System.Drawing.Point(107, 307)
        Me.lblBezeichnung.Name = "lblBezeichnung"
        Me.lblBezeichnung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBezeichnung.Size = New System.Drawing.Size(125, 19)
        Me.lblBezeichnung.TabIndex = 4
        Me.lblBezeichnung.Text = " Rezept &Bezeichnung"
        '
        'lblKategorie
        '
        Me.lblKategorie.BackColor = System.Drawing.SystemColors.Control
        Me.lblKategorie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKategorie.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKategorie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblKategorie.Location = New System.Drawing.Point(107, 272)
        Me.lblKategorie.Name = "lblKategorie"
        Me.lblKategorie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKategorie.Size = New System.Drawing.Size(125, 19)
        Me.lblKategorie.TabIndex = 2
        Me.lblKategorie.Text = " Rezept &Kategorie"
        '
        'lblMeldung
        '
        Me.lblMeldung.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeldung.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeldung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblMeldung.Location = New System.Drawing.Point(16, 32)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeldung.Size = New System.Drawing.Size(408, 28)
        Me.lblMeldung.TabIndex = 14
        Me.lblMeldung.Text = "Geben Sie eine Kategorie und eine Bezeichnung ein."
        '
        'lblStrasse
        '
        Me.lblStrasse.BackColor = System.Drawing.SystemColors.Control
        Me.lblStrasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStrasse.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStrasse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblStrasse.Location = New System.Drawing.Point(107, 343)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStrasse.Size = New System.Drawing.Size(125, 19)
        Me.lblStrasse.TabIndex = 6
        Me.lblStrasse.Text = " &Land / Region"
        '
        'lblMeldung1
        '
        Me.lblMeldung1.BackColor = System.Drawing.SystemColors.Control
        Me.lblMeldung1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeldung1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblMeldung1.Location = New System.Drawing.Point(16, 72)
        Me.lblMeldung1.Name = "lblMeldung1"
        Me.lblMeldung1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeldung1.Size = New System.Drawing.Size(412, 24)
        Me.lblMeldung1.TabIndex = 15
        Me.lblMeldung1.Text = "Geben Sie eine Kategorie und eine Bezeichnung ein."
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(19, 108)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(206, 17)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "Einstellung:   1. Buchstabe immer groß"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'delKategorie
        '
        Me.delKategorie.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.delKategorie.BackgroundImage = CType(resources.GetObject("delKategorie.BackgroundImage"), System.Drawing.Image)
        Me.delKategorie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.delKategorie.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.delKategorie.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.delKategorie.Location = New System.Drawing.Point(542, 274)
        Me.delKategorie.Name = "delKategorie"
        Me.delKategorie.Size = New System.Drawing.Size(22, 22)
        Me.delKategorie.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.delKategorie, "Ausgewähten Eintrag aus Listenfeld löschen")
        Me.delKategorie.UseVisualStyleBackColor = False
        '
        'DelStrasse
        '
        Me.DelStrasse.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.DelStrasse.BackgroundImage = CType(resources.GetObject("DelStrasse.BackgroundImage"), System.Drawing.Image)
        Me.DelStrasse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DelStrasse.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DelStrasse.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.DelStrasse.Location = New System.Drawing.Point(542, 345)
        Me.DelStrasse.Name = "DelStrasse"
        Me.DelStrasse.Size = New System.Drawing.Size(22, 22)
        Me.DelStrasse.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.DelStrasse, "Ausgewähten Eintrag aus Listenfeld löschen")
        Me.DelStrasse.UseVisualStyleBackColor = False
        '
        'delBezeichnung
        '
        Me.delBezeichnung.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.delBezeichnung.BackgroundImage = CType(resources.GetObject("delBezeichnung.BackgroundImage"), System.Drawing.Image)
        Me.delBezeichnung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.delBezeichnung.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.delBezeichnung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.delBezeichnung.Location = New System.Drawing.Point(542, 309)
        Me.delBezeichnung.Name = "delBezeichnung"
        Me.delBezeichnung.Size = New System.Drawing.Size(22, 22)
        Me.delBezeichnung.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.delBezeichnung, "Ausgewähten Eintrag aus Listenfeld löschen")
        Me.delBezeichnung.UseVisualStyleBackColor = False
        '
        'txtAdr
        '
        Me.txtAdr.Location = New System.Drawing.Point(542, 38)
        Me.txtAdr.Multiline = True
        Me.txtAdr.Name = "txtAdr"
        Me.txtAdr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdr.Size = New System.Drawing.Size(226, 151)
        Me.txtAdr.TabIndex = 27
        Me.txtAdr.Visible = False
        '
        'btnRezept
        '
        Me.btnRezept.Location = New System.Drawing.Point(542, 12)
        Me.btnRezept.Name = "btnRezept"
        Me.btnRezept.Size = New System.Drawing.Size(226, 20)
        Me.btnRezept.TabIndex = 28
        Me.btnRezept.Text = "Hole Rezept aus Zwischenspeicher"
        Me.btnRezept.UseVisualStyleBackColor = True
        '
        'btnBezeichnung
        '
        Me.btnBezeichnung.Location = New System.Drawing.Point(430, 40)
        Me.btnBezeichnung.Name = "btnBezeichnung"
        Me.btnBezeichnung.Size = New System.Drawing.Size(100, 20)
        Me.btnBezeichnung.TabIndex = 29
        Me.btnBezeichnung.Text = "<<   Bezeichnung"
        Me.btnBezeichnung.UseVisualStyleBackColor = True
        Me.btnBezeichnung.Visible = False
        '
        'btnKategorie
        '
        Me.btnKategorie.Location = New System.Drawing.Point(430, 66)
        Me.btnKategorie.Name = "btnKategorie"
        Me.btnKategorie.Size = New System.Drawing.Size(100, 20)
        Me.btnKategorie.TabIndex = 30
        Me.btnKategorie.Text = "<<   Kategorie"
        Me.btnKategorie.UseVisualStyleBackColor = True
        Me.btnKategorie.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(430, 93)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 20)
        Me.Button4.TabIndex = 31
        Me.Button4.Text = "<<   Land/Region"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'frmNeu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 574)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnKategorie)
        Me.Controls.Add(Me.btnBezeichnung)
        Me.Controls.Add(Me.btnRezept)
        Me.Controls.Add(Me.txtAdr)
        Me.Controls.Add(Me.delBezeichnung)
        Me.Controls.Add(Me.DelStrasse)
        Me.Controls.Add(Me.delKategorie)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.cboBezeichnung)
        Me.Controls.Add(Me.cboKategorie)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.Controls.Add(Me.cboLandRegion)
        Me.Controls.Add(Me.lblBezeichnung)
        Me.Controls.Add(Me.lblKategorie)
        Me.Controls.Add(Me.lblMeldung)
        Me.Controls.Add(Me.lblStrasse)
        Me.Controls.Add(Me.lblMeldung1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNeu"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neues Rezept zur Datenbank hinzufügen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents delKategorie As System.Windows.Forms.Button
    Friend WithEvents DelStrasse As System.Windows.Forms.Button
    Friend WithEvents delBezeichnung As System.Windows.Forms.Button
    Friend WithEvents txtAdr As System.Windows.Forms.TextBox
    Friend WithEvents btnRezept As System.Windows.Forms.Button
    Friend WithEvents btnBezeichnung As System.Windows.Forms.Button
    Friend WithEvents btnKategorie As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
