Public Class ProjectCard

    Private Sub ProjectCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = DefMod.MyOpacity
            'projekarti ile ilgili combobox ve diğer girdilerin okunması
            frmSirketAdi.Items.Clear()
            ' If MyCompanies is Nothing, UBound throws. The load then stops here and every field
            ' stays blank.
            For II As Long = 0 To UBound(DefMod.MyCompanies, 1)
                frmSirketAdi.Items.Add(DefMod.MyCompanies(II).Name)
            Next
            frmProjeAdi.Text = DefMod.MyProje.Name
            frmSirketAdi.Text = DefMod.MyProje.SirketAdi
            ' A date outside the picker's range (a new project's is empty) ends the load, leaving
            ' the later fields empty. Mono's picker can't parse the date from text.
            frmTarih.Value = DefMod.MyProje.Tarih
            frmAdaParsel.Text = DefMod.MyProje.AdaParsel
            frmRuhsatNo.Text = DefMod.MyProje.RuhsatNo
            frmMevkii.Text = DefMod.MyProje.Mevkii
            frmDonum.Text = DefMod.MyProje.Donum
            frmSantiyeSefi.Text = DefMod.MyProje.SantiyeSefi
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try

    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        Try
            ProjeFunc.ProjeBilgisiGir( _
                                        frmProjeAdi.Text, _
                                        frmSirketAdi.Text, _
                                        frmTarih.Value, _
                                        frmAdaParsel.Text, _
                                        frmRuhsatNo.Text, _
                                        frmMevkii.Text, _
                                        frmDonum.Text, _
                                        frmSantiyeSefi.Text _
                                        )
            ' Save is disabled after a successful save, and focus moves to Close so that leaving
            ' Close re-enables it. A failed save skips this and the tree refresh, and is logged
            ' and reported to the user.
            ButSave.Enabled = False
            ButClose.Focus()
            ProjeFunc.RefreshTreeView()
        Catch ex As Exception
            MsgBox("Proje kartı kaydedilemedi: " & ex.Message, MsgBoxStyle.Exclamation)
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try

    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save becomes available again as soon as focus leaves Close, for example to edit a field.
    ''' </summary>
    Private Sub ButClose_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.LostFocus
        ButSave.Enabled = True
    End Sub

End Class
