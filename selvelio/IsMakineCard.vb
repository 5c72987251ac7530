''' <summary>
''' Dialog for editing one work-machine entry, with the public Sel fields as both input and output.
''' Load copies the Sel values into the controls and fills the frmName list from CinsList. OK fills
''' blank number boxes with 0, copies the controls back into the Sel fields, and records a newly
''' typed name through AddIsmakine before closing with DialogResult.OK. Cancel closes without
''' touching the Sel fields. A KeyPress filter limits the two number boxes to keys that
''' TextLockSingle accepts.
''' </summary>
Public Class IsMakineCard
    Public SelName As String
    Public SelDeger As Single
    Public SelBirim As String
    Public SelMazot As Single

    Public SelAmortisman As Boolean
    Public SelTamiratBakim As Boolean
    Public SelOzelGider As Boolean

    Public SelComment As String


    ''' <summary>
    ''' Filled by GetIsmakines when the form instance is created. Load adds its items only when it
    ''' is not Nothing.
    ''' </summary>
    Public CinsList As ArrayList = GetIsmakines()

    ''' <summary>
    ''' Blank number boxes become 0, because OK converts their Text straight to Single and an empty
    ''' string would throw. The loop only sees controls placed directly on the form, so frmMazot is
    ''' checked again by name.
    ''' </summary>
    Private Sub TextboxNothignCheck()
        Try
            For Each Ctrl In Me.Controls
                If Ctrl.GetType.ToString = "System.Windows.Forms.TextBox" AndAlso Ctrl.Text = "" AndAlso (Ctrl.name = "frmDeger" Or Ctrl.name = "frmMazot") Then
                    Ctrl.Text = 0
                End If
            Next
            If frmMazot.Text = "" Then
                frmMazot.Text = 0
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            TextboxNothignCheck()
            With Me
                .SelName = frmName.Text
                ' Non-numeric text makes this conversion throw. The error is logged, and the form
                ' stays open with the fields partly set.
                .SelDeger = frmDeger.Text
                .SelBirim = frmBirim.Text
                .SelMazot = frmMazot.Text
                .SelAmortisman = frmAmortisman.Checked
                .SelTamiratBakim = frmTamiratBakim.Checked
                .SelOzelGider = frmOzelGider.Checked
                .SelComment = frmComment.Text
                ' A negative SelectedIndex means the name was typed, not picked from the list. And
                ' does not short-circuit, so IsmakineExist is called in both cases.
                If frmName.SelectedIndex < 0 And Not IsmakineExist(.SelName) Then
                    AddIsmakine(.SelName)
                End If

            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
            Exit Sub
        End Try
        ' This runs only when the Try completed, so the dialog closes with OK only after every
        ' field was set.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The Sel fields keep the values they had when Load ran.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub IsMakineCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With Me
                .Opacity = MyOpacity
                If Not IsNothing(CinsList) Then
                    .frmName.Items.AddRange(CinsList.ToArray)
                End If
                .frmName.Text = .SelName
                .frmDeger.Text = .SelDeger
                .frmBirim.Text = .SelBirim
                .frmMazot.Text = .SelMazot
                .frmAmortisman.Checked = .SelAmortisman
                .frmTamiratBakim.Checked = .SelTamiratBakim
                .frmOzelGider.Checked = .SelOzelGider
                .frmComment.Text = .SelComment
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    Private Sub frmSingleTextBoxes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    frmDeger.KeyPress, frmMazot.KeyPress
        Dim charcode As Short
        charcode = Asc(e.KeyChar)
        ' Any character that TextLockSingle rejects is overwritten, so it never reaches the number
        ' box.
        If Not TextLockSingle(charcode) Then
            e.KeyChar = ""
        End If
    End Sub
End Class
