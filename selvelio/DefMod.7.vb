' Builds a flat cost and material list for one Daire by walking its own work items, its brick
' entries, its transport entries, and every floor and every room on each floor. Each candidate
' line is first matched against the rows already collected by one of the ExistInMyMal* helpers. A
' match adds to that row's Miktar and no match appends a new row, so equal materials from
' different places end up as a single total. Every quantity is multiplied by the ScaleFactor of
' each level it sits under: Daire, then floor, then room. The result has a header row first, a
' TOPLAM row last, and the merged rows in between. The array grows one element at a time, and Cvr
' marks the next free slot.
Partial Public Module DefMod
#Region "Daire Methods"
    Partial Public Class Daire
        Implements ICloneable
        ''' <summary>
        ''' Returns the merged cost rows for this Daire. Index 0 is a header whose ID is -1. The
        ''' last index holds the TOPLAM row, whose ID is -66. If any step throws, the error is
        ''' logged and the function returns Nothing, because the Catch has no Return. Callers must
        ''' check for that.
        ''' </summary>
        Public Function Auto_InceMaliyet() As MaliyetSatiriType()
            ' Holds the index returned by the ExistInMyMal* lookups. A value of -1 means no
            ' matching row exists yet, so a new one is appended. Otherwise it is the row to add
            ' to.
            Dim i, j As Long
            ' The ind counter is reused by the item, brick and transport loops and by the nested
            ' floor and room item loops. The nd counter walks floors and odInd walks rooms.
            Dim ind, nd, odInd As Long
            ' These hold the two MinhaliDeger values read from a block-entrance item's sub-items
            ' 279 and 278. They are reset for each such item.
            Dim solCephe, onCephe As Single
            ' Collects the comments of the sub-items read for one block-entrance item. Each
            ' comment is prefixed by a space.
            Dim cmt As String

            ' Any exception in the walk below, including an out-of-range offset in the machine
            ' branch, ends in the Catch. Nothing is then returned.
            Try
                ' Cvr is the next free index and equals the number of rows written so far. Every
                ' append writes at IntMalTypeArr(Cvr) before incrementing it.
                Dim Cvr As Long
                Dim IntMalTypeArr() As MaliyetSatiriType

                Cvr = 0
                ' Starts with a single element so the header can be written at index 0.
                ReDim IntMalTypeArr(0)
                IntMalTypeArr(Cvr).ID = -1
                ' The header carries the Daire name and its scale. With Name "A" and ScaleFactor
                ' 2, IsTanim becomes "Daire:A [x2]".
                IntMalTypeArr(Cvr).IsTanim = "Daire:" & Me.Name & " [x" & Me.ScaleFactor & "]"
                Cvr = Cvr + 1

                With Me
                    ' Work item collections here are 1-based, from 1 to the count.
                    For ind = 1 To .IsKalemAdet
                        Select Case .IsKalemi(ind).ID
                            ' Machine work items. Each machine produces a main row, and up to
                            ' three companion rows follow it directly.
                            Case 152, 127, 172
                                For j = 1 To .IsKalemi(ind).IsMakineAdet
                                    ' The lookup also receives whether the machine has fuel and
                                    ' its repair and special-expense flags. A match is therefore
                                    ' expected only for a machine whose companion rows were
                                    ' created with the same flags. The offset arithmetic in the
                                    ' Else branch depends on this.
                                    i = ExistInMyMalIsMakinesi(IntMalTypeArr, .IsKalemi(ind).IsMakinesi(j).Name, .IsKalemi(ind).Name, .IsKalemi(ind).IsMakinesi(j).Birim, CBool(IIf(.IsKalemi(ind).IsMakinesi(j).Mazot > 0, True, False)), .IsKalemi(ind).IsMakinesi(j).TamiratBakim, .IsKalemi(ind).IsMakinesi(j).OzelGider)
                                    If i = -1 Then
                                        ReDim Preserve IntMalTypeArr(Cvr)
                                        IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                        ' The row ID comes from a database lookup by the machine's
                                        ' name, not from the work item's data.
                                        IntMalTypeArr(Cvr).ID = DBFunctions.IsMakineIDbyNAME(.IsKalemi(ind).IsMakinesi(j).Name)
                                        IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                        IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).IsMakinesi(j).Name
                                        ' Auto_IsTanim is read only after ID, wID, IDName and
                                        ' wIDName are set, so any use it makes of them sees this
                                        ' row's values. The same order is kept at every append
                                        ' below.
                                        IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                        ' The base quantity is the machine's Deger scaled by the
                                        ' Daire. A Deger of 5 with ScaleFactor 2 gives 10.
                                        IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).IsMakinesi(j).Deger * Me.ScaleFactor
                                        IntMalTypeArr(Cvr).Birim = .IsKalemi(ind).IsMakinesi(j).Birim
                                        IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).IsMakinesi(j).Comment)
                                        Cvr = Cvr + 1
                                        ' Companion rows are appended in a fixed order: fuel, then
                                        ' repair and maintenance, then special expense. Each one
                                        ' directly follows the main row or the previous companion.
                                        If .IsKalemi(ind).IsMakinesi(j).Mazot > 0 Then
                                            ReDim Preserve IntMalTypeArr(Cvr)
                                            IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                            ' A negative ID of -700 marks a fuel companion row. A
                                            ' DB lookup does not supply this ID.
                                            IntMalTypeArr(Cvr).ID = -700
                                            IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                            IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).IsMakinesi(j).Name
                                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim & " Mazot"
                                            ' Fuel is kept in litres, scaled by the Daire. A Mazot
                                            ' of 20 with ScaleFactor 2 gives 40.
                                            IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).IsMakinesi(j).Mazot * Me.ScaleFactor
                                            IntMalTypeArr(Cvr).Birim = "litre"
                                            ' The row at Cvr - 1 is the main row just written, so
                                            ' the fuel row inherits the machine's trimmed comment.
                                            IntMalTypeArr(Cvr).Comment = IntMalTypeArr(Cvr - 1).Comment
                                            Cvr = Cvr + 1
                                        End If
                                        ' The repair row is counted as one unit per machine
                                        ' occurrence. Its marker ID is -701.
                                        If .IsKalemi(ind).IsMakinesi(j).TamiratBakim Then
                                            ReDim Preserve IntMalTypeArr(Cvr)
                                            IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                            IntMalTypeArr(Cvr).ID = -701
                                            IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                            IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).IsMakinesi(j).Name
                                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim & " Tamirat & Bakım"
                                            IntMalTypeArr(Cvr).Miktar = 1 * Me.ScaleFactor
                                            IntMalTypeArr(Cvr).Birim = "adet"
                                            ' Cvr - 1 is either the main row or the fuel row. Both
                                            ' already carry the machine's comment.
                                            IntMalTypeArr(Cvr).Comment = IntMalTypeArr(Cvr - 1).Comment
                                            Cvr = Cvr + 1
                                        End If
                                        ' The special-expense row is also one unit per occurrence.
                                        ' Its marker ID is -702.
                                        If .IsKalemi(ind).IsMakinesi(j).OzelGider Then
                                            ReDim Preserve IntMalTypeArr(Cvr)
                                            IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                            IntMalTypeArr(Cvr).ID = -702
                                            IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                            IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).IsMakinesi(j).Name
                                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim & " Özel Gider"
                                            IntMalTypeArr(Cvr).Miktar = 1 * Me.ScaleFactor
                                            IntMalTypeArr(Cvr).Birim = "adet"
                                            IntMalTypeArr(Cvr).Comment = IntMalTypeArr(Cvr - 1).Comment
                                            Cvr = Cvr + 1
                                        End If
                                    Else
                                        ' This runs when a matching main row already exists at
                                        ' index i. The companion rows that follow it are updated
                                        ' by position.
                                        With .IsKalemi(ind).IsMakinesi(j)
                                            IntMalTypeArr(i).Miktar += .Deger * Me.ScaleFactor
                                            ' The offsets follow the append order. With fuel and
                                            ' special expense but no repair, i + 1 is the fuel row
                                            ' and i + 2 is the special-expense row. Each branch
                                            ' adds to exactly the rows that exist for that flag
                                            ' combination.
                                            If .Mazot > 0 And .TamiratBakim And .OzelGider Then
                                                IntMalTypeArr(i + 1).Miktar += .Mazot * Me.ScaleFactor
                                                ' The repair and special-expense rows each gain one
                                                ' scaled unit per further occurrence of the same
                                                ' machine.
                                                IntMalTypeArr(i + 2).Miktar += 1 * Me.ScaleFactor
                                                IntMalTypeArr(i + 3).Miktar += 1 * Me.ScaleFactor
                                            ElseIf .Mazot > 0 And .TamiratBakim Then
                                                IntMalTypeArr(i + 1).Miktar += .Mazot * Me.ScaleFactor
                                                IntMalTypeArr(i + 2).Miktar += 1 * Me.ScaleFactor
                                            ElseIf .Mazot > 0 And .OzelGider Then
                                                IntMalTypeArr(i + 1).Miktar += .Mazot * Me.ScaleFactor
                                                IntMalTypeArr(i + 2).Miktar += 1 * Me.ScaleFactor
                                            ' Without fuel, the first companion row at i + 1 is
                                            ' the repair row.
                                            ElseIf .TamiratBakim And .OzelGider Then
                                                IntMalTypeArr(i + 1).Miktar += 1 * Me.ScaleFactor
                                                IntMalTypeArr(i + 2).Miktar += 1 * Me.ScaleFactor
                                            ElseIf .Mazot > 0 Then
                                                IntMalTypeArr(i + 1).Miktar += .Mazot * Me.ScaleFactor
                                            ' When only one flag is set, only the single companion
                                            ' row at i + 1 is updated.
                                            ElseIf .TamiratBakim Then
                                                IntMalTypeArr(i + 1).Miktar += 1 * Me.ScaleFactor
                                            ElseIf .OzelGider Then
                                                IntMalTypeArr(i + 1).Miktar += 1 * Me.ScaleFactor
                                            End If
                                        End With
                                    End If
                                Next
                            ' Block entrance door. Its width and height come from sub-items 279
                            ' and 278, and all their comments are joined for matching.
                            Case 90
                                cmt = ""
                                ' Both dimensions are reset so a door missing one sub-item gets 0
                                ' rather than the previous item's value.
                                solCephe = 0 : onCephe = 0
                                For j = 1 To .IsKalemi(ind).AltIsKalemAdet
                                    Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                        Case 278
                                            ' If sub-item 278 appears more than once, its last
                                            ' MinhaliDeger wins, while every one of its comments
                                            ' is still appended to cmt.
                                            solCephe = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger
                                            cmt = cmt & " " & Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                        Case 279
                                            onCephe = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger
                                            cmt = cmt & " " & Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                    End Select
                                Next
                                ' Doors are merged by both dimensions and the joined comment, so
                                ' two doors of the same size with different notes stay separate
                                ' rows.
                                i = ExistInMyMalBlokKapi(IntMalTypeArr, onCephe, solCephe, cmt)
                                If i = -1 Then
                                    ReDim Preserve IntMalTypeArr(Cvr)
                                    IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                    ' A marker ID of -800 identifies block entrance door rows.
                                    IntMalTypeArr(Cvr).ID = -800
                                    IntMalTypeArr(Cvr).wIDName = "Blok Giriş Kapısı"
                                    ' The size is written into IDName. With onCephe 1.2 and
                                    ' solCephe 2.1 it reads "En = 1.2,Boy = 2.1".
                                    IntMalTypeArr(Cvr).IDName = "En = " & onCephe & ",Boy = " & solCephe
                                    IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                    ' Each block entrance item counts as one door, scaled by the
                                    ' Daire.
                                    IntMalTypeArr(Cvr).Miktar = 1 * Me.ScaleFactor
                                    IntMalTypeArr(Cvr).Birim = "adet"
                                    ' Trim drops the leading space that each append to cmt starts
                                    ' with.
                                    IntMalTypeArr(Cvr).Comment = Trim(cmt)
                                    Cvr = Cvr + 1
                                Else
                                    With .IsKalemi(ind)
                                        IntMalTypeArr(i).Miktar += 1 * Me.ScaleFactor
                                    End With
                                End If
                            ' Work item IDs 55, 88 and 89 add nothing to the list.
                            Case 55, 88 To 89
                            ' Only sub-item 419 of this work item is counted. Every other sub-item
                            ' is ignored.
                            Case 114
                                For j = 1 To .IsKalemi(ind).AltIsKalemAdet
                                    Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                        Case 419
                                            ' Matching uses the sub-item's MinhaliDeger, the work
                                            ' item name and the comment. Equal sizes with equal
                                            ' notes therefore merge.
                                            i = ExistInMyMalKapi(IntMalTypeArr, .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger, .IsKalemi(ind).Name, .IsKalemi(ind).AltIsKalemi(j).Comments)
                                            If i = -1 Then
                                                ReDim Preserve IntMalTypeArr(Cvr)
                                                IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                                IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                                IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                                IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                                ' The description starts with the value, then the
                                                ' item name. A MinhaliDeger of 90 on an item named X
                                                ' gives "90 X".
                                                IntMalTypeArr(Cvr).IsTanim = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger & " " & .IsKalemi(ind).Name
                                                ' Each matching sub-item counts as one unit, however
                                                ' large its MinhaliDeger is.
                                                IntMalTypeArr(Cvr).Miktar = 1 * Me.ScaleFactor
                                                IntMalTypeArr(Cvr).Birim = "adet"
                                                IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                                Cvr = Cvr + 1
                                            Else
                                                IntMalTypeArr(i).Miktar += 1 * Me.ScaleFactor
                                            End If
                                    End Select
                                Next
                            ' Every other work item contributes all of its sub-items as material
                            ' rows.
                            Case Else
                                For j = 1 To .IsKalemi(ind).AltIsKalemAdet
                                    ' Rows merge when the sub-item name, work item name, unit and
                                    ' comment all match. A different comment keeps an otherwise
                                    ' equal material separate.
                                    i = ExistInMyMal(IntMalTypeArr, .IsKalemi(ind).AltIsKalemi(j).Name, .IsKalemi(ind).Name, .IsKalemi(ind).AltIsKalemi(j).Birim, .IsKalemi(ind).AltIsKalemi(j).Comments)
                                    If i = -1 Then
                                        ReDim Preserve IntMalTypeArr(Cvr)
                                        IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                        IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                        IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                        IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                        IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                        ' The quantity is the sub-item's MinhaliDeger times the
                                        ' Daire scale.
                                        IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                        IntMalTypeArr(Cvr).Birim = .IsKalemi(ind).AltIsKalemi(j).Birim
                                        IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                        Cvr = Cvr + 1
                                    Else
                                        ' A repeat adds its scaled MinhaliDeger to the existing
                                        ' total.
                                        IntMalTypeArr(i).Miktar += .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                    End If
                                Next
                        End Select
                    Next
                    ' Each brick entry adds to four shared consumable rows: cement in m3, coarse
                    ' sand in kg, water in litres, and bricks in pieces.
                    For ind = 1 To .TuglaAdet
                        ' These lookups pass an empty comment, so they merge only with rows whose
                        ' comment matches that value.
                        i = ExistInMyMal(IntMalTypeArr, "Çimento", "Sarfiyat Malzemeleri", "m3", "")
                        If i = -1 Then
                            ReDim Preserve IntMalTypeArr(Cvr)
                            ' The wID and ID fields are not set for these rows, so they keep the
                            ' default values of the new array element.
                            IntMalTypeArr(Cvr).wIDName = "Sarfiyat Malzemeleri"
                            IntMalTypeArr(Cvr).IDName = "Çimento"
                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                            ' The entry's cement value is scaled by the Daire. A CimentoDeger of
                            ' 0.5 with ScaleFactor 2 adds 1.
                            IntMalTypeArr(Cvr).Miktar = .Tuglasi(ind).CimentoDeger * Me.ScaleFactor
                            IntMalTypeArr(Cvr).Birim = "m3"
                            Cvr = Cvr + 1
                        Else
                            IntMalTypeArr(i).Miktar += .Tuglasi(ind).CimentoDeger * Me.ScaleFactor
                        End If
                        i = ExistInMyMal(IntMalTypeArr, "Kaba Kum", "Sarfiyat Malzemeleri", "kg", "")
                        If i = -1 Then
                            ReDim Preserve IntMalTypeArr(Cvr)
                            IntMalTypeArr(Cvr).wIDName = "Sarfiyat Malzemeleri"
                            IntMalTypeArr(Cvr).IDName = "Kaba Kum"
                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                            ' Sand uses the entry's KumDeger under the same scaling.
                            IntMalTypeArr(Cvr).Miktar = .Tuglasi(ind).KumDeger * Me.ScaleFactor
                            IntMalTypeArr(Cvr).Birim = "kg"
                            Cvr = Cvr + 1
                        Else
                            IntMalTypeArr(i).Miktar += .Tuglasi(ind).KumDeger * Me.ScaleFactor
                        End If
                        i = ExistInMyMal(IntMalTypeArr, "Su", "Sarfiyat Malzemeleri", "litre", "")
                        If i = -1 Then
                            ReDim Preserve IntMalTypeArr(Cvr)
                            IntMalTypeArr(Cvr).wIDName = "Sarfiyat Malzemeleri"
                            IntMalTypeArr(Cvr).IDName = "Su"
                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                            ' Water uses SuDeger and is stored in litres.
                            IntMalTypeArr(Cvr).Miktar = .Tuglasi(ind).SuDeger * Me.ScaleFactor
                            IntMalTypeArr(Cvr).Birim = "litre"
                            Cvr = Cvr + 1
                        Else
                            IntMalTypeArr(i).Miktar += .Tuglasi(ind).SuDeger * Me.ScaleFactor
                        End If
                        i = ExistInMyMal(IntMalTypeArr, "Tuğla", "Sarfiyat Malzemeleri", "adet", "")
                        If i = -1 Then
                            ReDim Preserve IntMalTypeArr(Cvr)
                            IntMalTypeArr(Cvr).wIDName = "Sarfiyat Malzemeleri"
                            IntMalTypeArr(Cvr).IDName = "Tuğla"
                            IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                            ' The brick count is the entry's Adet times the Daire scale.
                            IntMalTypeArr(Cvr).Miktar = .Tuglasi(ind).Adet * Me.ScaleFactor
                            IntMalTypeArr(Cvr).Birim = "adet"
                            Cvr = Cvr + 1
                        Else
                            IntMalTypeArr(i).Miktar += .Tuglasi(ind).Adet * Me.ScaleFactor
                        End If
                    Next
                    ' The transport list may be Nothing, so it is guarded. Unlike the 1-based
                    ' collections above, it is a zero-based array walked by Length.
                    If Not IsNothing(.Nakliye) Then
                        For ind = 0 To .Nakliye.Length - 1
                            ' Trips are merged by vehicle type, and the work item name passed as
                            ' the comment keeps trips for different work items apart.
                            i = ExistInMyMal(IntMalTypeArr, .Nakliye(ind).AracTipi, "Nakliye :", "sefer", .Nakliye(ind).IsKalemAdi)
                            If i = -1 Then
                                ReDim Preserve IntMalTypeArr(Cvr)
                                ' A marker ID of -900 identifies transport rows. Their quantity is
                                ' the number of trips.
                                IntMalTypeArr(Cvr).ID = -900
                                IntMalTypeArr(Cvr).IDName = .Nakliye(ind).AracTipi
                                IntMalTypeArr(Cvr).wIDName = "Nakliye :"
                                IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                IntMalTypeArr(Cvr).Birim = "sefer"
                                ' Trips are scaled by the Daire. A Sefer of 3 with ScaleFactor 2
                                ' gives 6.
                                IntMalTypeArr(Cvr).Miktar = .Nakliye(ind).Sefer * Me.ScaleFactor
                                IntMalTypeArr(Cvr).Comment = .Nakliye(ind).IsKalemAdi
                                Cvr = Cvr + 1
                            Else
                                IntMalTypeArr(i).Miktar += .Nakliye(ind).Sefer * Me.ScaleFactor
                            End If
                        Next
                    End If
                    ' Floors come next, and a floor's items are multiplied by both the Daire scale
                    ' and that floor's scale.
                    For nd = 1 To .KatAdet
                        ' Inside this With, the unqualified Kati(nd) used in the quantity lines
                        ' still refers to this Daire's floor nd.
                        With .Kati(nd)
                            For ind = 1 To .IsKalemAdet
                                For j = 1 To .IsKalemi(ind).AltIsKalemAdet
                                    ' Floor items merge on the same four keys as top-level items,
                                    ' so equal materials from different floors add up in one row.
                                    i = ExistInMyMal(IntMalTypeArr, .IsKalemi(ind).AltIsKalemi(j).Name, .IsKalemi(ind).Name, .IsKalemi(ind).AltIsKalemi(j).Birim, .IsKalemi(ind).AltIsKalemi(j).Comments)
                                    If i = -1 Then
                                        ReDim Preserve IntMalTypeArr(Cvr)
                                        IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                        IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                        IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                        IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                        IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                        ' With MinhaliDeger 10, Daire scale 2 and floor scale 3,
                                        ' the row gets 60.
                                        IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor
                                        IntMalTypeArr(Cvr).Birim = .IsKalemi(ind).AltIsKalemi(j).Birim
                                        IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                        Cvr = Cvr + 1
                                    Else
                                        IntMalTypeArr(i).Miktar += .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor
                                    End If
                                Next
                            Next
                            ' Rooms on each floor add a third factor, the room's own ScaleFactor.
                            For odInd = 1 To .OdaAdet
                                With .Odasi(odInd)
                                    For ind = 1 To .IsKalemAdet
                                        For j = 1 To .IsKalemi(ind).AltIsKalemAdet
                                            ' Work item 7 is matched by the sub-item's
                                            ' MinhaliDeger through the door lookup. Other items
                                            ' use the name, unit and comment lookup.
                                            If .IsKalemi(ind).ID = 7 Then
                                                i = ExistInMyMalKapi(IntMalTypeArr, .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger, .IsKalemi(ind).Name, .IsKalemi(ind).AltIsKalemi(j).Comments)
                                            Else
                                                i = ExistInMyMal(IntMalTypeArr, .IsKalemi(ind).AltIsKalemi(j).Name, .IsKalemi(ind).Name, .IsKalemi(ind).AltIsKalemi(j).Birim, .IsKalemi(ind).AltIsKalemi(j).Comments)
                                            End If
                                            If i = -1 Then
                                                ' The array is grown before it is known whether a
                                                ' row will be written. When nothing is written, Cvr
                                                ' is not advanced, so the spare slot is reused by
                                                ' the next append or by the final TOPLAM row.
                                                ReDim Preserve IntMalTypeArr(Cvr)
                                                Select Case .IsKalemi(ind).ID
                                                    Case 7
                                                        ' A database check on the room's name decides
                                                        ' whether its doors are counted. Continue For moves
                                                        ' to the next sub-item and leaves the grown slot
                                                        ' unused.
                                                        If Not DBFunctions.DBOdaKapiSayByName(.Name) Then Continue For
                                                        Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                                            ' Under work item 7 only sub-item 12 produces a row.
                                                            ' Other sub-items of that item are dropped.
                                                            Case 12
                                                                IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                                                IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                                                IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                                                IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                                                ' The door description is its MinhaliDeger followed
                                                                ' by the item name, the same form as the ID 114
                                                                ' doors.
                                                                IntMalTypeArr(Cvr).IsTanim = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger & " " & .IsKalemi(ind).Name
                                                                ' Each door counts as one unit times all three
                                                                ' scales. With scales 2, 1 and 3, one door gives 6.
                                                                IntMalTypeArr(Cvr).Miktar = 1 * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                                IntMalTypeArr(Cvr).Birim = "adet"
                                                                IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                                                Cvr = Cvr + 1
                                                        End Select
                                                    ' Under work item 6, sub-item 40 is skipped and
                                                    ' every other sub-item is counted by its
                                                    ' MinhaliDeger.
                                                    Case 6
                                                        Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                                            Case 40
                                                            Case Else
                                                                IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                                                IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                                                IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                                                IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                                                IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                                                ' A room quantity multiplies MinhaliDeger by the
                                                                ' Daire, floor and room scales. A value of 4 with
                                                                ' scales 2, 1 and 3 gives 24.
                                                                IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                                IntMalTypeArr(Cvr).Birim = .IsKalemi(ind).AltIsKalemi(j).Birim
                                                                IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                                                Cvr = Cvr + 1
                                                        End Select
                                                    ' Any other room work item contributes each of its
                                                    ' sub-items with the three-level scaling.
                                                    Case Else
                                                        IntMalTypeArr(Cvr).wID = .IsKalemi(ind).ID
                                                        IntMalTypeArr(Cvr).ID = .IsKalemi(ind).AltIsKalemi(j).ID
                                                        IntMalTypeArr(Cvr).wIDName = .IsKalemi(ind).Name
                                                        IntMalTypeArr(Cvr).IDName = .IsKalemi(ind).AltIsKalemi(j).Name
                                                        IntMalTypeArr(Cvr).IsTanim = IntMalTypeArr(Cvr).Auto_IsTanim
                                                        IntMalTypeArr(Cvr).Miktar = .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                        IntMalTypeArr(Cvr).Birim = .IsKalemi(ind).AltIsKalemi(j).Birim
                                                        IntMalTypeArr(Cvr).Comment = Trim(.IsKalemi(ind).AltIsKalemi(j).Comments)
                                                        Cvr = Cvr + 1
                                                End Select
                                            Else
                                                ' For an existing row, the same filters apply again.
                                                ' The room check, sub-item 12 and the sub-item 40
                                                ' exclusion keep merged totals consistent with the
                                                ' rows created above.
                                                Select Case .IsKalemi(ind).ID
                                                    Case 7
                                                        ' The same room-name check runs on the merge path.
                                                        ' This keeps rooms without counted doors from adding
                                                        ' to a door row that came from elsewhere.
                                                        If Not DBFunctions.DBOdaKapiSayByName(.Name) Then Continue For
                                                        Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                                            Case 12
                                                                ' Each further matching door adds one unit scaled by
                                                                ' the Daire, floor and room factors.
                                                                IntMalTypeArr(i).Miktar += 1 * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                        End Select
                                                    Case 6
                                                        Select Case .IsKalemi(ind).AltIsKalemi(j).ID
                                                            Case 40
                                                            Case Else
                                                                ' Under work item 6, every sub-item except 40 adds
                                                                ' its scaled MinhaliDeger.
                                                                IntMalTypeArr(i).Miktar += .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                        End Select
                                                    Case Else
                                                        ' Other room work items add their scaled
                                                        ' MinhaliDeger to the matched row.
                                                        IntMalTypeArr(i).Miktar += .IsKalemi(ind).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Kati(nd).ScaleFactor * Kati(nd).Odasi(odInd).ScaleFactor
                                                End Select

                                            End If
                                        Next
                                    Next
                                End With
                            Next
                        End With
                    Next
                End With
                ' Sizing the array to Cvr appends exactly one element. It also takes over a spare
                ' slot left by a skipped room row, so no empty row is left before TOPLAM.
                ReDim Preserve IntMalTypeArr(Cvr)
                ' The last row is marked with ID -66 and labelled TOPLAM. Its Miktar is not filled
                ' here.
                IntMalTypeArr(Cvr).ID = -66
                IntMalTypeArr(Cvr).IsTanim = "TOPLAM"
                ' The returned layout is the header at index 0, the merged rows from 1 to Cvr - 1,
                ' and TOPLAM at Cvr.
                Return IntMalTypeArr
            Catch ex As Exception
                ' The exception's source, stack trace and message are logged as separate lines.
                ' Execution then leaves the function without a Return, so the caller receives
                ' Nothing.
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
    End Class
#End Region

End Module
