Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Exercises the keypress filters and the calculator dialog by calling their members directly,
''' since no form is ever shown; the private handlers are reached by name through reflection, so
''' renaming any of them makes GetMethod return Nothing and the Invoke call fail.
''' </summary>
Public Class CalcTests

    ''' <summary>
    ''' Is1 runs under tr-TR, where the comma is the decimal separator; the Finally puts the old
    ''' culture back even when an assertion throws, so later code on this thread is not left in
    ''' Turkish.
    ''' </summary>
    Private Shared Sub TurkceIle(ByVal Is1 As Action)
        Dim Eski As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-TR")
        Try
            Is1()
        Finally
            Thread.CurrentThread.CurrentCulture = Eski
        End Try
    End Sub

    ' Runs the dialog's own OK handler on a form that is never shown.
    Private Shared Sub TamamaBas(ByVal f As TB_Calc)
        GetType(TB_Calc).GetMethod("OK_Button_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TextLockSingle_TakesDigitsBackspaceAndTheCultureDecimalSeparator()
        TurkceIle(Sub()
                      Assert.True(STRFunc.TextLockSingle(AscW("7")))
                      ' 8 is the backspace key code, which both filters must let through.
                      Assert.True(STRFunc.TextLockSingle(8))
                      ' Under tr-TR the comma is the decimal separator, so it passes while the
                      ' period is refused.
                      Assert.True(STRFunc.TextLockSingle(AscW(",")))
                      Assert.False(STRFunc.TextLockSingle(AscW(".")))
                      Assert.False(STRFunc.TextLockSingle(AscW("a")))
                  End Sub)
    End Sub

    <Fact>
    Public Sub TextLockInteger_TakesDigitsAndBackspace_AndNumberOfKeyReadsThem()
        Assert.True(STRFunc.TextLockInteger(AscW("0")))
        Assert.True(STRFunc.TextLockInteger(8))
        Assert.False(STRFunc.TextLockInteger(AscW(",")))
        Assert.False(STRFunc.TextLockInteger(AscW("K")))
        Assert.Equal(12L, ProjeFunc.NumberOfKey("Kat12"))
    End Sub

    <Fact>
    Public Sub TB_Calc_OkComputesTypedNumbersAndAPickedItem()
        TurkceIle(Sub()
                      ' The third argument seeds the expression, so "2*" is already in frmIfade
                      ' before anything is appended.
                      Dim f As New TB_Calc(0, 0, "2*")
                      f.GetItem = New CalcItemType() {New CalcItemType With {.Name = "Blok.Daire.Kat:1.Alanı", .Value = "12,5"}}
                      ' Load is invoked by hand because the form is never shown; it has to run
                      ' after GetItem is set and before an index is selected.
                      GetType(TB_Calc).GetMethod("TB_Calc_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f, EventArgs.Empty})
                      f.frmItemler.SelectedIndex = 0
                      ' The expected text below shows that the double-click appends the item's
                      ' Value "12,5", not its Name.
                      GetType(TB_Calc).GetMethod("frmItemler_DoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.frmItemler, EventArgs.Empty})
                      f.frmIfade.AppendText("+0,5")
                      Assert.Equal("2*12,5+0,5", f.frmIfade.Text)
                      TamamaBas(f)
                      Assert.Equal(DialogResult.OK, f.DialogResult)
                      ' Worked: 2*12,5 is 25, plus 0,5 gives 25,5, read with the comma as the
                      ' decimal separator.
                      Assert.Equal(25.5F, CSng(f.ReturnValue))
                  End Sub)
    End Sub

    ''' <summary>
    ''' Each case must leave DialogResult unset and put a message in lblHata: no text, a trailing
    ''' operator, division by zero, and a comparison instead of a number.
    ''' </summary>
    <Theory>
    <InlineData("")>
    <InlineData("2*")>
    <InlineData("1/0")>
    <InlineData("1=1")>
    Public Sub TB_Calc_EmptyOrMalformedExpressionIsNotOk(ByVal Ifade As String)
        Dim f As New TB_Calc(0, 0, Ifade)
        TamamaBas(f)
        Assert.NotEqual(DialogResult.OK, f.DialogResult)
        Assert.NotEqual("", f.lblHata.Text)
    End Sub

End Class
