''' <summary>
''' A modal dialog for choosing a position number between 1 and SelectedKatAdet for the item named
''' SelectedName. The caller sets the three public fields before showing it, and reads SelectedYer
''' back after an OK result.
''' </summary>
Public Class KatYeri
    Public SelectedName As String
    Public SelectedYer As Long
    Public SelectedKatAdet As Long
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' The combo text is converted to Long implicitly. Empty or non-numeric text throws;
            ' the error is logged, SelectedYer keeps its earlier value, and the dialog still
            ' closes with OK.
            SelectedYer = ComboBox1.Text

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub KatYeri_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            Me.Text = "Kat : " + SelectedName + " yeri"
            ComboBox1.Items.Clear()
            Dim a As Long
            ' SelectedKatAdet of 3 lists 1, 2, 3; zero or less lists nothing.
            For a = 1 To SelectedKatAdet
                ComboBox1.Items.Add(a)
            Next
            ' Shows the preset value even when it is outside the listed range.
            ComboBox1.Text = SelectedYer
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
        End Try

    End Sub
End Class
