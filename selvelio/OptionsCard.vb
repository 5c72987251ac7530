' Edits display settings kept in shared variables outside this class: a font, an opacity, and a
' background and text colour for each of twelve lettered rows (P, Z, X, C, V, B, D, K, O, I, A,
' T). On load, GetColorsFromRam copies the stored colours into the sample boxes and row labels,
' and the opacity is shown as a whole percentage. The colour buttons change only the form's own
' boxes and labels, so nothing reaches the shared colours or opacity until Save reads them back
' through PutColorsToRam and parses the opacity text. The font button is the exception: it writes
' Form1Font at once, with no Save needed. Errors in the load, save and font handlers are written
' to AddtoAppDebugger and the form stays open.
Imports System.Drawing.Text

Public Class OptionsCard

    Private Sub Font1_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Font1_But.Click
        Try
            ' Seeding the dialog with the font in use makes it open on that font instead of on
            ' whatever it held before.
            FontDialog1.Font = Form1Font
            ' With FontMustExist set, the dialog refuses a typed font name that is not installed,
            ' so only a real font can come back.
            FontDialog1.FontMustExist = True
            ' The result is not checked. If the user cancels, the dialog keeps the font set just
            ' above, so Form1Font is assigned a copy of its own value. Each place keeps its own
            ' copy: Mono's dialog disposes its Font when the choice changes.
            FontDialog1.ShowDialog()
            ' Form1Font changes here, outside the Save path, so pressing Close afterwards does not
            ' undo a font choice.
            Form1Font = FontDialog1.Font.Clone
            ' The sample label shows the new font straight away as a preview of what Form1Font now
            ' holds.
            frmFont1Disp.Font = FontDialog1.Font.Clone
        Catch ex As Exception
            ' The handler logs four lines (a header, then source, stack trace and message) and
            ' returns normally, so a failing font choice leaves Form1Font and the sample unchanged
            ' only if the failure came before their assignments.
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" & .Source)
                Call AddtoAppDebugger("    StackTrace:" & .StackTrace)
                Call AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Copies each row's pair of colours from the form to the shared variables, reading only the
    ''' Arka and On sample boxes and never the labels. Each Arka box feeds the row's ArkaColor and
    ''' each On box its OnColor, the mirror of GetColorsFromRam, so a new row must be added to both.
    ''' </summary>
    Sub PutColorsToRam()
        With Me
            PArkaColor = .PArkaDisp.BackColor
            POnColor = .POnDisp.BackColor

            ZArkaColor = .ZArkaDisp.BackColor
            ZOnColor = .ZOnDisp.BackColor

            XArkaColor = .XArkaDisp.BackColor
            XOnColor = .XOnDisp.BackColor

            CArkaColor = .CArkaDisp.BackColor
            COnColor = .COnDisp.BackColor

            VArkaColor = .VArkaDisp.BackColor
            VOnColor = .VOnDisp.BackColor

            BArkaColor = .BArkaDisp.BackColor
            BOnColor = .BOnDisp.BackColor

            DArkaColor = .DArkaDisp.BackColor
            DOnColor = .DOnDisp.BackColor

            KArkaColor = .KArkaDisp.BackColor
            KOnColor = .KOnDisp.BackColor

            OArkaColor = .OArkaDisp.BackColor
            OOnColor = .OOnDisp.BackColor

            IArkaColor = .IArkaDisp.BackColor
            IOnColor = .IOnDisp.BackColor

            AArkaColor = .AArkaDisp.BackColor
            AOnColor = .AOnDisp.BackColor

            TArkaColor = .TArkaDisp.BackColor
            TOnColor = .TOnDisp.BackColor

        End With
    End Sub
    ''' <summary>
    ''' Fills the form from the shared colours. Besides the two sample boxes, each row label gets
    ''' its Arka colour as background and its On colour as text, so the label previews the pair as
    ''' it will look together. For example, a white PArkaColor and a black POnColor give a white
    ''' PLabel with black text.
    ''' </summary>
    Sub GetColorsFromRam()
        With Me
            .PArkaDisp.BackColor = PArkaColor
            .POnDisp.BackColor = POnColor
            .PLabel.BackColor = PArkaColor
            .PLabel.ForeColor = POnColor

            .ZArkaDisp.BackColor = ZArkaColor
            .ZOnDisp.BackColor = ZOnColor
            .ZLabel.BackColor = ZArkaColor
            .ZLabel.ForeColor = ZOnColor

            .XArkaDisp.BackColor = XArkaColor
            .XOnDisp.BackColor = XOnColor
            .XLabel.BackColor = XArkaColor
            .XLabel.ForeColor = XOnColor

            .CArkaDisp.BackColor = CArkaColor
            .COnDisp.BackColor = COnColor
            .CLabel.BackColor = CArkaColor
            .CLabel.ForeColor = COnColor

            .VArkaDisp.BackColor = VArkaColor
            .VOnDisp.BackColor = VOnColor
            .VLabel.BackColor = VArkaColor
            .VLabel.ForeColor = VOnColor

            .BArkaDisp.BackColor = BArkaColor
            .BOnDisp.BackColor = BOnColor
            .BLabel.BackColor = BArkaColor
            .BLabel.ForeColor = BOnColor

            .DArkaDisp.BackColor = DArkaColor
            .DOnDisp.BackColor = DOnColor
            .Dlabel.BackColor = DArkaColor
            .Dlabel.ForeColor = DOnColor

            .KArkaDisp.BackColor = KArkaColor
            .KOnDisp.BackColor = KOnColor
            .KLabel.BackColor = KArkaColor
            .KLabel.ForeColor = KOnColor

            .OArkaDisp.BackColor = OArkaColor
            .OOnDisp.BackColor = OOnColor
            .OLabel.BackColor = OArkaColor
            .OLabel.ForeColor = OOnColor

            .IArkaDisp.BackColor = IArkaColor
            .IOnDisp.BackColor = IOnColor
            .ILabel.BackColor = IArkaColor
            .ILabel.ForeColor = IOnColor

            .AArkaDisp.BackColor = AArkaColor
            .AOnDisp.BackColor = AOnColor
            .ALabel.BackColor = AArkaColor
            .ALabel.ForeColor = AOnColor

            .TArkaDisp.BackColor = TArkaColor
            .TOnDisp.BackColor = TOnColor
            .TLabel.BackColor = TArkaColor
            .TLabel.ForeColor = TOnColor

        End With

    End Sub

    Private Sub OptionsCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The sample font is taken from FontDialog1's current Font, not from Form1Font.
            frmFont1Disp.Font = FontDialog1.Font.Clone
            ' The stored opacity is a fraction and is shown multiplied by 100, so a MyOpacity of
            ' 0.5 appears as 50.
            frmOpacity.Text = MyOpacity * 100
            ' Colours are loaded last, so a failure in the font or opacity step above skips them
            ' and leaves the boxes and labels at their designer colours.
            Call GetColorsFromRam()
        Catch ex As Exception
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" & .Source)
                Call AddtoAppDebugger("    StackTrace:" & .StackTrace)
                Call AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        Try
            ' Colours are stored before the opacity is parsed, so bad opacity text still saves the
            ' colours but leaves MyOpacity as it was.
            Call PutColorsToRam()
            ' CInt turns the text into a whole number, rounding a value such as 85.5 to 86, and
            ' non-numeric or empty text throws and is logged below. Dividing by 100 gives the
            ' fraction, so 85 becomes 0.85; the value is not clamped here, so 150 is stored as
            ' 1.5.
            MyOpacity = CInt(Me.frmOpacity.Text) / 100
            ' Focus goes to Close so that its LostFocus handler can later turn Save back on; if
            ' parsing failed above, these two lines do not run and Save stays enabled.
            ButClose.Select()
            ' Disabling Save shows the current values as stored until the user moves on.
            ButSave.Enabled = False
        Catch ex As Exception
            Call AddtoAppDebugger("Exception Raised")
            With ex
                Call AddtoAppDebugger("    Source:" & .Source)
                Call AddtoAppDebugger("    StackTrace:" & .StackTrace)
                Call AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        ' Colour and opacity changes not yet saved live only in the form's boxes and text, so
        ' closing drops them.
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Pairs with ButSave_Click: Save leaves focus on Close, and when the user moves focus anywhere
    ''' else, for example to a colour button, Save becomes available again.
    ''' </summary>
    Private Sub ButClose_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButClose.LostFocus
        ButSave.Enabled = True
    End Sub
   
    ''' <summary>
    ''' Every colour button below follows the same pattern: one shared dialog, then, on OK, the
    ''' colour goes to the row label and its sample box. The box must be set, because
    ''' PutColorsToRam reads only the boxes.
    ''' </summary>
    Private Sub ponSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles POnSec.Click
        ' Cancel leaves the label and box untouched. ColorDialog1 is shared and keeps its last
        ' chosen colour, so each button opens on the colour picked last, not on the row's current
        ' one.
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        PLabel.ForeColor = ColorDialog1.Color
        POnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub parkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Arka buttons set the label's background, while the On buttons set its text colour; both
        ' kinds also set the matching sample box.
        PLabel.BackColor = ColorDialog1.Color
        PArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub zonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ZLabel.ForeColor = ColorDialog1.Color
        ZOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub zarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ZLabel.BackColor = ColorDialog1.Color
        ZArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub xonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        XLabel.ForeColor = ColorDialog1.Color
        XOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub xarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XarkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        XLabel.BackColor = ColorDialog1.Color
        XArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub conSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        CLabel.ForeColor = ColorDialog1.Color
        COnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub carkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        CLabel.BackColor = ColorDialog1.Color
        CArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub vonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        VLabel.ForeColor = ColorDialog1.Color
        VOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub varkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        VLabel.BackColor = ColorDialog1.Color
        VArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub bonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        BLabel.ForeColor = ColorDialog1.Color
        BOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub barkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        BLabel.BackColor = ColorDialog1.Color
        BArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub donSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The D row label is named Dlabel; Visual Basic names are not case-sensitive, so the
        ' lower-case l still refers to that label.
        Dlabel.ForeColor = ColorDialog1.Color
        DOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub darkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dlabel.BackColor = ColorDialog1.Color
        DArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub konSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        KLabel.ForeColor = ColorDialog1.Color
        KOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub karkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        KLabel.BackColor = ColorDialog1.Color
        KArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub oonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        OLabel.ForeColor = ColorDialog1.Color
        OOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub oarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        OLabel.BackColor = ColorDialog1.Color
        OArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub ionSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ILabel.ForeColor = ColorDialog1.Color
        IOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub iarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ILabel.BackColor = ColorDialog1.Color
        IArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub aonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ALabel.ForeColor = ColorDialog1.Color
        AOnDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub aarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ALabel.BackColor = ColorDialog1.Color
        AArkaDisp.BackColor = ColorDialog1.Color
    End Sub

    Private Sub tonSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOnSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TLabel.ForeColor = ColorDialog1.Color
        TOnDisp.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' The T row is the last of the twelve. Adding a row needs a handler pair like this one, plus
    ''' matching lines in PutColorsToRam and GetColorsFromRam and shared variables for its two
    ''' colours.
    ''' </summary>
    Private Sub tarkaSec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TArkaSec.Click
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        TLabel.BackColor = ColorDialog1.Color
        ' Only this box value is read by Save; the label colour above is a preview that
        ' GetColorsFromRam redraws from the stored colours when the form loads again.
        TArkaDisp.BackColor = ColorDialog1.Color
    End Sub
End Class
