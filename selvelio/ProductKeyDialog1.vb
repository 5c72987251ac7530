''' <summary>
''' Checks an entered product key against MyProduct.TRUEEVALCODE and, on a match, fills MyProduct's
''' licence fields and saves them with WriteProductKey. On load it shows the stored CPU id and end
''' date.
''' </summary>
Public Class ProductKeyDialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The comparison is exact and case-sensitive.
        If frmEvalCode.Text = MyProduct.TRUEEVALCODE Then
            MessageBox.Show("Ürün anahtarı güncellendi.", "Ürün Anahtarı Gir", MessageBoxButtons.OK, MessageBoxIcon.Information)

            MyProduct.CPUID = MyCPUID
            MyProduct.COMPANY = "DRANONIA"
            MyProduct.EVALCODE = MyProduct.TRUEEVALCODE
            ' Stored as Date.ToBinary, so the Load handler reads it back with Date.FromBinary.
            MyProduct.ENDDATE = Today.AddYears(1).ToBinary
            MyProduct.TODAY = New Date(Today.Year, Today.Month, Today.Day).ToBinary

            AddtoAppDebugger("Gerçek Ürün Oluştu")

            ' Runs only after every licence field is set.
            WriteProductKey()

        Else
            MessageBox.Show("Hatalı Ürün Anahtarı", "Ürün Anahtarı Gir", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' OK is returned even for a wrong key, so DialogResult does not show success.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ProductKeyDialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmCPUID.Text = MyProduct.CPUID
        frmEndDate.Text = Date.FromBinary(MyProduct.ENDDATE).ToString
    End Sub
End Class
