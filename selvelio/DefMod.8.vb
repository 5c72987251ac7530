' Keeps the parts of a building unit in 1-based, growable arrays with separate count fields, and
' offers area and perimeter sums plus lookups into cost rows. Daire's Add and Remove helpers grow
' or shrink each array with ReDim Preserve, and Clone builds an independent copy through those
' same helpers. Its nested structures hold per-floor measurements, and DC adds them up. Kat clamps
' its scale factor and searches MaliyetSatiriType arrays for a matching row. Because of Option
' Compare Text, every string "=" here ignores case. Every handled exception is logged through
' ProjeFunc.AddtoAppDebugger and not rethrown, so callers get a default value instead of an error.
Option Compare Text
Imports selvelio.ProjeFunc
Partial Public Module DefMod
#Region "Daire"
    Partial Public Class Daire
        Implements ICloneable
        ''' <summary>
        ''' Sets only the name and type; the three counts keep their default of zero until entries
        ''' are added.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pType As String)
            Name = pName
            DaireType = pType
        End Sub
        ''' <summary>
        ''' ReDim Kati(KatAdet) makes slots 0 to KatAdet, all Nothing. For example, pKatAdet = 3
        ''' gives slots 0–3. Those slots must be filled by direct assignment, because AddKat would
        ''' append at index 4.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pKatAdet As Long)
            Name = pName
            KatAdet = pKatAdet
            ReDim Kati(KatAdet)
        End Sub
        Public Sub New(ByVal pName As String)
            Name = pName
        End Sub
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Raises the count first and then grows the array to that bound, so the new item lands at
        ''' index KatAdet and slot 0 is never written. For example, a count of 2 becomes 3, Kati
        ''' gets bounds 0..3, and Kati(3) holds pKat. A failure is only logged, so the caller cannot
        ''' tell that the add did not happen.
        ''' </summary>
        Public Sub AddKat(ByVal pKat As Kat)
            Try
                KatAdet = KatAdet + 1
                ReDim Preserve Kati(KatAdet)
                Kati(KatAdet) = pKat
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
        ''' Index is 1-based. Entries above it shift down one place, then the array is shrunk. For
        ''' example, with a count of 4 and Index = 2: Kati(2)=Kati(3), Kati(3)=Kati(4), the count
        ''' becomes 3 and the bounds become 0..3. When Index equals the count, the loop does not run
        ''' and only the last entry is dropped.
        ''' </summary>
        Public Sub RemoveKat(ByVal Index As Long)
            Try
                For i As Long = Index To KatAdet - 1
                    Kati(i) = Kati(i + 1)
                Next
                KatAdet = KatAdet - 1
                ' ReDim Preserve allocates a new array and copies the kept slots into it, so the
                ' old array object is no longer referenced by this field.
                ReDim Preserve Kati(KatAdet)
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
        ''' Follows the same append rule as AddKat: the count is raised, the array is grown, and the
        ''' new item goes at index IsKalemAdet.
        ''' </summary>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try
                IsKalemAdet = IsKalemAdet + 1
                ReDim Preserve IsKalemi(IsKalemAdet)
                IsKalemi(IsKalemAdet) = pIsKalem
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
        ''' Follows the same shift-then-shrink rule as RemoveKat, on IsKalemi and IsKalemAdet.
        ''' </summary>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Try
                For i As Long = Index To IsKalemAdet - 1
                    IsKalemi(i) = IsKalemi(i + 1)
                Next
                IsKalemAdet = IsKalemAdet - 1
                ReDim Preserve IsKalemi(IsKalemAdet)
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
        ''' Appends to Tuglasi at index TuglaAdet after raising the count, as AddKat does.
        ''' </summary>
        Public Sub AddTugla(ByVal pTugla As Tugla)
            Try
                TuglaAdet = TuglaAdet + 1
                ReDim Preserve Tuglasi(TuglaAdet)
                Tuglasi(TuglaAdet) = pTugla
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
        ''' Shifts Tuglasi down over the removed 1-based Index and shrinks it by one.
        ''' </summary>
        Public Sub RemoveTugla(ByVal Index As Long)
            Try
                For i As Long = Index To TuglaAdet - 1
                    Tuglasi(i) = Tuglasi(i + 1)
                Next
                TuglaAdet = TuglaAdet - 1
                ReDim Preserve Tuglasi(TuglaAdet)
            Catch ex As Exception
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Sub

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' MemberwiseClone copies field values, so m starts out holding the very same array
            ' objects as the source. When a count is zero its loop does not run, and m keeps
            ' sharing that array with the source.
            Dim m As Daire = MemberwiseClone()
            Dim pKat As New Kat
            ' Each pass removes one entry from m (the last on the first pass, the first after that)
            ' and appends a clone of the matching source entry, so the count returns to KatAdet
            ' after every pass.
            For i As Long = 1 To KatAdet
                pKat = Kati(i)
                ' Removing the last entry first means the shift loop in RemoveKat does not run, so
                ' the array still shared with the source is never written; the ReDim Preserve then
                ' gives m its own array. Trace with KatAdet = 3 and source A,B,C: pass 1 gives
                ' A,B,A′; pass 2 gives B,A′,B′; pass 3 gives A′,B′,C′.
                m.RemoveKat(If(i = 1, KatAdet, 1))
                m.AddKat(pKat.Clone)
            Next
            ' pIsKalem is declared As Object, so the .Clone call below is bound at run time. The
            ' same holds for pTugla.
            Dim pIsKalem As Object = New IsKalem
            For i As Long = 1 To IsKalemAdet
                pIsKalem = IsKalemi(i)
                m.RemoveIsKalem(If(i = 1, IsKalemAdet, 1))
                m.AddIskalem(pIsKalem.Clone)
            Next
            Dim pTugla As Object = New Tugla
            For i As Long = 1 To TuglaAdet
                pTugla = Tuglasi(i)
                m.RemoveTugla(If(i = 1, TuglaAdet, 1))
                m.AddTugla(pTugla.Clone)
            Next
            Return m
        End Function

        <Serializable()> Public Structure MS
            Public Alan As Single
            Public Cevre As Single
            Public ha As Single
            Public sk As Single
            Public hs As Single
            Public hk As Single
            ''' <summary>
            ''' Derives a height from ha minus hs minus a fixed 0.03. For example, ha = 2.85 and hs
            ''' = 0.15 give 2.67, in Single arithmetic.
            ''' </summary>
            Public Overloads Function hb() As Single
                Return ha - hs - 0.03
            End Function
        End Structure
        <Serializable()> Public Structure AH
            Public Alan As Single
            Public Cevre As Single
            Public ha As Single
            Public sk As Single
            Public hs As Single
            Public hk As Single
            ''' <summary>
            ''' Uses the same formula as MS.hb; the two structures have identical members.
            ''' </summary>
            Public Overloads Function hb() As Single
                Return ha - hs - 0.03
            End Function
        End Structure
        ''' <summary>
        ''' All arrays are references, so copies of a DC value share them until one copy
        ''' re-dimensions an array.
        ''' </summary>
        <Serializable()> Public Structure DC
            Public CikmaTavanAlan() As Single
            Public Alan() As Single
            Public AlanMinha() As Single
            Public Cevre() As Single
            Public CevreMinha() As Single
            Public Yukseklik() As Single

            Public Function Alanlar() As Single
                Try
                    Alanlar = 0
                    ' The loop starts at 1, so Alan(0) is never counted, which matches the 1-based
                    ' floor arrays. If Alan is Nothing, Length throws, the error is logged, and
                    ' the function returns the 0 already assigned.
                    For i As Long = 1 To Alan.Length - 1
                        Alanlar = Alanlar + Alan(i)
                    Next
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function AlanMinhalar() As Single
                Try
                    AlanMinhalar = 0
                    ' Also skips index 0. For example, AlanMinha = [x, 5, 0] gives 5.
                    For i As Long = 1 To AlanMinha.Length - 1
                        AlanMinhalar = AlanMinhalar + AlanMinha(i)
                    Next
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function NetAlan() As Single
                Try
                    ' Both sums skip index 0. For example, Alan = [_, 50, 40] and AlanMinha = [_,
                    ' 5, 0] give 90 − 5 = 85.
                    NetAlan = Me.Alanlar - Me.AlanMinhalar
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function CikmaTavanAlanlar() As Single
                Dim Areats As Single
                Try
                    Areats = 0
                    ' Unlike Alanlar, this loop starts at 0, so CikmaTavanAlan(0) is included. The
                    ' result is assigned only after the loop, so an exception leaves the default
                    ' 0.
                    For i As Long = 0 To CikmaTavanAlan.Length - 1
                        Areats = Areats + CikmaTavanAlan(i)
                    Next
                    CikmaTavanAlanlar = Areats
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function Cevreler() As Single
                Try
                    Cevreler = 0
                    ' Skips Cevre(0), just as Alanlar skips Alan(0).
                    For i As Long = 1 To Cevre.Length - 1
                        Cevreler = Cevreler + Cevre(i)
                    Next
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function CevreMinhalar() As Single
                Try
                    CevreMinhalar = 0
                    ' Skips CevreMinha(0) as well.
                    For i As Long = 1 To CevreMinha.Length - 1
                        CevreMinhalar = CevreMinhalar + CevreMinha(i)
                    Next
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function YukseklikToplam() As Single
                Try
                    YukseklikToplam = 0
                    ' Starts at 0, so Yukseklik(0) counts toward the total, unlike the area and
                    ' perimeter sums.
                    For i As Long = 0 To Yukseklik.Length - 1
                        YukseklikToplam = YukseklikToplam + Yukseklik(i)
                    Next
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            Public Function YuzeyAlani(ByVal i As Long) As Single
                ' There is no exception handling here. Index i must be valid in both Yukseklik and
                ' Cevre, or the error reaches the caller (ToplamYuzeyAlani catches it).
                YuzeyAlani = Yukseklik(i) * Cevre(i)
            End Function
            Public Function ToplamYuzeyAlani() As Single
                Dim YuzeyAlan As Single
                Try
                    ' Walks Yukseklik's bounds, including index 0, so Cevre must be at least as
                    ' long. For example, Yukseklik = [0, 3, 3] and Cevre = [0, 40, 30] give 0 +
                    ' 120 + 90 = 210. On an exception, the Catch has no Return, so the function
                    ' yields 0.
                    For i As Long = 0 To Yukseklik.Length - 1
                        YuzeyAlan = YuzeyAlan + YuzeyAlani(i)
                    Next
                    Return YuzeyAlan
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
            ''' <summary>
            ''' Gives five arrays bounds 0..nKatAdet so they line up with 1-based floor indexes;
            ''' CikmaTavanAlan is left as it is. With Preserving, existing values up to the new
            ''' bound are kept; without it, every slot resets to 0. Since DC is a value type, the
            ''' resize applies only to the instance the call is made on.
            ''' </summary>
            Public Sub RedimDCProperties(ByVal nKatAdet As Long, ByVal Preserving As Boolean)
                Try
                    If Preserving Then
                        ReDim Preserve Yukseklik(nKatAdet)
                        ReDim Preserve Cevre(nKatAdet)
                        ReDim Preserve CevreMinha(nKatAdet)
                        ReDim Preserve Alan(nKatAdet)
                        ReDim Preserve AlanMinha(nKatAdet)
                    Else
                        ReDim Yukseklik(nKatAdet)
                        ReDim Cevre(nKatAdet)
                        ReDim CevreMinha(nKatAdet)
                        ReDim Alan(nKatAdet)
                        ReDim AlanMinha(nKatAdet)
                    End If
                Catch ex As Exception
                    ProjeFunc.AddtoAppDebugger("Exception Raised")
                    With ex
                        ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                        ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Sub
        End Structure
    End Class
#End Region

    <Serializable()> Partial Public Class Kat
        Implements ICloneable
        Public Name As String
        ''' <summary>
        ''' This is the backing field for ScaleFactor. Its default of 0 is reported as 1 by the
        ''' getter.
        ''' </summary>
        Private ScFc As Integer
        Public KatYeri As Long '1:Hepsi, 2: Zemin+Normal, 3:Zemin+Ara+Normal 4: Sadce Normal, 5:Zemin haric Hepsi
        Public OdaAdet As Long
        Public Odasi() As Oda
        Public IsKalemAdet As Long
        Public IsKalemi() As IsKalem
        Public Property ScaleFactor() As Int32
            Get
                ' Treats the unset 0 and any negative value as 1, so callers always see a factor
                ' of 1 or more.
                If ScFc <= 0 Then Return 1
                Return ScFc
            End Get
            Set(ByVal value As Int32)
                ' Clamps on write. For example, setting −5 stores 1, and setting 3 stores 3.
                If value <= 0 Then
                    ScFc = 1
                Else
                    ScFc = value
                End If
            End Set
        End Property
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            ' It Returns the position of Maliyet Satiri in myMal() if exists, else returns -1
            Dim Count As Long
            Try
                ' If pMyMal is Nothing, Length throws, the error is logged, and the function
                ' returns 0, the default Long, rather than −1.
                Count = pMyMal.Length - 1
                For i As Long = 0 To Count
                    ' Returns the first row where all four fields match after Trim, ignoring case
                    ' because of Option Compare Text. Trim turns Nothing into an empty string, so
                    ' a Nothing field matches "" or blanks. "And" does not short-circuit, so all
                    ' four comparisons run.
                    If Trim(pMyMal(i).IDName) = Trim(pIDName) And Trim(pMyMal(i).wIDName) = Trim(pwIDName) And Trim(pMyMal(i).Birim) = Trim(pBirim) And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            ' It Returns the position of Maliyet Satiri in myMal() if exists, else returns -1
            Dim Count As Long
            Try
                Count = pMyMal.Length - 1
                For i As Long = 0 To Count
                    ' Matches IsTanim against pMinhaliDeger and pwIDName joined by one space, plus
                    ' Comment. For example, "A" and "B" give "A B". With an empty pMinhaliDeger,
                    ' the Trim reduces " B" to "B".
                    If Trim(pMyMal(i).IsTanim) = Trim(pMinhaliDeger & " " & pwIDName) And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            ' It Returns the position of Maliyet Satiri in myMal() if exists, else returns -1
            Dim Count As Long
            Try
                Count = pMyMal.Length - 1
                For i As Long = 0 To Count
                    ' Rebuilds the description from fixed text with pEn and pBoy inserted, plus
                    ' Comment. The stored IsTanim must have exactly this layout, including ",Boy =
                    ' " with no space before Boy, apart from case and outer spaces.
                    If Trim(pMyMal(i).IsTanim) = Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy) And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            ' It Returns the position of Maliyet Satiri in myMal() if exists, else returns -1
            Dim Count As Long
            Try
                Count = pMyMal.Length - 1
                For i As Long = 0 To Count
                    ' The base row must match IDName, wIDName and Birim. Comment is not compared
                    ' here, unlike in ExistInMyMal.
                    If Trim(pMyMal(i).IDName) = Trim(pIDName) And Trim(pMyMal(i).wIDName) = Trim(pwIDName) And Trim(pMyMal(i).Birim) = Trim(pBirim) Then
                        ' Each flag that is set requires one row directly after the base row, in
                        ' the order −700, −701, −702. For example, with Mazotlu and OzelGiderli
                        ' set, row i+1 must have ID −700 and row i+2 must have ID −702. If the
                        ' rows after a base match differ, the search goes on to later rows.
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' Returns −1 when the array ends too soon after a base match. Any
                            ' later base match would have even fewer rows after it, so it could
                            ' not succeed either.
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal.Length - 1 < i + 2 Then Return -1
                            If pMyMal.Length - 1 < i + 3 Then Return -1
                            If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 And pMyMal(i + 3).ID = -702 Then
                                Return i
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal.Length - 1 < i + 2 Then Return -1
                            If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 Then
                                Return i
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal.Length - 1 < i + 2 Then Return -1
                            If pMyMal(i + 1).ID = -701 And pMyMal(i + 2).ID = -702 Then
                                Return i
                            End If
                        ElseIf Mazotlu And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal.Length - 1 < i + 2 Then Return -1
                            If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -702 Then
                                Return i
                            End If
                        ElseIf Mazotlu Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal(i + 1).ID = -700 Then
                                Return i
                            End If
                        ElseIf TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal(i + 1).ID = -701 Then
                                Return i
                            End If
                        ElseIf OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then Return -1
                            If pMyMal(i + 1).ID = -702 Then
                                Return i
                            End If
                        Else
                            ' With no flag set, the first base match is returned regardless of the
                            ' rows that follow.
                            Return i
                        End If
                    End If
                Next
                Return -1
            Catch ex As Exception
                ProjeFunc.AddtoAppDebugger("Exception Raised")
                With ex
                    ProjeFunc.AddtoAppDebugger("    Source:" & .Source)
                    ProjeFunc.AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    ProjeFunc.AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

    End Class
End Module
