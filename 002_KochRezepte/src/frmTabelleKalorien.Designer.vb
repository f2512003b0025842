<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabelleKalorien
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabelleKalorien))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdAlle2 = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.grdTabelle = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.txtZutaten = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMeldung = New System.Windows.Forms.Label()
        Me.txtSumKcal = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtKcalJePortion = New System.Windows.Forms.TextBox()
        Me.lblKcalJePortion = New System.Windows.Forms.Label()
        Me.txtBerechnet100g = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBerechnet = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSuchen = New System.Windows.Forms.TextBox()
        Me.cmdAlle = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.24501!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.09992!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.229!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.016809!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.40926!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 223.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAlle2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdOK, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.grdTabelle, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtZutaten, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMeldung, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSumKcal, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 5, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.782334!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 93.21767!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1008, 664)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cmdAlle2
        '
        Me.cmdAlle2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdAlle2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlle2.Location = New System.Drawing.Point(3, 637)
        Me.cmdAlle2.Name = "cmdAlle2"
        Me.cmdAlle2.Size = New System.Drawing.Size(90, 24)
        Me.cmdAlle2.TabIndex = 260
        Me.cmdAlle2.Text = "Ale anzeigen"
        Me.cmdAlle2.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdOK.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(790, 637)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(7, 3, 8, 3)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(210, 24)
        Me.cmdOK.TabIndex = 9
        Me.cmdOK.Text = "&Schließen"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'grdTabelle
        '
        Me.grdTabelle.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdTabelle.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.MultiColumn
        Me.grdTabelle.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
        Me.grdTabelle.ColumnInfo = resources.GetString("grdTabelle.ColumnInfo")
        Me.TableLayoutPanel1.SetColumnSpan(Me.grdTabelle, 4)
        Me.grdTabelle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdTabelle.EditOptions = CType((((C1.Win.C1FlexGrid.EditFlags.AutoSearch Or C1.Win.C1FlexGrid.EditFlags.CycleOnDoubleClick) Or C1.Win.C1FlexGrid.EditFlags.UseNumericEditor) Or C1.Win.C1FlexGrid.EditFlags.ExitOnLeftRightKeys), C1.Win.C1FlexGrid.EditFlags)
        Me.grdTabelle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdTabelle.Location = New System.Drawing.Point(3, 46)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.Rows.Count = 1
        Me.grdTabelle.Rows.DefaultSize = 20
        Me.grdTabelle.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.grdTabelle.Size = New System.Drawing.Size(476, 585)
        Me.grdTabelle.StyleInfo = resources.GetString("grdTabelle.StyleInfo")
        Me.grdTabelle.TabIndex = 261
        '
        'txtZutaten
        '
        Me.txtZutaten.AcceptsReturn = True
        Me.txtZutaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtZutaten.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZutaten.Location = New System.Drawing.Point(485, 46)
        Me.txtZutaten.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.txtZutaten.Multiline = True
        Me.txtZutaten.Name = "txtZutaten"
        Me.txtZutaten.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtZutaten.Size = New System.Drawing.Size(292, 585)
        Me.txtZutaten.TabIndex = 263
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(485, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 43)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "Zutaten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblMeldung
        '
        Me.lblMeldung.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblMeldung, 4)
        Me.lblMeldung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMeldung.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeldung.ForeColor = System.Drawing.Color.DarkRed
        Me.lblMeldung.Location = New System.Drawing.Point(3, 0)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.Size = New System.Drawing.Size(476, 43)
        Me.lblMeldung.TabIndex = 265
        Me.lblMeldung.Text = " "
        Me.lblMeldung.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtSumKcal
        '
        Me.txtSumKcal.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSumKcal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSumKcal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumKcal.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtSumKcal.Location = New System.Drawing.Point(415, 637)
        Me.txtSumKcal.Name = "txtSumKcal"
        Me.txtSumKcal.ReadOnly = True
        Me.txtSumKcal.Size = New System.Drawing.Size(64, 23)
        Me.txtSumKcal.TabIndex = 262
        Me.txtSumKcal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(225, 634)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 30)
        Me.Label2.TabIndex = 267
        Me.Label2.Text = "Summe in kcal"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtKcalJePortion)
        Me.Panel1.Controls.Add(Me.lblKcalJePortion)
        Me.Panel1.Controls.Add(Me.txtBerechnet100g)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtBerechnet)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtSuchen)
        Me.Panel1.Controls.Add(Me.cmdAlle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(783, 43)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(225, 591)
        Me.Panel1.TabIndex = 268
        '
        'txtKcalJePortion
        '
        Me.txtKcalJePortion.BackColor = System.Drawing.Color.AliceBlue
        Me.txtKcalJePortion.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKcalJePortion.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtKcalJePortion.Location = New System.Drawing.Point(6, 341)
        Me.txtKcalJePortion.Name = "txtKcalJePortion"
        Me.txtKcalJePortion.ReadOnly = True
        Me.txtKcalJePortion.Size = New System.Drawing.Size(167, 27)
        Me.txtKcalJePortion.TabIndex = 268
        Me.txtKcalJePortion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblKcalJePortion
        '
        Me.lblKcalJePortion.Location = New System.Drawing.Point(6, 314)
        Me.lblKcalJePortion.Name = "lblKcalJePortion"
        Me.lblKcalJePortion.Size = New System.Drawing.Size(167, 24)
        Me.lblKcalJePortion.TabIndex = 267
        Me.lblKcalJePortion.Text = "kcal je Portion"
        Me.lblKcalJePortion.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtBerechnet100g
        '
        Me.txtBerechnet100g.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBerechnet100g.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBerechnet100g.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtBerechnet100g.Location = New System.Drawing.Point(3, 253)
        Me.txtBerechnet100g.Name = "txtBerechnet100g"
        Me.txtBerechnet100g.ReadOnly = True
        Me.txtBerechnet100g.Size = New System.Drawing.Size(167, 27)
        Me.txtBerechnet100g.TabIndex = 266
        Me.txtBerechnet100g.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 24)
        Me.Label5.TabIndex = 265
        Me.Label5.Text = "Rezept kcal je 100 g"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(167, 24)
        Me.Label4.TabIndex = 264
        Me.Label4.Text = "Rezept kcal gesamt"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtBerechnet
        '
        Me.txtBerechnet.BackColor = System.Drawing.Color.AliceBlue
        Me.txtBerechnet.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBerechnet.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtBerechnet.Location = New System.Drawing.Point(3, 182)
        Me.txtBerechnet.Name = "txtBerechnet"
        Me.txtBerechnet.ReadOnly = True
        Me.txtBerechnet.Size = New System.Drawing.Size(167, 27)
        Me.txtBerechnet.TabIndex = 263
        Me.txtBerechnet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 20)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "Nahrungsmittel suchen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtSuchen
        '
        Me.txtSuchen.Enabled = False
        Me.txtSuchen.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuchen.Location = New System.Drawing.Point(3, 97)
        Me.txtSuchen.Name = "txtSuchen"
        Me.txtSuchen.Size = New System.Drawing.Size(167, 22)
        Me.txtSuchen.TabIndex = 261
        Me.txtSuchen.Text = "Suchwort eingeben"
        '
        'cmdAlle
        '
        Me.cmdAlle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlle.Location = New System.Drawing.Point(3, 17)
        Me.cmdAlle.Name = "cmdAlle"
        Me.cmdAlle.Size = New System.Drawing.Size(167, 25)
        Me.cmdAlle.TabIndex = 259
        Me.cmdAlle.Text = "Alle anzeigen"
        Me.cmdAlle.UseVisualStyleBackColor = True
        '
        'frmTabelleKalorien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 664)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmTabelleKalorien"
        Me.Text = "Tabelle Kalorien berechnen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdAlle As System.Windows.Forms.Button
    Friend WithEvents grdTabelle As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents txtSumKcal As System.Windows.Forms.TextBox
    Friend WithEvents txtZutaten As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMeldung As System.Windows.Forms.Label
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAlle2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBerechnet As System.Windows.Forms.TextBox
    Friend WithEvents txtSuchen As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBerechnet100g As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKcalJePortion As System.Windows.Forms.TextBox
    Friend WithEvents lblKcalJePortion As System.Windows.Forms.Label
End Class
