' Persists and restores the table form's grid font and builds the table view on load. On load the
' form takes the main form's size and position, fills the grid from the tab-separated Unicode text
' file in datBank, and titles the six free columns. Later calls restore columns, filters, sorting
' and grouping, then LadeOptTabelle. On close, the font fields tName, tSize and tBold are written
' to Optionen\OptionenTabelle.dat under PfadDaten. LadeOptTabelle reads that file back in the same
' order.
Imports C1.Win.C1FlexGrid
Imports System.Text
Imports System.IO
Partial Public Class frmTabelle

Inherits System.Windows.Forms.Form
   ''' <summary>
   ''' Menu column settings are saved before the font options are written.
   ''' </summary>
   Private Sub frmTabelle_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
       SaveMenuSpalten()
       Dim itemp1 As Integer
       Dim sPfad As String = ""
       sPfad = PfadDaten
       ' Adds a separator only when PfadDaten lacks one, so "C:\Daten" and "C:\Daten\" both give
       ' "C:\Daten\Optionen".
       If Not sPfad.EndsWith("\") Then sPfad += "\"
       sPfad += "Optionen"
       If My.Computer.FileSystem.DirectoryExists(sPfad) = False Then
           My.Computer.FileSystem.CreateDirectory(sPfad)
       End If
       sPfad += "\OptionenTabelle.dat"
       Dim b As Boolean = My.Computer.FileSystem.FileExists(sPfad)
       If b = True Then
           Kill(sPfad)
       End If
       ' FreeFile returns an unused file number. The same number is closed in both the success and
       ' the error path.
       itemp1 = FreeFile()
       Try
           FileOpen(itemp1, sPfad, OpenMode.Output)
           ' WriteLine writes the three values comma-delimited on one line. LadeOptTabelle reads
           ' them back with Input in exactly this order, so the two must change together.
           WriteLine(itemp1, tName, tSize, tBold)
           FileClose(itemp1)
       Catch ex As Exception
           FileClose(itemp1)
           MessageBox.Show("Fehler beim schreiben in Optionen.dat")
       End Try
End Sub
   Private Sub frmTabelle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
       Me.Height = frmKochrezepte.Height
       Me.Width = frmKochrezepte.Width
       Me.Top = frmKochrezepte.Top
       Me.Left = frmKochrezepte.Left

       TabListeEinrichten()

       grdTabelle.LoadGrid(datBank, FileFormatEnum.TextTab, FileFlags.AsDisplayed, Encoding.Unicode)

       With grdTabelle
           ' Row 1 of the label column holds the user's caption for the matching free column. An
           ' empty cell falls back to the default title "Frei 1".
           If .GetData(1, Gobale_Variablen.lbl1) = "" Then
               .Cols(Gobale_Variablen.Frei1).Caption = "Frei 1"
           Else
               .Cols(Gobale_Variablen.Frei1).Caption = .GetData(1, Gobale_Variablen.lbl1)
           End If

           If .GetData(1, Gobale_Variablen.lbl2) = "" Then
               .Cols(Gobale_Variablen.Frei2).Caption = "Frei 2"
           Else
               .Cols(Gobale_Variablen.Frei2).Caption = .GetData(1, Gobale_Variablen.lbl2)
           End If

           If .GetData(1, Gobale_Variablen.lbl3) = "" Then
               .Cols(Gobale_Variablen.Frei3).Caption = "Frei 3"
           Else
               .Cols(Gobale_Variablen.Frei3).Caption = .GetData(1, Gobale_Variablen.lbl3)
           End If

           If .GetData(1, Gobale_Variablen.lbl4) = "" Then
               .Cols(Gobale_Variablen.Frei4).Caption = "Frei 4"
		Else
			.Cols(Gobale_Variablen.Frei4).Caption = .GetData(1, Gobale_Variablen.lbl4)
		End If

           If .GetData(1, Gobale_Variablen.lbl5) = "" Then
               .Cols(Gobale_Variablen.Frei5).Caption = "Frei 5"
		Else
			.Cols(Gobale_Variablen.Frei5).Caption = .GetData(1, Gobale_Variablen.lbl5)
		End If

           If .GetData(1, Gobale_Variablen.lbl6) = "" Then
               .Cols(Gobale_Variablen.Frei6).Caption = "Frei 6"
           Else
               .Cols(Gobale_Variablen.Frei6).Caption = .GetData(1, Gobale_Variablen.lbl6)
           End If
       End With

       LadeMenuSpalten()

       SpaltenEinAus()

       grdTabelle.Styles("Fixed").Font = New Font("Tahoma", 9, FontStyle.Bold)

       FilterLaden()

       ComboSortLaden()

       GruppeLaden()

       ' Runs last, so the restored font and AutoSizeTabelle apply to the fully prepared grid.
       LadeOptTabelle()

   End Sub

   Private Sub LadeOptTabelle()
       Dim itemp1 As Integer
       Dim sPfad As String
       sPfad = PfadDaten
       If Not sPfad.EndsWith("\") Then sPfad += "\"
       sPfad += "Optionen"
       If My.Computer.FileSystem.DirectoryExists(sPfad) = False Then
           My.Computer.FileSystem.CreateDirectory(sPfad)
       End If
       sPfad += "\OptionenTabelle.dat"
       itemp1 = FreeFile()

       ' A missing file is treated as the first run. Defaults are written so the next load finds a
       ' file.
       If My.Computer.FileSystem.FileExists(sPfad) = True Then
           Try
               ' Takes a fresh file number here. The defaults branch reuses the number taken
               ' above.
               itemp1 = FreeFile()
               FileOpen(itemp1, sPfad, OpenMode.Input)
               Input(itemp1, tName)
               Input(itemp1, tSize)
               Input(itemp1, tBold)
               FileClose(itemp1)
               ' tBold selects between bold and regular. Any other style is not stored.
               If tBold = True Then
                   Me.grdTabelle.Font = New Font(tName, tSize, FontStyle.Bold)
               Else
                   Me.grdTabelle.Font = New Font(tName, tSize, FontStyle.Regular)
               End If
               AutoSizeTabelle()
           Catch ex As Exception
               FileClose(itemp1)
               MessageBox.Show("Fehler beim lesen in OptionenTabelle.dat")
           End Try
       Else
           ' Defaults are Arial, size 9, regular. They are kept in the shared fields that
           ' FormClosed writes out.
           tSize = 9
           tName = "Arial"
           tBold = False
           Try
               FileOpen(itemp1, sPfad, OpenMode.Output)
               WriteLine(itemp1, tName, tSize, tBold)
               FileClose(itemp1)
           Catch ex As Exception
               FileClose(itemp1)
               MessageBox.Show("Fehler beim schreiben in OptionenTabelle.dat")
           End Try
       End If

   End Sub


#Region "Designer-Generated"
   Public WithEvents cmdFind As System.Windows.Forms.PictureBox
#End Region
End Class
