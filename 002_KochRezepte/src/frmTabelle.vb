' Designer-generated partial form class that declares a set of toolbar/menu items, a search text
' box and private form-level state. The state is a grouping flag, an array of 32 Boolean flags and
' three text settings. The constructor and Dispose follow the standard designer pattern, building
' the controls first and releasing the components container on explicit disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTabelle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent first, so the controls it creates exist before any other code on
    ''' the form runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class Dispose run even if disposing the components container
        ' throws.
        Try
            ' Components are only disposed on explicit disposal (disposing True), and only when
            ' the container was actually created.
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
    ''' WithEvents lets event handlers bind through Handles clauses, and Friend exposes these items
    ''' to the rest of the assembly.
    ''' </summary>
    Friend WithEvents mnuLandRegion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPortionen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSchwierigkeit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZeitaufwand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreiskategorie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInternet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKalorienKcal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFettGramm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrei6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZuckerGramm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKohlehydrate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEiweiss As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAmpel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEinkaufszettel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZutaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZubereitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrei1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrei3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrei4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlleSpalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFotosAusblenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrei2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtFind As TextBox
    Friend WithEvents mnuAmpelZ As ToolStripMenuItem
    Friend WithEvents mnuClose1 As ToolStripMenuItem
    Friend WithEvents mnuClose2 As ToolStripMenuItem
    Friend WithEvents mnuFrei5 As ToolStripMenuItem

    Dim grpAusw As Boolean = False	'Gruppierung ausgewählt
    ''' <summary>
    ''' VB array bounds are inclusive, so mnu(31) holds 32 flags, indices 0 to 31, all starting
    ''' False.
    ''' </summary>
    Dim mnu(31) As Boolean
    ''' <summary>
    ''' These three settings start as "Arial", not bold, and 9.
    ''' </summary>
    Dim tName As String = "Arial"
    Dim tBold As Boolean = False
    Dim tSize As Single = 9
End Class
