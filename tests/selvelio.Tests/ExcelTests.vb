Imports System.IO

Public Class ExcelTests

    <Fact>
    Public Sub DataGridView2Excel_WritesOneSheetPerGridWithHeadersAndValues()
        ' Each grid is expected as a tab-separated text file in the temp folder, named after its
        ' sheet title. Deleting the files first keeps leftovers from an earlier run from passing
        ' the asserts.
        Dim Files() As String = {Path.Combine(Path.GetTempPath(), "İnce İnşaat.txt"), Path.Combine(Path.GetTempPath(), "Kaba İnşaat.txt")}
        For Each f As String In Files
            File.Delete(f)
        Next
        Dim Grid1 As New DataGridView With {.AllowUserToAddRows = False}
        Grid1.Columns.Add("ID", "ID")
        ' The hidden ID column must stay out of the file, so the expected rows hold only the two
        ' visible columns.
        Grid1.Columns("ID").Visible = False
        Grid1.Columns.Add("IsTanim", "İşin Tanımı")
        Grid1.Columns.Add("Miktar", "Miktar")
        Grid1.Rows.Add(1, "Sıva", 12)
        Grid1.Rows.Add(2, "Boya", 3)
        Dim Grid2 As New DataGridView With {.AllowUserToAddRows = False}
        Grid2.Columns.Add("IsTanim", "İşin Tanımı")
        Grid2.Rows.Add("Beton")

        DataGridView2Excel({Grid1, Grid2}, {"İnce İnşaat", "Kaba İnşaat"})

        Assert.Equal({"İşin Tanımı" & vbTab & "Miktar", "Sıva" & vbTab & "12", "Boya" & vbTab & "3"}, File.ReadAllLines(Files(0)))
        Assert.Equal({"İşin Tanımı", "Beton"}, File.ReadAllLines(Files(1)))
    End Sub

End Class
