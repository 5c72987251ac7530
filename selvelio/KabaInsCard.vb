''' <summary>
''' A dialog for editing five Single values (sTemelAlan, sTemelCevre, sTemelKalinlik,
''' sBlokajKalinlik, sToprakAltiPerdeAlan), each shown in its own text box. The caller passes
''' starting values to the constructor. Load copies them into the boxes, and the caller reads the
''' public fields back after the dialog returns OK. KeyPress filtering and the five calculator
''' buttons change only the text boxes. The fields change only when OK converts all five boxes
''' successfully, and Cancel leaves them untouched.
''' </summary>
Public Class KabaInsCard

    ''' <summary>
    ''' Shared between caller and dialog: they seed the boxes in Load and receive the converted box
    ''' values in OK_Button_Click. They start at 0 unless the five-value constructor sets them.
    ''' </summary>
    Public sTemelAlan, sTemelCevre, sTemelKalinlik, sBlokajKalinlik, sToprakAltiPerdeAlan As Single

    ''' <summary>
    ''' Turns every blank text box into "0" so the later Single conversions have something to parse.
    ''' Only controls directly in Me.Controls are visited, and the type name must match exactly, so
    ''' a box nested in a container or a TextBox subclass is not touched.
    ''' </summary>
    Private Sub TextboxNothignCheck()
        Try
            Dim tmpObj As Object
            For Each tmpObj In Me.Controls
                If tmpObj.GetType.ToString = "System.Windows.Forms.TextBox" Then
                    If tmpObj.Text = "" Then
                        ' The late-bound assignment of the integer 0 stores the text "0".
                        tmpObj.Text = 0
                    End If
                End If
            Next
        Catch ex As Exception
            ' The exception is logged in four lines (marker, source, stack trace, message) and
            ' then swallowed. The same pattern ends every handler below, so a failure never
            ' escapes to the caller.
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Public Sub New()
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets only the title, so the five fields stay at 0 and Load fills every box with "0".
    ''' </summary>
    Public Sub New(ByVal Caption As String)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        Me.Text = Caption


    End Sub

    ''' <summary>
    ''' Stores the starting values in the fields. The boxes show them only later, when Load runs.
    ''' </summary>
    Public Sub New(ByVal Caption As String, ByVal sTA As Single, ByVal sTC As Single, ByVal sTK As Single, ByVal sBK As Single, ByVal sTAKPA As Single)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        Me.Text = Caption

        sTemelAlan = sTA
        sTemelCevre = sTC
        sTemelKalinlik = sTK
        sBlokajKalinlik = sBK
        sToprakAltiPerdeAlan = sTAKPA

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' Blank boxes must become "0" first, because converting an empty string to Single
            ' throws and would keep the dialog from closing.
            TextboxNothignCheck()

            ' All five boxes are converted into locals before any field is written. For example,
            ' if the third box holds "abc", the exception happens here and every field keeps its
            ' old value. The string-to-Single conversion follows the current culture's decimal
            ' separator.
            Dim tA As Single = frmTemelAlan.Text
            Dim tC As Single = frmTemelCevre.Text
            Dim tK As Single = frmTemelKalinlik.Text
            Dim bK As Single = frmBlokajKalinlik.Text
            Dim tAKPA As Single = frmToprakAltiPerdeAlan.Text

            sTemelAlan = tA
            sTemelCevre = tC
            sTemelKalinlik = tK
            sBlokajKalinlik = bK
            sToprakAltiPerdeAlan = tAKPA

            ' This runs only when every box converted, so the caller gets OK with all fields
            ' updated together.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' DialogResult is already OK, so a caller using ShowDialog sees OK once the form
            ' closes.
            Me.Close()
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' The fields are not touched, so after Cancel the caller still reads the values it passed
        ' in, or the last values accepted by OK.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub KabaInsCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' MyOpacity is applied before the boxes are filled.
            Me.Opacity = MyOpacity
            ' Each Single field is converted to its text form here, so a constructor value of 12.5
            ' appears as "12.5" with the culture's separator.
            frmTemelAlan.Text = sTemelAlan
            frmTemelCevre.Text = sTemelCevre
            frmTemelKalinlik.Text = sTemelKalinlik
            frmBlokajKalinlik.Text = sBlokajKalinlik
            frmToprakAltiPerdeAlan.Text = sToprakAltiPerdeAlan
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all five boxes. The key's character code goes to TextLockSingle, and when
    ''' that returns False the KeyChar is overwritten so the typed character is not accepted as is.
    ''' </summary>
    Private Sub frmTextboxlar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmTemelCevre.KeyPress, frmToprakAltiPerdeAlan.KeyPress, frmBlokajKalinlik.KeyPress, frmTemelKalinlik.KeyPress, frmTemelAlan.KeyPress
        Dim key As Short
        key = Asc(e.KeyChar)
        If Not TextLockSingle(key) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub Calc_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But1.Click
        Try
            Dim NewItem As CalcItemType()
            ' NewItem is passed uninitialised and is given to the calculator only if
            ' SagTusItemleri leaves it non-Nothing.
            ProjeFunc.SagTusItemleri(NewItem)

            Dim cePosition As Point
            cePosition = Cursor.Position

            ' The calculator opens at the mouse position and starts from the current text of
            ' frmTemelAlan. Using disposes it whether or not OK was chosen.
            Using TB_Id As New TB_Calc(cePosition.X, cePosition.Y, Me.frmTemelAlan.Text)

                If Not IsNothing(NewItem) Then
                    TB_Id.GetItem = NewItem
                End If

                TB_Id.ShowDialog()
                If TB_Id.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' ReturnValue passes through CSng before reaching the box. A value that cannot
                    ' convert throws, is logged below, and leaves the box unchanged. The field
                    ' itself changes only when OK is pressed.
                    Me.frmTemelAlan.Text = CSng(TB_Id.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Calc_But1_Click, but for frmTemelCevre.
    ''' </summary>
    Private Sub Calc_But2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But2.Click
        Try
            Dim NewItem As CalcItemType()
            ProjeFunc.SagTusItemleri(NewItem)

            Dim cePosition As Point
            cePosition = Cursor.Position

            Using TB_Id As New TB_Calc(cePosition.X, cePosition.Y, Me.frmTemelCevre.Text)

                If Not IsNothing(NewItem) Then
                    TB_Id.GetItem = NewItem
                End If

                TB_Id.ShowDialog()
                If TB_Id.DialogResult = Windows.Forms.DialogResult.OK Then
                    Me.frmTemelCevre.Text = CSng(TB_Id.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Calc_But1_Click, but for frmTemelKalinlik.
    ''' </summary>
    Private Sub Calc_But3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But3.Click
        Try
            Dim NewItem As CalcItemType()
            ProjeFunc.SagTusItemleri(NewItem)

            Dim cePosition As Point
            cePosition = Cursor.Position

            Using TB_Id As New TB_Calc(cePosition.X, cePosition.Y, Me.frmTemelKalinlik.Text)

                If Not IsNothing(NewItem) Then
                    TB_Id.GetItem = NewItem
                End If

                TB_Id.ShowDialog()
                If TB_Id.DialogResult = Windows.Forms.DialogResult.OK Then
                    Me.frmTemelKalinlik.Text = CSng(TB_Id.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Calc_But1_Click, but for frmBlokajKalinlik.
    ''' </summary>
    Private Sub Calc_But4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But4.Click
        Try
            Dim NewItem As CalcItemType()
            ProjeFunc.SagTusItemleri(NewItem)

            Dim cePosition As Point
            cePosition = Cursor.Position

            Using TB_Id As New TB_Calc(cePosition.X, cePosition.Y, Me.frmBlokajKalinlik.Text)

                If Not IsNothing(NewItem) Then
                    TB_Id.GetItem = NewItem
                End If

                TB_Id.ShowDialog()
                If TB_Id.DialogResult = Windows.Forms.DialogResult.OK Then
                    Me.frmBlokajKalinlik.Text = CSng(TB_Id.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Calc_But1_Click, but for frmToprakAltiPerdeAlan.
    ''' </summary>
    Private Sub Calc_But5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But5.Click
        Try
            Dim NewItem As CalcItemType()
            ProjeFunc.SagTusItemleri(NewItem)

            Dim cePosition As Point
            cePosition = Cursor.Position

            Using TB_Id As New TB_Calc(cePosition.X, cePosition.Y, Me.frmToprakAltiPerdeAlan.Text)

                If Not IsNothing(NewItem) Then
                    TB_Id.GetItem = NewItem
                End If

                TB_Id.ShowDialog()
                If TB_Id.DialogResult = Windows.Forms.DialogResult.OK Then
                    Me.frmToprakAltiPerdeAlan.Text = CSng(TB_Id.ReturnValue)
                End If
            End Using
        Catch ex As Exception
            ProjeFunc.AddtoAppDebugger("Exception Raised")
            With ex
                ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

End Class
