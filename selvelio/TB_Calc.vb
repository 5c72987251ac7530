''' <summary>
''' Calculator popup. New opens it at a screen point with the box's text; GetItem, set after New,
''' is listed in Load. OK computes the expression into ReturnValue; an empty or malformed
''' expression keeps the dialog open, so the caller's box stays as it was.
''' </summary>
Public Class TB_Calc
    Public GetItem As CalcItemType()
    Public ReturnValue As Double

    Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal startText As String)
        InitializeComponent()
        Me.Location = New Point(x, y)
        frmIfade.Text = startText
    End Sub

    Private Sub TB_Calc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            frmItemler.Items.Clear()
            If GetItem IsNot Nothing Then
                For Each Item As CalcItemType In GetItem
                    frmItemler.Items.Add(Item.Name & " = " & Item.Value)
                Next
            End If
            frmIfade.SelectionStart = frmIfade.Text.Length
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A double-clicked item puts its value at the caret.
    ''' </summary>
    Private Sub frmItemler_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmItemler.DoubleClick
        If frmItemler.SelectedIndex < 0 Then Return
        frmIfade.SelectedText = GetItem(frmItemler.SelectedIndex).Value
        frmIfade.Focus()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' Numbers are typed and listed in the culture's format ("12,5" under Turkish);
            ' DataTable.Compute reads them with ".".
            Dim Ifade As String = frmIfade.Text.Replace(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")
            ' Only numbers (listed values may read "1.5E-05") and + - * / ( ): Compute also takes
            ' comparisons, text and functions, and CDbl would turn "1=1" (True) into -1.
            If Ifade Like "*[!0-9.Ee+*/() -]*" Then Throw New FormatException()
            Dim Sonuc As Double = CDbl(New DataTable().Compute(Ifade, ""))
            If Double.IsInfinity(Sonuc) Or Double.IsNaN(Sonuc) Then Throw New OverflowException()
            ReturnValue = Sonuc
        Catch ex As Exception
            lblHata.Text = "Geçersiz ifade."
            Return
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the calculator at the cursor with Box's text and the project's quantities; OK writes the
    ''' result into Box.
    ''' </summary>
    Public Shared Sub KutuyaHesapla(ByVal Box As TextBox)
        Try
            Dim pntMouse As System.Drawing.Point
            Dim RetItems() As CalcItemType
            Call SagTusItemleri(RetItems)
            pntMouse = Cursor.Position
            Dim MyDialog As New TB_Calc(pntMouse.X, pntMouse.Y, Box.Text)
            If IsNothing(RetItems) = False Then
                MyDialog.GetItem = RetItems
            End If
            MyDialog.ShowDialog()
            If MyDialog.DialogResult = Windows.Forms.DialogResult.OK Then
                Box.Text = CSng(MyDialog.ReturnValue)
            End If
            MyDialog.Dispose()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" + ex.Source)
            AddtoAppDebugger("    StackTrace:" + ex.StackTrace)
            AddtoAppDebugger("    Message:" + ex.Message)
        End Try
    End Sub
End Class
