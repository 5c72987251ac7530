Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Module DefMod

    Partial Public Class Blok
        Implements ICloneable
        '///////////////////////////////////////////////////////////////////////
        Public Function Auto_InceMaliyet() As MaliyetSatiriType()
            ' Kind first holds a work item or sub-item ID, but in the room loop it holds a lookup
            ' result. Mevcut_MiktarPointer holds lookup results elsewhere but serves as the room
            ' loop index. GenArrayCount, i, j and Fak index apartments, floors, work items and
            ' sub-items or machines. They count from 1, except in the transport loop.
            Dim Fak As Long, GenArrayCount As Long, Kind As Long, Mevcut_MiktarPointer As Long, i As Long, j As Long
            ' The array grows by one slot with ReDim Preserve before each new row, so its upper
            ' bound equals MyMallArrayCount whenever a row is about to be written. Each lookup
            ' helper receives the whole array, header included, and returns either -1 or an index
            ' into it.
            Dim MyMallArray() As MaliyetSatiriType
            Dim MyMallArrayCount As Long
            ' The Try covers the whole build, so an exception at any depth discards every row
            ' gathered so far rather than returning a partial list.
            Try
                MyMallArrayCount = 0
                ' Row 0 is a header with ID -1 and the block name. Real rows start at index 1, and
                ' MyMallArrayCount is always the index of the next free slot.
                ReDim MyMallArray(0)
                ' The header's text is the block name after a fixed prefix. For example, a block
                ' named A1 gives IsTanim "BLOK:A1".
                MyMallArray(0).ID = -1 : MyMallArray(0).IsTanim = "BLOK:" & Me.Name
                MyMallArrayCount += 1
                With Me
                    ' With DaireAdet at 0 the body never runs, and the result holds only the
                    ' header and the TOPLAM row. MyMallArray lives across all apartments, so a row
                    ' first created in one apartment can be found again by the lookups in a later
                    ' one and have its quantity added to.
                    For GenArrayCount = 1 To .DaireAdet
                        ' Inside this With, a bare ScaleFactor or Dairesi still means the block's
                        ' own member. Only names with a leading dot refer to the apartment.
                        With .Dairesi(GenArrayCount)
                            ' Within each apartment the order is its own work items, then bricks,
                            ' then transport, then floors and their rooms. New rows are appended,
                            ' so the result lists rows in the order they were first met.
                            For j = 1 To .IsKalemAdet
                                ' The work item ID picks one branch below: machine items, the
                                ' entrance door, skipped items, item 114, or the generic sub-item
                                ' path.
                                Kind = .IsKalemi(j).ID
                                ' Only these three IDs collect machine rows, and their sub-items
                                ' are not read in this branch.
                                If Kind = 152 Or Kind = 127 Or Kind = 172 Then 'kolay toprak kazısı
                                    ' If the work item lists no machines, IsMakineAdet is 0 and
                                    ' nothing is added for it.
                                    For Fak = 1 To .IsKalemi(j).IsMakineAdet
                                        ' The lookup key includes whether diesel is above zero and
                                        ' both cost flags. A matched machine row was therefore
                                        ' created with the same flags and has the same follower
                                        ' rows after it.
                                        Mevcut_MiktarPointer = ExistInMyMalIsMakinesi(MyMallArray, .IsKalemi(j).IsMakinesi(Fak).Name, .IsKalemi(j).Name, .IsKalemi(j).IsMakinesi(Fak).Birim, IIf(.IsKalemi(j).IsMakinesi(Fak).Mazot > 0, True, False), .IsKalemi(j).IsMakinesi(Fak).TamiratBakim, .IsKalemi(j).IsMakinesi(Fak).OzelGider)
                                        ' When the machine is not found, a new machine row and its
                                        ' follower rows are appended. Otherwise the returned index
                                        ' points at the machine row itself, and the followers are
                                        ' reached by offset from it.
                                        If Mevcut_MiktarPointer = -1 Then
                                            ReDim Preserve MyMallArray(MyMallArrayCount)
                                            ' The work item name is part of the lookup key. The
                                            ' same machine used under two different work items
                                            ' therefore gets two separate machine rows, each with
                                            ' its own wID.
                                            MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                            ' The row ID comes from a lookup by machine name, not
                                            ' from the work item data.
                                            MyMallArray(MyMallArrayCount).ID = IsMakineIDbyNAME(.IsKalemi(j).IsMakinesi(Fak).Name)
                                            MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                            MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).IsMakinesi(Fak).Name
                                            ' Auto_IsTanim is read only after wID, ID and both
                                            ' names are set on this row.
                                            MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                            ' Quantities are scaled by the block factor, then the
                                            ' apartment factor. For example, Deger 4 with factors
                                            ' 2 and 1.5 gives 12.
                                            MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).IsMakinesi(Fak).Deger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            MyMallArray(MyMallArrayCount).Birim = .IsKalemi(j).IsMakinesi(Fak).Birim
                                            ' The follower rows below copy this trimmed text
                                            ' unchanged.
                                            MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).IsMakinesi(Fak).Comment)
                                            ' The count advances before the follower checks, so
                                            ' each follower lands in the slot right after the row
                                            ' before it.
                                            MyMallArrayCount += 1
                                            'Mazot
                                            If .IsKalemi(j).IsMakinesi(Fak).Mazot > 0 Then
                                                ' Follower rows must come right after their machine
                                                ' row, in the order diesel, repair, special cost.
                                                ' The merge branch below relies on that fixed
                                                ' layout.
                                                ReDim Preserve MyMallArray(MyMallArrayCount)
                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                ' The IDs -700, -701 and -702 mark the diesel,
                                                ' repair and special cost follower rows.
                                                MyMallArray(MyMallArrayCount).ID = -700 'mazot
                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).IsMakinesi(Fak).Name
                                                ' The suffix is added to the text Auto_IsTanim
                                                ' builds from this row's own fields, which now carry
                                                ' ID -700 rather than the machine's ID.
                                                MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim & " Mazot"
                                                ' Diesel scales like the machine quantity. For
                                                ' example, Mazot 5 with block factor 2 and apartment
                                                ' factor 1 gives 10 litres.
                                                MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).IsMakinesi(Fak).Mazot * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                ' The unit is fixed here, whatever the machine's own
                                                ' Birim is.
                                                MyMallArray(MyMallArrayCount).Birim = "litre"
                                                ' This copies the comment from the row just above.
                                                ' Every follower row does the same, so all of them
                                                ' carry the machine row's comment.
                                                MyMallArray(MyMallArrayCount).Comment = MyMallArray(MyMallArrayCount - 1).Comment
                                                MyMallArrayCount += 1
                                            End If
                                            ' Diesel is tested as an amount above zero, but repair
                                            ' and special cost are flags, and their rows count
                                            ' units rather than amounts.
                                            If .IsKalemi(j).IsMakinesi(Fak).TamiratBakim Then
                                                ReDim Preserve MyMallArray(MyMallArrayCount)
                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                ' This repair row follows the diesel row when there
                                                ' is one, and otherwise the machine row directly.
                                                MyMallArray(MyMallArrayCount).ID = -701 'Tamirat & Bakım
                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).IsMakinesi(Fak).Name
                                                MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim & " Tamirat & Bakım"
                                                ' Repair and special cost rows add one scaled unit
                                                ' per machine entry, not the machine's Deger.
                                                MyMallArray(MyMallArrayCount).Miktar = 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(MyMallArrayCount).Birim = "adet"
                                                MyMallArray(MyMallArrayCount).Comment = MyMallArray(MyMallArrayCount - 1).Comment
                                                MyMallArrayCount += 1
                                            End If
                                            If .IsKalemi(j).IsMakinesi(Fak).OzelGider Then
                                                ReDim Preserve MyMallArray(MyMallArrayCount)
                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                ' Special cost is the last of up to three followers,
                                                ' so a machine together with its followers fills one
                                                ' to four consecutive slots.
                                                MyMallArray(MyMallArrayCount).ID = -702 'Özel Gider
                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).IsMakinesi(Fak).Name
                                                MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim & " Özel Gider"
                                                MyMallArray(MyMallArrayCount).Miktar = 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(MyMallArrayCount).Birim = "adet"
                                                MyMallArray(MyMallArrayCount).Comment = MyMallArray(MyMallArrayCount - 1).Comment
                                                MyMallArrayCount += 1
                                            End If
                                        Else
                                            ' The merge finds follower rows only by their offset
                                            ' from the machine row. The offsets count only the
                                            ' flags that are set, in the order the rows were
                                            ' added. For example, with no diesel but both repair
                                            ' and special cost, repair is at +1 and special cost
                                            ' at +2.
                                            MyMallArray(Mevcut_MiktarPointer).Miktar += .IsKalemi(j).IsMakinesi(Fak).Deger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ' The seven branches cover every non-empty combination
                                            ' of the three flags, with the three-flag case tested
                                            ' first. The two-flag cases come before the one-flag
                                            ' cases, because a single-flag test would also match a
                                            ' machine with more flags set and update too few
                                            ' followers. With no flag set, only the machine row
                                            ' grows.
                                            If .IsKalemi(j).IsMakinesi(Fak).Mazot > 0 And .IsKalemi(j).IsMakinesi(Fak).TamiratBakim And .IsKalemi(j).IsMakinesi(Fak).OzelGider Then
                                                ' All three followers exist here, at +1, +2 and +3
                                                ' in diesel, repair, special cost order.
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += .IsKalemi(j).IsMakinesi(Fak).Mazot * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(Mevcut_MiktarPointer + 2).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(Mevcut_MiktarPointer + 3).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ' Diesel is at +1 and repair at +2. No special cost
                                            ' row exists for this key.
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).Mazot > 0 And .IsKalemi(j).IsMakinesi(Fak).TamiratBakim Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += .IsKalemi(j).IsMakinesi(Fak).Mazot * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(Mevcut_MiktarPointer + 2).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ' No repair row was created, so the special cost row
                                            ' sits at +2, directly after diesel.
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).Mazot > 0 And .IsKalemi(j).IsMakinesi(Fak).OzelGider Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += .IsKalemi(j).IsMakinesi(Fak).Mazot * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(Mevcut_MiktarPointer + 2).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).TamiratBakim And .IsKalemi(j).IsMakinesi(Fak).OzelGider Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(Mevcut_MiktarPointer + 2).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ' Each single-flag case has its only follower at +1.
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).Mazot > 0 Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += .IsKalemi(j).IsMakinesi(Fak).Mazot * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).TamiratBakim Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            ElseIf .IsKalemi(j).IsMakinesi(Fak).OzelGider Then
                                                MyMallArray(Mevcut_MiktarPointer + 1).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            End If
                                        End If
                                    Next Fak
                                ElseIf Kind = 90 Then 'Kapı Giriş Açıklığı
                                    ' These Dims have initializers, so all three values are reset
                                    ' each time a work item 90 is reached. Door sizes and text
                                    ' from an earlier apartment or item therefore never carry
                                    ' over.
                                    Dim BlokGirisKapisi As String = "" : Dim BG_Kapi_eni As Single = 0 : Dim BG_Kapi_boyu As Single = 0
                                    ' Only sub-items 278 and 279 are read. Any other sub-item of
                                    ' item 90 is ignored.
                                    For Fak = 1 To .IsKalemi(j).AltIsKalemAdet
                                        ' Reassigning Kind here does not change the branch already
                                        ' taken, because the ElseIf chain was evaluated once.
                                        Kind = .IsKalemi(j).AltIsKalemi(Fak).ID
                                        Select Case Kind
                                            Case 278 'kapı açıklığı
                                                ' Each comment is added with a leading space, and
                                                ' the Trim when the row is stored removes the first
                                                ' one. If 278 or 279 appears more than once, the
                                                ' last value wins for the size but every comment is
                                                ' kept.
                                                BG_Kapi_boyu = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger : BlokGirisKapisi = BlokGirisKapisi & " " & Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                            Case 279 'kapı açıklığı
                                                ' 279 fills the width shown as En in IDName below,
                                                ' and 278 fills the height shown as Boy.
                                                BG_Kapi_eni = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger : BlokGirisKapisi = BlokGirisKapisi & " " & Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                        End Select
                                    Next Fak
                                    ' If neither sub-item is present, width and height stay 0 and
                                    ' the text stays empty. The lookup still runs with those
                                    ' values.
                                    Mevcut_MiktarPointer = ExistInMyMalBlokKapi(MyMallArray, BG_Kapi_eni, BG_Kapi_boyu, BlokGirisKapisi)
                                    If Mevcut_MiktarPointer = -1 Then
                                        ReDim Preserve MyMallArray(MyMallArrayCount)
                                        MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                        ' -800 marks the entrance door row. Its wIDName is a fixed
                                        ' label rather than the work item name.
                                        MyMallArray(MyMallArrayCount).ID = -800 'Blok Giriş Kapısı
                                        MyMallArray(MyMallArrayCount).wIDName = "Blok Giriş Kapısı"
                                        ' The & operator turns the Single sizes into text. For
                                        ' example, width 100 and height 210 give "En = 100,Boy =
                                        ' 210".
                                        MyMallArray(MyMallArrayCount).IDName = "En = " & BG_Kapi_eni & ",Boy = " & BG_Kapi_boyu
                                        MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                        ' Each entrance door work item counts as one door, scaled
                                        ' by the block and apartment factors.
                                        MyMallArray(MyMallArrayCount).Miktar = 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                        MyMallArray(MyMallArrayCount).Birim = "adet"
                                        ' If every gathered comment was empty, Trim leaves an
                                        ' empty string here.
                                        MyMallArray(MyMallArrayCount).Comment = Trim(BlokGirisKapisi)
                                        MyMallArrayCount += 1
                                    Else
                                        ' Another door that matches adds one more scaled unit to
                                        ' the same row.
                                        MyMallArray(Mevcut_MiktarPointer).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor 'blok girişi kapisi 
                                    End If
                                ElseIf Kind = 55 Or Kind = 88 Or Kind = 89 Then
                                ElseIf Kind = 114 Then
                                    ' Item 114 reads only its sub-items, and it makes no row for
                                    ' the work item itself.
                                    For Fak = 1 To .IsKalemi(j).AltIsKalemAdet
                                        Kind = .IsKalemi(j).AltIsKalemi(Fak).ID
                                        ' Only sub-item 419 counts, as one door each. Doors are
                                        ' merged by MinhaliDeger, work item name and comment, and
                                        ' the IsTanim text starts with that MinhaliDeger.
                                        If Kind = 419 Then 'kapi
                                            ' The key is the sub-item's MinhaliDeger, the work
                                            ' item name and the sub-item comment as stored on the
                                            ' sub-item.
                                            Mevcut_MiktarPointer = ExistInMyMalKapi(MyMallArray, .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger, .IsKalemi(j).Name, .IsKalemi(j).AltIsKalemi(Fak).Comments)
                                            If Mevcut_MiktarPointer = -1 Then
                                                ReDim Preserve MyMallArray(MyMallArrayCount)
                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                ' In this branch the row ID is the sub-item ID,
                                                ' which here is always 419.
                                                MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                                ' IsTanim is built directly rather than by
                                                ' Auto_IsTanim. For example, MinhaliDeger 90 gives
                                                ' text beginning "90 " followed by the work item
                                                ' name.
                                                MyMallArray(MyMallArrayCount).IsTanim = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger & " " & .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).Miktar = 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                                MyMallArray(MyMallArrayCount).Birim = "adet"
                                                MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                MyMallArrayCount += 1
                                            Else
                                                MyMallArray(Mevcut_MiktarPointer).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            End If
                                        End If
                                    Next Fak
                                Else
                                    ' Here each sub-item becomes a row keyed by its name, the work
                                    ' item name, unit and comment. Items 55, 88 and 89 are caught
                                    ' earlier and add no rows.
                                    For Fak = 1 To .IsKalemi(j).AltIsKalemAdet
                                        ' Every other work item goes through this generic key:
                                        ' sub-item name, work item name, unit and comment.
                                        Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, .IsKalemi(j).AltIsKalemi(Fak).Name, .IsKalemi(j).Name, .IsKalemi(j).AltIsKalemi(Fak).Birim, .IsKalemi(j).AltIsKalemi(Fak).Comments)
                                        If Mevcut_MiktarPointer = -1 Then
                                            ReDim Preserve MyMallArray(MyMallArrayCount)
                                            MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                            MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                            MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                            MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                            MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                            ' The quantity is the sub-item's MinhaliDeger, in the
                                            ' sub-item's own unit. For example, 3 with block
                                            ' factor 2 and apartment factor 1.5 gives 9.
                                            MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                            MyMallArray(MyMallArrayCount).Birim = .IsKalemi(j).AltIsKalemi(Fak).Birim
                                            MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                            MyMallArrayCount += 1
                                        Else
                                            ' On a match, the scaled amount is added to the
                                            ' existing row's Miktar. The new sub-item's ID and
                                            ' names are not stored.
                                            MyMallArray(Mevcut_MiktarPointer).Miktar += .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                        End If
                                    Next Fak
                                End If
                            Next j

                            ' Each brick entry adds four consumables with fixed names, group and
                            ' unit. The lookup strings must match the ones stored below, or the
                            ' rows will not merge.
                            For j = 1 To .TuglaAdet
                                ' Cement is keyed by its fixed name, the group "Sarfiyat
                                ' Malzemeleri", unit m3 and an empty comment.
                                Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, "Çimento", "Sarfiyat Malzemeleri", "m3", "")
                                If Mevcut_MiktarPointer = -1 Then
                                    ' These rows set no wID, ID or Comment, so those fields keep
                                    ' whatever the new slot holds.
                                    ReDim Preserve MyMallArray(MyMallArrayCount)
                                    MyMallArray(MyMallArrayCount).wIDName = "Sarfiyat Malzemeleri"
                                    MyMallArray(MyMallArrayCount).IDName = "Çimento"
                                    MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                    ' Brick consumables use only the block and apartment factors.
                                    ' For example, CimentoDeger 0.5 with block factor 1 and
                                    ' apartment factor 4 gives 2.
                                    MyMallArray(MyMallArrayCount).Miktar = .Tuglasi(j).CimentoDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                    MyMallArray(MyMallArrayCount).Birim = "m3"
                                    MyMallArrayCount += 1
                                Else
                                    MyMallArray(Mevcut_MiktarPointer).Miktar += .Tuglasi(j).CimentoDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                End If
                                ' Sand is keyed and stored in kg, unlike cement, which is in m3.
                                Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, "Kaba Kum", "Sarfiyat Malzemeleri", "kg", "")
                                If Mevcut_MiktarPointer = -1 Then
                                    ReDim Preserve MyMallArray(MyMallArrayCount)
                                    MyMallArray(MyMallArrayCount).wIDName = "Sarfiyat Malzemeleri"
                                    MyMallArray(MyMallArrayCount).IDName = "Kaba Kum"
                                    MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                    MyMallArray(MyMallArrayCount).Miktar = .Tuglasi(j).KumDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                    MyMallArray(MyMallArrayCount).Birim = "kg"
                                    MyMallArrayCount += 1
                                Else
                                    MyMallArray(Mevcut_MiktarPointer).Miktar += .Tuglasi(j).KumDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                End If
                                ' Water is keyed and stored in litres.
                                Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, "Su", "Sarfiyat Malzemeleri", "litre", "")
                                If Mevcut_MiktarPointer = -1 Then
                                    ReDim Preserve MyMallArray(MyMallArrayCount)
                                    MyMallArray(MyMallArrayCount).wIDName = "Sarfiyat Malzemeleri"
                                    MyMallArray(MyMallArrayCount).IDName = "Su"
                                    MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                    MyMallArray(MyMallArrayCount).Miktar = .Tuglasi(j).SuDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                    MyMallArray(MyMallArrayCount).Birim = "litre"
                                    MyMallArrayCount += 1
                                Else
                                    MyMallArray(Mevcut_MiktarPointer).Miktar += .Tuglasi(j).SuDeger * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                End If
                                ' The fourth row counts the bricks themselves, in adet.
                                Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, "Tuğla", "Sarfiyat Malzemeleri", "adet", "")
                                If Mevcut_MiktarPointer = -1 Then
                                    ReDim Preserve MyMallArray(MyMallArrayCount)
                                    MyMallArray(MyMallArrayCount).wIDName = "Sarfiyat Malzemeleri"
                                    MyMallArray(MyMallArrayCount).IDName = "Tuğla"
                                    MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                    ' For example, 100 bricks with block factor 1 and apartment
                                    ' factor 3 add 300.
                                    MyMallArray(MyMallArrayCount).Miktar = .Tuglasi(j).Adet * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                    MyMallArray(MyMallArrayCount).Birim = "adet"
                                    MyMallArrayCount += 1
                                Else
                                    MyMallArray(Mevcut_MiktarPointer).Miktar += .Tuglasi(j).Adet * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                End If
                            Next j

                            ' Nakliye may be Nothing. Unlike the other collections it is 0-based,
                            ' so the loop runs to Length - 1.
                            If Not IsNothing(.Nakliye) Then
                                ' An empty array gives Length 0, so the loop then runs no times.
                                For j = 0 To .Nakliye.Length - 1
                                    'Nakliye Maliyeti
                                    Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, .Nakliye(j).AracTipi, "Nakliye :", "sefer", .Nakliye(j).IsKalemAdi)
                                    If Mevcut_MiktarPointer = -1 Then
                                        ReDim Preserve MyMallArray(MyMallArrayCount)
                                        ' Transport rows carry ID -900 and set no wID.
                                        MyMallArray(MyMallArrayCount).ID = -900 'Yeni Madde : Nakliye
                                        MyMallArray(MyMallArrayCount).IDName = .Nakliye(j).AracTipi
                                        ' The group label, colon and space included, must equal
                                        ' the string passed to the lookup above, or repeated trips
                                        ' will not merge.
                                        MyMallArray(MyMallArrayCount).wIDName = "Nakliye :"
                                        MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                        MyMallArray(MyMallArrayCount).Birim = "sefer"
                                        ' The quantity is the trip count, scaled by the block and
                                        ' apartment factors.
                                        MyMallArray(MyMallArrayCount).Miktar = .Nakliye(j).Sefer * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                        ' Comment holds the work item name of the trip. It is
                                        ' stored exactly as it was passed to the lookup, without
                                        ' Trim.
                                        MyMallArray(MyMallArrayCount).Comment = .Nakliye(j).IsKalemAdi
                                        MyMallArrayCount += 1
                                    Else
                                        MyMallArray(Mevcut_MiktarPointer).Miktar += .Nakliye(j).Sefer * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor
                                    End If
                                Next j
                            End If

                            ' Floor rows get a third factor. For example, MinhaliDeger 10 with
                            ' block 1, apartment 2 and floor 0.5 gives 10.
                            For i = 1 To .KatAdet
                                ' Dairesi(GenArrayCount).Kati(i), used in the formulas below,
                                ' reaches this same floor through the block.
                                With .Kati(i)
                                    'Kat Elemanlari
                                    For j = 1 To .IsKalemAdet
                                        ' Floor sub-items all use the generic key of sub-item
                                        ' name, work item name, unit and comment, with no special
                                        ' cases by ID.
                                        For Fak = 1 To .IsKalemi(j).AltIsKalemAdet
                                            Mevcut_MiktarPointer = ExistInMyMal(MyMallArray, .IsKalemi(j).AltIsKalemi(Fak).Name, .IsKalemi(j).Name, .IsKalemi(j).AltIsKalemi(Fak).Birim, .IsKalemi(j).AltIsKalemi(Fak).Comments)
                                            If Mevcut_MiktarPointer = -1 Then
                                                ReDim Preserve MyMallArray(MyMallArrayCount)
                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                                MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                                MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor
                                                MyMallArray(MyMallArrayCount).Birim = .IsKalemi(j).AltIsKalemi(Fak).Birim
                                                MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                MyMallArrayCount += 1
                                            Else
                                                ' A match adds the same three-factor product that a
                                                ' new row would have started with.
                                                MyMallArray(Mevcut_MiktarPointer).Miktar += .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor
                                            End If
                                        Next Fak
                                    Next j

                                    ' The room index reuses Mevcut_MiktarPointer, so in this loop
                                    ' the lookup result goes into Kind instead. Storing a lookup
                                    ' result in Mevcut_MiktarPointer here would break both the
                                    ' loop and the room ScaleFactor reads.
                                    For Mevcut_MiktarPointer = 1 To .OdaAdet
                                        ' Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer),
                                        ' used in the formulas below, names this same room.
                                        With .Odasi(Mevcut_MiktarPointer)
                                            'oda ve balkon elemanlari
                                            For j = 1 To .IsKalemAdet
                                                ' Each sub-item is looked up first and checked
                                                ' against the IDs afterwards. The lookup therefore
                                                ' runs even for sub-items that will add nothing.
                                                For Fak = 1 To .IsKalemi(j).AltIsKalemAdet
                                                    ' Item 7 sub-items are looked up as doors, keyed by
                                                    ' MinhaliDeger rather than by sub-item name and
                                                    ' unit.
                                                    If .IsKalemi(j).ID = 7 Then
                                                        Kind = ExistInMyMalKapi(MyMallArray, .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger, .IsKalemi(j).Name, .IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                    Else
                                                        Kind = ExistInMyMal(MyMallArray, .IsKalemi(j).AltIsKalemi(Fak).Name, .IsKalemi(j).Name, .IsKalemi(j).AltIsKalemi(Fak).Birim, .IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                    End If
                                                    ' A result of -1 means a row should be added. Any
                                                    ' other value is the index of the matching row to
                                                    ' add to.
                                                    If Kind = -1 Then
                                                        ' The array grows before the Select, but some cases
                                                        ' add nothing and leave MyMallArrayCount unchanged.
                                                        ' The next ReDim Preserve, or the TOPLAM row, then
                                                        ' reuses that empty slot.
                                                        ReDim Preserve MyMallArray(MyMallArrayCount)
                                                        ' The adding and merging branches select on the same
                                                        ' IDs in the same way, so a sub-item skipped here is
                                                        ' skipped on merge too.
                                                        Select Case .IsKalemi(j).ID
                                                            Case 6 'Dolgu 
                                                                Select Case .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                    ' Sub-item 40 under item 6 is left out both when
                                                                    ' adding and when merging.
                                                                    Case 40 'Çerçeve
                                                                    ' Any other sub-item of item 6 is stored like a
                                                                    ' generic sub-item, with all four factors.
                                                                    Case Else
                                                                        MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                                        MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                        MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                                        MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                                                        MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                                                        ' Room rows carry four factors. For example,
                                                                        ' MinhaliDeger 8 with block 1, apartment 2, floor 1
                                                                        ' and room 0.5 gives 8.
                                                                        MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                                        MyMallArray(MyMallArrayCount).Birim = .IsKalemi(j).AltIsKalemi(Fak).Birim
                                                                        MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                                        ' The count advances only after a row is actually
                                                                        ' written.
                                                                        MyMallArrayCount += 1
                                                                End Select
                                                            Case 7 'Capa-Pencere
                                                                ' Here .Name is the room's name. Item 7 adds a row
                                                                ' only when this returns true, and then only for
                                                                ' sub-item 12, as one scaled unit each.
                                                                If DBFunctions.DBOdaKapiSayByName(.Name) Then
                                                                    ' Sub-items of item 7 other than 12 add nothing,
                                                                    ' even when the room check passes.
                                                                    Select Case .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                        Case 12
                                                                            MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                                            MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                            MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                                            MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                                                            ' IsTanim has the same form as the item 114 door
                                                                            ' rows: MinhaliDeger, a space, then the work item
                                                                            ' name.
                                                                            MyMallArray(MyMallArrayCount).IsTanim = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger & " " & .IsKalemi(j).Name
                                                                            ' Each door counts as one unit times four factors.
                                                                            ' For example, block 1, apartment 2, floor 1 and
                                                                            ' room 3 give 6.
                                                                            MyMallArray(MyMallArrayCount).Miktar = 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                                            MyMallArray(MyMallArrayCount).Birim = "adet"
                                                                            MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                                            MyMallArrayCount += 1
                                                                    End Select
                                                                End If
                                                            ' Every other room work item becomes a generic row
                                                            ' with all four factors applied to MinhaliDeger.
                                                            Case Else
                                                                MyMallArray(MyMallArrayCount).wID = .IsKalemi(j).ID
                                                                MyMallArray(MyMallArrayCount).ID = .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                MyMallArray(MyMallArrayCount).wIDName = .IsKalemi(j).Name
                                                                MyMallArray(MyMallArrayCount).IDName = .IsKalemi(j).AltIsKalemi(Fak).Name
                                                                MyMallArray(MyMallArrayCount).IsTanim = MyMallArray(MyMallArrayCount).Auto_IsTanim
                                                                MyMallArray(MyMallArrayCount).Miktar = .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                                MyMallArray(MyMallArrayCount).Birim = .IsKalemi(j).AltIsKalemi(Fak).Birim
                                                                MyMallArray(MyMallArrayCount).Comment = Trim(.IsKalemi(j).AltIsKalemi(Fak).Comments)
                                                                MyMallArrayCount += 1
                                                        End Select
                                                    Else
                                                        Select Case .IsKalemi(j).ID
                                                            Case 6 'Dolgu 
                                                                Select Case .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                    Case 40 'Çerçeve
                                                                    Case Else
                                                                        ' A match adds the same four-factor product that the
                                                                        ' adding branch would have started the row with.
                                                                        MyMallArray(Kind).Miktar += .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                                End Select
                                                            Case 7 'Capa-Pencere
                                                                ' This uses the same room check as the adding
                                                                ' branch, so merges follow the same rule.
                                                                If DBFunctions.DBOdaKapiSayByName(.Name) Then
                                                                    Select Case .IsKalemi(j).AltIsKalemi(Fak).ID
                                                                        Case 12
                                                                            ' Each further door adds the four-factor product of
                                                                            ' one unit.
                                                                            MyMallArray(Kind).Miktar += 1 * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                                    End Select
                                                                End If
                                                            Case Else
                                                                ' A generic room match adds the four-factor product
                                                                ' of MinhaliDeger to row Kind.
                                                                MyMallArray(Kind).Miktar += .IsKalemi(j).AltIsKalemi(Fak).MinhaliDeger() * ScaleFactor * Dairesi(GenArrayCount).ScaleFactor * Dairesi(GenArrayCount).Kati(i).ScaleFactor * Dairesi(GenArrayCount).Kati(i).Odasi(Mevcut_MiktarPointer).ScaleFactor
                                                        End Select
                                                    End If
                                                Next Fak
                                            Next j
                                        End With
                                    Next Mevcut_MiktarPointer
                                End With
                            Next i
                        End With
                    Next GenArrayCount
                End With

                '*ve toplamlar
                ReDim Preserve MyMallArray(MyMallArrayCount)
                ' The closing row has ID -66 and IsTanim TOPLAM and sits at the upper bound. The
                ' result always has the header at 0 and this row last, even when no items were
                ' found. Its Miktar is not filled here.
                MyMallArray(MyMallArrayCount).ID = -66
                ' The TOPLAM row takes the slot at MyMallArrayCount, which may be a slot the room
                ' loop allocated but left empty.
                MyMallArray(MyMallArrayCount).IsTanim = "TOPLAM"

                ' The result is assigned only on success. After an exception the function returns
                ' Nothing, so callers must be ready for that.
                Auto_InceMaliyet = MyMallArray

            Catch ex As Exception
                ' Errors are only logged and nothing is rethrown.
                AddtoAppDebugger("Exception Raised")
                ' The exception's source, stack trace and message are logged in that order, each
                ' indented under the first log line.
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
'*****************************************blok
    End Class
    '///////////////////////////////////////////////

End Module
