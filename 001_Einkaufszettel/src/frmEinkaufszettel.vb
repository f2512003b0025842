' Holds the designer-managed part of a Windows Forms window class: form-level state fields with
' their starting values, a constructor that builds the controls through InitializeComponent, and a
' Dispose override that frees the component container. The WithEvents control fields let Handles
' clauses bind event handlers to the menu, toolbar and combo-box controls.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.CellStyleFlags

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEinkaufszettel
    Inherits System.Windows.Forms.Form

    Dim lw As Integer
    Dim pDrive As String
    Dim w As Long
    Dim h As Long
    Dim l As Long
    Dim t As Long
    Dim OnLoadNoWork As Boolean
    Dim AuswMarkt As Boolean
    Dim SizeFaktor As Single = 1
    Dim wSuch As Boolean = False
    Dim LastRow As Long = 1
    Dim AlteBreite As Single = 900
    Dim AlteHoehe As Single = 700
    Dim Auswahl As String = "alle"

    'ComboBox Lebensmittel zuweisen
    Dim editorMrkt As New ComboBox
    ''' <summary>
    ''' These editor controls are built by field initializers, so they exist before the constructor
    ''' body runs and last as long as the form.
    ''' </summary>
    Dim editorEinheit As New ComboBox
    Dim editorTxt As New TextBox
    Dim ekzFarbe As Short = 1
    Dim Favorit As String = ""
    Dim foundFav As Boolean
    Dim fnr As Integer
    Dim NoSave As Boolean = False
    Dim edEkz As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if freeing the components throws.
        Try
            ' Components are freed only on an explicit Dispose (disposing True), not during
            ' finalization, and the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new instance moves any Handles-bound
    ''' handlers to it automatically.
    ''' </summary>
    Friend WithEvents mnuDelArtikel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepDel As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sepSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cboFav As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tlbAlle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelAlle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboEinheit As System.Windows.Forms.ComboBox
    Friend WithEvents tlbHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlbEnd As System.Windows.Forms.ToolStripButton
    Friend WithEvents sepHelp As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sepEnd As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSicherung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWiederherstellen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepBeenden As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
