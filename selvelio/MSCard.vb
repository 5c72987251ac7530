' A dialog for editing six Single values. The constructor stores the starting values in public
' fields, Load copies them into six text boxes, and OK converts the box text back into those
' fields. Keystrokes in every box are filtered through TextLockSingle, and each box has a button
' that opens a TB_Calc calculator at the mouse position, seeded with that box's current text. The
' caller reads the public fields after ShowDialog returns OK.
Imports selvelio.ProjeFunc
Imports selvelio.STRFunc
Public Class MSCard
    ''' <summary>
    ''' These fields are both the dialog's input and its output. Cancel never writes them, so after
    ''' Cancel the caller reads back the constructor values unchanged.
    ''' </summary>
    Public SelectedAlan, SelectedCevre, SelectedHa, SelectedHs, SelectedHk, SelectedSk As Single

    ''' <summary>
    ''' MSCard_Load reads these fields, so they must be assigned here, before the form is shown.
    ''' </summary>
    Public Sub New(ByVal sAlan As Single, ByVal sCevre As Single, ByVal sHa As Single, ByVal sHs As Single, ByVal sHk As Single, ByVal sSk As Single)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SelectedAlan = sAlan
        SelectedCevre = sCevre
        SelectedHa = sHa
        SelectedHs = sHs
        SelectedHk = sHk
        SelectedSk = sSk
    End Sub

    ''' <summary>
    ''' The fields are written in order from the boxes, and each assignment converts text to Single
    ''' implicitly.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' These conversions follow the current culture. If one field fails to convert, it and
            ' every field after it keep their earlier values, and the dialog stays open.
            SelectedAlan = frmAlan.Text
            SelectedCevre = frmCevre.Text
            SelectedHa = frmHA.Text
            SelectedHs = frmHS.Text
            SelectedHk = frmHk.Text
            SelectedSk = frmSK.Text
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + ex.Source)
                AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
                AddtoAppDebugger("    Message:" + ex.Message)
            End With
            Exit Sub
        End Try
        ' This is reached only when all six conversions succeed, so a caller that sees OK can rely
        ' on every field matching its box.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The fields are not touched here, so they keep whatever they held before the dialog opened.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all six boxes, so any change to the allowed characters applies to every
    ''' field at once.
    ''' </summary>
    Private Sub frmTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmAlan.KeyPress, frmCevre.KeyPress, frmHA.KeyPress, frmHS.KeyPress, frmHk.KeyPress, frmSK.KeyPress
        Dim key As Short
        key = Asc(e.KeyChar)
        ' TextLockSingle receives the character code of the key and decides whether that key may
        ' be typed.
        If TextLockSingle(key) = False Then
            ' Replacing the character with ChrW(0) means the box receives a null character instead
            ' of the rejected key.
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Each assignment turns a Single into text using the current culture, so a value of 12.5
    ''' appears as "12,5" where the comma is the decimal separator. OK_Button_Click then converts
    ''' that text back under the same culture.
    ''' </summary>
    Private Sub MSCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            frmAlan.Text = SelectedAlan
            frmCevre.Text = SelectedCevre
            frmHA.Text = SelectedHa
            frmHS.Text = SelectedHs
            frmHk.Text = SelectedHk
            frmSK.Text = SelectedSk
        Catch ex As Exception
            ' A conversion failure here is logged, and the remaining boxes keep their designer
            ' text.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + ex.Source)
                AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
                AddtoAppDebugger("    Message:" + ex.Message)
            End With
        End Try

    End Sub

    ''' <summary>
    ''' RetItems starts as Nothing and is passed to SagTusItemleri. It is handed to the calculator
    ''' only if it is no longer Nothing after that call. The calculator opens at the cursor's screen
    ''' position, seeded with frmAlan's current text. On OK, ReturnValue goes through CSng before it
    ''' is written back, so the box gets a value rounded to Single precision. If CSng or the
    ''' calculator throws, the exception is logged and frmAlan keeps its old text.
    ''' </summary>
    Private Sub Calc_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But1.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmAlan.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                ' If ReturnValue cannot be converted by CSng, control jumps to the Catch block and
                ' frmAlan is left unchanged.
                frmAlan.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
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
    ''' Uses the same flow as Calc_But1_Click, reading from and writing back to frmCevre.
    ''' </summary>
    Private Sub Calc_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But2.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmCevre.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                frmCevre.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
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
    ''' Uses the same flow as Calc_But1_Click, reading from and writing back to frmHA.
    ''' </summary>
    Private Sub Calc_But3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But3.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmHA.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                frmHA.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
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
    ''' Uses the same flow as Calc_But1_Click, reading from and writing back to frmHS.
    ''' </summary>
    Private Sub Calc_But4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But4.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmHS.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                frmHS.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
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
    ''' Uses the same flow as Calc_But1_Click, reading from and writing back to frmHk.
    ''' </summary>
    Private Sub Calc_But5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But5.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmHk.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                frmHk.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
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
    ''' Uses the same flow as Calc_But1_Click, reading from and writing back to frmSK. Calc_But9 is
    ''' the button bound to the sixth field.
    ''' </summary>
    Private Sub Calc_But9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But9.Click
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, frmSK.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The value is written only when the calculator closes with OK, and it still goes
                ' through CSng, so a non-numeric result leaves frmSK unchanged.
                frmSK.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + ex.Source)
                AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
                AddtoAppDebugger("    Message:" + ex.Message)
            End With
        End Try
    End Sub
End Class
