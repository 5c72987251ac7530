''' <summary>
''' Collects one sub-item for a caller: a name picked from a list or typed, a unit, a quantity, ten
''' minha values and a comment, handed back through the public Selected fields. The caller sets the
''' position numbers, MyParentIsKalemID, KabaInsaatmi and the Selected fields before showing the
''' form. AltIsKalemCard_Load then builds the name list from one of two ID sources and loads the
''' stored values into the controls. Picking a name refills the unit list, and the auto-calculate
''' button runs one of two formula methods that read MyProje and write a rounded quantity into
''' frmDeger. OK copies the boxes back, resolving or adding the sub-item ID, and closes with
''' DialogResult.OK; Press_AutoCalcBut, Press_OK and Press_Cancel drive the same handlers from
''' outside.
''' </summary>
Public Class AltIsKalemCard
    Public MyCallerClass As String
    ''' <summary>
    ''' These locate the room that most AutoCalculation formulas read, as
    ''' Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo). The stairwell, hall and
    ''' facade formulas stop at Dairesi(MyDaireNo), and the chimney formula uses MyKatNo only to
    ''' read that floor's KatYeri. None of them is checked here, so a number outside its collection
    ''' ends in the logged exception and leaves the value box unchanged.
    ''' </summary>
    Public MyOdaNo, MyKatNo, MyDaireNo As Long
    ''' <summary>
    ''' Passed as it is to Bloku in every room, stairwell, hall and facade formula.
    ''' </summary>
    Public MyBlokNo As Object
    ''' <summary>
    ''' The foundation formulas read KabaInsaati(MyKabaNo), then KabaInsIsı(MyKabaINSNo) for sibling
    ''' work items and IsKalemi(MyKabaINS2No) for sibling sub-items.
    ''' </summary>
    Public MyKabaNo, MyKabaINSNo, MyKabaINS2No, MyKabaINS3No, MyParentIsKalemID As Long
    ''' <summary>
    ''' Both input and output. AltIsKalemCard_Load writes it into frmAdi, which also selects the
    ''' matching name if one exists, and OK_Button_Click replaces it with the box text, whether that
    ''' text was picked from the list or typed.
    ''' </summary>
    Public SelectedName As String
    ''' <summary>
    ''' Shown in frmDeger on load. It is replaced from frmDeger when OK succeeds, and by
    ''' Press_AutoCalcBut when the calculation leaves a nonzero number; the auto-calculate button on
    ''' its own changes only the box.
    ''' </summary>
    Public SelectedValue As Single
    ''' <summary>
    ''' Assigned to frmBirim after frmAdi.Text during load, so the stored unit replaces the last
    ''' unit that the name selection handler preselects. OK_Button_Click reads it back from the box,
    ''' whatever unit is showing then.
    ''' </summary>
    Public SelectedBirim As String
    ''' <summary>
    ''' Eleven elements, 0 to 10. The form only reads and writes 1 to 10.
    ''' </summary>
    Public SelectedMinha(10) As Single
    ''' <summary>
    ''' Put into frmComment on load and read back from it on OK; nothing in the form checks or
    ''' changes it in between.
    ''' </summary>
    Public SelectedComment As String
    ''' <summary>
    ''' Output only. OK_Button_Click sets it from the ID list at the picked index, or from
    ''' AddSubIsKalem or AddKabaINS3 when the name was typed. Cancel leaves whatever the caller put
    ''' here.
    ''' </summary>
    Public SelectedID As Long
    ''' <summary>
    ''' Set by the caller before the form is shown. False selects MySubIDs with the SubIsKalem
    ''' lookups and AutoCalculation; True selects the DBKabaINS3 lists keyed by MywID() and
    ''' AutoCalculation_Kaba. Load, the name selection handler, the auto-calculate button and OK all
    ''' branch on it, so it must keep one value from load until OK, or a name from one list would be
    ''' looked up in the other.
    ''' </summary>
    Public KabaInsaatmi As Boolean
    ''' <summary>
    ''' Filled in AltIsKalemCard_Load. Item i of frmAdi is read back as MySubIDs(i).
    ''' </summary>
    Private MySubIDs() As Long


    Private Function MywID() As Long
        ' Returns MyParentIsKalemID. Both ID sources key their lists on it.
        MywID = MyParentIsKalemID
    End Function

    ''' <summary>
    ''' Puts 0 into an empty frmDeger so that the later Single conversion does not throw. Other text
    ''' boxes are left as they are.
    ''' </summary>
    Private Sub TextboxNothignCheck()
        Try
            Dim d As Object
            For Each d In Me.Controls
                ' Only direct children of the form are visited, so frmComment, which sits inside
                ' GroupBox1, is never reached. The match is made on the type name and control name
                ' strings, so renaming frmDeger stops the zero fill without any error.
                If d.GetType().ToString = "System.Windows.Forms.TextBox" Then
                    ' d is declared As Object, so Text and name are resolved late, at run time.
                    ' And evaluates both operands, so the name is read even when the text is not
                    ' empty. Assigning the number 0 to Text stores the string "0", which the
                    ' Single conversion in OK_Button_Click reads as zero.
                    If d.Text = "" And d.name = "frmDeger" Then d.Text = 0
                End If
            Next
        Catch ex As Exception
            ' Failures are only logged. OK_Button_Click carries on after this call and reads
            ' frmDeger whatever happened here.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Sets OK and the unit box from the name and unit texts. It runs after loading and after every
    ''' name, unit or minha change.
    ''' </summary>
    Private Sub OkEnabledOrDisabled()

        ' With a name present, an empty unit alone keeps OK off: name "X" with unit "" gives a
        ' disabled OK, and any unit text enables it, whether or not that text is one of the listed
        ' units.
        If frmBirim.Text = "" Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If

        ' This test runs last; with a name present it keeps the result of the unit test above.
        ' An empty name also locks the unit box.
        If frmAdi.Text = "" Then
            OK_Button.Enabled = False
            ' Disabling frmBirim does not clear it, so a unit left from an earlier name stays
            ' shown while the name box is empty.
            frmBirim.Enabled = False
        Else
            frmBirim.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills frmDeger from the stored foundation dimensions and from sub-items already saved in the
    ''' foundation work groups. Exceptions are logged and leave the box unchanged.
    ''' </summary>
    Private Sub AutoCalculation_Kaba()
        Try
            AddtoAppDebugger("---Begin: Kaba İş Auto Calculation---")
            ' A typed name has no index and therefore no ID. Nothing is calculated, and frmDeger
            ' keeps its text.
            If frmAdi.SelectedIndex = -1 Then
                AddtoAppDebugger("Error: Undefined Sub Is Kalem, exit sub")
                Exit Sub
            End If

            ' Starts at 0. Cases that sum saved rows with += therefore give 0 when no matching row
            ' is saved, and a parent/sub pair without a formula also leaves 0 for the final write.
            Dim ReturnValue As Single = 0
            Dim MyName As String = frmAdi.Text
            ' The ID list and the name list loaded in AltIsKalemCard_Load are both keyed by
            ' MywID() and read with the same index, so their order must match.
            Dim MySubID As Long = DBKabaINS3_IDLIST(MywID())(frmAdi.SelectedIndex)
            ' Holds the same number that MywID() returns; the outer Select below branches on it as
            ' the parent work item ID.
            Dim MyIID As Long = MyParentIsKalemID

            If IsNothing(MySubID) Then
                AddtoAppDebugger("Error: SI_ID Not Found, exit sub")
                Exit Sub
            End If

            If IsNothing(MyIID) Then
                AddtoAppDebugger("Error: I_ID Not Found, exit sub")
            End If

            ' The outer Select is the parent work item ID and the inner one the sub-item ID. The
            ' same sub ID can carry a different formula under another parent.
            Select Case MyIID
                ' Parent 23 has a single formula, for sub ID 63; any other sub ID under it falls
                ' to Case Else and the box receives 0.
                Case 23
                    Select Case MySubID
                        Case 63 ' Blokaj Malzemesi
                            AddtoAppDebugger("Blokaj Malzemesi hesaplanıyor.")
                            ' MyKabaNo must point at the foundation record, because every formula
                            ' in this method reads it.
                            With MyProje.KabaInsaati(MyKabaNo)
                                ' TemelAlan 120 with BlokajKalinlik 0.15 gives 18.
                                ReturnValue = .TemelAlan * .BlokajKalinlik
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else

                    End Select
                ' Parent 28 has one formula: sub ID 66 takes the stored TemelAlan unchanged, so
                ' TemelAlan 120 gives 120.
                Case 28
                    Select Case MySubID
                        Case 66 'örgülü geotekstil 
                            AddtoAppDebugger("Örgülü Geotekstil hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ReturnValue = .TemelAlan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else

                    End Select
                ' Under parent 7, sub IDs 28 and 249 read only stored foundation numbers, while
                ' 247, 248 and 250 also sum rows already saved under IsKalemi(MyKabaINS2No). Those
                ' three results change with what the user has saved: 250 depends on saved 248
                ' rows, and 247 and 248 depend on saved 28 rows, so the order in which the user
                ' calculates and saves them matters.
                Case 7
                    Select Case MySubID

                        Case 28 'temel izolasyonu-tuğla duvar alanı 
                            AddtoAppDebugger("temel izolasyonu tuğla duvar alanı hesaplanıyor.")

                            With MyProje.KabaInsaati(MyKabaNo)
                                ' TemelCevre 60 with TemelKalinlik 0.5 gives 60 * 0.7 = 42.
                                ReturnValue = (.TemelCevre * (.TemelKalinlik + 0.2))
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case 247 'temel izolasyonu-tuğla duvar örülmesi

                            AddtoAppDebugger("temel izolasyon tuğla duvar örülmesi hesaplanıyor.")
                            ' This reads the sibling sub-items of the same work item
                            ' (MyKabaINS2No), so a wall area row with ID 28 must already be saved
                            ' there. With none, the result is 0. Floor is applied per row, so rows
                            ' of 4.3 and 2.3 give 107 + 57 = 164, not Floor(6.6 * 25) = 165.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)

                                ' AltIsKalemAdet bounds the loop and rows are read from index 1;
                                ' with no saved sub-items the body never runs and ReturnValue
                                ' stays 0.
                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 28 'temel izolasyonu-tuğla duvar alanı 
                                            AddtoAppDebugger("   tuğla duvar alanı var")
                                            ' Math.Floor works on Double and returns Double; the
                                            ' running total is narrowed back into the Single
                                            ' ReturnValue after each addition.
                                            ReturnValue += Math.Floor(.AltIsKalemi(i).MinhaliDeger * 25)
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select

                                Next
                            End With
                        Case 248 ' temel izolasyonu-temel izolasyonu
                            AddtoAppDebugger("temel izolasyonu temel izolasyonu hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ReturnValue = .TemelAlan
                            End With

                            ' ReturnValue already holds TemelAlan at this point, so the ID 28 rows
                            ' are added on top. TemelAlan 120 and one wall area of 30 give 150.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)
                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 28 'temel izolasyonu-tuğla duvar alanı 
                                            AddtoAppDebugger("   tuğla duvar alanı var")
                                            ' MinhaliDeger of each row is added, not Deger.
                                            ' TemelAlan 120 with wall area rows of 30 and 10 gives
                                            ' 160.
                                            ReturnValue += .AltIsKalemi(i).MinhaliDeger
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select
                                Next
                            End With
                        Case 249 ' temel izolasyonu-koruma betonu
                            AddtoAppDebugger("temel izolasyonu koruma betonu hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ' TemelAlan 120 gives 12.
                                ReturnValue = .TemelAlan * 0.1
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With
                        Case 250 ' temel izolasyonu-geotekstil
                            AddtoAppDebugger("temel izolasyonu geotekstil")
                            ' This starts from 0 and sums only the ID 248 rows of this work item.
                            ' The 248 sub-item must therefore be calculated and saved before this
                            ' one, or the result is 0.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)

                                ' Only rows with ID 248 are summed, so two such rows of 150 and 20
                                ' give 170, and any ID 28 rows in the same work item are passed
                                ' over.
                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 248
                                            AddtoAppDebugger("   temel izolasyon alanı var")
                                            ReturnValue += .AltIsKalemi(i).MinhaliDeger
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select

                                Next
                            End With
                        Case Else
                    End Select

                ' Parent 10 uses TemelCevre for both sub IDs: 251 takes half of it and 31 takes
                ' all of it, so TemelCevre 60 gives 30 or 60.
                Case 10
                    Select Case MySubID

                        Case 251 ' drenaj-geotekstili
                            AddtoAppDebugger("drenaj-Geotekstili hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ' TemelCevre 60 gives 30.
                                ReturnValue = .TemelCevre * 0.5
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With
                        Case 31 ' drenaj-borusu 
                            AddtoAppDebugger("drenaj-Borusu hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ReturnValue = .TemelCevre
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                ' Under parent 8, sub ID 29 starts from TemelAlan, and 253, 254, 256 and 255 are
                ' all derived from the ID 29 rows saved in this work item. The 29 row must be
                ' calculated and saved before the other four give anything but 0.
                Case 8
                    Select Case MySubID
                        Case 29 ' perde izolasyonu
                            AddtoAppDebugger("perde izolasyonu hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ReturnValue = .TemelAlan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With
                        Case 253 ' perde izolasyonu-drenaj levhası
                            AddtoAppDebugger("perde izolasyonu-drenaj levhası hesaplanıyor.")
                            ' Depends on an ID 29 row already saved in this work item. Each such
                            ' row's MinhaliDeger is added as it stands.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)

                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 29 'perde izolasyonu
                                            AddtoAppDebugger("   perde izolasyon alanı var")
                                            ' Rows of 120 and 15 give 135. Only MinhaliDeger is
                                            ' read; Deger plays no part.
                                            ReturnValue += .AltIsKalemi(i).MinhaliDeger
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select

                                Next
                            End With
                        ' 254 and 256 share one loop, so both give the plain sum of the ID 29
                        ' rows, the same total that 253 produces.
                        Case 254, 256 ' perde izolasyonu-geotekstil
                            AddtoAppDebugger("perde izolasyonu-geotekstil hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)

                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 29 'perde izolasyonu
                                            AddtoAppDebugger("   perde izolasyon alanı var")
                                            ReturnValue += .AltIsKalemi(i).MinhaliDeger
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select

                                Next
                            End With
                        Case 255 ' perde izolasyonu-duvar örülmesi
                            AddtoAppDebugger("perde izolasyonu-tuğla duvar örülmesi")
                            ' Same per-row Floor as in case 247: a perde area of 4.3 adds 107.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo).IsKalemi(MyKabaINS2No)

                                For i = 1 To .AltIsKalemAdet
                                    Select Case .AltIsKalemi(i).ID
                                        Case 29 'perde izolasyonu
                                            AddtoAppDebugger("   perde izolasyon alanı var")
                                            ReturnValue += Math.Floor(.AltIsKalemi(i).MinhaliDeger * 25)
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        Case Else
                                    End Select

                                Next
                            End With
                        Case Else

                    End Select
                ' Sub ID 261 of parent 40 is the area row that the 276 formula under parent 39
                ' later collects from sibling work items, so a value saved here feeds that sum.
                Case 40
                    Select Case MySubID

                        Case 261 ' dolgu alanı
                            AddtoAppDebugger("dolgu alanı hesaplanıyor.")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ' The fill area is taken straight from ToprakAltiPerdeAlan.
                                ReturnValue = .ToprakAltiPerdeAlan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                ' Parent 39 has one formula; its inner Select has no Case Else, so any other sub
                ' ID simply leaves ReturnValue at 0.
                Case 39
                    Select Case MySubID

                        Case 276 ' dolgu sarfiyatı-taş  
                            AddtoAppDebugger("dolgu sarfiyatı-taş hesaplanıyor.")
                            ' Unlike the cases above, this scans the other work items of
                            ' KabaInsIsı(MyKabaINSNo), not the current work item's own sub-items.
                            ' For each work item with ID 40, its areas and its thicknesses are
                            ' summed first and then multiplied: area 80 and thickness 0.3 give 24.
                            ' Two such work items add their two products.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 40
                                            ' Both sums are declared inside the loop and restart
                                            ' at 0 for every ID 40 work item, so an area from one
                                            ' is never multiplied by a thickness from another:
                                            ' (80, 0.3) and (50, 0.2) give 24 + 10 = 34.
                                            Dim DolguKalinlik As Single = 0
                                            Dim DolguAlan As Single = 0

                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 261 ' dolgu alanı
                                                        AddtoAppDebugger("   dolgu alan var")
                                                        DolguAlan += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case 262 ' dolgu kalınlık
                                                        AddtoAppDebugger("   dolgu kalınlık var")
                                                        DolguKalinlik += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                            AddtoAppDebugger("   Dolgudan")
                                            ReturnValue += (DolguKalinlik * DolguAlan)
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End Select
                                Next
                            End With
                    End Select

                ' Parent 30 either scales the stored TemelCevre (252) or sums rows saved under
                ' work item 7 of the same group (246, 221, 222, 223, 228). The latter give 0 until
                ' work item 7 and its rows have been saved.
                Case 30
                    Select Case MySubID

                        Case 252 ' izolasyon sarfiyatı-taş 
                            AddtoAppDebugger("izolasyon sarfiyatı-taş hesaplanıyor")
                            With MyProje.KabaInsaati(MyKabaNo)
                                ' TemelCevre 60 gives 60 * 0.25 = 15.
                                ReturnValue = (.TemelCevre * 0.5 * 0.5)
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case 246 ' izolasyon sarfiyatı-naylon
                            AddtoAppDebugger("izolasyon sarfiyatı-naylon hesaplanıyor")
                            ' This reads work item ID 7 in the same group, so its 248 rows must
                            ' exist before this runs. It starts from 0.
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo)
                                ' Every work item in KabaInsIsı(MyKabaINSNo) is checked, so two
                                ' work items with ID 7 both contribute; a 248 row of 150 in each
                                ' gives 300.
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 7 ' temel izolasyonu
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 248
                                                        AddtoAppDebugger("   temel izolasyon alan var")
                                                        ReturnValue += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                            AddtoAppDebugger("   temel izolasyondan")
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End Select
                                Next
                            End With

                        ' This reads the ID 28 wall rows of work item 7. A wall area of 40 gives
                        ' 40 * 0.0405 = 1.62.
                        Case 221, 222 ' izolasyon sarfiyatı-kum
                            AddtoAppDebugger("izolasyon sarfiyatı-kum hesaplanıyor")
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo)
                                ' Any ID 7 work item in the group counts, and only its ID 28 rows
                                ' are scaled; its 248 rows are passed over in this case.
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 7 ' temel izolasyonu
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 28 ' temel tuğla duvar alanı
                                                        AddtoAppDebugger("   temel tuğla duvar alan var")
                                                        ' Each row is scaled before adding, so wall rows of
                                                        ' 40 and 10 give 50 * 0.0405 = 2.025 before
                                                        ' rounding.
                                                        ReturnValue += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * 0.0405
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                            AddtoAppDebugger("   temel tuğla duvardan")
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End Select
                                Next
                            End With
                        ' Same source rows as the sand case. A wall area of 40 gives 40 * 14.175 =
                        ' 567.
                        Case 223 ' izolasyon sarfiyatı-çimento
                            AddtoAppDebugger("izolasyon sarfiyatı-çimento hesaplanıyor")
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 7 ' temel izolasyonu
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 28 ' temel tuğla duvar alanı
                                                        AddtoAppDebugger("   temel tuğla duvar alan var")
                                                        ' Wall rows of 40 and 10 give 50 * 14.175 = 708.75.
                                                        ReturnValue += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * 14.175
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                            AddtoAppDebugger("   temel tuğla duvardan")
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End Select
                                Next
                            End With
                        ' Same source rows again. A wall area of 40 gives 40 * 10.13 = 405.2.
                        Case 228 ' izolasyon sarfiyatı-su
                            AddtoAppDebugger("izolasyon sarfiyatı-su hesaplanıyor")
                            With MyProje.KabaInsaati(MyKabaNo).KabaInsIsı(MyKabaINSNo)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 7 ' temel izolasyonu
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 28 ' temel tuğla duvar alanı
                                                        AddtoAppDebugger("   temel tuğla duvar alan var")
                                                        ' Wall rows of 40 and 10 give 50 * 10.13 = 506.5.
                                                        ReturnValue += .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * 10.13
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                            AddtoAppDebugger("   temel tuğla duvardan")
                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End Select
                                Next
                            End With
                        Case Else
                    End Select
            End Select
            ' Every path that gets here writes the result, so a parent/sub ID pair with no formula
            ' overwrites the box with 0. Only an unpicked name exits early and keeps the old
            ' value. Math.Round on a Single widens it to Double and, with no MidpointRounding
            ' argument, rounds halves to even: 0.125 becomes 0.12. The number is turned into text
            ' with the current culture, which is also the culture the conversion back to Single in
            ' OK_Button_Click uses.
            frmDeger.Text = Math.Round(ReturnValue, 2)
            AddtoAppDebugger("---AutoCalculation Completed---")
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
    ''' Fills frmDeger from the current room, the flat's stairwell, hall and facade cards, or the
    ''' garden card. Exceptions are logged and leave the box unchanged.
    ''' </summary>
    Private Sub AutoCalculation()
        Try

            AddtoAppDebugger("---Begin: İnce İş Auto Calculation----")

            ' As in the foundation method, a typed name leaves frmDeger untouched.
            If frmAdi.SelectedIndex = -1 Then
                AddtoAppDebugger("Error: Undefined Sub Is Kalem, exit sub")
                Exit Sub
            End If

            ' Starts at 0, so the summing cases give 0 for a room without matching rows, and a sub
            ' ID that no case handles writes 0 over the box.
            Dim ReturnValue As Single = 0
            Dim MyName As String = frmAdi.Text
            ' The index into MySubIDs is the frmAdi index, which relies on the order built in
            ' AltIsKalemCard_Load.
            Dim MySubID As Long = MySubIDs(frmAdi.SelectedIndex)
            ' Taken from the field rather than from MywID(); both give the same parent ID that the
            ' outer Select branches on.
            Dim MyIID As Long = MyParentIsKalemID

            If IsNothing(MySubID) Then
                AddtoAppDebugger("Error: SI_ID Not Found, exit sub")
                Exit Sub
            End If

            If IsNothing(MyIID) Then
                AddtoAppDebugger("Error: I_ID Not Found, exit sub")
            End If

            ' Every formula reads the room at
            ' MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo) or that
            ' flat's cards. The caller must set these numbers before the calculation runs.
            Select Case MyIID
                ' Parents 42 and 86 compute amounts from this room's saved work items rather than
                ' from its dimensions. The three sub ID groups below share one pattern, summing
                ' rows under work items 10, 21 and 180, and differ only in the multipliers applied
                ' to each kind.
                Case 42, 86
                    Select Case MySubID
                        'kara sıva,sap,cimento sıva, su, o sarf malzeme
                        Case 174, 262, 173, 261
                            AddtoAppDebugger("Oda-Sarf Malzemesi-Kaba Kum/İnce Kum Hesaplanıyor.")
                            ' Only this room's work items are summed. Plaster rows (15, 16) and
                            ' ceramic wall rows (560, 561) are scaled by the room's hsk, and
                            ' screed rows (72) by hs. A plaster row of 50 with hsk 0.02 adds 1.
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Only the room at MyOdaNo is scanned; rows saved in other rooms
                                ' of the same flat do not count.
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 10 'sıvalı duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 15, 16 'kara sıva, saten alçı
                                                        AddtoAppDebugger("   Kara sıvadan")
                                                        ' hsk, like hs below, is a field of the room in the
                                                        ' With target and applies to every matching row of
                                                        ' that room.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 21 'sıvalı zemin
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 72 'sap
                                                        AddtoAppDebugger("   Şapdan")
                                                        ' Screed rows are scaled by hs instead of hsk: a row
                                                        ' of 20 with hs 0.05 adds 1.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hs)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 180 'seramik duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 560, 561
                                                        AddtoAppDebugger("   Mermer Sıvadan")
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case Else
                                    End Select

                                Next
                            End With
                        ' The same three sums, multiplied by 350, except the 560/561 rows, which
                        ' use 550: 50 * 0.02 * 350 = 350.
                        Case 175, 263
                            AddtoAppDebugger("Oda-Sarf Malzemesi-Çimento Hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 10 'sıvalı duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 15, 16 'kara sıva, saten alçı
                                                        AddtoAppDebugger("   Kara sıvadan")
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk * 350)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 21 'sıvalı zemin
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 72 'sap
                                                        AddtoAppDebugger("   Şapdan")
                                                        ' A screed row of 20 with hs 0.05 adds 20 * 0.05 *
                                                        ' 350 = 350.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hs * 350)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 180 'seramik duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 560, 561
                                                        AddtoAppDebugger("   Mermer Sıvadan")
                                                        ' Rows of work item 180 use 550 instead of 350: a
                                                        ' row of 10 with hsk 0.02 adds 110.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk * 550)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case Else
                                    End Select

                                Next
                            End With
                        ' The same three sums, multiplied by 250 for all kinds: 50 * 0.02 * 250 =
                        ' 250.
                        Case 180, 268
                            ' Sub ID 180 here is the MySubID value; it has no link to the work
                            ' item ID 180 tested inside the loop below.
                            AddtoAppDebugger("Oda-Sarf Malzemesi-Su Hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 10 'sıvalı duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 15, 16 'kara sıva, saten alçı
                                                        AddtoAppDebugger("   Kara sıvadan")
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk * 250)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 21 'sıvalı zemin
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 72 'sap
                                                        AddtoAppDebugger("   Şapdan")
                                                        ' A screed row of 20 with hs 0.05 adds 250, the same
                                                        ' factor that the other two kinds use in this case.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hs * 250)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 180 'seramik duvar
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 560, 561
                                                        AddtoAppDebugger("   Mermer Sıvadan")
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * .hsk * 250)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case Else
                                    End Select
                                Next
                            End With

                        Case Else
                    End Select

                ' Parents 2, 4 and 13 split into walls (17, 7, 42) and ceilings (2, 8, 41). Walls
                ' start from Cevre * hb and subtract openings found in the room's work items 7, 6
                ' and 22.
                Case 2, 4, 13
                    Select Case MySubID

                        '32,9,3 / alcipan boya vs yapısal hacim
                        Case 17, 7, 42

                            AddtoAppDebugger("Alçıpan/Boya duvarı hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Door rows (12) are widths multiplied by hk. Window rows (11, 39)
                                ' and fireplace rows (73) are subtracted as their Deger stands, so
                                ' those values must already be areas. Cevre 16, hb 2.7 and one
                                ' door of 0.9 with hk 2.1 give 43.2 - 1.89 = 41.31.
                                ReturnValue = (.Cevre * .hb)
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                ' Every work item of the room is checked; a room with several work
                                ' items of ID 7 has the doors of all of them subtracted.
                                For i = 1 To .IsKalemAdet

                                    Select Case .IsKalemi(i).ID

                                        Case 7
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12
                                                        AddtoAppDebugger("   kapı var")
                                                        ' The room's hk applies to every door row: doors of
                                                        ' 0.9 and 0.8 with hk 2.1 take off 1.7 * 2.1 = 3.57.
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * .hk)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else

                                                End Select
                                            Next
                                        Case 6
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 11
                                                        AddtoAppDebugger("   yere kadar doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case 39
                                                        AddtoAppDebugger("   yere kadar olmayan doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 22
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 73
                                                        AddtoAppDebugger("   şömine haznesi var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                    End Select

                                Next
                            End With

                        ' 2 alçı duvar tavan vs dikme alanlý
                        Case 2, 8, 41
                            AddtoAppDebugger("Alçıpan/Boya tavanı hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Ceilings take the room area with no deductions.
                                ReturnValue = .Alan
                            End With
                        Case Else

                    End Select
                ' Parents 3, 8, 9 and 10 measure walls over ha, where parents 2, 4 and 13 used hb,
                ' and scale door widths by hk + hs instead of hk.
                Case 3, 8, 9, 10
                    Select Case MySubID

                        ' Only 3..6 and 13..16 have formulas below. IDs 7..12 pass this range test
                        ' but fall through to Case Else and produce 0.
                        Case 3 To 16

                            Select Case MySubID
                                Case 4, 5, 14, 16

                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        AddtoAppDebugger("Saten/kaba/ozel/kara Alçı sıva duvarı hesaplanıyor")
                                        ' Cevre 16 with ha 2.8 gives 44.8 before openings come
                                        ' off; window and fireplace rows are then subtracted as
                                        ' they stand, as in the hb wall case.
                                        ReturnValue = .Cevre * .ha
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                        For i = 1 To .IsKalemAdet

                                            Select Case .IsKalemi(i).ID

                                                Case 7
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 12
                                                                AddtoAppDebugger("   kapı var")
                                                                ' Door height here is hk + hs: a door of 0.9 with
                                                                ' 2.1 and 0.05 takes off 0.9 * 2.15 = 1.935.
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * (.hk + .hs))
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else

                                                        End Select
                                                    Next
                                                Case 6
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 11
                                                                AddtoAppDebugger("   yere kadar doğrama var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case 39
                                                                AddtoAppDebugger("   yere kadar olmayan doğrama var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else
                                                        End Select
                                                    Next
                                                Case 22
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 73
                                                                AddtoAppDebugger("   şömine haznesi var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else
                                                        End Select
                                                    Next

                                            End Select

                                        Next

                                    End With

                                ' These four sub IDs take the room's Alan unchanged, just like the
                                ' ceiling IDs of parents 2, 4 and 13.
                                Case 3, 6, 13, 15

                                    AddtoAppDebugger("Saten Alçısıva tavanı hesaplanıyor")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ReturnValue = .Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With

                                Case Else
                            End Select

                        Case Else
                    End Select
                ' Parent 5 covers floor IDs 9, 149 and 150, skirting ID 10, and ID 138, which is
                ' counted from door widths alone.
                Case 5
                    'Strip,kısa,ahşap parke vs
                    Select Case MySubID

                        ' Three covering IDs take the room's Alan as it stands, so Alan 18 gives
                        ' 18.
                        Case 9, 149, 150
                            'Strip,kısa,ahşap parke
                            AddtoAppDebugger("uzun/kısa/strip parke hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ReturnValue = .Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With
                        Case 10
                            AddtoAppDebugger("Parke süpürgelik hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Skirting length starts from the perimeter. Door widths (12) and
                                ' ID 40 values are taken off as they stand, with no height.
                                ReturnValue = .Cevre
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID

                                        Case 7
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12
                                                        AddtoAppDebugger("   kapı var")
                                                        ' Each door row removes its width once: Cevre 16
                                                        ' with a door of 0.9 and an ID 40 row of 1.2 gives
                                                        ' 13.9.
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else

                                                End Select
                                            Next
                                        Case 6
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 40
                                                        AddtoAppDebugger("   yere kadar doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                    End Select

                                Next
                            End With

                        Case 138
                            'Parke çitası
                            AddtoAppDebugger("Parke çitası hesaplanıyor.")
                            ' The length is the sum of the room's door widths only. A room with no
                            ' door rows gives 0.
                            ReturnValue = 0
                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)

                                For i = 1 To .IsKalemAdet

                                    Select Case .IsKalemi(i).ID

                                        Case 7
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12
                                                        AddtoAppDebugger("   kapı var")
                                                        ' Door widths are added here, not subtracted: doors
                                                        ' of 0.9 and 0.8 give 1.7.
                                                        ReturnValue += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else

                                                End Select
                                            Next
                                    End Select

                                Next
                            End With
                        Case Else
                    End Select
                ' Parent 12 covers the wall (24), floor (25) and skirting (27) sub IDs with the
                ' same three patterns used for ha walls, room area and parquet skirting.
                Case 12
                    Select Case MySubID

                        Case 24 ' seramik duvar kısmı
                            AddtoAppDebugger("Seramik duvarı hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' The same deductions as the plaster walls, but over hser instead
                                ' of ha.
                                ReturnValue = .Cevre * .hser
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                For i = 1 To .IsKalemAdet

                                    Select Case .IsKalemi(i).ID

                                        Case 7
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12
                                                        AddtoAppDebugger("   kapı var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * (.hk + .hs))
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else

                                                End Select
                                            Next
                                        Case 6
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 11
                                                        AddtoAppDebugger("   yere kadar doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case 39
                                                        AddtoAppDebugger("   yere kadar olmayan doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        Case 22
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 73
                                                        AddtoAppDebugger("   şömine haznesi var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                    End Select

                                Next
                            End With
                        Case 25
                            AddtoAppDebugger("Seramik Yer Hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' The floor takes the room's Alan with no deductions.
                                ReturnValue = .Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                            End With
                        Case 27
                            AddtoAppDebugger("Seramik süpürgelik hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' The same deductions as the parquet skirting: door widths and ID
                                ' 40 values, with no height.
                                ReturnValue = .Cevre
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet

                                    Select Case .IsKalemi(i).ID

                                        Case 7
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12
                                                        AddtoAppDebugger("   kapı var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else

                                                End Select
                                            Next
                                        Case 6
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 40
                                                        AddtoAppDebugger("   yere kadar doğrama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                    End Select

                                Next
                            End With
                        Case Else
                    End Select
                ' Only 68 and 69 pass the outer test; the inner Select repeats the test to choose
                ' between area and skirting.
                Case 18
                    Select Case MySubID
                        Case 68, 69
                            Select Case MySubID

                                Case 68
                                    'mermer alan 
                                    AddtoAppDebugger("Mermer alan hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ReturnValue = .Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case 69
                                    'merme süpürgelik
                                    AddtoAppDebugger("Mermer süpürgelik hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ' The same skirting rule as above, for marble.
                                        ReturnValue = .Cevre
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        For i = 1 To .IsKalemAdet

                                            Select Case .IsKalemi(i).ID

                                                Case 7
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 12
                                                                AddtoAppDebugger("   kapı var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else

                                                        End Select
                                                    Next
                                                Case 6
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 40
                                                                AddtoAppDebugger("   yere kadar doğrama var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else
                                                        End Select
                                                    Next
                                            End Select

                                        Next
                                    End With

                                Case Else
                            End Select
                        Case Else
                    End Select

                ' Parents 20 and 21 accept sub IDs 71 and 72, and both take the room's Alan
                ' unchanged.
                Case 20, 21
                    Select Case MySubID

                        Case 71, 72
                            Select Case MySubID

                                Case 71, 72
                                    'yeşil alçıpan tavan şap vs
                                    AddtoAppDebugger("yeşil alçıpan tavan/şap yer alan hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ReturnValue = .Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                    End With

                                Case Else
                            End Select
                        Case Else
                    End Select

                ' Parent 22 has one formula, 74, which reads the DCCard of a flat found by its
                ' DaireType rather than the card of flat MyDaireNo.
                Case 22
                    Select Case MySubID

                        Case 74
                            'Şömine baca uzunluk
                            For i = 1 To MyProje.Bloku(MyBlokNo).DaireAdet
                                ' The heights come from the first flat in the block whose
                                ' DaireType is "dc", found by scanning from 1. If there is none,
                                ' the result stays 0.
                                If MyProje.Bloku(MyBlokNo).Dairesi(i).DaireType = "dc" Then
                                    AddtoAppDebugger("Şömine baca uzunluk hesaplanıyor.")
                                    ' The With target is flat i, the one that matched, while the
                                    ' floor index comes from floor MyKatNo of flat MyDaireNo, so
                                    ' the two values can come from different flats.
                                    With MyProje.Bloku(MyBlokNo).Dairesi(i)
                                        ' KatYeri - 1 is the index into Yukseklik, so a floor at
                                        ' KatYeri 1 reads Yukseklik(0). A total of 12 with
                                        ' Yukseklik(1) = 3 for a floor at KatYeri 2 gives 12 - 3 +
                                        ' 1.5 = 10.5.
                                        ReturnValue = ((.DCCard.YukseklikToplam - .DCCard.Yukseklik(MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).KatYeri - 1)) + 1.5)
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                    Exit For
                                End If
                            Next

                        Case Else
                    End Select

                Case 74, 78, 80, 82, 87
                    Select Case MySubID
                        ' Only six of the twelve IDs listed here have a formula. The rest reach
                        ' the final write with 0.
                        Case 244, 245, 246, 247, 248, 249, 250, 251, 252, 253, 254, 255
                            Select Case MySubID
                                Case 244, 245, 246, 250, 252, 255 'sap/strafr/drenaj/çim/geotekstil ??
                                    AddtoAppDebugger("Bahçe şap/strafr/drenaj/çim ekilmesi/geotekstil serilmesi hesaplanıyor")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ' BCCard is read from the room at MyOdaNo, so the garden
                                        ' figures must be stored on that room; BCCard.Alan 40
                                        ' gives 40.
                                        ReturnValue = .BCCard.Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case Else

                            End Select
                        Case Else

                    End Select
                ' Parent 72 uses BCCard fields only: 237 and 239 share the area formula below, and
                ' 238 takes the perimeter.
                Case 72 ' bahçe izolasyonu-isikalemi
                    Select Case MySubID
                        Case 237, 238, 239 ' bahçe izolasyonu-Alt isikalemi
                            Select Case MySubID

                                Case 237, 239
                                    AddtoAppDebugger("Bahçe İzolasyon alanı hesaplanıyor")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ' Alan 40, Htoprak 0.6 and Cevre 26 give 40 + 0.85 * 26 =
                                        ' 62.1.
                                        ReturnValue = .BCCard.Alan + (.BCCard.Htoprak + 0.25) * .BCCard.Cevre
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case 238
                                    AddtoAppDebugger("Bahçe İzolasyon baskı çitası hesaplanıyor")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ' The strip length is the card perimeter as it stands,
                                        ' with nothing taken off: Cevre 26 gives 26.
                                        ReturnValue = .BCCard.Cevre
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case Else

                            End Select
                        Case Else

                    End Select
                Case 81
                    'Bahçe toprağı
                    Select Case MySubID

                        Case 253
                            AddtoAppDebugger("Bahçe toprağı hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Alan 40, Htoprak 0.6 and BHAToprak 1.2 give 28.8.
                                ReturnValue = .BCCard.Alan * .BCCard.Htoprak * .BCCard.BHAToprak
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else

                    End Select
                Case 70
                    'Bahçe mozaik imalatı,kaplama vs

                    Select Case MySubID
                        ' 230 and 231 take BCCard.Alan and 232 takes BCCard.Cevre; other sub IDs
                        ' of parent 70 give 0.
                        Case 230, 231, 232
                            Select Case MySubID

                                Case 230, 231
                                    'Bahçe mozaik imalatı,kaplama vs
                                    AddtoAppDebugger("bahçe Sert Zemin imalatı/kaplama hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ReturnValue = .BCCard.Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case 232
                                    AddtoAppDebugger("bahçe Sert Zemin Süpürgelik hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                        ReturnValue = .BCCard.Cevre
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With
                                Case Else
                            End Select
                        Case Else
                    End Select

                ' Parent 73 has three formulas over BCCard lengths and heights; 242 is the
                ' difference between Cparapet and Ckorkuluk rather than a product.
                Case 73
                    'Bahçe duvarı,boya,sıva,kaplama vs

                    Select Case MySubID

                        Case 274 ' bahçe duvar
                            AddtoAppDebugger("bahçe parapet duvar hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Cparapet 30 with HParapet 1.2 gives 36.
                                ReturnValue = .BCCard.Cparapet * .BCCard.HParapet
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case 240, 241, 243
                            'Bahçe duvarı,boya,sıva,kaplama vs
                            AddtoAppDebugger("bahçe kaplama/sıva/boya hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Ckorkuluk 22 with Hkorkuluk 1.1 gives 24.2.
                                ReturnValue = .BCCard.Ckorkuluk * .BCCard.Hkorkuluk
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With
                        Case 242
                            'Bahçe çit hatıl
                            AddtoAppDebugger("bahçe duvar üstü hatıl hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Cparapet 30 and Ckorkuluk 22 give 8.
                                ReturnValue = .BCCard.Cparapet - .BCCard.Ckorkuluk
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                Case 79
                    'Bahçe çakıl
                    Select Case MySubID

                        Case 251

                            AddtoAppDebugger("bahçe çakıl hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' The unit box is read here, so the unit must be chosen before
                                ' running the calculation. Only the exact text "m3" skips
                                ' BHACakil. Alan 40 with Hcakil 0.1 gives 4 for "m3"; with
                                ' BHACakil 1.6 it gives 6.4.
                                If frmBirim.Text = "m3" Then
                                    ReturnValue = .BCCard.Alan * .BCCard.Hcakil
                                Else
                                    ReturnValue = .BCCard.Alan * .BCCard.Hcakil * .BCCard.BHACakil
                                End If

                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else

                    End Select

                Case 84
                    'Bahçe dolgu
                    Select Case MySubID

                        Case 257
                            AddtoAppDebugger("Bahçe dolgu hacmi hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' Adolgu 40 with Hdolgu 0.5 gives 20.
                                ReturnValue = .BCCard.Adolgu * .BCCard.Hdolgu
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else

                    End Select
                Case 83

                    Select Case MySubID

                        Case 256
                            'Bahçe çiti
                            AddtoAppDebugger("Bahçe çiti uzunluk hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo).Kati(MyKatNo).Odasi(MyOdaNo)
                                ' The length is Ckorkuluk as it stands: Ckorkuluk 22 gives 22. It
                                ' is the same field that sub ID 242 under parent 73 subtracts from
                                ' Cparapet.
                                ReturnValue = .BCCard.Ckorkuluk
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                ' Only 92 and 97 have a formula; 93 to 96 pass the outer test but give 0 here,
                ' though 96 has its own formula under parent 32.
                Case 29, 33
                    Select Case MySubID

                        Case 92, 93, 94, 95, 96, 97

                            Select Case MySubID

                                Case 92, 97
                                    'Merdiven sahanlık döşeme,kaplama vs
                                    AddtoAppDebugger("merdiven sahanlık alçıpan/şap hesaplanıyor")
                                    ' Stairwell cases read the flat's MSCard, so MyKatNo and
                                    ' MyOdaNo play no part on this path.
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                        ' MSCard.Alan 12 gives 12 for both 92 and 97.
                                        ReturnValue = .MSCard.Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With

                                Case Else

                            End Select
                        Case Else
                    End Select

                ' Parent 32 holds the stairwell floor (96) and skirting (202), both read from the
                ' flat's MSCard.
                Case 32
                    Select Case MySubID

                        Case 96
                            AddtoAppDebugger("merdiven sahanlık zemin kaplama hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' Sub ID 96 under parent 32 takes the same MSCard.Alan as 92 and
                                ' 97 under parents 29 and 33.
                                ReturnValue = .MSCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case 202
                            'Merdiven sahanlık süpürgelik
                            AddtoAppDebugger("merdiven sahanlık süpürgelik hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)

                                ' MSCard.Cevre 20 with one door row of 0.9 gives 19.1.
                                ReturnValue = .MSCard.Cevre
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                ' Deductions here come from the flat's own work items (88 for
                                ' doors), not from a room.
                                For i = 1 To .IsKalemAdet

                                    Select Case .IsKalemi(i).ID

                                        ' Only work item 88 is searched for doors, and only its
                                        ' 276 rows count; the skirting takes door widths off with
                                        ' no height.
                                        Case 88

                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 276
                                                        AddtoAppDebugger("   kapı var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next

                                        Case Else

                                    End Select

                                Next

                            End With

                        Case Else
                    End Select


                ' Parent 43 covers the painted stairwell wall (185) and ceiling (184), both
                ' measured from the flat's MSCard.
                Case 43
                    Select Case MySubID

                        'alci/boya duvardan dusuyorum buraya :D
                        Case 185

                            AddtoAppDebugger("merdiven sahanlık boya duvar hesaplanıyor.")
                            'Merdiven sahanlık boya duvar
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' MSCard.Cevre 20 with hb 2.7 gives 54; a door of 0.9 with hk 2.1
                                ' takes off 1.89 and a covering row of 3 takes off 3, leaving
                                ' 49.11.
                                ReturnValue = .MSCard.Cevre * .MSCard.hb
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet
                                    Select Case .IsKalemi(i).ID
                                        Case 88
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 276
                                                        AddtoAppDebugger("   kapı var")
                                                        ' Painted walls take off door width times hk only.
                                                        ' The plaster case further down uses hk + hs.
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * (.MSCard.hk))
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                        ' Covering rows (111, 112, 113) are subtracted as their
                                        ' Deger stands.
                                        Case 38
                                            For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 111, 112, 113
                                                        AddtoAppDebugger("  kaplama var")
                                                        ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                    Case Else
                                                End Select
                                            Next
                                    End Select

                                Next
                            End With

                        Case 184
                            AddtoAppDebugger("merdiven sahanlık boya tavan hesaplanıyor.")
                            'Merdiven sahanlık boya tavan
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' The ceiling takes MSCard.Alan with no deductions.
                                ReturnValue = .MSCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                ' 85, 87 and 89 are walls and 84, 86 and 88 ceilings; the inner Select sends each
                ' to its formula.
                Case 25, 26, 27
                    Select Case MySubID

                        Case 84, 85, 86, 87, 88, 89
                            Select Case MySubID

                                Case 85, 87, 89
                                    'Merdiven sahanlık KABA ALÇISIVA DUVAR
                                    AddtoAppDebugger("merdiven sahanlık kaba alçısıva/saten alçısıva/karasıva duvar hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                        ' MSCard.Cevre 20 with ha 2.8 gives 56. A door of 0.9 with
                                        ' hk 2.1 and hs 0.05 then takes off 1.935.
                                        ReturnValue = .MSCard.Cevre * .MSCard.ha
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        For i = 1 To .IsKalemAdet
                                            Select Case .IsKalemi(i).ID
                                                ' Doors come from work item 88 rows with ID 276, the
                                                ' same rows that the stairwell skirting and painted
                                                ' wall cases read.
                                                Case 88
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 276
                                                                AddtoAppDebugger("   kapı var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * (.MSCard.hk + .MSCard.hs))
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else
                                                        End Select
                                                    Next
                                                ' Covering rows come off the plastered wall as they
                                                ' stand, exactly as in the painted stairwell wall
                                                ' case.
                                                Case 38
                                                    For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                        Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                            Case 111, 112, 113
                                                                AddtoAppDebugger("  kaplama var")
                                                                ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                            Case Else
                                                        End Select
                                                    Next
                                            End Select

                                        Next

                                    End With

                                Case 84, 86, 88
                                    'Merdiven sahanlık KABA ALÇISIVA TAVAN
                                    AddtoAppDebugger("merdiven sahanlık kaba alçısıva/saten alçısıva/karasıva tavan hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                        ReturnValue = .MSCard.Alan
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End With


                                Case Else
                            End Select
                        Case Else
                    End Select


                Case 45, 47, 48, 104, 111, 160, 166
                    Select Case MySubID
                        Case 189, 195, 191, 379, 413, 525, 543
                            'Apartman holü KABA ALÇISIVA DUVAR
                            'saten alçısıva de mevcut- kullanılmıyor
                            AddtoAppDebugger("apartman holü kaba alçısıva/saten alçısıva/karasıva duvar hesaplanıyor.")
                            ' Hall cases read the flat's AHCard. Doors come from work items 89 or
                            ' 114 and are scaled by hk + hs. Coverings from work item 56 are taken
                            ' as they stand.
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' AHCard.Cevre 30 with ha 2.8 gives 84. A door of 0.9 with hk 2.1
                                ' and hs 0.05 then takes off 1.935, and an ID 55 work item whose
                                ' 204 rows sum to 1.2 and 205 rows to 2.2 takes off 2.64, leaving
                                ' 79.425.
                                ReturnValue = .AHCard.Cevre * .AHCard.ha
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet

                                    ' Or evaluates both comparisons. Either work item ID sends its
                                    ' rows to the door loop, where 277 and 419 both count as
                                    ' doors.
                                    If .IsKalemi(i).ID = 89 Or .IsKalemi(i).ID = 114 Then
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 277, 419
                                                    AddtoAppDebugger("   kapı var")
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * (.AHCard.hk + .AHCard.hs))
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next
                                    ' The ElseIf chain handles each work item in at most one
                                    ' branch; a work item with any other ID is passed over.
                                    ElseIf .IsKalemi(i).ID = 56 Then
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 206, 207, 208
                                                    AddtoAppDebugger("  kaplama var")
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next
                                    ElseIf .IsKalemi(i).ID = 55 Then
                                        AddtoAppDebugger("   blok kapısı var.")
                                        ' x and x1 are declared inside the branch and restart at 0
                                        ' for each ID 55 work item, so two such work items each
                                        ' subtract their own product.
                                        Dim x As Single = 0, x1 As Single = 0
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 204
                                                    x += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                Case 205
                                                    x1 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                Case Else
                                            End Select
                                        Next
                                        ReturnValue -= (x * x1)
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End If
                                Next
                            End With

                        Case 188, 194, 190, 380, 414
                            'Apartman holü KABA ALÇISIVA TAVAN
                            AddtoAppDebugger("apartman holü kaba alçısıva/saten alçısıva/karasıva tavan hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' The ceiling takes AHCard.Alan unchanged.
                                ReturnValue = .AHCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select

                ' These parents cover painted hall walls and ceilings; the wall deducts from the
                ' same three kinds of work item as the plastered hall wall.
                Case 44, 105, 112, 161
                    Select Case MySubID

                        Case 187, 381, 415, 526
                            'Apartman holü BOYA DUVAR
                            AddtoAppDebugger("apartman holü boya duvar hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' Painted hall walls scale doors by hk alone, and only sub ID 277
                                ' counts as a door here.
                                ReturnValue = .AHCard.Cevre * .AHCard.hb
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet

                                    If .IsKalemi(i).ID = 89 Or .IsKalemi(i).ID = 114 Then
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 277
                                                    AddtoAppDebugger("   kapı var")
                                                    ' AHCard.Cevre 30 with hb 2.7 gives 81; a door of
                                                    ' 0.9 with hk 2.1 leaves 79.11.
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger * .AHCard.hk)
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next
                                    ElseIf .IsKalemi(i).ID = 56 Then
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 206, 207, 208
                                                    AddtoAppDebugger("  kaplama var")
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next
                                    ElseIf .IsKalemi(i).ID = 55 Then
                                        AddtoAppDebugger("   blok kapısı var.")
                                        Dim x As Single = 0, x1 As Single = 0
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 204
                                                    x += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                Case 205
                                                    x1 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                Case Else
                                            End Select
                                        Next
                                        ' The ID 55 work item is taken off as the product of its
                                        ' 204 and 205 sums, as in the plastered hall wall.
                                        ReturnValue -= (x * x1)
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End If
                                Next
                            End With

                        Case 186, 382, 416
                            'Apartman holü BOYA TAVAN
                            AddtoAppDebugger("apartman holü boya tavan hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ReturnValue = .AHCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case Else
                    End Select


                Case 51, 106, 113, 162
                    ' These parents hold the hall floor covering and skirting; the covering takes
                    ' AHCard.Alan unchanged.
                    Select Case MySubID

                        Case 199, 417, 383
                            'Apartman holü zemin kaplama
                            AddtoAppDebugger("apartman holü zemin kaplama hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ReturnValue = .AHCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                            End With

                        Case 203, 384, 418
                            'Apartman holü zemin süpürgelik
                            AddtoAppDebugger("apartman holü süpürgelik hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' Hall skirting takes off door widths (277) with no height.
                                ReturnValue = .AHCard.Cevre
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                For i = 1 To .IsKalemAdet

                                    If .IsKalemi(i).ID = 89 Or .IsKalemi(i).ID = 114 Then

                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 277
                                                    AddtoAppDebugger("   kapı var")
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next
                                    ElseIf .IsKalemi(i).ID = 55 Then
                                        AddtoAppDebugger("   blok kapısı var.")
                                        Dim x As Single = 0, x1 As Single = 0
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 204
                                                    x += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                Case 205
                                                    x1 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                Case Else
                                            End Select
                                        Next
                                        ' Skirting takes off the 204 sum alone: AHCard.Cevre 30
                                        ' with 204 rows summing to 1.2 gives 28.8.
                                        ReturnValue -= (x)
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End If
                                Next
                            End With


                        Case Else
                    End Select

                Case 50, 52
                    Select Case MySubID

                        Case 182, 198
                            'Apartman holü alçıpan şap vs
                            AddtoAppDebugger("apartman holü alçıpan/şap hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' Both sub IDs take AHCard.Alan unchanged.
                                ReturnValue = .AHCard.Alan
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                            End With
                        Case Else
                    End Select

                ' Parents 58 and 66 start from two facade areas of the flat's DCCard, subtract the
                ' flat's ID 90 door products, and then subtract window rows gathered from the
                ' whole block.
                Case 58, 66
                    Select Case MySubID
                        Case 217, 218, 219, 220, 221, 222, 223, 224, 225, 226
                            Select Case MySubID

                                ' Only 217, 218 and 226 of the ten listed IDs have a formula; the
                                ' rest reach the final write with 0.
                                Case 217, 218, 226
                                    'net alana göre ölçüm izoleli-kaba alçısıva-saten alçısıva-mantolama
                                    'Mozaik alçısıva
                                    AddtoAppDebugger("dış cephe karasıva/mozaiksıva/mantolama yüzey alanı hesaplanıyor.")
                                    With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                        ' X and X2 are declared once for the case and set back to
                                        ' 0 for each ID 90 work item, so each such work item
                                        ' subtracts its own product.
                                        Dim X, X2 As Single
                                        ' The start value adds the two card areas:
                                        ' ToplamYuzeyAlani 300 and CikmaTavanAlanlar 20 give 320
                                        ' before deductions.
                                        ReturnValue = .DCCard.ToplamYuzeyAlani + .DCCard.CikmaTavanAlanlar
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                        For i = 1 To .IsKalemAdet
                                            If .IsKalemi(i).ID = 90 Then
                                                AddtoAppDebugger("   blok kapısı var.")
                                                X = 0 : X2 = 0
                                                For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                                    Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                        Case 278
                                                            X += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                        Case 279
                                                            X2 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                        Case Else
                                                    End Select
                                                Next
                                                ' The 278 and 279 sums are multiplied: sums of 1.2
                                                ' and 2.2 take 320 down to 317.36.
                                                ReturnValue -= (X * X2)
                                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                            End If
                                        Next

                                        ' The nested With blocks each replace the one around them,
                                        ' so this loop visits every room of every floor of every
                                        ' flat in the block, not only MyDaireNo. Every window
                                        ' value with ID 11 or 39 found anywhere in the block is
                                        ' taken off the facade area.
                                        For i = 1 To MyProje.Bloku(MyBlokNo).DaireAdet
                                            With MyProje.Bloku(MyBlokNo).Dairesi(i)
                                                For j = 1 To .KatAdet
                                                    With .Kati(j)
                                                        For k = 1 To .OdaAdet
                                                            With .Odasi(k)
                                                                For l = 1 To .IsKalemAdet

                                                                    ' Only work items with ID 6 are opened, and within
                                                                    ' them only sub IDs 11 and 39 are subtracted.
                                                                    If .IsKalemi(l).ID = 6 Then

                                                                        For m = 1 To .IsKalemi(l).AltIsKalemAdet
                                                                            Select Case .IsKalemi(l).AltIsKalemi(m).ID
                                                                                Case 11, 39
                                                                                    AddtoAppDebugger("   boy doğrama alanı var")
                                                                                    ReturnValue -= (.IsKalemi(l).AltIsKalemi(m).Deger)
                                                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                                                Case Else

                                                                            End Select

                                                                        Next

                                                                    End If

                                                                Next

                                                            End With
                                                        Next

                                                    End With
                                                Next

                                            End With
                                        Next

                                    End With
                                Case Else
                            End Select

                        Case Else
                    End Select

                ' Parent 65 follows the 58/66 pattern for sub ID 225, with covering rows of work
                ' item 57 taken off in addition.
                Case 65
                    Select Case MySubID

                        Case 225
                            'dış cephe boya yüzey alanı
                            AddtoAppDebugger("dış cephe boya yüzey alanı hesaplanıyor.")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                Dim X, X2 As Single
                                ' The painted facade starts from the same 320-style sum as the
                                ' plastered facade above.
                                ReturnValue = .DCCard.ToplamYuzeyAlani + .DCCard.CikmaTavanAlanlar
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                For i = 1 To .IsKalemAdet
                                    If .IsKalemi(i).ID = 90 Then
                                        AddtoAppDebugger("   blok kapısı var.")
                                        X = 0 : X2 = 0
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 278
                                                    X += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                Case 279
                                                    X2 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                Case Else
                                            End Select
                                        Next
                                        ' The same product as in the 58/66 case: sums of 1.2 and
                                        ' 2.2 take off 2.64.
                                        ReturnValue -= (X * X2)
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)

                                    ' Only this painted-facade case takes off covering rows (214,
                                    ' 215, 216). The 58/66 case does not.
                                    ElseIf .IsKalemi(i).ID = 57 Then ' kaplama var ise düş
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 214, 215, 216
                                                    AddtoAppDebugger("   kaplama var.")
                                                    ReturnValue -= (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                    AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                Case Else
                                            End Select
                                        Next

                                    End If

                                Next

                                ' As in the 58/66 case, this walk covers every flat in the block.
                                ' Every ID 11 or 39 window value in any room is subtracted from
                                ' the painted facade area.
                                For i = 1 To MyProje.Bloku(MyBlokNo).DaireAdet
                                    With MyProje.Bloku(MyBlokNo).Dairesi(i)
                                        For j = 1 To .KatAdet
                                            With .Kati(j)
                                                For k = 1 To .OdaAdet
                                                    With .Odasi(k)

                                                        For l = 1 To .IsKalemAdet

                                                            If .IsKalemi(l).ID = 6 Then

                                                                For m = 1 To .IsKalemi(l).AltIsKalemAdet
                                                                    Select Case .IsKalemi(l).AltIsKalemi(m).ID
                                                                        Case 11, 39
                                                                            AddtoAppDebugger("   doğrama\boy doğrama alanı var.")
                                                                            ReturnValue -= (.IsKalemi(l).AltIsKalemi(m).Deger)
                                                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                                        Case Else

                                                                    End Select

                                                                Next

                                                            End If

                                                        Next

                                                    End With
                                                Next

                                            End With
                                        Next

                                    End With
                                Next


                            End With

                        Case Else

                    End Select

                Case 61
                    'dış cephe süpürgelik
                    Select Case MySubID
                        Case 221
                            AddtoAppDebugger("dış cephe süpürgelik hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' The first entries of Cevre and CevreMinha are used: 48 - 6 = 42
                                ' before window widths come off.
                                ReturnValue = .DCCard.Cevre(1) - .DCCard.CevreMinha(1)
                                AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                ' As in the facade cases, this scan covers every flat of the
                                ' block, not only MyDaireNo.
                                For i = 1 To MyProje.Bloku(MyBlokNo).DaireAdet
                                    With MyProje.Bloku(MyBlokNo).Dairesi(i)
                                        For j = 1 To .KatAdet
                                            ' Only floors whose KatYeri is 1 are scanned. Window
                                            ' widths (ID 40) on other floors are not taken off the
                                            ' skirting length.
                                            If .Kati(j).KatYeri = 1 _
                                                Then
                                                For k = 1 To .Kati(j).OdaAdet
                                                    With .Kati(j).Odasi(k)
                                                        For l = 1 To .IsKalemAdet
                                                            If .IsKalemi(l).ID = 6 Then
                                                                For m = 1 To .IsKalemi(l).AltIsKalemAdet
                                                                    Select Case .IsKalemi(l).AltIsKalemi(m).ID
                                                                        Case 40 'doğrama genişlik
                                                                            AddtoAppDebugger("   boy doğrama genişliği var")
                                                                            ReturnValue -= (.IsKalemi(l).AltIsKalemi(m).Deger)
                                                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                                        Case Else
                                                                    End Select
                                                                Next
                                                            End If
                                                        Next
                                                    End With
                                                Next
                                            End If
                                        Next
                                    End With
                                Next
                                ' After the window widths, the flat's own ID 90 work items are
                                ' scanned. Only the 279 sum is subtracted: 279 rows of 1.5 take 42
                                ' down to 40.5.
                                For i = 1 To .IsKalemAdet
                                    If .IsKalemi(i).ID = 90 Then
                                        Dim X As Single = 0, X2 As Single = 0 ' 0.6-0.8-1.0-1.2
                                        AddtoAppDebugger("   blok kapısı var.")
                                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                                            Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                Case 278
                                                    X += (.IsKalemi(i).AltIsKalemi(j).Deger)
                                                Case 279
                                                    X2 += (.IsKalemi(i).AltIsKalemi(j).Deger) ' 1.5
                                                Case Else
                                            End Select
                                        Next
                                        ReturnValue -= X2
                                        AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                    End If
                                Next
                            End With
                        Case Else

                    End Select

                Case 69
                    Select Case MySubID

                        Case 229
                            'dış cephe denizlik
                            AddtoAppDebugger("dış cephe denizlik hesaplanıyor")
                            With MyProje.Bloku(MyBlokNo).Dairesi(MyDaireNo)
                                ' The sum starts from 0 and adds every ID 40 width in every room
                                ' of every flat in the block. A block with no such rows gives 0.
                                For i = 1 To MyProje.Bloku(MyBlokNo).DaireAdet
                                    With MyProje.Bloku(MyBlokNo).Dairesi(i)
                                        For j = 1 To .KatAdet
                                            With .Kati(j)
                                                For k = 1 To .OdaAdet
                                                    With .Odasi(k)
                                                        For l = 1 To .IsKalemAdet
                                                            If .IsKalemi(l).ID = 6 Then
                                                                For m = 1 To .IsKalemi(l).AltIsKalemAdet
                                                                    Select Case .IsKalemi(l).AltIsKalemi(m).ID
                                                                        Case 40 'doğrama genişlik
                                                                            AddtoAppDebugger("   boy doğrama genişlik var")
                                                                            ' Widths of 1.2 and 0.8 in rooms of two different
                                                                            ' flats give 2.
                                                                            ReturnValue += (.IsKalemi(l).AltIsKalemi(m).Deger)
                                                                            AddtoAppDebugger("ReturnValue = " & ReturnValue)
                                                                        Case Else
                                                                    End Select
                                                                Next
                                                            End If
                                                        Next
                                                    End With
                                                Next
                                            End With
                                        Next
                                    End With
                                Next

                            End With

                        Case Else

                    End Select

                Case Else
            End Select
            ' The same rule as in AutoCalculation_Kaba applies: an unmatched ID pair writes 0 over
            ' the box, and the result is rounded half to even to two places.
            frmDeger.Text = Math.Round(ReturnValue, 2)
            AddtoAppDebugger("---AutoCalculation Completed---")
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
    ''' Neither branch touches SelectedValue; only OK_Button_Click and Press_AutoCalcBut copy the
    ''' box into it.
    ''' </summary>
    Private Sub AutoCalcBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCalcBut.Click
        ' KabaInsaatmi chooses the ID source for the whole form: the foundation lists keyed by
        ' MywID(), or the MySubIDs array.
        If KabaInsaatmi = False Then
            AutoCalculation()
        Else
            AutoCalculation_Kaba()
        End If
    End Sub

    ''' <summary>
    ''' Any exception is logged and ends the method before DialogResult is set, so the form stays
    ''' open with the Selected fields assigned up to the failing step.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' This must run before the value is read below. An empty value box would make the
            ' implicit Single conversion throw.
            TextboxNothignCheck()

            ' The text is converted to Single implicitly with the current culture. Non-numeric
            ' text throws, and the Catch below keeps the form open.
            SelectedValue = frmDeger.Text
            SelectedName = frmAdi.Text
            SelectedBirim = frmBirim.Text
            SelectedComment = frmComment.Text
            If KabaInsaatmi = False Then
                ' A SelectedIndex of -1 means the name was typed rather than picked. A picked name
                ' is looked up in MySubIDs by the same index, so the array and the item list must
                ' stay in the same order.
                If frmAdi.SelectedIndex >= 0 Then
                    ' The index comes from frmAdi, so the ID taken is the one at the same position
                    ' that AltIsKalemCard_Load used when it added the names.
                    SelectedID = MySubIDs(frmAdi.SelectedIndex)
                Else
                    ' A typed name goes to AddSubIsKalem together with the typed unit, and its
                    ' return value becomes SelectedID.
                    SelectedID = AddSubIsKalem(MywID, SelectedName, SelectedBirim)
                End If
            Else
                ' The foundation branch follows the same rule: a picked index reads
                ' DBKabaINS3_IDLIST, and a typed name goes to AddKabaINS3.
                If frmAdi.SelectedIndex >= 0 Then
                    SelectedID = DBKabaINS3_IDLIST(MywID())(frmAdi.SelectedIndex)
                Else
                    ' MywID() supplies the parent key for the new entry, the same key the name and
                    ' ID lists are read by.
                    SelectedID = AddKabaINS3(MywID(), SelectedName, SelectedBirim)
                End If

            End If

            Me.Cancel_Button.Focus()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
            Exit Sub
        End Try

        ' This is reached only when the block above completed, so the dialog closes with OK only
        ' after all the Selected fields were assigned.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' OK is left disabled. Only OkEnabledOrDisabled turns it back on, also when Cancel loses
        ' focus.
        Me.OK_Button.Enabled = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Nothing is copied back, so every Selected field keeps the value the caller set.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AltIsKalemCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Replaces the 0.5 opacity set in the designer with MyOpacity.
            Me.Opacity = MyOpacity
            If KabaInsaatmi = False Then
                ' MySubIDs is filled only here. The other handlers index it by
                ' frmAdi.SelectedIndex and depend on this having run.
                SubIsKalemiIDByIsKalemiID(MyParentIsKalemID, MySubIDs)

                ' Clearing first means item 0 is the first name added from MySubIDs.
                frmAdi.Items.Clear()
                ' Runs from 0 to Length - 1; if MySubIDs is Nothing, reading Length throws and the
                ' Catch skips the rest of loading.
                For i = 0 To MySubIDs.Length - 1
                    ' SubIsKalemNameByID is called once for the test and again for the Add.
                    If IsNothing(SubIsKalemNameByID(MySubIDs(i))) = False Then
                        frmAdi.Items.Add(SubIsKalemNameByID(MySubIDs(i)))
                    End If
                Next
            Else
                ' Names are added straight from the list, so frmAdi item i corresponds to
                ' DBKabaINS3_IDLIST(MywID())(i).
                frmAdi.Items.AddRange(DBKabaINS3_NAMELIST(MywID).ToArray)

            End If

            ' Setting Text to one of the loaded names selects that item. That raises
            ' frmAdi_SelectedIndexChanged, which refills frmBirim and picks its last unit.
            ' frmBirim.Text is set after this line, so the stored unit is the one left showing.
            ' Items must be loaded before this line.
            frmAdi.Text = SelectedName
            ' The Single becomes text through the current culture, the same culture
            ' OK_Button_Click parses with.
            frmDeger.Text = SelectedValue
            frmBirim.Text = SelectedBirim
            frmMinhaAdi.Items.Clear()
            ' Ten labels, Minha(1) to Minha(10), so combo index i names SelectedMinha(i + 1).
            For i = 1 To 10
                frmMinhaAdi.Items.Add("Minha(" & i & ")")
            Next
            ' Raises frmMinhaAdi_SelectedIndexChanged, which shows SelectedMinha(1). Its
            ' TextChanged then writes the same number back. The ten items must be added first, or
            ' index 0 does not exist.
            frmMinhaAdi.SelectedIndex = 0
            frmComment.Clear()
            frmComment.Text = SelectedComment

            ' Runs last, after every box is filled, so the OK state reflects the loaded name and
            ' unit.
            OkEnabledOrDisabled()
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
    ''' Refills frmBirim with the units of the picked name. Load triggers it when it assigns
    ''' frmAdi.Text.
    ''' </summary>
    Private Sub frmAdi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmAdi.SelectedIndexChanged
        Try
            Dim arl As New ArrayList
            If KabaInsaatmi = False Then
                ' A SelectedIndex of -1 makes this array lookup throw. The exception is caught and
                ' logged, and the unit list is left as it was.
                arl = SubIsKalemBirimByID(MySubIDs(frmAdi.SelectedIndex))
            Else
                ' The ID at the same index of DBKabaINS3_IDLIST is looked up, so a -1 index throws
                ' here as well and the unit list keeps its items.
                arl = DBKabaINS3_BirimsById(DBKabaINS3_IDLIST(MywID())(frmAdi.SelectedIndex))

            End If
            frmBirim.Items.Clear()
            ' ToArray turns the ArrayList into an Object array for AddRange; an empty list leaves
            ' frmBirim with no items.
            frmBirim.Items.AddRange(arl.ToArray)
            ' The last unit in the list is preselected. This raises frmBirim_SelectedIndexChanged,
            ' which runs OkEnabledOrDisabled again.
            If frmBirim.Items.Count > 0 Then frmBirim.SelectedIndex = frmBirim.Items.Count - 1
            ' Runs even when no unit was preselected, so with an empty unit list and an empty unit
            ' box OK stays off.
            OkEnabledOrDisabled()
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
    ''' Rechecks OK with OkEnabledOrDisabled whenever Cancel loses focus.
    ''' </summary>
    Private Sub Cancel_Button_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.LostFocus
        OkEnabledOrDisabled()
    End Sub

    Private Sub frmDeger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmDeger.KeyPress
        ' TextLockSingle decides for each character code whether the key is kept.
        If TextLockSingle(Asc(e.KeyChar)) = False Then e.KeyChar = ""
    End Sub


    Private Sub Help_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Button1.Click
        ' The ten slots described in this message are kept in SelectedMinha. The automatic
        ' calculations in this form do not read them.
        System.Windows.Forms.MessageBox.Show("Minha kutucuğu doğrama ve kapı boşlukları dışında kalan boşluklar için kullanılır. Eklemekte olduğunuz alt iş kaleminden hesap sırasında bu boşluk da düşülecektir. Kapı ve doğrama dışında bir boşluk eklemek için düşey kutucuktan bir minha (minha1 , minha2...) seçin ve yanındaki kutucuğa bu minhanın değerini girin.", "Yardım", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub frmMinhaAdi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmMinhaAdi.SelectedIndexChanged
        Try
            With Me
                Dim MyMinhaIndex As Long
                ' Combo index 0..9 maps to SelectedMinha(1..10). Element 0 of the array is never
                ' shown or set here.
                MyMinhaIndex = .frmMinhaAdi.SelectedIndex + 1
                ' Setting the text raises frmMinhaDeger_TextChanged, which writes the same number
                ' back into the slot.
                .frmMinhaDeger.Text = SelectedMinha(MyMinhaIndex)
            End With
            ' OkEnabledOrDisabled looks only at the name and unit, so choosing a minha slot cannot
            ' change OK by itself.
            OkEnabledOrDisabled()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try

    End Sub

    Private Sub frmMinhaDeger_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles frmMinhaDeger.KeyPress
        ' A key rejected by TextLockSingle is replaced by the character "0" rather than dropped,
        ' unlike frmDeger_KeyPress.
        If TextLockSingle(Asc(e.KeyChar)) = False Then e.KeyChar = "0"
    End Sub

    Private Sub frmMinhaDeger_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmMinhaDeger.TextChanged
        Try
            With Me
                Dim MyMinhaIndex As Long
                ' With no item selected SelectedIndex is -1 and the slot becomes 0, so text set
                ' before a selection lands in element 0. Load selects index 0 after adding the
                ' items, which avoids that.
                MyMinhaIndex = .frmMinhaAdi.SelectedIndex + 1
                ' The text is converted to Single implicitly. An empty or non-numeric box throws;
                ' the exception is logged, and the slot keeps its previous number.
                SelectedMinha(MyMinhaIndex) = frmMinhaDeger.Text
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try

    End Sub

    Private Sub Calc_But1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calc_But1.Click
        Try

            Dim dummy() As CalcItemType
            ' SagTusItemleri fills dummy. GetItem is only assigned below when dummy came back
            ' filled.
            SagTusItemleri(dummy)

            ' Cursor.Position gives screen coordinates; X and Y go to the TB_Calc constructor
            ' along with the current box text.
            Dim p As System.Drawing.Point = Windows.Forms.Cursor.Position
            ' The calculator opens at the mouse position and starts from the current value text.
            Dim t As New TB_Calc(p.X, p.Y, Me.frmDeger.Text)
            If Not (IsNothing(dummy)) Then
                t.GetItem = dummy
            End If
            ' ShowDialog blocks until the calculator closes; its DialogResult then decides whether
            ' frmDeger changes. Any other result leaves the box as it was.
            t.ShowDialog()
            If t.DialogResult = Windows.Forms.DialogResult.OK Then
                ' The result passes through Single before it becomes text, so the box holds no
                ' more precision than SelectedValue can keep.
                Me.frmDeger.Text = CSng(t.ReturnValue)
            End If
            ' The calculator is disposed once its result has been read.
            t.Dispose()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try

    End Sub


    Private Sub frmBirim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmBirim.SelectedIndexChanged
        ' Choosing a unit can enable OK once a name is present. It is also raised when
        ' frmAdi_SelectedIndexChanged preselects the last unit.
        OkEnabledOrDisabled()
    End Sub



    ''' <summary>
    ''' Lets a caller run the automatic calculation without a click. A non-numeric result is reset
    ''' to 0 so that CSng cannot throw. A zero result leaves SelectedValue unchanged, so an earlier
    ''' value survives a calculation that found nothing.
    ''' </summary>
    Public Sub Press_AutoCalcBut(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AutoCalcBut_Click(sender, e)
        ' A box left as "abc" becomes "0", and the next line then returns without touching
        ' SelectedValue.
        If Not (IsNumeric(frmDeger.Text)) Then frmDeger.Text = 0
        If CSng(frmDeger.Text) = 0 Then Exit Sub
        ' A result of 12.5 is stored as SelectedValue 12.5 even if OK is never pressed.
        SelectedValue = frmDeger.Text

    End Sub

    ''' <summary>
    ''' Runs the full OK path, including closing the form.
    ''' </summary>
    Public Sub Press_OK(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Called from outside, it still runs TextboxNothignCheck, the ID lookup or add, and
        ' Me.Close, exactly as a click would.
        OK_Button_Click(sender, e)
    End Sub

    Public Sub Press_Cancel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same as clicking Cancel: the form closes with DialogResult.Cancel and no Selected field
        ' changes.
        Cancel_Button_Click(sender, e)
    End Sub
End Class
