Imports selvelio.ProjeFunc
Imports selvelio.STRFunc
''' <summary>
''' Form1.OdaKarti_Click sets these fields on the default instance, shows it and copies them back
''' into the room whatever the dialog result. They change only when OK is pressed, so Cancel writes
''' the room's own values back. rhb (Oda.hb(), worked out from ha and hs) is only shown.
''' </summary>
Public Class RoomCard
    Public rName As String
    Public rAlan, rCevre, rha, rhk, rhd, rhb, rhs, rhser, rSK As Single

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' As in MSCard, a box that fails to convert keeps it and every field after it unchanged,
            ' and the dialog stays open.
            rName = frmName.Text
            rAlan = frmAlan.Text
            rCevre = frmCevre.Text
            rha = frmHa.Text
            rhk = frmHk.Text
            rhd = frmHd.Text
            rhs = frmHs.Text
            rhser = frmHser.Text
            rSK = frmSK.Text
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

    Private Sub frmTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmAlan.KeyPress, frmCevre.KeyPress, frmHa.KeyPress, frmHk.KeyPress, frmHd.KeyPress, frmHs.KeyPress, frmHser.KeyPress, frmSK.KeyPress
        Dim key As Short
        key = Asc(e.KeyChar)
        If TextLockSingle(key) = False Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub RoomCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            frmName.Text = rName
            frmAlan.Text = rAlan
            frmCevre.Text = rCevre
            frmHa.Text = rha
            frmHk.Text = rhk
            frmHd.Text = rhd
            frmHb.Text = rhb
            frmHs.Text = rhs
            frmHser.Text = rhser
            frmSK.Text = rSK
            ' The room names of table Odalar; the door count (DBOdaKapiSayByName) goes by them.
            frmName.Items.Clear()
            frmName.Items.AddRange(DBOdaNAMELIST.ToArray)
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
    Private Sub Calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_Alan.Click, Calc_Cevre.Click, Calc_Ha.Click, Calc_Hk.Click, Calc_Hd.Click, Calc_Hs.Click, Calc_Hser.Click, Calc_SK.Click
        TB_Calc.KutuyaHesapla(Me.Controls("frm" & Mid(sender.Name, 6)))
    End Sub
End Class
