' Builds a flat cost breakdown for the whole project. It walks every block, each block's Dairesi
' entries, their Kati entries and their Odasi entries, and turns work-item, machine, Tuglasi and
' Nakliye data into MaliyetSatiriType rows. Each candidate row is first looked up among the rows
' gathered so far through the ExistInMyMal family of helpers: a hit adds its quantity to the
' existing row, and a miss appends a new row. Quantities are multiplied by the ScaleFactor of the
' level being read and of every level above it, so a room value carries the block, Daire, Kat and
' room factors. The array opens with a PROJE GENEL row, ends with a TOPLAM row, and the shared
' counter j tracks the next free slot throughout.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Math
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Module DefMod

    Partial Public Class Proje
        Implements System.ICloneable

        ''' <summary>
        ''' Returns the rows in gathering order: index 0 is the header, then the merged cost rows,
        ''' then the TOPLAM row. If anything throws, the error is logged and the function returns
        ''' Nothing because its result is never assigned.
        ''' </summary>
        Public Function Auto_InceMaliyet() As MaliyetSatiriType()
            ' Loop indexes for blocks, Dairesi, Kati and Odasi. The indexes i and k are reused by
            ' the item loops at every level. This works because each reuse starts only after the
            ' previous loop on that variable has finished.
            Dim i, j, k, l, BlokID, DaireID, KatID, OdaID As Long
            ' Holds each lookup result: -1 when no matching row exists yet, otherwise the index of
            ' the row to add into.
            Dim BulunduMu As Long
            ' Width and height gathered for the current block entrance door item (ID 90).
            ' KapiComment collects that door's sub-item comments; all three are reset before each
            ' such item.
            Dim KapiEn, KapiBoy As Single
            Dim KapiComment As String
            ' Rows under construction. The array grows one slot at a time with ReDim Preserve just
            ' before each append, so there is no spare capacity beyond slot j.
            Dim AddHK() As MaliyetSatiriType
            With Me
                ' Any failure inside the walk abandons the whole breakdown rather than returning a
                ' partial array.
                Try

                    '//Initialize AddHk
                    j = 0
                    ' j is the next free index: every append does ReDim Preserve AddHK(j), fills
                    ' slot j, then increments j. Slot 0 is the header row with ID -1, so cost rows
                    ' start at index 1.
                    ReDim AddHK(0)
                    AddHK(0).ID = -1
                    AddHK(0).IsTanim = "PROJE GENEL"
                    j += 1

                    ' Blocks are read from index 1 to BlokAdet. The same 1-based convention holds
                    ' for every nested collection except Nakliye, which is walked from 0.
                    For BlokID = 1 To .BlokAdet
                        With .Bloku(BlokID)
                            '//BLOK - IsKalemi
                            For i = 1 To .IsKalemAdet
                                ' Block-level sub-items are scaled only by the block's own
                                ' ScaleFactor. For example, MinhaliDeger 12 with factor 3 adds 36
                                ' to the matching row.
                                For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                    ' The lookup receives the sub-item name, the parent item name,
                                    ' the unit and the comment. Whatever ExistInMyMal matches on
                                    ' among these decides whether two sub-items share one row.
                                    BulunduMu = ExistInMyMal(AddHK, .IsKalemi(i).AltIsKalemi(k).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Birim, .IsKalemi(i).AltIsKalemi(k).Comments)
                                    If BulunduMu = -1 Then
                                        ReDim Preserve AddHK(j)
                                        ' wID and ID are copied from the source data here. Rows
                                        ' built from fixed texts later in this method set their
                                        ' own fixed IDs or leave them unassigned.
                                        AddHK(j).wID = .IsKalemi(i).ID
                                        AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                        AddHK(j).wIDName = .IsKalemi(i).Name
                                        AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                        ' Auto_IsTanim runs only after the ID and name fields of
                                        ' slot j are filled in. Its result is stored once and is
                                        ' not recomputed when later quantities merge into this
                                        ' row.
                                        AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                        AddHK(j).Miktar = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger * .ScaleFactor
                                        AddHK(j).Birim = .IsKalemi(i).AltIsKalemi(k).Birim
                                        AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                        j += 1
                                    Else
                                        ' A merge only adds quantity: the unit, comment and
                                        ' description of the first occurrence stay as they were.
                                        AddHK(BulunduMu).Miktar += .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * .ScaleFactor
                                    End If
                                Next
                            Next
                            '//BLOK - Kati
                            For DaireID = 1 To .DaireAdet
                                ' Inside this With the leading dot means the current Daire, so the
                                ' block factor has to be written out as Bloku(BlokID).ScaleFactor.
                                ' Daire-level quantities are therefore block factor times Daire
                                ' factor.
                                With .Dairesi(DaireID)
                                    'IsKalemi
                                    Dim ID, x, y, z, m, n, p As Long
                                    For i = 1 To .IsKalemAdet
                                        ID = .IsKalemi(i).ID
                                        ' The item ID chooses the handling: machine items, the
                                        ' block entrance door, some IDs that add nothing here,
                                        ' item 114 read only for sub-ID 419, and a generic
                                        ' sub-item path for everything else.
                                        Select Case ID
                                            ' For IDs 152, 127 and 172 the machines are read
                                            ' instead of sub-items. A new machine row may be
                                            ' followed at once by up to three companion rows in
                                            ' the fixed order Mazot, TamiratBakim, OzelGider. The
                                            ' merge branch below depends on that order.
                                            Case 152, 127, 172 'IsMakinesi
                                                'IsMakinesi
                                                For k = 1 To .IsKalemi(i).IsMakineAdet
                                                    ' Besides the machine name, item name and unit, the
                                                    ' lookup receives the three companion flags, with
                                                    ' Mazot turned into a Boolean by Mazot > 0. The
                                                    ' merge branch assumes the row it gets back was
                                                    ' created with the same flags.
                                                    BulunduMu = ExistInMyMalIsMakinesi(AddHK, .IsKalemi(i).IsMakinesi(k).Name, .IsKalemi(i).Name, .IsKalemi(i).IsMakinesi(k).Birim, IIf(.IsKalemi(i).IsMakinesi(k).Mazot > 0, True, False), .IsKalemi(i).IsMakinesi(k).TamiratBakim, .IsKalemi(i).IsMakinesi(k).OzelGider)
                                                    If BulunduMu = -1 Then
                                                        ReDim Preserve AddHK(j)
                                                        AddHK(j).wID = .IsKalemi(i).ID
                                                        ' The machine row's ID is resolved from the machine
                                                        ' name through IsMakineIDbyNAME, not taken from the
                                                        ' item data.
                                                        AddHK(j).ID = IsMakineIDbyNAME(.IsKalemi(i).IsMakinesi(k).Name)
                                                        AddHK(j).wIDName = .IsKalemi(i).Name
                                                        AddHK(j).IDName = .IsKalemi(i).IsMakinesi(k).Name
                                                        AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                        ' Example: Deger 4, block factor 2 and Daire factor
                                                        ' 1.5 give Miktar 12.
                                                        AddHK(j).Miktar = .IsKalemi(i).IsMakinesi(k).Deger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        AddHK(j).Birim = .IsKalemi(i).IsMakinesi(k).Birim
                                                        AddHK(j).Comment = Trim(.IsKalemi(i).IsMakinesi(k).Comment)
                                                        j += 1
                                                        'Mazot
                                                        If .IsKalemi(i).IsMakinesi(k).Mazot > 0 Then
                                                            ReDim Preserve AddHK(j)
                                                            AddHK(j).wID = .IsKalemi(i).ID
                                                            AddHK(j).ID = -700
                                                            AddHK(j).wIDName = .IsKalemi(i).Name
                                                            AddHK(j).IDName = .IsKalemi(i).IsMakinesi(k).Name
                                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim & " Mazot"
                                                            AddHK(j).Miktar = .IsKalemi(i).IsMakinesi(k).Mazot * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(j).Birim = "litre"
                                                            ' j - 1 is the machine row just written, so the
                                                            ' Mazot row repeats the machine's comment.
                                                            AddHK(j).Comment = AddHK(j - 1).Comment
                                                            j += 1
                                                        End If
                                                        'TamiratBakim
                                                        If .IsKalemi(i).IsMakinesi(k).TamiratBakim = True Then
                                                            ReDim Preserve AddHK(j)
                                                            AddHK(j).wID = .IsKalemi(i).ID
                                                            AddHK(j).ID = -701
                                                            AddHK(j).wIDName = .IsKalemi(i).Name
                                                            AddHK(j).IDName = .IsKalemi(i).IsMakinesi(k).Name
                                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim & " Tamirat & Bakım"
                                                            AddHK(j).Miktar = 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(j).Birim = "adet"
                                                            AddHK(j).Comment = AddHK(j - 1).Comment
                                                            j += 1
                                                        End If
                                                        'OzelGider
                                                        If .IsKalemi(i).IsMakinesi(k).OzelGider = True Then
                                                            ReDim Preserve AddHK(j)
                                                            AddHK(j).wID = .IsKalemi(i).ID
                                                            AddHK(j).ID = -702
                                                            AddHK(j).wIDName = .IsKalemi(i).Name
                                                            AddHK(j).IDName = .IsKalemi(i).IsMakinesi(k).Name
                                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim & " Özel Gider"
                                                            AddHK(j).Miktar = 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(j).Birim = "adet"
                                                            AddHK(j).Comment = AddHK(j - 1).Comment
                                                            j += 1
                                                        End If

                                                    Else
                                                        ' A match adds this occurrence's scaled Deger to the
                                                        ' machine row, then updates the companions by offset
                                                        ' from BulunduMu. This works because companions sit
                                                        ' directly after the machine row in Mazot,
                                                        ' TamiratBakim, OzelGider order, with absent ones
                                                        ' skipped.
                                                        AddHK(BulunduMu).Miktar += .IsKalemi(i).IsMakinesi(k).Deger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ' The ElseIf chain tests all three flags first, then
                                                        ' the pairs, then the singles. A single-flag test
                                                        ' placed earlier would catch the combined cases and
                                                        ' skip the later offsets. Example: Mazot > 0 with
                                                        ' OzelGider but no TamiratBakim means +1 is the
                                                        ' Mazot row and +2 the OzelGider row.
                                                        If .IsKalemi(i).IsMakinesi(k).Mazot > 0 And .IsKalemi(i).IsMakinesi(k).TamiratBakim = True And .IsKalemi(i).IsMakinesi(k).OzelGider = True Then
                                                            AddHK(BulunduMu + 1).Miktar += .IsKalemi(i).IsMakinesi(k).Mazot * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(BulunduMu + 2).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(BulunduMu + 3).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).Mazot > 0 And .IsKalemi(i).IsMakinesi(k).TamiratBakim = True Then
                                                            AddHK(BulunduMu + 1).Miktar += .IsKalemi(i).IsMakinesi(k).Mazot * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(BulunduMu + 2).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).Mazot > 0 And .IsKalemi(i).IsMakinesi(k).OzelGider = True Then
                                                            AddHK(BulunduMu + 1).Miktar += .IsKalemi(i).IsMakinesi(k).Mazot * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(BulunduMu + 2).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).TamiratBakim = True And .IsKalemi(i).IsMakinesi(k).OzelGider = True Then
                                                            AddHK(BulunduMu + 1).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(BulunduMu + 2).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ' With one flag set, the only companion sits at
                                                        ' BulunduMu + 1. With no flag set, only the machine
                                                        ' row changes.
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).Mazot > 0 Then
                                                            AddHK(BulunduMu + 1).Miktar += .IsKalemi(i).IsMakinesi(k).Mazot * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).TamiratBakim = True Then
                                                            AddHK(BulunduMu + 1).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        ElseIf .IsKalemi(i).IsMakinesi(k).OzelGider = True Then
                                                            AddHK(BulunduMu + 1).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        End If
                                                    End If
                                                Next
                                                '//////////////////////////////////////////////
                                                '//PROJE GENELI SINIFI ICINDE OZEL IMALATLAR//
                                                '/////////////////////////////////////////////

                                            Case 90
                                                'KAPI - BLOK GIRIS KAPISI
                                                KapiComment = ""
                                                ' Width, height and comment are reset for each door
                                                ' item, so values from an earlier door cannot carry
                                                ' over. A door item with neither sub-ID keeps 0 by 0
                                                ' and an empty comment.
                                                KapiEn = 0
                                                KapiBoy = 0
                                                For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                                    p = .IsKalemi(i).AltIsKalemi(k).ID
                                                    ' The range test admits only 278 and 279: 278 fills
                                                    ' KapiBoy and 279 fills KapiEn. If either appears
                                                    ' more than once the last value wins, while every
                                                    ' comment is appended with a leading space.
                                                    If p <= 279 AndAlso p >= 278 Then '//KAPI
                                                        Select Case p
                                                            Case 278 'YUK
                                                                KapiBoy = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger
                                                                KapiComment += " " & Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                            Case 279 'EN
                                                                KapiEn = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger
                                                                KapiComment += " " & Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                        End Select
                                                    End If
                                                Next 'Kapi yukselik ve eni
                                                ' Doors are matched by width, height and gathered
                                                ' comment, not by item name. Every door row uses the
                                                ' fixed ID -800 and the same wIDName text.
                                                BulunduMu = ExistInMyMalBlokKapi(AddHK, KapiEn, KapiBoy, KapiComment) 'Ayni kapi tipine ait var mi?
                                                If BulunduMu = -1 Then
                                                    ReDim Preserve AddHK(j)
                                                    AddHK(j).wID = .IsKalemi(i).ID
                                                    AddHK(j).ID = -800
                                                    AddHK(j).wIDName = "Blok Giriş Kapısı"
                                                    ' IDName is built from the two numbers; for example,
                                                    ' En 1.2 and Boy 2.1 give "En = 1.2,Boy = 2.1". The
                                                    ' decimal separator follows the current culture when
                                                    ' the Single values are joined to text.
                                                    AddHK(j).IDName = "En = " & KapiEn & ",Boy = " & KapiBoy
                                                    AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                    ' Each door item counts as one unit scaled by the
                                                    ' block and Daire factors, whatever its size.
                                                    AddHK(j).Miktar = 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                    AddHK(j).Birim = "adet"
                                                    AddHK(j).Comment = Trim(KapiComment)
                                                    j += 1
                                                Else
                                                    AddHK(BulunduMu).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                End If

                                            ' IDs 55, 88 and 89 produce no rows at the Daire
                                            ' level; their sub-items are skipped entirely.
                                            Case 55 'Temel Kazisi_Elle

                                            Case 88, 89 'Zemin Kaplamasi,Duvar Kaplamasi

                                            ' Under item 114 only sub-ID 419 is read; every other
                                            ' sub-item of this item is dropped.
                                            Case 114 'Fayanslar
                                                'fayanslar diye bir is kalemi gerektigi icin koyldu "Sin_Masrafsiz_Vazoneli_Kapi" icin
                                                '/////////////////////////////////////////////////////////////////////////////////////
                                                For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                                    z = .IsKalemi(i).AltIsKalemi(k).ID
                                                    If z = 419 Then 'Sin_Masrafsiz_Vazoneli_Kapi
                                                        ' The match goes through ExistInMyMalKapi with
                                                        ' MinhaliDeger, item name and comment. Each
                                                        ' occurrence counts as one unit.
                                                        BulunduMu = ExistInMyMalKapi(AddHK, .IsKalemi(i).AltIsKalemi(k).MinhaliDeger(), .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Comments)
                                                        If BulunduMu = -1 Then
                                                            ReDim Preserve AddHK(j)
                                                            AddHK(j).wID = .IsKalemi(i).ID
                                                            AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                            AddHK(j).wIDName = .IsKalemi(i).Name
                                                            AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                            ' IsTanim is MinhaliDeger followed by the item name
                                                            ' instead of Auto_IsTanim; for example, a value of 3
                                                            ' gives "3 " plus the name.
                                                            AddHK(j).IsTanim = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger & " " & .IsKalemi(i).Name
                                                            AddHK(j).Miktar = 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                            AddHK(j).Birim = "adet"
                                                            AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                            j += 1
                                                        Else
                                                            AddHK(BulunduMu).Miktar += 1 * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        End If
                                                    End If
                                                Next

                                            Case Else
                                                ' The generic path is the block-level logic again,
                                                ' but with block times Daire scaling.
                                                For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                                    BulunduMu = ExistInMyMal(AddHK, .IsKalemi(i).AltIsKalemi(k).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Birim, .IsKalemi(i).AltIsKalemi(k).Comments)
                                                    If BulunduMu = -1 Then
                                                        ReDim Preserve AddHK(j)
                                                        AddHK(j).wID = .IsKalemi(i).ID
                                                        AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                        AddHK(j).wIDName = .IsKalemi(i).Name
                                                        AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                        AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                        AddHK(j).Miktar = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                        AddHK(j).Birim = .IsKalemi(i).AltIsKalemi(k).Birim
                                                        AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                        j += 1
                                                    Else
                                                        AddHK(BulunduMu).Miktar += .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                    End If
                                                Next
                                        End Select
                                    Next

                                    '//PROJE GENELI SURBINIFI ICINE ELLE EKLENENLER//
                                    'Tugla
                                    For i = 1 To .TuglaAdet
                                        'Cimento
                                        BulunduMu = ExistInMyMal(AddHK, "Çimento", "Sarfiyat Malzemeleri", "m3", "")
                                        ' Each Tuglasi entry adds to four fixed rows under
                                        ' Sarfiyat Malzemeleri: Çimento in m3, Kaba Kum in kg, Su
                                        ' in litre and Tuğla in adet. Each is looked up with an
                                        ' empty comment. These rows leave wID, ID and Comment
                                        ' unassigned.
                                        If BulunduMu = -1 Then
                                            ReDim Preserve AddHK(j)
                                            AddHK(j).wIDName = "Sarfiyat Malzemeleri"
                                            AddHK(j).IDName = "Çimento"
                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                            ' Example: CimentoDeger 0.5 with block factor 2 and
                                            ' Daire factor 3 adds 3.
                                            AddHK(j).Miktar = .Tuglasi(i).CimentoDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                            AddHK(j).Birim = "m3"
                                            j += 1
                                        Else
                                            AddHK(BulunduMu).Miktar += .Tuglasi(i).CimentoDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                        End If

                                        'Kum
                                        BulunduMu = ExistInMyMal(AddHK, "Kaba Kum", "Sarfiyat Malzemeleri", "kg", "")
                                        ' The same pattern as Çimento, with KumDeger and unit kg.
                                        If BulunduMu = -1 Then
                                            ReDim Preserve AddHK(j)
                                            AddHK(j).wIDName = "Sarfiyat Malzemeleri"
                                            AddHK(j).IDName = "Kaba Kum"
                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                            AddHK(j).Miktar = .Tuglasi(i).KumDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                            AddHK(j).Birim = "kg"
                                            j += 1
                                        Else
                                            AddHK(BulunduMu).Miktar += .Tuglasi(i).KumDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                        End If

                                        'Su
                                        BulunduMu = ExistInMyMal(AddHK, "Su", "Sarfiyat Malzemeleri", "litre", "")
                                        ' The same pattern, with SuDeger and unit litre.
                                        If BulunduMu = -1 Then
                                            ReDim Preserve AddHK(j)
                                            AddHK(j).wIDName = "Sarfiyat Malzemeleri"
                                            AddHK(j).IDName = "Su"
                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                            AddHK(j).Miktar = .Tuglasi(i).SuDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                            AddHK(j).Birim = "litre"
                                            j += 1
                                        Else
                                            AddHK(BulunduMu).Miktar += .Tuglasi(i).SuDeger * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                        End If

                                        'Tugla Sayisi
                                        BulunduMu = ExistInMyMal(AddHK, "Tuğla", "Sarfiyat Malzemeleri", "adet", "")
                                        ' Here the quantity is the Tuglasi entry's Adet count,
                                        ' scaled by both factors.
                                        If BulunduMu = -1 Then
                                            ReDim Preserve AddHK(j)
                                            AddHK(j).wIDName = "Sarfiyat Malzemeleri"
                                            AddHK(j).IDName = "Tuğla"
                                            AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                            AddHK(j).Miktar = .Tuglasi(i).Adet * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                            AddHK(j).Birim = "adet"
                                            j += 1
                                        Else
                                            AddHK(BulunduMu).Miktar += .Tuglasi(i).Adet * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                        End If
                                    Next

                                    'NAKLIYE
                                    If IsNothing(.Nakliye) = False Then
                                        ' Nakliye is walked from index 0 and guarded by the
                                        ' IsNothing test, so a Daire without transport data is
                                        ' skipped. Each entry is keyed by vehicle type, the fixed
                                        ' parent text, unit sefer and its IsKalemAdi.
                                        For i = 0 To .Nakliye.Length - 1
                                            'Sefer : Kaynak site BLOK / BLOK DAIRE , Hedef site BLOK / BLOK DAIRE KAT
                                            BulunduMu = ExistInMyMal(AddHK, .Nakliye(i).AracTipi, "Nakliye :", "sefer", .Nakliye(i).IsKalemAdi)
                                            If BulunduMu = -1 Then
                                                ReDim Preserve AddHK(j)
                                                ' New transport rows get ID -900, keep IsKalemAdi as
                                                ' the comment and leave wID unassigned.
                                                AddHK(j).ID = -900
                                                AddHK(j).IDName = .Nakliye(i).AracTipi
                                                AddHK(j).wIDName = "Nakliye :"
                                                AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                AddHK(j).Birim = "sefer"
                                                ' Example: 5 trips at factors 2 and 1 add 10.
                                                AddHK(j).Miktar = .Nakliye(i).Sefer * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                                AddHK(j).Comment = .Nakliye(i).IsKalemAdi
                                                j += 1
                                            Else
                                                AddHK(BulunduMu).Miktar += .Nakliye(i).Sefer * Bloku(BlokID).ScaleFactor * .ScaleFactor
                                            End If
                                        Next
                                    End If

                                    '//BLOK - Kat
                                    For KatID = 1 To .KatAdet
                                        ' Inside this With the dot is the Kat, so the Daire factor
                                        ' is reached through Bloku(BlokID).Dairesi(DaireID). Kat
                                        ' quantities carry the block, Daire and Kat factors; for
                                        ' example, 2 × 1.5 × 4 gives 12 times MinhaliDeger.
                                        With .Kati(KatID)
                                            'IsKalemi
                                            For i = 1 To .IsKalemAdet
                                                For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                                    BulunduMu = ExistInMyMal(AddHK, .IsKalemi(i).AltIsKalemi(k).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Birim, .IsKalemi(i).AltIsKalemi(k).Comments)
                                                    If BulunduMu = -1 Then
                                                        ReDim Preserve AddHK(j)
                                                        AddHK(j).wID = .IsKalemi(i).ID
                                                        AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                        AddHK(j).wIDName = .IsKalemi(i).Name
                                                        AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                        AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                        AddHK(j).Miktar = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * .ScaleFactor
                                                        AddHK(j).Birim = .IsKalemi(i).AltIsKalemi(k).Birim
                                                        AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                        j += 1
                                                    Else
                                                        AddHK(BulunduMu).Miktar += .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * .ScaleFactor
                                                    End If
                                                Next
                                            Next
                                            '//BLOK - Kat - Oda
                                            'Oda
                                            Dim KapiSay As Long
                                            ' Room quantities multiply the room's own factor onto
                                            ' the block, Daire and Kat factors.
                                            For OdaID = 1 To .OdaAdet
                                                With .Odasi(OdaID)
                                                    'IsKalemi
                                                    For i = 1 To .IsKalemAdet
                                                        For k = 1 To .IsKalemi(i).AltIsKalemAdet
                                                            ' For item 7 the match uses ExistInMyMalKapi with
                                                            ' MinhaliDeger, item name and comment. All other
                                                            ' items use the usual name, item, unit and comment
                                                            ' lookup.
                                                            If .IsKalemi(i).ID = 7 Then 'JUSTICE(JUST)
                                                                BulunduMu = ExistInMyMalKapi(AddHK, .IsKalemi(i).AltIsKalemi(k).MinhaliDeger(), .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Comments)
                                                            Else
                                                                BulunduMu = ExistInMyMal(AddHK, .IsKalemi(i).AltIsKalemi(k).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(k).Birim, .IsKalemi(i).AltIsKalemi(k).Comments)

                                                            End If
                                                            If BulunduMu = -1 Then
                                                                ' The slot is reserved before the item ID is
                                                                ' inspected. When the chosen branch writes nothing
                                                                ' (sub-ID 40 under item 6, or item 7 failing its
                                                                ' checks), j stays put. The blank slot is then
                                                                ' reused by the next append or by the closing TOPLAM
                                                                ' row.
                                                                ReDim Preserve AddHK(j)
                                                                Select Case .IsKalemi(i).ID
                                                                    Case 6 'BANYO YAPIMI
                                                                        Select Case .IsKalemi(i).AltIsKalemi(k).ID
                                                                            ' Sub-ID 40 under item 6 is left out of the
                                                                            ' breakdown here and in the merge branch below.
                                                                            Case 40 'PARKE_KAPLAMASI_LAMINED
                                                                            Case Else
                                                                                AddHK(j).wID = .IsKalemi(i).ID
                                                                                AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                                                AddHK(j).wIDName = .IsKalemi(i).Name
                                                                                AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                                                AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                                                ' Example: MinhaliDeger 10 with factors 1, 2, 1 and
                                                                                ' 3 gives 60.
                                                                                AddHK(j).Miktar = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                                AddHK(j).Birim = .IsKalemi(i).AltIsKalemi(k).Birim
                                                                                AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                                                j += 1
                                                                        End Select
                                                                    Case 7 'JUSTICE
                                                                        ' Item 7 yields a row only when DBOdaKapiSayByName
                                                                        ' returns True for the room's name and the sub-ID is
                                                                        ' 12. That row counts one unit per room, scaled by
                                                                        ' all four factors, with IsTanim built from
                                                                        ' MinhaliDeger and the item name.
                                                                        If DBOdaKapiSayByName(.Name) = True Then 'HER ODAYA TEK ADET KURULUYOR
                                                                            Select Case .IsKalemi(i).AltIsKalemi(k).ID
                                                                                Case 12 'ALUMINUM_KISMI_CAMLI_KOMBINE_KAPI
                                                                                    AddHK(j).wID = .IsKalemi(i).ID
                                                                                    AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                                                    AddHK(j).wIDName = .IsKalemi(i).Name
                                                                                    AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                                                    AddHK(j).IsTanim = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger & " " & .IsKalemi(i).Name
                                                                                    AddHK(j).Miktar = 1 * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                                    AddHK(j).Birim = "adet"
                                                                                    AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                                                    j += 1
                                                                            End Select
                                                                        End If
                                                                    Case Else
                                                                        ' Any other room item takes the generic sub-item
                                                                        ' path with all four factors applied.
                                                                        AddHK(j).wID = .IsKalemi(i).ID
                                                                        AddHK(j).ID = .IsKalemi(i).AltIsKalemi(k).ID
                                                                        AddHK(j).wIDName = .IsKalemi(i).Name
                                                                        AddHK(j).IDName = .IsKalemi(i).AltIsKalemi(k).Name
                                                                        AddHK(j).IsTanim = AddHK(j).Auto_IsTanim
                                                                        AddHK(j).Miktar = .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                        AddHK(j).Birim = .IsKalemi(i).AltIsKalemi(k).Birim
                                                                        AddHK(j).Comment = Trim(.IsKalemi(i).AltIsKalemi(k).Comments)
                                                                        j += 1
                                                                End Select
                                                            Else
                                                                ' The merge branch applies the same item 6 and item
                                                                ' 7 filters as the new-row branch, so a skipped
                                                                ' sub-item never adds to a row found by the lookup.
                                                                Select Case .IsKalemi(i).ID
                                                                    Case 6 'BANYO YAPIMI
                                                                        Select Case .IsKalemi(i).AltIsKalemi(k).ID
                                                                            Case 40
                                                                            Case Else
                                                                                AddHK(BulunduMu).Miktar += .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                        End Select
                                                                    Case 7 'JUSTICE
                                                                        If DBOdaKapiSayByName(.Name) = True Then
                                                                            Select Case .IsKalemi(i).AltIsKalemi(k).ID
                                                                                Case 12
                                                                                    ' A matched item 7 row gains one scaled unit per
                                                                                    ' qualifying room, never the MinhaliDeger value.
                                                                                    AddHK(BulunduMu).Miktar += 1 * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                            End Select
                                                                        End If
                                                                    Case Else
                                                                        ' Generic merge: the scaled MinhaliDeger is added to
                                                                        ' the found row.
                                                                        AddHK(BulunduMu).Miktar += .IsKalemi(i).AltIsKalemi(k).MinhaliDeger() * Bloku(BlokID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).ScaleFactor * Bloku(BlokID).Dairesi(DaireID).Kati(KatID).ScaleFactor * .ScaleFactor
                                                                End Select
                                                            End If
                                                        Next
                                                    Next

                                                End With
                                            Next
                                        End With
                                    Next
                                End With
                            Next
                        End With
                    Next

                    ' The closing TOPLAM row with ID -66 takes slot j, so the result holds j + 1
                    ' entries. For example, three cost rows give the header at 0, rows 1 to 3 and
                    ' TOPLAM at 4.
                    ReDim Preserve AddHK(j)
                    AddHK(j).ID = -66
                    AddHK(j).IsTanim = "TOPLAM"

                    ' Assigning to the function name sets the result, and this line is reached
                    ' only when no exception occurred.
                    Auto_InceMaliyet = AddHK

                Catch ex As Exception
                    ' Only the source, stack trace and message reach AddtoAppDebugger. The rows
                    ' gathered before the failure are discarded along with the local array.
                    AddtoAppDebugger("Exception Raised")
                    With ex
                        AddtoAppDebugger("    Source:" & .Source)
                        AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End With
        End Function

    End Class

End Module
