''' <summary>
''' Edits the Tugla object held in SelTugla through a modal dialog: the load handler fills frmCins
''' with the list from GetTuglalar and copies the nine values into the input boxes, and OK copies
''' them back. Picking an entry in frmCins pulls its stored En, Boy and Yukseklik into the boxes,
''' and OK registers a typed name that is not in the list as a new type. Key filters and
''' TextboxNothignCheck keep the numeric boxes from staying empty, so the implicit conversions on OK
''' get 0 rather than an empty string. The AutoCalc buttons derive values from a throwaway Tugla
''' built from the current dimensions and wall area, and each Calc button opens TB_Calc at the
''' cursor to edit one box. The caller must set SelTugla before showing the form and reads
''' DialogResult to learn whether it was changed.
''' </summary>
Public Class TuglaCard
    Public SelTugla As Tugla

    ''' <summary>
    ''' Puts "0" into every empty TextBox so that later numeric conversions never see an empty
    ''' string. Other controls such as the frmCins ComboBox are left alone. Boxes that already hold
    ''' text, even non-numeric text, are not touched.
    ''' </summary>
    Private Sub TextboxNothignCheck()
        Try
            ' Direct children of the form and of Panel1 are visited. frmAdet, frmKum, frmCimento
            ' and frmSu sit inside Panel1.
            For Each Cnt As Control In New Control() {Me, Panel1}
            ' The loop variable is Object, so Text is reached through late binding, which needs
            ' Option Strict to be off for this file.
            For Each dNM As Object In Cnt.Controls
                ' The exact type name is compared, so only plain TextBox instances match, not
                ' classes derived from TextBox.
                If dNM.GetType.ToString = "System.Windows.Forms.TextBox" Then
                    If dNM.Text = "" Then
                        ' The integer 0 becomes the string "0" when it is assigned to Text.
                        dNM.Text = 0
                    End If
                End If
            Next
            Next
        Catch ex As Exception
            ' Every handler in this class logs a caught exception as four lines through
            ' AddtoAppDebugger and does not rethrow it. Work done before the failure stays done;
            ' for example, boxes already set to "0" keep that value.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Writes the box values into SelTugla and closes with OK. Because SelTugla is a shared object,
    ''' the caller sees the new values through its own reference.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' This runs before the assignments so that empty boxes convert as 0.
            TextboxNothignCheck()

            ' Each Text is converted implicitly to the property's type. Text that fails to convert
            ' stops the remaining assignments, is logged, and the dialog stays open.
            SelTugla.Cins = frmCins.Text
            SelTugla.En = frmEn.Text
            SelTugla.Boy = frmBoy.Text
            SelTugla.Yukseklik = frmYuk.Text
            SelTugla.DuvarAlan = frmDuvarAlan.Text
            SelTugla.Adet = frmAdet.Text
            SelTugla.KumDeger = frmKum.Text
            SelTugla.CimentoDeger = frmCimento.Text
            SelTugla.SuDeger = frmSu.Text

            ' A negative SelectedIndex means the name was typed rather than picked from the list.
            ' The name is stored as a new type with the current dimension texts only if
            ' TuglaTipExist does not know it. Typing "X" with En 19, Boy 9 and Yuk 5, for example,
            ' adds that type, and the next GetTuglalar list can offer it.
            If frmCins.SelectedIndex < 0 Then
                If TuglaTipExist(frmCins.Text) = False Then
                    AddTuglaTip(frmCins.Text, frmEn.Text, frmBoy.Text, frmYuk.Text)
                End If
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
            ' Leaving here skips setting DialogResult, so the dialog stays open and the user can
            ' correct the box that failed. SelTugla may already hold the assignments made before
            ' the failure.
            Exit Sub
        End Try

        ' This is reached only when every value above was saved.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written back to SelTugla on this path, because values are copied only in
    ''' OK_Button_Click.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TuglaCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' MyOpacity is applied on every load, so all dialogs using it share the same
            ' transparency.
            Me.Opacity = MyOpacity

            ' The list is added to the items before any text is set, so frmCins.Text can match an
            ' existing entry.
            Dim XSrc As ArrayList = GetTuglalar()
            frmCins.Items.AddRange(XSrc.ToArray)
            ' Cins is set before the dimension boxes. If this selection raises
            ' SelectedIndexChanged and fills En, Boy and Yuk from the stored type, the lines below
            ' still overwrite them with the values saved in SelTugla. If SelTugla is Nothing, this
            ' line throws, the exception is logged, and the boxes stay empty.
            frmCins.Text = SelTugla.Cins
            frmEn.Text = SelTugla.En
            frmBoy.Text = SelTugla.Boy
            frmYuk.Text = SelTugla.Yukseklik
            frmDuvarAlan.Text = SelTugla.DuvarAlan
            frmAdet.Text = SelTugla.Adet
            frmKum.Text = SelTugla.KumDeger
            frmCimento.Text = SelTugla.CimentoDeger
            frmSu.Text = SelTugla.SuDeger
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Picking a known type fills the three dimension boxes with its stored En, Boy and Yukseklik.
    ''' This replaces whatever the user had typed in them.
    ''' </summary>
    Private Sub frmCins_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmCins.SelectedIndexChanged
        Try
            ' A name that is not found leaves the dimension boxes unchanged.
            If TuglaTipExist(frmCins.Text) = True Then
                frmEn.Text = TuglaEn(frmCins.Text)
                frmBoy.Text = TuglaBoy(frmCins.Text)
                frmYuk.Text = TuglaYukseklik(frmCins.Text)
            End If
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Filters key presses for the decimal boxes through TextLockSingle, then makes sure no TextBox
    ''' on the form is left empty.
    ''' </summary>
    Private Sub SingleTextBoxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmEn.KeyPress, frmBoy.KeyPress, frmYuk.KeyPress, frmDuvarAlan.KeyPress, frmSu.KeyPress, frmCimento.KeyPress, frmKum.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' This must be read before TextboxNothignCheck, which turns the empty text into "0".
        Dim WasEmpty As Boolean = (sender.Text = "")

        If TextLockSingle(KeyAscii) = False Then
            ' A rejected key is replaced by a null character, so the box inserts nothing.
            e.KeyChar = Nothing
        End If

        ' KeyPress fires before the character reaches the box. Example: frmEn is empty and "5" is
        ' typed; the box becomes "0", then the whole box is selected, and the "5" replaces the
        ' selection, leaving "5". If the key was rejected, the box keeps a selected "0". The check
        ' covers every box, so another box emptied earlier also becomes "0" at this point.
        TextboxNothignCheck()
        If WasEmpty Then sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Works the same way as SingleTextBoxlar_KeyPress, but uses TextLockInteger because frmAdet
    ''' holds a count.
    ''' </summary>
    Private Sub IntegerTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmAdet.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Dim WasEmpty As Boolean = (sender.Text = "")

        If TextLockInteger(KeyAscii) = False Then
            e.KeyChar = Nothing
        End If

        TextboxNothignCheck()
        If WasEmpty Then sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Fills frmAdet from Auto_Deger of a temporary Tugla with an empty name, built from the
    ''' current dimension texts and wall area. SelTugla is not touched. Text that does not convert
    ''' makes the constructor or the DuvarAlan assignment throw, and frmAdet keeps its value.
    ''' </summary>
    Private Sub AutoCalcBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCalcBut.Click
        Try
            Dim A As New Tugla("", frmEn.Text, frmBoy.Text, frmYuk.Text)
            A.DuvarAlan = frmDuvarAlan.Text
            ' CInt rounds halves to the even number, so 37.5 gives 38 and 36.5 gives 36.
            frmAdet.Text = CInt(A.Auto_Deger)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same temporary Tugla as AutoCalcBut_Click, but fills frmKum from Auto_KumDeger.
    ''' </summary>
    Private Sub AutoCalcBut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCalcBut1.Click
        Try
            Dim A As New Tugla("", frmEn.Text, frmBoy.Text, frmYuk.Text)
            A.DuvarAlan = frmDuvarAlan.Text
            ' Math.Round with no mode also rounds halves to even, so 12.5 gives 12 and 13.5 gives
            ' 14. The result is a whole number.
            frmKum.Text = Math.Round(A.Auto_KumDeger)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Works like AutoCalcBut1_Click, but for the Cimento value.
    ''' </summary>
    Private Sub AutoCalcBut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCalcBut2.Click
        Try
            Dim A As New Tugla("", frmEn.Text, frmBoy.Text, frmYuk.Text)
            A.DuvarAlan = frmDuvarAlan.Text
            frmCimento.Text = Math.Round(A.Auto_CimentoDeger)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Works like AutoCalcBut1_Click, but for the Su value.
    ''' </summary>
    Private Sub AutoCalcBut3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCalcBut3.Click
        Try
            Dim A As New Tugla("", frmEn.Text, frmBoy.Text, frmYuk.Text)
            A.DuvarAlan = frmDuvarAlan.Text
            frmSu.Text = Math.Round(A.Auto_SuDeger)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Opens the TB_Calc helper at the mouse position, seeded with frmEn's text, and writes its
    ''' result back only when the helper closes with OK.
    ''' </summary>
    Private Sub Calc_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But1.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            ' Items starts as Nothing. The dialog receives the list only if SagTusItemleri
            ' produced one.
            SagTusItemleri(Items)
            Pt = Cursor.Position

            ' The cursor position places the helper next to the clicked button.
            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmEn.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                ' The result goes through CSng before it becomes text, so a value such as 2.50 is
                ' shown as 2.5.
                frmEn.Text = CSng(Dly.ReturnValue)
            End If
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' disposed here.
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmBoy.
    ''' </summary>
    Private Sub Calc_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But2.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmBoy.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmBoy.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmYuk.
    ''' </summary>
    Private Sub Calc_But3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But3.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmYuk.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmYuk.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for the wall area box frmDuvarAlan.
    ''' </summary>
    Private Sub Calc_But4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But4.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmDuvarAlan.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmDuvarAlan.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmAdet. The value comes through CSng, so it is not held to
    ''' whole numbers the way typed input is.
    ''' </summary>
    Private Sub Calc_But5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But5.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmAdet.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmAdet.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmKum.
    ''' </summary>
    Private Sub Calc_But6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But6.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmKum.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmKum.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmCimento.
    ''' </summary>
    Private Sub Calc_But7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But7.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmCimento.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmCimento.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same as Calc_But1_Click, but for frmSu.
    ''' </summary>
    Private Sub Calc_But8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But8.Click
        Try
            Dim Pt As Point
            Dim Items As CalcItemType()
            SagTusItemleri(Items)
            Pt = Cursor.Position

            Dim Dly As New TB_Calc(Pt.X, Pt.Y, frmSu.Text)
            If IsNothing(Items) = False Then
                Dly.GetItem = Items
            End If

            Dly.ShowDialog()
            If Dly.DialogResult = System.Windows.Forms.DialogResult.OK Then
                frmSu.Text = CSng(Dly.ReturnValue)
            End If
            Dly.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
End Class
