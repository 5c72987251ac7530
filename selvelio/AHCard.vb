''' <summary>
''' A modal dialog for editing six Single values, which it keeps in public fields so the caller can
''' read them after ShowDialog returns. The constructor stores the starting values, Load copies them
''' into six text boxes, and one shared KeyPress handler filters what can be typed into those boxes.
''' Each calculator button opens a TB_Calc dialog at the mouse position, seeded with one box's text,
''' and writes the result back into that box on OK. The OK button converts all six boxes and closes
''' with DialogResult.OK only if every conversion succeeds; failures in any handler are logged
''' through AddtoAppDebugger rather than shown.
''' </summary>
Public Class AHCard

    ''' <summary>
    ''' These fields hold the caller's values until a successful OK click replaces all six together,
    ''' so the caller should read them only after ShowDialog returns OK.
    ''' </summary>
    Public SelectedAlan As Single
    Public SelectedCevre As Single
    Public SelectedHa As Single
    Public SelectedHs As Single
    Public SelectedHk As Single
    Public SelectedSk As Single

    ''' <summary>
    ''' The constructor only stores the values; the text boxes are filled in Load, so field changes
    ''' made after construction but before the dialog is shown still appear in the boxes.
    ''' </summary>
    Public Sub New(ByVal sAlan As Single, ByVal sCevre As Single, ByVal sHa As Single, ByVal sHs As Single, _
                   ByVal sHk As Single, ByVal sSk As Single)

        InitializeComponent()
        SelectedAlan = sAlan
        SelectedCevre = sCevre
        SelectedHa = sHa
        SelectedHs = sHs
        SelectedHk = sHk
        SelectedSk = sSk
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' Fields are converted in this order. If one fails, no field changes, the error is
            ' logged, and the dialog stays open.
            ' CSng uses the current culture, and an empty box cannot be converted.
            Dim nAlan As Single = CSng(frmAlan.Text)
            Dim nCevre As Single = CSng(frmCevre.Text)
            Dim nHa As Single = CSng(frmHA.Text)
            Dim nHs As Single = CSng(frmHS.Text)
            Dim nHk As Single = CSng(frmHk.Text)
            Dim nSk As Single = CSng(frmSK.Text)
            SelectedAlan = nAlan
            SelectedCevre = nCevre
            SelectedHa = nHa
            SelectedHs = nHs
            SelectedHk = nHk
            SelectedSk = nSk

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
            Exit Sub

        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel never touches the fields, so the caller still sees the values passed to the
        ' constructor.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' A single handler serves all six text boxes, so any change to the key filter applies to every
    ''' field at once.
    ''' </summary>
    Private Sub frmTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
frmAlan.KeyPress, frmCevre.KeyPress, frmHA.KeyPress, frmHS.KeyPress, frmHk.KeyPress, frmSK.KeyPress
        ' Asc returns the character's code in the current ANSI code page, and CShort narrows it to
        ' the Int16 that TextLockSingle takes.
        Dim KeyCode As Int16 = CShort(Asc(e.KeyChar))
        ' Setting KeyChar to ChrW(0) discards the keystroke, so only keys that TextLockSingle
        ' accepts reach the box.
        If Not (TextLockSingle(KeyCode)) Then e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The handler is wired through Handles MyBase.Load, so its name does not affect when it runs.
    ''' </summary>
    Private Sub MSCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The Single is converted to text implicitly using the current culture; for example,
            ' 2.5 shows as "2,5" under a comma-decimal culture, and CSng in the OK handler reads
            ' it back the same way.
            frmAlan.Text = SelectedAlan
            frmCevre.Text = SelectedCevre
            frmHA.Text = SelectedHa
            frmHS.Text = SelectedHs
            frmHk.Text = SelectedHk
            frmSK.Text = SelectedSk
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try

    End Sub

    ''' <summary>
    ''' The calculator buttons differ only in which text box they read and write; this one edits
    ''' frmAlan.
    ''' </summary>
    Private Sub Calc_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But1.Click
        Try
            Dim GetFunc() As CalcItemType
            ' SagTusItemleri may leave GetFunc as Nothing, and the check below then skips setting
            ' GetItem on the calculator.
            SagTusItemleri(GetFunc)
            ' Cursor.Position is in screen coordinates, so the calculator opens where the mouse
            ' was when the button was clicked.
            Dim xy As Point = Cursor.Position
            ' The Using block disposes the calculator form once its modal loop ends and its result
            ' has been read.
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmAlan.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' ReturnValue goes through CSng before becoming text, so a value that cannot
                    ' be converted raises an error, which is logged, and the box keeps its old
                    ' text.
                    frmAlan.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

    ''' <summary>
    ''' Same calculator flow as above, reading from and writing to frmCevre.
    ''' </summary>
    Private Sub Calc_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But2.Click
        Try
            Dim GetFunc() As CalcItemType
            SagTusItemleri(GetFunc)
            Dim xy As Point = Cursor.Position
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmCevre.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    frmCevre.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

    ''' <summary>
    ''' Same calculator flow, bound to frmHA.
    ''' </summary>
    Private Sub Calc_But3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But3.Click
        Try
            Dim GetFunc() As CalcItemType
            SagTusItemleri(GetFunc)
            Dim xy As Point = Cursor.Position
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmHA.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    frmHA.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

    ''' <summary>
    ''' Same calculator flow, bound to frmHS.
    ''' </summary>
    Private Sub Calc_But4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But4.Click
        Try
            Dim GetFunc() As CalcItemType
            SagTusItemleri(GetFunc)
            Dim xy As Point = Cursor.Position
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmHS.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    frmHS.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

    ''' <summary>
    ''' Same calculator flow, bound to frmHk.
    ''' </summary>
    Private Sub Calc_But5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But5.Click
        Try
            Dim GetFunc() As CalcItemType
            SagTusItemleri(GetFunc)
            Dim xy As Point = Cursor.Position
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmHk.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    frmHk.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

    ''' <summary>
    ''' This handler is wired to Calc_But9 but edits frmSK, the sixth box; button numbers do not
    ''' match box order.
    ''' </summary>
    Private Sub Calc_But9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But9.Click
        Try
            Dim GetFunc() As CalcItemType
            SagTusItemleri(GetFunc)
            Dim xy As Point = Cursor.Position
            Using myTB_Calc As TB_Calc = New TB_Calc(xy.X, xy.Y, frmSK.Text)
                If Not IsNothing(GetFunc) Then myTB_Calc.GetItem = GetFunc

                myTB_Calc.ShowDialog()
                If myTB_Calc.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' As in the other calculator handlers, only an OK result changes the box, and
                    ' SelectedSk itself changes only when the dialog's OK button succeeds.
                    frmSK.Text = CSng(myTB_Calc.ReturnValue)
                End If
            End Using

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With (ex)
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With

        End Try
    End Sub

End Class
