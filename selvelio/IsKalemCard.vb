''' <summary>
''' Form1.IsKalemiRename_Click uses the default instance: it sets SelectedName, CallingFor ("oda",
''' "kat", "daire" or "blok", column Class) and CallingFor2 (flat type or Nothing, column Class2),
''' shows it and copies SelectedID and SelectedName into the work item whatever the dialog result.
''' The list holds the IsKalemleri rows of that Class and Class2. On OK a name that is not in the
''' list is added to the table with them.
''' </summary>
Public Class IsKalemCard
    Public SelectedName As String
    Public SelectedID As Long
    Public CallingFor As String
    Public CallingFor2 As String
    ''' <summary>
    ''' Item i of frmAdi has the ID MyIDs(i); both lists are sorted by name.
    ''' </summary>
    Private MyIDs As ArrayList

    Private Sub ListeyiDoldur()
        MyIDs = IsKalemIDLIST(CallingFor, CallingFor2)
        frmAdi.Items.Clear()
        frmAdi.Items.AddRange(IsKalemNAMELIST(CallingFor, CallingFor2).ToArray)
    End Sub

    Private Sub IsKalemCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = MyOpacity
            ListeyiDoldur()
            frmAdi.Text = SelectedName
            ' The caller passes no ID but copies SelectedID back even after Cancel, so it starts as
            ' the ID of the given name: the one in this list, else the first row of that name.
            If frmAdi.Items.Contains(SelectedName) Then
                SelectedID = MyIDs(frmAdi.Items.IndexOf(SelectedName))
            Else
                SelectedID = IsKalemIDbyName(SelectedName)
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

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Dim i As Integer = frmAdi.Items.IndexOf(frmAdi.Text)
            If i >= 0 Then
                SelectedID = MyIDs(i)
            Else
                SelectedID = AddIsKalem(frmAdi.Text, CallingFor, CallingFor2)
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
    ''' Deletes the shown entry from table IsKalemleri (its AltIsKalemleri rows stay) and reloads the
    ''' list. A name that is not in the list is left alone.
    ''' </summary>
    Private Sub Sil_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sil_Button.Click
        Try
            Dim i As Integer = frmAdi.Items.IndexOf(frmAdi.Text)
            If i >= 0 Then
                RemoveIsKalem(MyIDs(i))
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

    Private Sub IsKalemCard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The floor and block callers set no CallingFor2; cleared here, a flat type from an earlier
        ' call does not filter their list.
        CallingFor2 = Nothing
    End Sub
End Class
