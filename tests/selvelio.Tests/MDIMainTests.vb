Imports System.IO
Imports System.Linq

' The Dosya menu's items on MDIMain's default instance, as Form1 reaches it.
<Collection("Database1")>
Public Class MDIMainTests

    Private Shared Function Tikla(ByVal Item As ToolStripItem) As List(Of String)
        Return AcilanlariKapat(AddressOf Item.PerformClick)
    End Function

    ' Runs Is1; each modal dialog that opens meanwhile is closed (Cancel) once it is on screen, and
    ' its title kept.
    Friend Shared Function AcilanlariKapat(ByVal Is1 As Action) As List(Of String)
        Dim Acilan As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If f.Modal AndAlso f.Visible Then Acilan.Add(f.Text) : f.Close()
                               Next
                           End Sub
        t.Start()
        Is1()
        t.Dispose()
        Return Acilan
    End Function

    <Fact>
    Public Sub YeniProje_HasNoFileName_KaydetAsksForOne_ThenSavesToIt()
        Dim M As MDIMain = Global.selvelio.My.MyProject.Forms.MDIMain
        Dim Dosya As String = Path.Combine(Path.GetTempPath(), "selvelio-kaydet.sbm")
        File.Delete(Dosya)
        ' The last project was closed with "No": its file name is still there.
        FileName = Dosya
        Form1Closed = True
        Try
            Assert.Equal({"Proje Kartı"}, Tikla(M.NewToolStripMenuItem))
            Assert.Null(FileName)

            ' Ctrl+S, without opening the Dosya menu: Save As asks for a name (cancelled here).
            Assert.True(M.SaveToolStripMenuItem.Enabled)
            Assert.Equal(1, Tikla(M.SaveToolStripMenuItem).Count)
            Assert.False(File.Exists(Dosya))

            FileName = Dosya
            MyProje.Name = "Çamlık Sitesi"
            Assert.Empty(Tikla(M.SaveToolStripMenuItem))
            ProjeFunc.NewProje()
            Load_Binary(Dosya)
            Assert.Equal("Çamlık Sitesi", MyProje.Name)
        Finally
            Global.selvelio.My.MyProject.Forms.Form1.Dispose()
            Form1Closed = True
        End Try
    End Sub
End Class
