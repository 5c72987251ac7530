''' <summary>
''' Edits the shared MyCompanies array from one form. A combo box lists company names, and text
''' boxes show the fields of the entry whose array index is held in SelectedID. Save, Delete, New
''' and Sort change the array in place and then call RefreshData, which rebuilds the list and
''' selects SelectedID again. Setting the combo's SelectedIndex raises its change handler, so the
''' list position and the array index stay the same number. Exceptions caught in the handlers are
''' written to AddToAppDebugger rather than shown.
''' </summary>
Public Class CompanyCard
    ''' <summary>
    ''' Array index of the company on screen. Save writes to this slot and Delete removes it, and it
    ''' also serves as the combo's SelectedIndex, so it must stay within 0 to UBound(MyCompanies).
    ''' </summary>
    Dim SelectedID As Long

    Private Sub RefreshData()
        ' Screen ı hazırlar

        Try
            ClearFrm()
            Dim myInt As Long = UBound(MyCompanies)
            Dim Cnt As Long

            ' Names are added in array order, so item n is MyCompanies(n); the other handlers rely
            ' on this to map SelectedIndex back to the array.
            For Cnt = 0 To myInt
                frmName.Items.Add(MyCompanies(Cnt).Name)
            Next

            Cnt = SelectedID

            ' This raises frmName_SelectedIndexChanged, which already fills the fields; the block
            ' below writes them again directly.
            Me.frmName.SelectedIndex = CInt(SelectedID)

            With MyCompanies(Cnt)
                Me.frmAdress.Text = .Adress
                Me.frmTel.Text = .Tel
                Me.frmFax.Text = .Fax
                Me.frmWeb.Text = .Web
                Me.frmEmail.Text = .EMail
                Me.frmVergiNo.Text = CStr(.VergiNo)
            End With

            ' Kayıt varsa Sil butonu kullnılabilsin. Boş ise kapalı olmalı
            If myInt > 0 Then
                ' myInt is the upper bound, so Delete is enabled only when there are two or more
                ' records; one record gives myInt 0 and keeps at least one entry in the array.
                Me.ButDelete.Enabled = True
            Else
                Me.ButDelete.Enabled = False
            End If

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub ClearFrm()

        Dim ix As Object
        Dim cnt As Integer

        Try
            ' First Clear the screen

            ix = Me.Controls.Count - 1
            ' Walks the control collection from index 1 and blanks text and combo boxes; the name
            ' list is emptied separately, because clearing Text leaves its items.
            For cnt = 1 To ix
                If TypeOf Me.Controls(cnt) Is TextBox Then
                    Me.Controls(cnt).Text = ""
                ElseIf TypeOf Me.Controls(cnt) Is ComboBox Then
                    Me.Controls(cnt).Text = ""
                End If

            Next
            Me.frmName.Items.Clear()

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub CompanyCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens on the first company.
        SelectedID = 0&
        RefreshData()
    End Sub

    Private Sub ButClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClose.Click
        Me.Close()
    End Sub


    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        Dim Cnt As Long

        Try
            Cnt = SelectedID

            ' A failed check exits before any field is written, so the record stays unchanged.
            ' CLng later rounds fractions, e.g. 12.6 is stored as 13.
            If Not IsNumeric(Me.frmVergiNo.Text) Then
                MsgBox("Vergi No sayı olmalıdır.", MsgBoxStyle.Exclamation)
                Me.frmVergiNo.Focus()
                Exit Sub
            End If

            With MyCompanies(Cnt)
                ' The name comes from the combo's edited text, so a rename shows in the list once
                ' RefreshData rebuilds it.
                .Name = Me.frmName.Text
                .Adress = Me.frmAdress.Text
                .Tel = Me.frmTel.Text
                .Fax = Me.frmFax.Text
                .Web = Me.frmWeb.Text
                .EMail = Me.frmEmail.Text
                ' The tax number was checked as numeric above, before any field was stored.
                .VergiNo = CLng(Me.frmVergiNo.Text)
            End With

            RefreshData()

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub ButNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNew.Click
        Dim myInt As Long

        Try
            myInt = UBound(MyCompanies)
            ' Grows the array by one and keeps the existing records. With three records (UBound 2)
            ' it becomes 0 to 3, and the placeholder sits at index 3.
            ReDim Preserve MyCompanies(myInt + 1)
            MyCompanies(myInt + 1) = New Companies
            MyCompanies(myInt + 1).Name = "Yeni"
            MyCompanies(myInt + 1).Adress = "Adres Girin"
            MyCompanies(myInt + 1).Tel = CStr(0)
            MyCompanies(myInt + 1).Fax = CStr(0)
            MyCompanies(myInt + 1).Web = ""
            MyCompanies(myInt + 1).EMail = ""

            RefreshData()

            ' RefreshData reselected the old SelectedID. Selecting the new index fires the change
            ' handler, which moves SelectedID to the new record so a following Save fills it.
            Me.frmName.SelectedIndex = CInt(myInt + 1)
            Me.frmName.Focus()

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub frmName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmName.SelectedIndexChanged
        Dim Cnt As Long

        Try
            ' User selection reaches SelectedID here, and Save and Delete use it as the array
            ' index.
            SelectedID = Me.frmName.SelectedIndex

            Cnt = SelectedID

            With MyCompanies(Cnt)
                Me.frmAdress.Text = .Adress
                Me.frmTel.Text = .Tel
                Me.frmFax.Text = .Fax
                Me.frmWeb.Text = .Web
                Me.frmEmail.Text = .EMail
                Me.frmVergiNo.Text = CStr(.VergiNo)
            End With

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        Dim myInt As Long
        Dim Cnt As Long

        Try
            Cnt = SelectedID

            myInt = UBound(MyCompanies)
            ' Removing the last slot needs only a shrink; otherwise later entries first shift down
            ' one. E.g. with four records, deleting index 1 moves entries 2 and 3 to 1 and 2, then
            ' cuts the array to 0 to 2.
            If Cnt = myInt Then
                ReDim Preserve MyCompanies(CInt(myInt - 1))
            Else
                For Cnt = SelectedID To (myInt - 1)
                    MyCompanies(Cnt) = MyCompanies(Cnt + 1)
                Next
                ReDim Preserve MyCompanies(CInt(myInt - 1))
            End If

            ' Selection moves to the entry before the removed one, or stays at 0, so it remains a
            ' valid index after the shrink.
            If SelectedID > 0 Then
                SelectedID = SelectedID - 1
            End If

            RefreshData()
            Me.frmName.Focus()


        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

    Private Sub ButSortAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSortAZ.Click
        Try
            ' Sorts in place with the Companies.SortByName comparer; positions change, so the
            ' selection is reset to the first entry.
            Array.Sort(MyCompanies, New Companies.SortByName)
            SelectedID = 0
            RefreshData()

        Catch ex As Exception
            AddToAppDebugger("Exception Raised")
            AddToAppDebugger("    Source:" & ex.Source)
            AddToAppDebugger("    StackTrace:" & ex.StackTrace)
            AddToAppDebugger("    Message:" & ex.Message)
        End Try

    End Sub

End Class
