Imports Einkaufszettel
Imports C1.Win.C1FlexGrid

''' <summary>The jobs of the shopping list, each through frmEinkaufszettel as a user runs it.</summary>
Public Class EinkaufszettelTests

    Private Shared ReadOnly Daten As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "LORDETRA-Einkaufszettel", "Daten")
    Private Shared ReadOnly Liste As String = Path.Combine(Daten, "TabelleLebensmittel.dat")

    ''' <summary>Starts with no data folder, or with the articles given as tab-separated lines.</summary>
    Private Shared Sub Frisch(ParamArray zeilen() As String)
        Dim root As String = Path.GetDirectoryName(Daten)
        If Directory.Exists(root) Then Directory.Delete(root, True)
        If zeilen.Length = 0 Then Return
        Directory.CreateDirectory(Daten)
        File.WriteAllText(Liste, String.Join(vbCrLf, zeilen) & vbCrLf, Text.Encoding.Unicode)
    End Sub

    Private Shared Function Starten() As frmEinkaufszettel
        Dim f As New frmEinkaufszettel()
        f.Show()
        Pump(400)
        Return f
    End Function

    ''' <summary>The form goes without FormClosing, whose End would stop the test run.</summary>
    Private Shared Sub Weg(f As Form)
        f.Hide()
        f.Dispose()
        Pump()
    End Sub

    Private Shared Function Zeile(menge As String, einheit As String, artikel As String, markt As String, preis As String, auswahl As Boolean, fav As Boolean, nr As Integer) As String
        Return String.Join(vbTab, {menge, einheit, artikel, markt, preis, CStr(Val(menge) * Val(preis)), CStr(auswahl), CStr(fav), CStr(nr)})
    End Function

    <Fact>
    Public Sub Start_LegtDatenordnerAn_UndLaedtGroesseUndListe()
        Run(Sub()
                Frisch()
                Dim f As frmEinkaufszettel = Starten()
                Assert.True(Directory.Exists(Daten))
                Weg(f)

                Frisch(Zeile("2", "Kg", "Äpfel", "Markt", "1.5", True, False, 2), Zeile("1", "Stck", "Brot", "Bäcker", "3", False, True, 3))
                File.WriteAllText(Path.Combine(Daten, "EinkzSizeInfo.dat"), "1000,700,10,20" & vbCrLf)
                f = Starten()
                Assert.Equal(1000, f.Width)
                Assert.Equal(700, f.Height)
                Assert.Equal(3, f.TabLebensmittel.Rows.Count)
                Assert.Equal("Äpfel", f.TabLebensmittel.GetData(1, 3))
                Assert.Equal(Format(6D, "Standard"), f.lblSumAll.Text)
                Assert.Equal(Format(3D, "Standard"), f.lblSumAusw.Text)
                Assert.Equal(Format(3D, "Standard"), f.lblSumFav.Text)
                Weg(f)
            End Sub)
    End Sub

End Class
