<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtras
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtras))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.delKategorie = New System.Windows.Forms.Button
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.ListBox = New System.Windows.Forms.ListBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBetreff = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblText_10 = New System.Windows.Forms.TextBox
        Me.lblText_9 = New System.Windows.Forms.TextBox
        Me.lblText_8 = New System.Windows.Forms.TextBox
        Me.lblText_7 = New System.Windows.Forms.TextBox
        Me.lblText_6 = New System.Windows.Forms.TextBox
        Me.lblText_5 = New System.Windows.Forms.TextBox
        Me.lblText_4 = New System.Windows.Forms.TextBox
        Me.lblText_3 = New System.Windows.Forms.TextBox
        Me.lblText_2 = New System.Windows.Forms.TextBox
        Me.lblText_1 = New System.Windows.Forms.TextBox
        Me.txtLink_10 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_10 = New System.Windows.Forms.Button
        Me.txtLink_9 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_9 = New System.Windows.Forms.Button
        Me.txtLink_8 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_8 = New System.Windows.Forms.Button
        Me.txtLink_7 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_7 = New System.Windows.Forms.Button
        Me.txtLink_6 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_6 = New System.Windows.Forms.Button
        Me.txtLink_5 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_5 = New System.Windows.Forms.Button
        Me.txtLink_4 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_4 = New System.Windows.Forms.Button
        Me.txtLink_3 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_3 = New System.Windows.Forms.Button
        Me.txtLink_2 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_2 = New System.Windows.Forms.Button
        Me.txtLink_1 = New System.Windows.Forms.TextBox
        Me.btnOpenLink_1 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSaveLinks = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 481)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.delKategorie)
        Me.TabPage5.Controls.Add(Me.TextBox)
        Me.TabPage5.Controls.Add(Me.ListBox)
        Me.TabPage5.Controls.Add(Me.TextBox3)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.Button8)
        Me.TabPage5.Controls.Add(Me.Label3)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.txtBetreff)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.TextBox1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(752, 455)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "E-Mail"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'delKategorie
        '
        Me.delKategorie.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.delKategorie.AutoSize = True
        Me.delKategorie.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.delKategorie.BackgroundImage = CType(resources.GetObject("delKategorie.BackgroundImage"), System.Drawing.Image)
        Me.delKategorie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.delKategorie.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.delKategorie.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Yellow
        Me.delKategorie.Location = New System.Drawing.Point(729, 115)
        Me.delKategorie.Margin = New System.Windows.Forms.Padding(1)
        Me.delKategorie.Name = "delKategorie"
        Me.delKategorie.Size = New System.Drawing.Size(16, 17)
        Me.delKategorie.TabIndex = 235
        Me.ToolTip1.SetToolTip(Me.delKategorie, "Aktuelle Einträge löschen")
        Me.delKategorie.UseVisualStyleBackColor = False
        '
        'TextBox
        '
        Me.TextBox.Location = New System.Drawing.Point(108, 112)
        Me.TextBox.Margin = New System.Windows.Forms.Padding(3, 3, 6, 3)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(614, 255)
        Me.TextBox.TabIndex = 134
        '
        'ListBox
        '
        Me.ListBox.FormattingEnabled = True
        Me.ListBox.Location = New System.Drawing.Point(486, 33)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(236, 56)
        Me.ListBox.TabIndex = 132
        Me.ListBox.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(108, 385)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(320, 55)
        Me.TextBox3.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 388)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Parameter"
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(581, 385)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(141, 28)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "&Senden"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Nachricht"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Betreff"
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(108, 63)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(320, 20)
        Me.txtBetreff.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Adresse"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(108, 26)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(320, 20)
        Me.TextBox1.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.lblText_10)
        Me.TabPage6.Controls.Add(Me.lblText_9)
        Me.TabPage6.Controls.Add(Me.lblText_8)
        Me.TabPage6.Controls.Add(Me.lblText_7)
        Me.TabPage6.Controls.Add(Me.lblText_6)
        Me.TabPage6.Controls.Add(Me.lblText_5)
        Me.TabPage6.Controls.Add(Me.lblText_4)
        Me.TabPage6.Controls.Add(Me.lblText_3)
        Me.TabPage6.Controls.Add(Me.lblText_2)
        Me.TabPage6.Controls.Add(Me.lblText_1)
        Me.TabPage6.Controls.Add(Me.txtLink_10)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_10)
        Me.TabPage6.Controls.Add(Me.txtLink_9)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_9)
        Me.TabPage6.Controls.Add(Me.txtLink_8)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_8)
        Me.TabPage6.Controls.Add(Me.txtLink_7)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_7)
        Me.TabPage6.Controls.Add(Me.txtLink_6)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_6)
        Me.TabPage6.Controls.Add(Me.txtLink_5)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_5)
        Me.TabPage6.Controls.Add(Me.txtLink_4)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_4)
        Me.TabPage6.Controls.Add(Me.txtLink_3)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_3)
        Me.TabPage6.Controls.Add(Me.txtLink_2)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_2)
        Me.TabPage6.Controls.Add(Me.txtLink_1)
        Me.TabPage6.Controls.Add(Me.btnOpenLink_1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(752, 455)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Browser"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label6.Location = New System.Drawing.Point(597, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Beschreibungen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(19, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Hyperlinks"
        '
        'lblText_10
        '
        Me.lblText_10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_10.Location = New System.Drawing.Point(600, 396)
        Me.lblText_10.Name = "lblText_10"
        Me.lblText_10.Size = New System.Drawing.Size(125, 21)
        Me.lblText_10.TabIndex = 40
        '
        'lblText_9
        '
        Me.lblText_9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_9.Location = New System.Drawing.Point(599, 357)
        Me.lblText_9.Name = "lblText_9"
        Me.lblText_9.Size = New System.Drawing.Size(125, 21)
        Me.lblText_9.TabIndex = 39
        '
        'lblText_8
        '
        Me.lblText_8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_8.Location = New System.Drawing.Point(600, 316)
        Me.lblText_8.Name = "lblText_8"
        Me.lblText_8.Size = New System.Drawing.Size(125, 21)
        Me.lblText_8.TabIndex = 38
        '
        'lblText_7
        '
        Me.lblText_7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_7.Location = New System.Drawing.Point(600, 275)
        Me.lblText_7.Name = "lblText_7"
        Me.lblText_7.Size = New System.Drawing.Size(125, 21)
        Me.lblText_7.TabIndex = 37
        '
        'lblText_6
        '
        Me.lblText_6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_6.Location = New System.Drawing.Point(599, 234)
        Me.lblText_6.Name = "lblText_6"
        Me.lblText_6.Size = New System.Drawing.Size(125, 21)
        Me.lblText_6.TabIndex = 36
        '
        'lblText_5
        '
        Me.lblText_5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_5.Location = New System.Drawing.Point(600, 194)
        Me.lblText_5.Name = "lblText_5"
        Me.lblText_5.Size = New System.Drawing.Size(125, 21)
        Me.lblText_5.TabIndex = 35
        '
        'lblText_4
        '
        Me.lblText_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_4.Location = New System.Drawing.Point(599, 155)
        Me.lblText_4.Name = "lblText_4"
        Me.lblText_4.Size = New System.Drawing.Size(125, 21)
        Me.lblText_4.TabIndex = 34
        '
        'lblText_3
        '
        Me.lblText_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_3.Location = New System.Drawing.Point(599, 118)
        Me.lblText_3.Name = "lblText_3"
        Me.lblText_3.Size = New System.Drawing.Size(125, 21)
        Me.lblText_3.TabIndex = 33
        '
        'lblText_2
        '
        Me.lblText_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_2.Location = New System.Drawing.Point(600, 82)
        Me.lblText_2.Name = "lblText_2"
        Me.lblText_2.Size = New System.Drawing.Size(125, 21)
        Me.lblText_2.TabIndex = 32
        Me.lblText_2.Text = "Haushaltsbuch FAQ"
        '
        'lblText_1
        '
        Me.lblText_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText_1.Location = New System.Drawing.Point(599, 43)
        Me.lblText_1.Name = "lblText_1"
        Me.lblText_1.Size = New System.Drawing.Size(125, 21)
        Me.lblText_1.TabIndex = 31
        Me.lblText_1.Text = "Haushaltsbuch"
        '
        'txtLink_10
        '
        Me.txtLink_10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_10.Location = New System.Drawing.Point(16, 396)
        Me.txtLink_10.Name = "txtLink_10"
        Me.txtLink_10.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_10.TabIndex = 20
        Me.txtLink_10.Text = "http://"
        '
        'btnOpenLink_10
        '
        Me.btnOpenLink_10.Location = New System.Drawing.Point(531, 396)
        Me.btnOpenLink_10.Name = "btnOpenLink_10"
        Me.btnOpenLink_10.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_10.TabIndex = 19
        Me.btnOpenLink_10.Text = "Start"
        Me.btnOpenLink_10.UseVisualStyleBackColor = True
        '
        'txtLink_9
        '
        Me.txtLink_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_9.Location = New System.Drawing.Point(16, 357)
        Me.txtLink_9.Name = "txtLink_9"
        Me.txtLink_9.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_9.TabIndex = 18
        Me.txtLink_9.Text = "http://"
        '
        'btnOpenLink_9
        '
        Me.btnOpenLink_9.Location = New System.Drawing.Point(531, 357)
        Me.btnOpenLink_9.Name = "btnOpenLink_9"
        Me.btnOpenLink_9.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_9.TabIndex = 17
        Me.btnOpenLink_9.Text = "Start"
        Me.btnOpenLink_9.UseVisualStyleBackColor = True
        '
        'txtLink_8
        '
        Me.txtLink_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_8.Location = New System.Drawing.Point(16, 316)
        Me.txtLink_8.Name = "txtLink_8"
        Me.txtLink_8.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_8.TabIndex = 16
        Me.txtLink_8.Text = "http://"
        '
        'btnOpenLink_8
        '
        Me.btnOpenLink_8.Location = New System.Drawing.Point(531, 316)
        Me.btnOpenLink_8.Name = "btnOpenLink_8"
        Me.btnOpenLink_8.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_8.TabIndex = 15
        Me.btnOpenLink_8.Text = "Start"
        Me.btnOpenLink_8.UseVisualStyleBackColor = True
        '
        'txtLink_7
        '
        Me.txtLink_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_7.Location = New System.Drawing.Point(16, 275)
        Me.txtLink_7.Name = "txtLink_7"
        Me.txtLink_7.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_7.TabIndex = 14
        Me.txtLink_7.Text = "http://"
        '
        'btnOpenLink_7
        '
        Me.btnOpenLink_7.Location = New System.Drawing.Point(531, 275)
        Me.btnOpenLink_7.Name = "btnOpenLink_7"
        Me.btnOpenLink_7.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_7.TabIndex = 13
        Me.btnOpenLink_7.Text = "Start"
        Me.btnOpenLink_7.UseVisualStyleBackColor = True
        '
        'txtLink_6
        '
        Me.txtLink_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_6.Location = New System.Drawing.Point(16, 234)
        Me.txtLink_6.Name = "txtLink_6"
        Me.txtLink_6.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_6.TabIndex = 12
        Me.txtLink_6.Text = "http://"
        '
        'btnOpenLink_6
        '
        Me.btnOpenLink_6.Location = New System.Drawing.Point(531, 234)
        Me.btnOpenLink_6.Name = "btnOpenLink_6"
        Me.btnOpenLink_6.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_6.TabIndex = 11
        Me.btnOpenLink_6.Text = "Start"
        Me.btnOpenLink_6.UseVisualStyleBackColor = True
        '
        'txtLink_5
        '
        Me.txtLink_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_5.Location = New System.Drawing.Point(16, 194)
        Me.txtLink_5.Name = "txtLink_5"
        Me.txtLink_5.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_5.TabIndex = 10
        Me.txtLink_5.Text = "http://"
        '
        'btnOpenLink_5
        '
        Me.btnOpenLink_5.Location = New System.Drawing.Point(531, 194)
        Me.btnOpenLink_5.Name = "btnOpenLink_5"
        Me.btnOpenLink_5.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_5.TabIndex = 9
        Me.btnOpenLink_5.Text = "Start"
        Me.btnOpenLink_5.UseVisualStyleBackColor = True
        '
        'txtLink_4
        '
        Me.txtLink_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_4.Location = New System.Drawing.Point(16, 155)
        Me.txtLink_4.Name = "txtLink_4"
        Me.txtLink_4.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_4.TabIndex = 8
        Me.txtLink_4.Text = "http://"
        '
        'btnOpenLink_4
        '
        Me.btnOpenLink_4.Location = New System.Drawing.Point(531, 155)
        Me.btnOpenLink_4.Name = "btnOpenLink_4"
        Me.btnOpenLink_4.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_4.TabIndex = 7
        Me.btnOpenLink_4.Text = "Start"
        Me.btnOpenLink_4.UseVisualStyleBackColor = True
        '
        'txtLink_3
        '
        Me.txtLink_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_3.Location = New System.Drawing.Point(16, 118)
        Me.txtLink_3.Name = "txtLink_3"
        Me.txtLink_3.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_3.TabIndex = 6
        Me.txtLink_3.Text = "http://"
        '
        'btnOpenLink_3
        '
        Me.btnOpenLink_3.Location = New System.Drawing.Point(531, 118)
        Me.btnOpenLink_3.Name = "btnOpenLink_3"
        Me.btnOpenLink_3.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_3.TabIndex = 5
        Me.btnOpenLink_3.Text = "Start"
        Me.btnOpenLink_3.UseVisualStyleBackColor = True
        '
        'txtLink_2
        '
        Me.txtLink_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_2.Location = New System.Drawing.Point(16, 82)
        Me.txtLink_2.Name = "txtLink_2"
        Me.txtLink_2.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_2.TabIndex = 4
        Me.txtLink_2.Text = "http://www.programmseite.example/faq.htm"
        '
        'btnOpenLink_2
        '
        Me.btnOpenLink_2.Location = New System.Drawing.Point(531, 82)
        Me.btnOpenLink_2.Name = "btnOpenLink_2"
        Me.btnOpenLink_2.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_2.TabIndex = 3
        Me.btnOpenLink_2.Text = "Start"
        Me.btnOpenLink_2.UseVisualStyleBackColor = True
        '
        'txtLink_1
        '
        Me.txtLink_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLink_1.Location = New System.Drawing.Point(16, 43)
        Me.txtLink_1.Name = "txtLink_1"
        Me.txtLink_1.Size = New System.Drawing.Size(499, 22)
        Me.txtLink_1.TabIndex = 1
        Me.txtLink_1.Text = "http://www.programmseite.example"
        '
        'btnOpenLink_1
        '
        Me.btnOpenLink_1.Location = New System.Drawing.Point(531, 43)
        Me.btnOpenLink_1.Name = "btnOpenLink_1"
        Me.btnOpenLink_1.Size = New System.Drawing.Size(50, 22)
        Me.btnOpenLink_1.TabIndex = 0
        Me.btnOpenLink_1.Text = "Start"
        Me.btnOpenLink_1.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Location = New System.Drawing.Point(597, 499)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(141, 41)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "&Schließen"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveLinks
        '
        Me.btnSaveLinks.Location = New System.Drawing.Point(421, 499)
        Me.btnSaveLinks.Name = "btnSaveLinks"
        Me.btnSaveLinks.Size = New System.Drawing.Size(152, 41)
        Me.btnSaveLinks.TabIndex = 11
        Me.btnSaveLinks.Text = "Hyperlinks speichern"
        Me.btnSaveLinks.UseVisualStyleBackColor = True
        Me.btnSaveLinks.Visible = False
        '
        'frmExtras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.btnSaveLinks)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExtras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Extras"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBetreff As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtLink_1 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_1 As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSaveLinks As System.Windows.Forms.Button
    Friend WithEvents txtLink_10 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_10 As System.Windows.Forms.Button
    Friend WithEvents txtLink_9 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_9 As System.Windows.Forms.Button
    Friend WithEvents txtLink_8 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_8 As System.Windows.Forms.Button
    Friend WithEvents txtLink_7 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_7 As System.Windows.Forms.Button
    Friend WithEvents txtLink_6 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_6 As System.Windows.Forms.Button
    Friend WithEvents txtLink_5 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_5 As System.Windows.Forms.Button
    Friend WithEvents txtLink_4 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_4 As System.Windows.Forms.Button
    Friend WithEvents txtLink_3 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_3 As System.Windows.Forms.Button
    Friend WithEvents txtLink_2 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenLink_2 As System.Windows.Forms.Button
    Friend WithEvents lblText_1 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_8 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_10 As System.Windows.Forms.TextBox
    Friend WithEvents lblText_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListBox As System.Windows.Forms.ListBox
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents delKategorie As System.Windows.Forms.Button

End Class
