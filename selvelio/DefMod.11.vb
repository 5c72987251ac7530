' Models the rough-construction part of a project and turns it into cost rows. KabaInsaat owns
' 1-based KabaInsaatIsı works that hold items, machines and trucks; the work and truck lists keep
' a count equal to the array's upper bound, changed through Add/Remove pairs, and Clone copies
' each level down the tree. Auto_KabaMaliyet writes a header row, lets KabaMaliyetEkle flatten
' every work into MaliyetSatiriType rows, merging repeats through the ExistInMyMal searches and
' multiplying by ScaleFactor, then appends a total row. MaliyetSatiriType derives totals, VAT and
' rate amounts; Tugla and BuzBoru derive quantities from dimensions. Caught errors are logged
' through AddtoAppDebugger and not rethrown.
Partial Public Module DefMod

Partial Public Class KabaInsaatIsı
    Implements System.ICloneable
' Bir İnşaat için Kaba İnşaat Tanımlanır. Kaba İnşaatın Her bir Kalemine İngilizce deyimle Unit denilir.
' Kaba İnşaatın her bir Unit'i İngilizce deyimle BOQ denilen Bill Of Quantity listelerini oluşturur yani 
' List of Work Items, Labour, Material, Plant oluşur.
' BOQ ile ilgili Metraj, Birim, Birim Değer, hesapları yapılır.
    
    'INSAAT BIRIM TANIMI

    Public Sub AddKamyonu(ByVal pKamyon As Kamyon)
        ' Raises the count first and grows the array to that count, so the new truck lands at
        ' index KamyonAdet and slot 0 stays empty. With a count of 2 the array becomes 0..3 and
        ' the truck goes to slot 3. ReDim Preserve also creates the array on the first call, when
        ' it is still Nothing.
        Try
            KamyonAdet = KamyonAdet + 1
            ReDim Preserve Me.Kamyonu(CInt(KamyonAdet))
            Me.Kamyonu(CInt(KamyonAdet)) = pKamyon
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    Public Sub RemoveKamyonu(ByVal Index As Int64)
        ' Shifts every truck after Index down one slot, then drops the last slot, keeping the
        ' 1-based order. Example: count 3 and Index 1 give slot 1 ← 2, slot 2 ← 3, count 2, array
        ' 0..2. With Index equal to the count the loop does nothing and only the shrink runs.
        Try
            ' Auraya cek.
            Dim cntr As Int64
            For cntr = Index To KamyonAdet - 1
                Kamyonu(CInt(cntr)) = Kamyonu(CInt(cntr + 1))
            Next
            KamyonAdet = KamyonAdet - 1
            ReDim Preserve Me.Kamyonu(CInt(KamyonAdet))
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    Public Sub New(ByVal pName As String, ByVal pID As Int64)
        Me.Name = pName
        Me.ID = pID
    End Sub

    Public Sub New(ByVal pName As String)
        Me.Name = pName
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Gives a copy whose item, machine and truck lists hold clones rather than the same objects.
    ''' MemberwiseClone first leaves mirror pointing at the same arrays as Me, so each loop reads
    ''' its source from Me and rebuilds mirror's list in place; Me's index runs up from 1 while bas
    ''' runs down, so the clones are appended in the original order.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim bas As Int64
        Dim mirror As KabaInsaatIsı = Me.MemberwiseClone

        ' #Is KALEMLERI
        Dim cln_IsKalemi As New IsKalem
        For bas = Me.IsKalemAdet To 1 Step -1
            cln_IsKalemi = Me.IsKalemi(Me.IsKalemAdet - bas + 1)
            mirror.RemoveIsKalem(bas)
            mirror.AddIsKalem(CType(cln_IsKalemi.Clone, IsKalem))
        Next bas


        ' #IS MAKINELERI
        Dim cln_IsMakinesi As New IsMakine
        For bas = Me.IsMakineAdet To 1 Step -1
            cln_IsMakinesi = Me.IsMakinesi(Me.IsMakineAdet - bas + 1)
            mirror.RemoveIsMakine(bas)
            mirror.AddIsMakine(CType(cln_IsMakinesi.Clone, IsMakine))
        Next bas

        ' KAMYONLAR
        Dim cln_Kamyonu As New Kamyon
        ' The loop runs from the highest index down. The first RemoveKamyonu call therefore shifts
        ' nothing and only runs its ReDim Preserve, which gives mirror a new array. Later shifts
        ' touch only that copy, so Me.Kamyonu still holds the original entries.
        For bas = Me.KamyonAdet To 1 Step -1
            cln_Kamyonu = Me.Kamyonu(Me.KamyonAdet - bas + 1)
            mirror.RemoveKamyonu(bas)
            mirror.AddKamyonu(CType(cln_Kamyonu.Clone, Kamyon))
        Next bas

        Return mirror

    End Function


End Class

''' <summary>
''' The rough-construction part of a project: its works, a multiplier applied to all of its
''' quantities, foundation sizes, and the builder of its cost rows.
''' </summary>
<Serializable()> _
Public Class KabaInsaat
    Implements System.ICloneable

    Public ID As Int64
    Public Name As String
    'INS BIRIM TANIM
    Private ScFc As Int32
    ''' <summary>
    ''' Never yields less than 1. Zero or negative values, whether stored or assigned, read as 1:
    ''' assigning -3 stores 1, and assigning 4 stores 4.
    ''' </summary>
    Public Property ScaleFactor() As Int32
        Get
            If ScFc <= 0 Then
                Return 1
            Else
                Return ScFc
            End If
        End Get
        Set(ByVal value As Int32)
            If value <= 0 Then
                ScFc = 1
            Else
                ScFc = value
            End If
        End Set
    End Property
    
    Public TemelAlan As Single
    Public TemelCevre As Single
    Public TemelKalinlik As Single
    Public BlokajKalinlik As Single
    Public ToprakAltiPerdeAlan As Single

    ''' <summary>
    ''' Number of works. It equals the upper bound of KabaInsIsı, whose slot 0 is unused, so loops
    ''' run 1 To KabaInsIsAdet.
    ''' </summary>
    Public KabaInsIsAdet As Int64
    Public KabaInsIsı() As KabaInsaatIsı

    ''' <summary>
    ''' Returns the index of the first row whose IDName, wIDName, Birim and Comment equal the given
    ''' ones after trimming, ignoring case under the current culture, or -1 when none does. The
    ''' whole array is scanned, the header and -700..-702 rows included. Because VB's Trim turns
    ''' Nothing into an empty string, a row with no comment matches an empty pComment.
    ''' </summary>
    Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Int64
        Dim cnt As Int64
        Dim bas As Int64
        Try
            bas = pMyMal.Length - 1
            For cnt = 0 To bas
                If _
                    (String.Equals(Trim(pMyMal(cnt).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                    Return cnt
                End If
            Next
            Return -1
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Finds the first row whose IsTanim equals pMinhaliDeger, a space and pwIDName, with a
    ''' matching Comment; both are compared trimmed and without regard to case, and -1 means no
    ''' match. The value comes before the name here, the opposite order to Auto_IsTanim's wIDName
    ''' then IDName.
    ''' </summary>
    Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Int64
        Dim cnt As Int64
        Dim bas As Int64
        Try
            bas = pMyMal.Length - 1
            For cnt = 0 To bas
                If _
                    (String.Equals(Trim(pMyMal(cnt).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                    Return cnt
                End If
            Next
            Return -1
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The same search on a description built from the two sizes: with pEn "90" and pBoy "210", the
    ''' row's IsTanim must read "Blok Giriş Kapısı En = 90,Boy = 210".
    ''' </summary>
    Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Int64
        Dim cnt As Int64
        Dim bas As Int64
        Try
            bas = pMyMal.Length - 1
            For cnt = 0 To bas
                If _
                    (String.Equals(Trim(pMyMal(cnt).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                    Return cnt
                End If
            Next
            Return -1
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Finds the first machine or truck group. That is a row matching IDName, wIDName and Birim
    ''' (Comment is not compared, unlike ExistInMyMal) whose following rows carry the IDs of the set
    ''' flags in the order -700 fuel, -701 repair, -702 special cost. A name match whose next rows
    ''' don't fit is skipped and the scan goes on. A match too close to the array end to hold the
    ''' needed rows ends the search with -1.
    ''' </summary>
    Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Int64
        Dim cnt As Int64
        Dim bas As Int64
        Try
            bas = pMyMal.Length - 1
            For cnt = 0 To bas
                If (String.Equals(Trim(pMyMal(cnt).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) _
                    And String.Equals(Trim(pMyMal(cnt).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase)) Then
                    ' Example with fuel and repair set: a match at 5 is returned only if row 6 has
                    ' ID -700 and row 7 has ID -701. Only the needed rows are checked, so a group
                    ' written with all three extras also satisfies a fuel-only search, since its
                    ' next row is the -700 one.
                    If Mazotlu And TamiratBakimli And OzelGiderli Then
                        If pMyMal.Length - 1 < cnt + 1 Then
                            Return -1

                        End If
                        If pMyMal.Length - 1 < cnt + 2 Then
                            Return -1

                        End If
                        If pMyMal.Length - 1 < cnt + 3 Then
                            Return -1

                        End If
                        If pMyMal(cnt + 1).ID = -700 And pMyMal(cnt + 2).ID = -701 And pMyMal(cnt + 3).ID = -702 Then
                            Return cnt
                        End If
                    Else
                        If Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < cnt + 1 Then
                                Return -1
                            End If
                            If pMyMal.Length - 1 < cnt + 2 Then
                                Return -1
                            End If
                            If pMyMal(cnt + 1).ID = -700 And pMyMal(cnt + 2).ID = -701 Then
                                Return cnt
                            End If
                        Else
                            If TamiratBakimli And OzelGiderli Then
                                If pMyMal.Length - 1 < cnt + 1 Then
                                    Return -1
                                End If
                                If pMyMal.Length - 1 < cnt + 2 Then
                                    Return -1
                                End If
                                If pMyMal(cnt + 1).ID = -701 And pMyMal(cnt + 2).ID = -702 Then
                                    Return cnt
                                End If
                            Else
                                If Mazotlu And OzelGiderli Then
                                    If pMyMal.Length - 1 < cnt + 1 Then
                                        Return -1
                                    End If
                                    If pMyMal.Length - 1 < cnt + 2 Then
                                        Return -1
                                    End If
                                    If pMyMal(cnt + 1).ID = -700 And pMyMal(cnt + 2).ID = -702 Then
                                        Return cnt
                                    Else
                                        Continue For
                                    End If
                                Else
                                    If Mazotlu Then
                                        If pMyMal.Length - 1 < cnt + 1 Then
                                            Return -1
                                        End If
                                        If pMyMal(cnt + 1).ID = -700 Then
                                            Return cnt
                                        End If
                                    Else
                                        If TamiratBakimli Then
                                            If pMyMal.Length - 1 < cnt + 1 Then
                                                Return -1
                                            End If
                                            If pMyMal(cnt + 1).ID = -701 Then
                                                Return cnt
                                            End If
                                        Else
                                            If OzelGiderli Then
                                                If pMyMal.Length - 1 < cnt + 1 Then
                                                    Return -1
                                                End If
                                                If pMyMal(cnt + 1).ID = -702 Then
                                                    Return cnt
                                                End If
                                            Else
                                                ' No extras requested, so the first name match is
                                                ' taken whatever rows follow it.
                                                Return cnt
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If

                End If
            Next
            Return -1
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Cost rows of this rough-construction part. Row 0 is the header with ID -10, the section ID
    ''' MaliyetForm's second table lists and sums (its headers lie in -20..-10), then the merged
    ''' rows of all works, then the TOPLAM row with ID -66. Never Nothing: an error is logged and
    ''' the rows built so far are returned.
    ''' </summary>
    Public Function Auto_KabaMaliyet() As MaliyetSatiriType()
        Dim Maliyet() As MaliyetSatiriType
        Dim RowAdet As Int64
        ' Row 0 is the section header. Starting RowAdet at 1 sets up the rule, kept by SatirEkle,
        ' that RowAdet equals the array length and is the next free index.
        ReDim Maliyet(0)
        Maliyet(0).ID = -10
        ' With Name "Blok A" and a stored factor of 2, the header reads "Kaba İnşaat:Blok A [x2]".
        Maliyet(0).IsTanim = "Kaba İnşaat:" & Me.Name & " [x" & Me.ScaleFactor & "]"
        RowAdet = 1
        Try
            KabaMaliyetEkle(Maliyet, RowAdet)
            ' RowAdet equals the array length here, so this grows the array by exactly one slot
            ' for the TOPLAM row.
            ReDim Preserve Maliyet(RowAdet)
            Maliyet(RowAdet).ID = -66
            Maliyet(RowAdet).IsTanim = "TOPLAM"
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
        Return Maliyet
    End Function

    ''' <summary>
    ''' Adds the rows of every work of this part to pMyMal from index pRowAdet on, merging with
    ''' the rows already there, and leaves pRowAdet at the next free index. Every quantity is
    ''' scaled by ScaleFactor. Proje.Auto_KabaMaliyet passes one list through all parts.
    ''' Sub-items give MinhaliDeger; machines give Deger in their unit and trucks their trips, each
    ''' followed by the -700 fuel, -701 repair and -702 special-cost rows their flags ask for;
    ''' pipes (0-based, as Form1.BuzBoruEdit stores them) give Büz, Manşon and Conta pieces;
    ''' transport gives trips in -900 rows as in Proje.Auto_InceMaliyet.
    ''' </summary>
    Friend Sub KabaMaliyetEkle(ByRef pMyMal() As MaliyetSatiriType, ByRef pRowAdet As Int64)
        Dim i, j, k As Int64
        ' Read once. The property never yields less than 1, so an unset factor cannot zero the
        ' quantities.
        Dim Sc As Int32 = Me.ScaleFactor
        Try
            ' Works, items, sub-items, machines and trucks are 1-based and read 1 To count; pipes
            ' and transport are 0-based.
            For i = 1 To Me.KabaInsIsAdet
                With Me.KabaInsIsı(i)
                    For j = 1 To .IsKalemAdet
                        With .IsKalemi(j)
                            For k = 1 To .AltIsKalemAdet
                                ' Sub-item rows are keyed by item name, sub-item name, unit and
                                ' comment. The same sub-item under two items with the same name
                                ' therefore merges into one row, keeping the wID and ID of the
                                ' first occurrence.
                                SatirEkleVeyaArtir(pMyMal, pRowAdet, .ID, .AltIsKalemi(k).ID, .Name, .AltIsKalemi(k).Name, .AltIsKalemi(k).MinhaliDeger * Sc, .AltIsKalemi(k).Birim, .AltIsKalemi(k).Comments)
                            Next
                            For k = 1 To .IsMakineAdet
                                ' Deger and Mazot go in unscaled because MakineEkle multiplies
                                ' them by ScaleFactor itself; scaling them here as well would
                                ' count the factor twice.
                                MakineEkle(pMyMal, pRowAdet, False, .ID, .Name, .IsMakinesi(k).Name, .IsMakinesi(k).Deger, .IsMakinesi(k).Birim, .IsMakinesi(k).Mazot, .IsMakinesi(k).TamiratBakim, .IsMakinesi(k).OzelGider, .IsMakinesi(k).Comment)
                            Next
                            For k = 1 To .KamyonAdet
                                ' Trucks use their trip count as the quantity, with unit "sefer".
                                ' The True flag makes MakineEkle look their ID up among trucks
                                ' instead of machines.
                                MakineEkle(pMyMal, pRowAdet, True, .ID, .Name, .Kamyonu(k).Name, .Kamyonu(k).Sefer, "sefer", .Kamyonu(k).Mazot, .Kamyonu(k).TamiratBakim, .Kamyonu(k).OzelGider, .Kamyonu(k).Comment)
                            Next
                            ' Three rows per pipe, named by diameter. Example: two pipes of Capi
                            ' "50" in one item, with Adet 4 and 6 and a factor of 2, merge into
                            ' one "Büz 50" row of 20 pieces.
                            For k = 0 To .BuzBoruAdet - 1
                                SatirEkleVeyaArtir(pMyMal, pRowAdet, .ID, 0, .Name, "Büz " & .BuzBorusu(k).Capi, .BuzBorusu(k).Adet * Sc, "adet", "")
                                SatirEkleVeyaArtir(pMyMal, pRowAdet, .ID, 0, .Name, "Manşon " & .BuzBorusu(k).Capi, .BuzBorusu(k).Manson * Sc, "adet", "")
                                SatirEkleVeyaArtir(pMyMal, pRowAdet, .ID, 0, .Name, "Conta " & .BuzBorusu(k).Capi, .BuzBorusu(k).Conta * Sc, "adet", "")
                            Next
                        End With
                    Next
                    ' Nakliye may be Nothing when a work has no transport. Its rows share wIDName
                    ' "Nakliye :" and are keyed by vehicle type and the item name carried as
                    ' comment, so trips of one vehicle for one item add up across works.
                    If Not IsNothing(.Nakliye) Then
                        For j = 0 To .Nakliye.Length - 1
                            SatirEkleVeyaArtir(pMyMal, pRowAdet, 0, -900, "Nakliye :", .Nakliye(j).AracTipi, .Nakliye(j).Sefer * Sc, "sefer", .Nakliye(j).IsKalemAdi)
                        Next
                    End If
                End With
            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one row at pRowAdet; IsTanim is Auto_IsTanim followed by pEk.
    ''' </summary>
    Private Sub SatirEkle(ByRef pMyMal() As MaliyetSatiriType, ByRef pRowAdet As Int64, ByVal pwID As Int64, ByVal pID As Int64, ByVal pwIDName As String, ByVal pIDName As String, ByVal pEk As String, ByVal pMiktar As Single, ByVal pBirim As String, ByVal pComment As String)
        ' Grows the array to hold index pRowAdet. Since pRowAdet equals the current length,
        ' exactly one slot is added.
        ReDim Preserve pMyMal(CInt(pRowAdet))
        pMyMal(pRowAdet).wID = pwID
        pMyMal(pRowAdet).ID = pID
        pMyMal(pRowAdet).wIDName = pwIDName
        pMyMal(pRowAdet).IDName = pIDName
        ' wIDName and IDName must be set before this line because Auto_IsTanim reads them from the
        ' same row: "Kazı", "Ekskavatör" and pEk " Mazot" give "Kazı Ekskavatör Mazot".
        pMyMal(pRowAdet).IsTanim = pMyMal(pRowAdet).Auto_IsTanim & pEk
        pMyMal(pRowAdet).Miktar = pMiktar
        pMyMal(pRowAdet).Birim = pBirim
        ' The comment is stored trimmed; the ExistInMyMal searches trim both sides anyway.
        pMyMal(pRowAdet).Comment = Trim(pComment)
        pRowAdet += 1
    End Sub

    ''' <summary>
    ''' Adds pMiktar to the row with the same names, unit and comment, or appends a new row.
    ''' </summary>
    Private Sub SatirEkleVeyaArtir(ByRef pMyMal() As MaliyetSatiriType, ByRef pRowAdet As Int64, ByVal pwID As Int64, ByVal pID As Int64, ByVal pwIDName As String, ByVal pIDName As String, ByVal pMiktar As Single, ByVal pBirim As String, ByVal pComment As String)
        ' A match adds to the first matching row, so the wID and ID written by the first
        ' occurrence stay even when later ones differ.
        Dim x As Int64 = ExistInMyMal(pMyMal, pIDName, pwIDName, pBirim, pComment)
        If x = -1 Then
            SatirEkle(pMyMal, pRowAdet, pwID, pID, pwIDName, pIDName, "", pMiktar, pBirim, pComment)
        Else
            pMyMal(x).Miktar += pMiktar
        End If
    End Sub

    ''' <summary>
    ''' A machine (or, with pKamyon, a truck) row followed by its fuel, repair and special-cost
    ''' rows in that order, as the Auto_InceMaliyet family writes them. A group found by
    ''' ExistInMyMalIsMakinesi has exactly the flagged rows after it, so they are reached by
    ''' counting the flags that are set.
    ''' </summary>
    Private Sub MakineEkle(ByRef pMyMal() As MaliyetSatiriType, ByRef pRowAdet As Int64, ByVal pKamyon As Boolean, ByVal pwID As Int64, ByVal pwIDName As String, ByVal pIDName As String, ByVal pDeger As Single, ByVal pBirim As String, ByVal pMazot As Single, ByVal pTamiratBakim As Boolean, ByVal pOzelGider As Boolean, ByVal pComment As String)
        Dim Sc As Int32 = Me.ScaleFactor
        ' Fuel counts as requested only when it is above zero, so the search and the extra rows
        ' below agree on whether a -700 row exists.
        Dim x As Int64 = ExistInMyMalIsMakinesi(pMyMal, pIDName, pwIDName, pBirim, pMazot > 0, pTamiratBakim, pOzelGider)
        If x = -1 Then
            ' The main row's ID comes from a name lookup, of trucks or of machines, rather than
            ' from the caller.
            SatirEkle(pMyMal, pRowAdet, pwID, If(pKamyon, KamyonIDbyName(pIDName), IsMakineIDbyNAME(pIDName)), pwIDName, pIDName, "", pDeger * Sc, pBirim, pComment)
            If pMazot > 0 Then SatirEkle(pMyMal, pRowAdet, pwID, -700, pwIDName, pIDName, " Mazot", pMazot * Sc, "litre", pComment)
            ' Repair and special-cost rows add one unit per machine, multiplied by the factor:
            ' with a factor of 3, each adds 3 pieces.
            If pTamiratBakim Then SatirEkle(pMyMal, pRowAdet, pwID, -701, pwIDName, pIDName, " Tamirat & Bakım", Sc, "adet", pComment)
            If pOzelGider Then SatirEkle(pMyMal, pRowAdet, pwID, -702, pwIDName, pIDName, " Özel Gider", Sc, "adet", pComment)
        Else
            ' The extras follow the main row in the order they were appended, so each set flag
            ' moves x on by one row. Example: a group at 12 with repair and special cost but no
            ' fuel gives row 12 Deger×factor, while row 13 (-701) and row 14 (-702) each get the
            ' factor.
            pMyMal(x).Miktar += pDeger * Sc
            If pMazot > 0 Then x += 1 : pMyMal(x).Miktar += pMazot * Sc
            If pTamiratBakim Then x += 1 : pMyMal(x).Miktar += Sc
            If pOzelGider Then x += 1 : pMyMal(x).Miktar += Sc
        End If
    End Sub

    Public Sub New()

    End Sub

    Public Sub New(ByVal pName As String)
        Me.Name = pName
    End Sub

    ''' <summary>
    ''' Same add pattern as for trucks: raise the count, grow the array to the count, and store the
    ''' work at the new last slot.
    ''' </summary>
    Public Sub AddSubIs(ByVal pSubIs As KabaInsaatIsı)
        Try
            KabaInsIsAdet = KabaInsIsAdet + 1
            ReDim Preserve Me.KabaInsIsı(CInt(KabaInsIsAdet))
            Me.KabaInsIsı(CInt(KabaInsIsAdet)) = pSubIs
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shifts later works down one slot and drops the last: with count 3 and Index 2, slot 2 ← 3
    ''' and the count becomes 2.
    ''' </summary>
    Public Sub RemoveSubIs(ByVal Index As Int64)
        Try
            ' Auraya cek.
            Dim cntr As Int64
            For cntr = Index To KabaInsIsAdet - 1
                Me.KabaInsIsı(CInt(cntr)) = Me.KabaInsIsı(CInt(cntr + 1))
            Next
            KabaInsIsAdet = KabaInsIsAdet - 1
            ReDim Preserve Me.KabaInsIsı(CInt(KabaInsIsAdet))
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a copy whose work list holds clones of the works, each cloned through
    ''' KabaInsaatIsı.Clone down to its trucks.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim bas As Int64
        Dim mirror As KabaInsaat = Me.MemberwiseClone


        ' #SUB Is Kalemleri
        Dim cln_KabaInsIsı As New KabaInsaatIsı
        ' Trace with 3 works A, B, C. At bas 3 nothing is removed, but ReDim Preserve gives mirror
        ' a new array, leaving Me's untouched, and A' is appended, giving A,B,A'. At bas 2, B is
        ' removed, giving A,A',B'. At bas 1, A is removed, giving A',B',C'.
        For bas = Me.KabaInsIsAdet To 1 Step -1
            cln_KabaInsIsı = Me.KabaInsIsı(Me.KabaInsIsAdet - bas + 1)
            mirror.RemoveSubIs(bas)
            mirror.AddSubIs(CType(cln_KabaInsIsı.Clone, KabaInsaatIsı))
        Next bas

        Return mirror

    End Function

End Class
''' <summary>
''' Machine entry: a quantity Deger in unit Birim, fuel litres in Mazot, and flags for the repair
''' and special-cost rows. Its fields are value types and immutable strings, so the member-wise
''' Clone yields an independent copy.
''' </summary>
<Serializable()> _
Public Class IsMakine
    Implements System.ICloneable

    Public Name As String
    Public Deger As Single
    Public Birim As String
    Public Mazot As Single
    Public Amortisman As Boolean
    Public TamiratBakim As Boolean
    Public OzelGider As Boolean
    Public Comment As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal pName As String)
        Me.Name = pName
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim mirror As IsMakine = Me.MemberwiseClone
        Return mirror
    End Function
End Class
''' <summary>
''' Truck entry, costed like IsMakine except that its quantity is the trip count Sefer. Clone is
''' member-wise over value types and strings.
''' </summary>
<Serializable()> _
Public Class Kamyon
    Implements System.ICloneable

    Public Name As String
    Public Sefer As Int32
    Public Hacim As Single
    Public Mazot As Single
    Public Amortisman As Boolean
    Public TamiratBakim As Boolean
    Public OzelGider As Boolean
    Public Comment As String

    Public Sub New()

    End Sub

    Public Sub New(ByVal pName As String)
        Me.Name = pName
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim mirror As Kamyon = Me.MemberwiseClone
        Return mirror
    End Function
End Class
''' <summary>
''' Tugla entry with sizes and a wall area. The Auto_ functions derive KumDeger, CimentoDeger,
''' SuDeger and Deger from these; the fields of the same names only hold stored values.
''' </summary>
<Serializable()> _
Public Class Tugla
    Implements System.ICloneable

    Public Cins As String
    Public En As Single
    Public Boy As Single
    Public Yukseklik As Single
    Public DuvarAlan As Single
    Public KumDeger As Single
    Public CimentoDeger As Single
    Public SuDeger As Single
    Public Adet As Single

    ''' <summary>
    ''' Worked example: En 20, Boy 10, Yukseklik 1 and DuvarAlan 10 give (1500 + 3000) / 1000000 ×
    ''' 10 = 0.045. A zero En or Boy gives infinity from Single division rather than an exception,
    ''' so nothing is logged.
    ''' </summary>
    Public Function Auto_KumDeger() As Single
        Try
            With Me
                Return (300 * .Yukseklik * 100 / .En + 300 * .Yukseklik * 100 / .Boy) / 1000000 * .DuvarAlan
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The Auto_KumDeger quantity times 350: 0.045 gives 15.75.
    ''' </summary>
    Public Function Auto_CimentoDeger() As Single
        Try
            With Me
                Return (300 * .Yukseklik * 100 / .En + 300 * .Yukseklik * 100 / .Boy) / 1000000 * .DuvarAlan * 350
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' The Auto_KumDeger quantity times 250: 0.045 gives 11.25.
    ''' </summary>
    Public Function Auto_SuDeger()
        Try
            With Me
                Return (300 * .Yukseklik * 100 / .En + 300 * .Yukseklik * 100 / .Boy) / 1000000 * .DuvarAlan * 250
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Each Math.Round uses banker's rounding. 100/20 and 100/10 give 5 and 10, so an area of 10
    ''' gives 500; 100/40 = 2.5 would round to 2.
    ''' </summary>
    Public Function Auto_Deger() As Single
        Try
            With Me
                Return Math.Round(100 / .En) * Math.Round(100 / .Boy) * .DuvarAlan
            End With
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    Public Sub New()

    End Sub

    Public Sub New(ByVal pCins As String)
        Me.Cins = pCins
    End Sub

    Public Sub New(ByVal pCins As String, ByVal pEn As Single, ByVal pBoy As Single, ByVal pYukseklik As Single)
        Me.Cins = pCins
        Me.En = pEn
        Me.Boy = pBoy
        Me.Yukseklik = pYukseklik
    End Sub

    Public Sub New(ByVal pCins As String, ByVal pEn As Single, ByVal pBoy As Single, ByVal pYukseklik As Single, ByVal pDuvarAlan As Single)
        Me.Cins = pCins
        Me.En = pEn
        Me.Boy = pBoy
        Me.Yukseklik = pYukseklik
        Me.DuvarAlan = pDuvarAlan
    End Sub

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim mirror As Tugla = Me.MemberwiseClone
        Return mirror
    End Function
End Class
''' <summary>
''' Pipe run. Adet, Manson and Conta are the stored counts that KabaMaliyetEkle costs, while the
''' Auto_ functions derive values from levels and distance.
''' </summary>
<Serializable()> _
Public Structure BuzBoru
    Public Thickness As Single
    Public AkarKotu As Single
    Public TemelKotu As Single
    Public AraMesafe As Single
    Public Capi As String
    Public Adet As Int32
    Public Manson As Int32
    Public Conta As Int32
    ''' <summary>
    ''' Takes the level difference over Thickness, made positive. Converting the Single result to
    ''' Int32 rounds to even, so 10 - 7.5 with Thickness 1 gives 2. A Thickness of 0 with unequal
    ''' levels yields infinity, whose conversion throws and is logged.
    ''' </summary>
    Public Function Auto_Adet() As Int32
        Try
            Return Math.Abs((TemelKotu - AkarKotu) / Thickness)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' One per 6 units of AraMesafe, rounded: 40 gives 6.67, so 7.
    ''' </summary>
    Public Function Auto_Manson() As Single
        Try
            Return CInt(Me.AraMesafe / 6)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' One per 3 units of AraMesafe: 40 gives 13.33, so 13.
    ''' </summary>
    Public Function Auto_Conta() As Single
        Try
            Return CInt(Me.AraMesafe / 3)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function
End Structure
<Serializable()> _
Partial Public Structure MaliyetSatiriType
    ''' <summary>
    ''' IDs written in this code: -10 for the header and -66 for the total from Auto_KabaMaliyet,
    ''' -700 to -702 for machine extras and -900 for transport. wID carries the ID of the item that
    ''' produced the row.
    ''' </summary>
    Public ID As Int64
    Public wID As Int64
    Public IDName As String
    Public wIDName As String
    Public IsTanim As String
    Public Comment As String
    Public Birim As String
    ''' <summary>
    ''' Quantity summed over merged rows and already multiplied by the scale factor.
    ''' </summary>
    Public Miktar As Single
    Public MalzemeBRM As Single
    Public IsciBRM As Single
    Public MalzemeFCT As Single
    Public IsciFCT As Single
    Public KDV As Single
    Public KDVTutar As Single
    Public Kur1FCT As Single
    Public Kur2FCT As Single
    Public Kur1Top As Single
    Public Kur1TopKDV As Single
    Public Kur2Top As Single
    Public Kur2TopKDV As Single

    ''' <summary>
    ''' "&amp;" treats Nothing as empty, so a row with only IDName "X" gives " X". SatirEkle uses
    ''' this as the start of IsTanim.
    ''' </summary>
    Public Function Auto_IsTanim() As String
        Try
            Return wIDName & " " & IDName
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Quantity times material and labour unit prices, each with its factor: 10 × 5 × 1 + 10 × 2 ×
    ''' 1.5 = 80.
    ''' </summary>
    Public Function IntTop() As Single
        Try
            Return Me.Miktar * Me.MalzemeBRM * Me.MalzemeFCT + Me.Miktar * Me.IsciBRM * Me.IsciFCT
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' KDV is a percentage: 80 at 18 gives 14.4.
    ''' </summary>
    Public Function Auto_KDVTutar() As Single
        Try
            Return Me.IntTop * Me.KDV / 100
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Divides by the first rate factor: 80 with 10 gives 8. A zero factor gives infinity from
    ''' Single division instead of an exception.
    ''' </summary>
    Public Function Auto_Kur1Top() As Single
        Try
            Return Me.IntTop() / Me.Kur1FCT
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reads the stored Kur1Top and KDVTutar fields, not the Auto_ results, so those fields must be
    ''' filled first: 8 + 14.4 / 10 = 9.44.
    ''' </summary>
    Public Function Auto_Kur1TopKDV() As Single
        Try
            Return Me.Kur1Top + Me.KDVTutar / Me.Kur1FCT
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Same as Auto_Kur1Top but with Kur2FCT: 80 with 4 gives 20.
    ''' </summary>
    Public Function Auto_Kur2Top() As Single
        Try
            Return Me.IntTop() / Me.Kur2FCT
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            AddtoAppDebugger("    Source:" & ex.Source)
            AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
            AddtoAppDebugger("    Message:" & ex.Message)
        End Try
    End Function

End Structure

End Module
