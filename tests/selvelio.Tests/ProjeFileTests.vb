Imports System.IO

Public Class ProjeFileTests

    <Fact>
    Public Sub SaveBinary_ThenLoadBinary_GivesTheSameTree()
        ProjeFunc.NewProje()
        MyProje.Name = "Çamlık Sitesi"
        MyProje.AddBlok(New Blok("A Blok"))
        MyProje.Bloku(1).ScaleFactor = 2
        MyProje.Bloku(1).AddDaire(New Daire("Daire 1", "normal"))
        MyProje.Bloku(1).Dairesi(1).AddKat(New Kat("1. Kat", 1))
        MyProje.Bloku(1).Dairesi(1).Kati(1).AddOda(New Oda("Salon"))
        MyProje.AddKaba(New KabaInsaat("Temel"))
        Dim Dosya As String = Path.Combine(Path.GetTempPath(), "selvelio-test.sbm")

        Save_Binary(Dosya)
        ProjeFunc.NewProje()
        Load_Binary(Dosya)

        Assert.Equal("Çamlık Sitesi", MyProje.Name)
        Assert.Equal(1, MyProje.BlokAdet)
        Assert.Equal(2, MyProje.Bloku(1).ScaleFactor)
        Assert.Equal("Salon", MyProje.Bloku(1).Dairesi(1).Kati(1).Odasi(1).Name)
        Assert.Equal("Temel", MyProje.KabaInsaati(1).Name)

        ' A file that is no project: the load says so and drops the file's name, so Kaydet cannot
        ' write the new, empty project over it.
        File.WriteAllText(Dosya, "proje değil")
        FileName = Dosya
        ProjeFunc.NewProje()
        Assert.Equal(1, MDIMainTests.AcilanlariKapat(Sub() Load_Binary(Dosya)).Count)
        Assert.Null(FileName)
    End Sub
End Class
