''' <summary>
''' Dialog that edits one named entry with a trip count, two decimal amounts, three flags and a
''' comment, exchanged with the caller through the public Sel fields. The caller sets the Sel fields
''' before showing the form, and Load copies them into the controls. OK fills empty numeric boxes
''' with 0, parses every control back into the Sel fields, and registers a typed name that is not
''' yet known through AddKamyon. Only when all of that succeeds does the dialog close with OK. Any
''' exception is logged through AddtoAppDebugger rather than raised.
''' </summary>
Public Class KamyonCard

    Public SelName As String
    Public SelSefer As Integer
    Public SelHacim As Single
    Public SelMazot As Single
    Public SelAmortisman As Boolean
    Public SelTamiratBakim As Boolean
    Public SelOzelGider As Boolean
    Public SelComment As String
    ''' <summary>
    ''' Filled once when the form is constructed; Load adds its items to the frmName list only when
    ''' it is not Nothing.
    ''' </summary>
    Public CinsList As Collections.ArrayList = GetKamyons()

    Private Sub TextboxNothignCheck()
        Try
            For Each tbx In Me.Controls
                ' The exact type-name match means subclasses of TextBox are skipped.
                If tbx.GetType.ToString = "System.Windows.Forms.TextBox" Then
                    If tbx.Text = "" Then
                        ' Only these three boxes get 0, so that CInt and CSng in OK see a number
                        ' instead of an empty string.
                        If tbx.name = "frmSefer" Or tbx.name = "frmHacim" Or tbx.name = "frmMazot" Then
                            tbx.Text = 0
                        End If
                    End If
                End If
            Next
            If frmMazot.Text = "" Then
                frmMazot.Text = 0
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            TextboxNothignCheck()
            With Me
                .SelName = Me.frmName.Text
                ' Text that is not a number, such as "abc", still throws here; the Catch then
                ' exits before DialogResult is set, so the dialog stays open.
                .SelSefer = CInt(Me.frmSefer.Text)
                .SelHacim = CSng(Me.frmHacim.Text)
                .SelMazot = CSng(Me.frmMazot.Text)
                .SelAmortisman = Me.frmAmortisman.Checked
                .SelTamiratBakim = Me.frmTamiratBakim.Checked
                .SelOzelGider = Me.frmOzelGider.Checked
                .SelComment = Me.frmComment.Text
                ' A negative SelectedIndex means the name was typed rather than picked from the
                ' list, and KamyonExist keeps the same name from being added twice.
                If (Me.frmName.SelectedIndex < 0) And Not KamyonExist(.SelName) Then
                    AddKamyon(.SelName)
                End If
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
            Exit Sub
        End Try
        ' This runs only when the Try completed, so the dialog returns OK only after every
        ' Sel field was set.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub KamyonCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With Me
                .Opacity = MyOpacity
                If Not IsNothing(CinsList) Then
                    .frmName.Items.AddRange(CinsList.ToArray)
                End If
                ' The numeric Sel fields are turned into text implicitly, so a caller that never
                ' set them shows 0.
                .frmName.Text = .SelName
                .frmSefer.Text = .SelSefer
                .frmHacim.Text = .SelHacim
                .frmMazot.Text = .SelMazot
                .frmAmortisman.Checked = .SelAmortisman
                .frmTamiratBakim.Checked = .SelTamiratBakim
                .frmOzelGider.Checked = .SelOzelGider
                .frmComment.Text = .SelComment
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try

    End Sub

    Private Sub frmSingleTextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmSefer.KeyPress, frmMazot.KeyPress
        ' Handles frmSefer and frmMazot; replacing a rejected key with ChrW(0) keeps it out of the
        ' box.
        If Not TextLockSingle(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

End Class
