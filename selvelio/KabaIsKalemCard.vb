''' <summary>
''' Form1.KabaIsRename_Click and KabaIsKalemRename_Click make one with the entry's name and ID, set
''' KabaInsaatLevel, show it and copy SelectedName and SelectedID back whatever the dialog result.
''' Both change only when OK is pressed. On OK a name that is not in the list is added to the
''' level's table.
''' </summary>
Public Class KabaIsKalemCard
    Public SelectedName As String
    Public SelectedID As Long
    ''' <summary>
    ''' 1 lists table KABAINS (the jobs of a rough-construction part), 2 the KABAINS2 rows of the
    ''' parent job given to the constructor (its work items).
    ''' </summary>
    Public KabaInsaatLevel As Integer
    Private MyParentID As Long
    ''' <summary>
    ''' Item i of frmAdi has the ID MyIDs(i); both lists are sorted by name.
    ''' </summary>
    Private MyIDs As ArrayList

    Public Sub New(ByVal pName As String, ByVal pID As Long)
        Me.New(pName, pID, 0)
    End Sub

    Public Sub New(ByVal pName As String, ByVal pID As Long, ByVal pParentID As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SelectedName = pName
        SelectedID = pID
        MyParentID = pParentID
    End Sub

    Private Sub ListeyiDoldur()
        frmAdi.Items.Clear()
        If KabaInsaatLevel = 1 Then
            MyIDs = DBKabaINS_IDLIST()
            frmAdi.Items.AddRange(DBKabaINS_NAMELIST.ToArray)
        Else
            MyIDs = DBKabaINS2_IDLIST(MyParentID)
            frmAdi.Items.AddRange(DBKabaINS2_NAMELIST(MyParentID).ToArray)
        End If
    End Sub

    Private Sub KabaIsKalemCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            ListeyiDoldur()
            frmAdi.Text = SelectedName
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Dim i As Integer = frmAdi.Items.IndexOf(frmAdi.Text)
            If i >= 0 Then
                SelectedID = MyIDs(i)
            ElseIf KabaInsaatLevel = 1 Then
                SelectedID = AddKabaINS(frmAdi.Text)
            Else
                SelectedID = AddKabaINS2(MyParentID, frmAdi.Text)
            End If
            SelectedName = frmAdi.Text
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the shown entry from the level's table (rows of the level below stay) and reloads the
    ''' list. A name that is not in the list is left alone.
    ''' </summary>
    Private Sub Sil_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sil_Button.Click
        Try
            Dim i As Integer = frmAdi.Items.IndexOf(frmAdi.Text)
            If i >= 0 Then
                If KabaInsaatLevel = 1 Then
                    RemoveKabaINSByID(MyIDs(i))
                Else
                    RemoveKabaINS2ByID(MyIDs(i))
                End If
                ListeyiDoldur()
                frmAdi.Text = ""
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

    Private Sub frmAdi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmAdi.TextChanged
        ' An empty name would be added to the table as a blank entry.
        OK_Button.Enabled = (frmAdi.Text <> "")
    End Sub
End Class
