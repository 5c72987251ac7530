''' <summary>
''' A modal dialog that edits one integer for a named item: the constructor sets the caption and
''' starting value, OK or Cancel sets DialogResult and closes, and the caller then reads RScFc.
''' </summary>
Public Class ScFcDialog
    Public ReadOnly Property RScFc() As Integer
        Get
            Try
                Return CInt(frmScFc.Value)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Get
    End Property
    Public Sub New(ByVal pName As String, ByVal pScFc As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = pName & " Çarpanı"
        frmScFc.Value = pScFc
        Me.Opacity = DefMod.MyOpacity
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
