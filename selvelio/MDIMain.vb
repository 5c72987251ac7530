' Runs the program's MDI main window and connects its menus and toolbar to project state held
' outside this class: FileName, MyProje and Form1Closed. New, Open and a path given on the command
' line all follow one sequence: close any open Form1, reset with NewProje, load with Load_Binary
' when there is a file, show Form1 as a child, show the modal ProjectCard, then call SetStatus1.
' Save writes straight to FileName when there is one and otherwise goes through Save As. DB_Load
' runs at startup and DB_Save on every close.
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports System.Math

Public Class MDIMain
    Private m_ChildFormNumber As Integer = 0

    Sub SetStatus1()
        If Not IsNothing(FileName) Then
            ' For example, FileName "proje.sbm" shows "Dosya : proje.sbm"; a Nothing FileName
            ' blanks the panel.
            Status1.Text = "Dosya : " + FileName
        Else
            Status1.Text = String.Empty
        End If
        ' The Dosya menu's items follow the project too, so that Ctrl+S works without the menu.
        FileMenu_Click(Nothing, Nothing)
    End Sub

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        ' Form1Closed False means Form1 is still open, so it must close before a new project
        ' replaces the current one.
        If Form1Closed = False Then
            Form1.Close()
            ' Form1's own close handling can cancel the close; Form1Closed then stays False, and
            ' the current project is left as it is.
            If Form1Closed = False Then Exit Sub
        End If

        NewProje()
        ' With no file name, the first Save goes through Save As.
        FileName = Nothing

        Form1.MdiParent = Me
        Form1.Show()

        ' ShowDialog blocks, so the status line is refreshed only after the project card is
        ' dismissed.
        ProjectCard.ShowDialog()

        SetStatus1()
    End Sub

    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim OpenFileDialog = New OpenFileDialog()

        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog.Filter = "Proje Dosyaları (*.sbm)|*.sbm|All Files (*.*)|*.*"

        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            ' Same order as ShowNewForm and the command-line path in MDIMain_Load: close an open
            ' Form1 (its save question can cancel), NewProje, load, show Form1 as a child, then the
            ' modal project card.
            If Form1Closed = False Then
                Form1.Close()
                If Form1Closed = False Then Exit Sub
            End If
            ' FileName is set before the load, so a later Save writes back to the file that was
            ' opened.
            FileName = OpenFileDialog.FileName

            NewProje()
            Load_Binary(FileName)

            Form1.MdiParent = Me
            Form1.Show()

            ProjectCard.ShowDialog()

            SetStatus1()
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim SaveFileDialog = New SaveFileDialog

        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Proje Dosyaları (*.sbm)|*.sbm|All Files (*.*)|*.*"

        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            ' FileName keeps the chosen path, so later plain Saves write to this file without
            ' asking again.
            FileName = SaveFileDialog.FileName

            Save_Binary(FileName)

            ' When the project window is already closed, the saved project and its name are
            ' dropped from memory. SetStatus1 then blanks the status and disables the save and
            ' cost menus.
            If Form1Closed = True Then
                MyProje = Nothing
                FileName = Nothing
            End If

            SetStatus1()
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        ' MdiChildren returns an array, so children closing during the loop do not change what is
        ' being iterated.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click, SaveToolStripMenuItem.Click
        ' For example, a new project has a Nothing FileName and opens the Save As dialog.
        ' Cancelling that dialog leaves FileName Nothing.
        If Not IsNothing(FileName) Then
            Call SaveToolStripMenuItem_Click(sender, e)
        Else
            Call SaveAsToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    Private Sub MDIMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close of the main window and does not touch e.Cancel. It pairs with
        ' DB_Load in MDIMain_Load.
        DB_Save()
    End Sub

    Private Sub MDIMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "AI4CAD-M1 " & "METRAJ VE MALİYET PROGRAMI"

        DB_Load()

        ' CheckKey runs before any file named on the command line is opened.
        Call CheckKey()

        ' Init Job Done
        SetStatus1()
        MyOpacity = 0.9

        ' Enable OPEN FORM from COMMAND LINE
        If Command() <> "" Then
            ' The whole argument is one path, in quotes or not.
            FileName = Command().Trim(""""c)

            ' Unlike New and Open, this path does not check Form1Closed first.
            NewProje()
            Load_Binary(FileName)

            Form1.MdiParent = Me
            Form1.Show()

            ProjectCard.ShowDialog()

            SetStatus1()
        End If


    End Sub

    Private Sub CompanyCardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompanyCardToolStripMenuItem.Click
        ' CompanyCard is shown as a non-modal child. The same form instance is used on every
        ' click.
        CompanyCard.MdiParent = Me
        CompanyCard.Show()
    End Sub

    Private Sub OptionsMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsMenuItem.Click
        OptionsCard.MdiParent = Me
        OptionsCard.Show()
    End Sub

    Private Sub MaliyetMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaliyetMenuItem.Click
        MaliyetForm.MdiParent = Me
        MaliyetForm.Show()
    End Sub

    Private Sub FileMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileMenu.Click
        ' Save (through Save As when there is no file name yet), Save As and the cost tables need
        ' a project in memory, not a file name.
        If IsNothing(MyProje) Then
            SaveToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem.Enabled = False
            MaliyetMenuItem.Enabled = False
        Else
            SaveToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            MaliyetMenuItem.Enabled = True
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reached from SaveToolStripButton_Click when FileName is set, so the file is overwritten
        ' without a dialog.
        Save_Binary(FileName)

        If Form1Closed = True Then
            MyProje = Nothing
            FileName = Nothing
        End If

        SetStatus1()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ÜrünAnahtarıGirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÜrünAnahtarıGirToolStripMenuItem.Click
        ' A new dialog is created for each click and disposed after it closes, because ShowDialog
        ' does not dispose the form.
        Dim ProductKey As New ProductKeyDialog1
        ProductKey.ShowDialog()
        ProductKey.Dispose()
    End Sub

    Private Sub SendTOExcel_But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendTOExcel_But.Click
        ' Grids and tab names are paired by position: MGrid1 goes to "İnce İnşaat" and MGrid2 to
        ' "Kaba İnşaat". Both arrays must keep the same length and order.
        Dim MyDataGridViews() As DataGridView = {MaliyetForm.MGrid1, MaliyetForm.MGrid2}
        Dim MyTabNames() As String = {"İnce İnşaat", "Kaba İnşaat"}
        DataGridView2Excel(MyDataGridViews, MyTabNames)
    End Sub
End Class
