''' <summary>
''' Modal dialog that shows an integer in the frmScFc control, titled with the passed name followed
''' by " Çarpanı", and hands the edited value back through RScFc. OK and Cancel each set
''' DialogResult before closing, so the caller checks the result and then reads RScFc.
''' </summary>
Public Class ScFcDialog

    Public ReadOnly Property RScFc() As Integer
        Get
            Try
                ' If the conversion throws, the details go to AddtoAppDebugger and the getter
                ' returns the Integer default of 0.
                Return Convert.ToInt32(frmScFc.Value)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Get

    End Property

    Public Sub New(ByVal pName As String, ByVal pScFc As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Text = pName & " Çarpanı"
        frmScFc.Value = pScFc
        Me.Opacity = MyOpacity
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
