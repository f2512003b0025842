Imports C1.Win.C1FlexGrid
Imports System.Math
Imports System.ComponentModel.ComponentResourceManager
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports TXTextControl.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control and component field here is declared WithEvents. Any handler in the class
    ''' whose Handles clause names one of these fields is attached when an instance is assigned to
    ''' that field, and detached from the previous instance at the same moment. Assigning Nothing
    ''' detaches them. Friend access lets other types in the same assembly read these fields or
    ''' reassign them, and a reassignment moves the handlers to the new instance. Every field stays
    ''' Nothing until it is assigned, so reading a property through a field before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents lblKategorie As System.Windows.Forms.TextBox
    Friend WithEvents txtKennung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' OpenFileDialog1 is a component rather than a control, so it has no place on the form's
    ''' surface. While the field keeps the same instance, properties such as Filter, FileName and
    ''' InitialDirectory keep the values left by the previous use unless code resets them before the
    ''' next ShowDialog call.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuNewDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelAlleFelder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExcel7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextverarbeitung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepText As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEmailSenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProgramme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintRezept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintZutaten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZubereitungDrucken As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each picture box is its own field holding its own instance. Changing the Image or Visible
    ''' property of one of them has no effect on the others, even where their names are similar.
    ''' </summary>
    Friend WithEvents picRed As System.Windows.Forms.PictureBox
    Friend WithEvents picGreen As System.Windows.Forms.PictureBox
    Friend WithEvents picYellow As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents picGruenSchwarz As System.Windows.Forms.PictureBox
    Friend WithEvents picGelbSchwarz As System.Windows.Forms.PictureBox
    Friend WithEvents picRotSchwarz As System.Windows.Forms.PictureBox
    Friend WithEvents picGruen As System.Windows.Forms.PictureBox
    Friend WithEvents picGelb As System.Windows.Forms.PictureBox
    Friend WithEvents picRot As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picRedZ As System.Windows.Forms.PictureBox
    Friend WithEvents picYellowZ As System.Windows.Forms.PictureBox
    Friend WithEvents picGreenZ As System.Windows.Forms.PictureBox
    Friend WithEvents lblFettRed As System.Windows.Forms.Label
    Friend WithEvents lblFettYellow As System.Windows.Forms.Label
    Friend WithEvents lblFettGreen As System.Windows.Forms.Label
    Friend WithEvents lblZuckerRed As System.Windows.Forms.Label
    Friend WithEvents lblZuckerYellow As System.Windows.Forms.Label
    Friend WithEvents lblZuckerGreen As System.Windows.Forms.Label
    Friend WithEvents txtAmpelZ As System.Windows.Forms.TextBox
    Friend WithEvents lblFrei5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFrei5 As System.Windows.Forms.TextBox
    Friend WithEvents mnuEinkZettDrucken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlbHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblKohlehydrate As System.Windows.Forms.TextBox
    Friend WithEvents mnuHilfePdf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToEinkzettel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KalorienTabelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents mnuKalBerechnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mnuEkz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepEkz As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tlbEkz As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuNewRez As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHTMLm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHTMLg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepHtml As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Like OpenFileDialog1, PrintDialog1 is a component. It works with the System.Drawing.Printing
    ''' types imported above through its Document and PrinterSettings properties, so the choices the
    ''' user makes in the dialog are written back into whichever of these objects is attached to it.
    ''' </summary>
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents INFOVollversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' PfadNewFoto is also Nothing until assigned, so any instance method called on it before then
    ''' throws in the same way.
    ''' </summary>
    Dim PfadNewFoto As String

    ''' <summary>
    ''' A Dim at class level declares a Private instance field. These two Booleans therefore start
    ''' as False on every new form instance, and any test of them before they are assigned takes the
    ''' False branch.
    ''' </summary>
    Dim edLbl As Boolean
    Dim grpAusw As Boolean

    ''' <summary>
    ''' Both form references stay Nothing until they are assigned. A form opened with Show is
    ''' disposed when the user closes it, so the reference kept here can still point to that
    ''' disposed form. Test for Nothing and IsDisposed before showing it again.
    ''' </summary>
    Dim oForm As frmTextverarbeitung
    ''' <summary>
    ''' Neither oForm nor oTabKal is declared WithEvents. Handles clauses therefore cannot name
    ''' them, and handlers for events raised by those forms have to be attached with AddHandler.
    ''' </summary>
    Dim oTabKal As frmTabelleKalorien

End Class
