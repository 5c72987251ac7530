Imports selvelio.ProjeFunc
Imports selvelio.STRFunc
''' <summary>
''' Form1.OdaKarti_Click sets these fields from the garden's Oda.BC on the default instance, shows
''' it and copies them back whatever the dialog result. They change only when OK is pressed, so
''' Cancel writes the garden's own values back. bName is only shown in the title.
''' </summary>
Public Class GardenCard
    Public bName As String
    Public bAlan, bCevre, bCparapet, bHtoprak, bHcakil, bHkorkuluk, bCkorkuluk, bHdolgu, bAdolgu, bBHACakil, bBHAToprak, bHParapet As Single

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' As in MSCard, a box that fails to convert keeps it and every field after it unchanged,
            ' and the dialog stays open.
            bAlan = frmAlan.Text
            bCevre = frmCevre.Text
            bCparapet = frmCparapet.Text
            bHParapet = frmHParapet.Text
            bCkorkuluk = frmCkorkuluk.Text
            bHkorkuluk = frmHkorkuluk.Text
            bHtoprak = frmHtoprak.Text
            bBHAToprak = frmBHAToprak.Text
            bHcakil = frmHcakil.Text
            bBHACakil = frmBHACakil.Text
            bHdolgu = frmHdolgu.Text
            bAdolgu = frmAdolgu.Text
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + ex.Source)
                AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
                AddtoAppDebugger("    Message:" + ex.Message)
            End With
            Exit Sub
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmAlan.KeyPress, frmCevre.KeyPress, frmCparapet.KeyPress, frmHParapet.KeyPress, frmCkorkuluk.KeyPress, frmHkorkuluk.KeyPress, frmHtoprak.KeyPress, frmBHAToprak.KeyPress, frmHcakil.KeyPress, frmBHACakil.KeyPress, frmHdolgu.KeyPress, frmAdolgu.KeyPress
        Dim key As Short
        key = Asc(e.KeyChar)
        If TextLockSingle(key) = False Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub GardenCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            Me.Text = bName & " Kartı"
            frmAlan.Text = bAlan
            frmCevre.Text = bCevre
            frmCparapet.Text = bCparapet
            frmHParapet.Text = bHParapet
            frmCkorkuluk.Text = bCkorkuluk
            frmHkorkuluk.Text = bHkorkuluk
            frmHtoprak.Text = bHtoprak
            frmBHAToprak.Text = bBHAToprak
            frmHcakil.Text = bHcakil
            frmBHACakil.Text = bBHACakil
            frmHdolgu.Text = bHdolgu
            frmAdolgu.Text = bAdolgu
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + ex.Source)
                AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
                AddtoAppDebugger("    Message:" + ex.Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Every calculator button Calc_X writes into the box frmX, as MSCard's Calc_But handlers do.
    ''' </summary>
    Private Sub Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_Alan.Click, Calc_Cevre.Click, Calc_Cparapet.Click, Calc_HParapet.Click, Calc_Ckorkuluk.Click, Calc_Hkorkuluk.Click, Calc_Htoprak.Click, Calc_BHAToprak.Click, Calc_Hcakil.Click, Calc_BHACakil.Click, Calc_Hdolgu.Click, Calc_Adolgu.Click
        TB_Calc.KutuyaHesapla(Me.Controls("frm" & Mid(sender.Name, 6)))
    End Sub
End Class
