' Gathers detailed cost rows (MaliyetSatiriType arrays) from a project's blocks and from the
' apartments, floors and rooms under them. It also keeps the project's block and KabaInsaat lists,
' deep-copies a project, and gives Blok the lookups that find a matching cost row. The four
' Auto_InceMaliyet gatherers walk the same Bloku → Dairesi → Kati → Odasi tree to different
' depths. Each asks every node for its own rows and appends them into one growing array, and below
' block level the first row gets its parents' names as a prefix. Lists are kept as a count field
' plus an array in which index 0 is unused and items sit at 1..count, so Add and Remove must
' change both together. Methods with a Try block log failures line by line through
' AddtoAppDebugger and do not rethrow.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Module DefMod


    Partial Public Class Proje
        Implements System.ICloneable


        ''' <summary>
        ''' Joins the rows each block returns from its own Auto_InceMaliyet, in block order
        ''' 1..BlokAdet, with no labels added.
        ''' </summary>
        Public Function Auto_InceMaliyetBloklar() As MaliyetSatiriType()
            Try
                Dim iB As Long
                Dim ozgeciciMaliyet() As MaliyetSatiriType
                ' The array starts with one default slot. Each append writes its first row into
                ' the current last slot and then grows the array one past the copied rows, so the
                ' result always ends with one default spare slot. With no blocks, that spare slot
                ' is all the result holds.
                ReDim ozgeciciMaliyet(0)
                For iB = 1 To BlokAdet
                    Dim myMaliyet() As MaliyetSatiriType
                    myMaliyet = Bloku(iB).Auto_InceMaliyet()
                    Dim i As Long
                    Dim eskiBoy As Long
                    Dim yeniBoy As Long
                    eskiBoy = ozgeciciMaliyet.Length - 1
                    ' A returned array of length zero gives yeniBoy = -1, so the ReDim keeps the
                    ' size and the copy loop does nothing.
                    yeniBoy = myMaliyet.Length - 1
                    ' Example: the array has length 1 and a block returns 3 rows. eskiBoy = 0 and
                    ' yeniBoy = 2, so the upper bound becomes 3; the rows land in 0..2 and slot 3
                    ' stays spare. A next block with 2 rows gives eskiBoy = 3 and upper bound 5,
                    ' with rows in 3..4 and spare slot 5.
                    ReDim Preserve ozgeciciMaliyet(eskiBoy + yeniBoy + 1)
                    For i = 0 To yeniBoy
                        ozgeciciMaliyet(eskiBoy + i) = myMaliyet(i)
                    Next

                Next

                Auto_InceMaliyetBloklar = ozgeciciMaliyet
            Catch ex As Exception
                ' Source, stack trace and message are logged as separate lines and nothing is
                ' rethrown. The function result is never assigned on this path, so callers get
                ' Nothing.
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Uses the same append scheme one level deeper: every apartment 1..DaireAdet of every
        ''' block, in block-then-apartment order.
        ''' </summary>
        Public Function Auto_InceMaliyetDaireler() As MaliyetSatiriType()
            Try
                Dim iB As Long
                Dim iDa As Long
                Dim ozgeciciMaliyet() As MaliyetSatiriType
                ReDim ozgeciciMaliyet(0)
                For iB = 1 To BlokAdet
                    For iDa = 1 To Bloku(iB).DaireAdet
                        Dim myMaliyet() As MaliyetSatiriType
                        myMaliyet = Bloku(iB).Dairesi(iDa).Auto_InceMaliyet()
                        ' Only the first row of each apartment's result is prefixed: a first row
                        ' "X" in block "A" becomes "Blok:A X", and later rows are copied
                        ' unchanged. Indexing element 0 needs at least one returned row; otherwise
                        ' the whole call ends in the Catch and returns Nothing.
                        myMaliyet(0).IsTanim = "Blok:" & Bloku(iB).Name & " " & myMaliyet(0).IsTanim
                        Dim i As Long
                        Dim eskiBoy As Long
                        Dim yeniBoy As Long
                        eskiBoy = ozgeciciMaliyet.Length - 1
                        yeniBoy = myMaliyet.Length - 1
                        ReDim Preserve ozgeciciMaliyet(eskiBoy + yeniBoy + 1)
                        For i = 0 To yeniBoy
                            ozgeciciMaliyet(eskiBoy + i) = myMaliyet(i)
                        Next

                    Next

                Next

                Auto_InceMaliyetDaireler = ozgeciciMaliyet
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Walks block → apartment → floor (1..KatAdet) and appends each floor's rows.
        ''' </summary>
        Public Function Auto_InceMaliyetKatlar() As MaliyetSatiriType()
            Try
                Dim iB As Long
                Dim iDa As Long
                Dim iKt As Long
                Dim ozgeciciMaliyet() As MaliyetSatiriType
                ReDim ozgeciciMaliyet(0)
                For iB = 1 To BlokAdet
                    For iDa = 1 To Bloku(iB).DaireAdet
                        For iKt = 1 To Bloku(iB).Dairesi(iDa).KatAdet

                            Dim myMaliyet() As MaliyetSatiriType
                            myMaliyet = Bloku(iB).Dairesi(iDa).Kati(iKt).Auto_InceMaliyet()
                            ' Example: block "A", apartment "3" and first row "X" give "Blok:A
                            ' Daire:3 X".
                            myMaliyet(0).IsTanim = "Blok:" & Bloku(iB).Name & " Daire:" & Bloku(iB).Dairesi(iDa).Name & " " & myMaliyet(0).IsTanim
                            Dim i As Long
                            Dim eskiBoy As Long
                            Dim yeniBoy As Long
                            eskiBoy = ozgeciciMaliyet.Length - 1
                            yeniBoy = myMaliyet.Length - 1
                            ReDim Preserve ozgeciciMaliyet(eskiBoy + yeniBoy + 1)
                            For i = 0 To yeniBoy
                                ozgeciciMaliyet(eskiBoy + i) = myMaliyet(i)
                            Next

                        Next

                    Next

                Next

                Auto_InceMaliyetKatlar = ozgeciciMaliyet
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' The deepest walk, down to rooms 1..OdaAdet of each floor, with the same spare-slot
        ''' append.
        ''' </summary>
        Public Function Auto_InceMaliyetOdalar() As MaliyetSatiriType()
            Try
                Dim iB As Long
                Dim iDa As Long
                Dim iKt As Long
                Dim iOdalar As Long
                Dim ozgeciciMaliyet() As MaliyetSatiriType
                ReDim ozgeciciMaliyet(0)
                For iB = 1 To BlokAdet
                    For iDa = 1 To Bloku(iB).DaireAdet
                        For iKt = 1 To Bloku(iB).Dairesi(iDa).KatAdet
                            For iOdalar = 1 To Bloku(iB).Dairesi(iDa).Kati(iKt).OdaAdet
                                Dim myMaliyet() As MaliyetSatiriType
                                myMaliyet = Bloku(iB).Dairesi(iDa).Kati(iKt).Odasi(iOdalar).Auto_InceMaliyet()
                                ' The label adds the floor name after the block and apartment
                                ' names, e.g. "Blok:A Daire:3 Kat:1 X".
                                myMaliyet(0).IsTanim = "Blok:" & Bloku(iB).Name & " Daire:" & Bloku(iB).Dairesi(iDa).Name & " Kat:" & Bloku(iB).Dairesi(iDa).Kati(iKt).Name & " " & myMaliyet(0).IsTanim

                                Dim i As Long
                                Dim eskiBoy As Long
                                Dim yeniBoy As Long
                                eskiBoy = ozgeciciMaliyet.Length - 1
                                yeniBoy = myMaliyet.Length - 1
                                ReDim Preserve ozgeciciMaliyet(eskiBoy + yeniBoy + 1)
                                For i = 0 To yeniBoy
                                    ozgeciciMaliyet(eskiBoy + i) = myMaliyet(i)
                                Next

                            Next

                        Next

                    Next

                Next

                Auto_InceMaliyetOdalar = ozgeciciMaliyet
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
        ''' <summary>
        ''' pBlokAdet is a String and becomes the count through Option Strict Off's implicit
        ''' conversion, so non-numeric text throws here. The ReDim leaves slots 0..BlokAdet all
        ''' Nothing. Callers must fill 1..BlokAdet before the cost methods or Clone run, because
        ''' both use each slot.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pTarih As Date, ByVal pSirketAdi As String, ByVal pBlokAdet As String)
            Name = pName
            Tarih = pTarih
            SirketAdi = pSirketAdi
            BlokAdet = pBlokAdet
            ReDim Bloku(BlokAdet)
        End Sub
        ''' <summary>
        ''' Counts stay 0 and the arrays stay Nothing. The cost loops then run no times, and the
        ''' first AddBlok or AddKaba allocates the array, since ReDim Preserve on a Nothing array
        ''' simply creates one.
        ''' </summary>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Grows the array to the new count and stores the item there. Index 0 stays unused, so
        ''' after n calls on an empty project the items sit at 1..n.
        ''' </summary>
        Public Sub AddKaba(ByVal pKaba As KabaInsaat)
            Try
                KabaINSAdet = KabaINSAdet + 1
                ReDim Preserve KabaInsaati(KabaINSAdet)
                KabaInsaati(KabaINSAdet) = pKaba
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
        ''' Shifts the items after Index down one place, then cuts off the last slot. Example: count
        ''' 3 and Index 1 give slot1←slot2 and slot2←slot3, then count 2 and an array of 0..2.
        ''' Removing the last index skips the loop and only shrinks the array.
        ''' </summary>
        Public Sub RemoveKaba(ByVal Index As Long)
            Try
                Dim P As Long
                For P = Index To KabaINSAdet - 1
                    KabaInsaati(P) = KabaInsaati(P + 1)
                Next

                KabaINSAdet = KabaINSAdet - 1
                ReDim Preserve KabaInsaati(KabaINSAdet)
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
        ''' Same scheme as AddKaba, applied to Bloku and BlokAdet.
        ''' </summary>
        Public Sub AddBlok(ByVal pBlok As Blok)
            Try
                BlokAdet = BlokAdet + 1
                ReDim Preserve Bloku(BlokAdet)
                Bloku(BlokAdet) = pBlok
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
        ''' Same shift-and-shrink as RemoveKaba, applied to Bloku and BlokAdet.
        ''' </summary>
        Public Sub RemoveBlok(ByVal Index As Long)
            Try
                Dim P As Long
                For P = Index To BlokAdet - 1
                    Bloku(P) = Bloku(P + 1)
                Next

                BlokAdet = BlokAdet - 1
                ReDim Preserve Bloku(BlokAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Sub

        Public Sub Destroy()
            MyBase.Finalize()
        End Sub
        'this is cloning in deep form
        Public Function Clone() As Object Implements System.ICloneable.Clone

            Dim i As Long
            Dim CloningProject As Proje
            ' MemberwiseClone copies the count fields by value, but Bloku and KabaInsaati still
            ' point at this project's arrays until the loops below replace them. Any other
            ' reference field stays shared with the original.
            CloningProject = MemberwiseClone()
            Dim CurrentBlok As New Blok
            ' The first RemoveBlok call takes the last index, so it shifts nothing. Its
            ' ReDim Preserve then gives the clone a new array before any slot is written, so the
            ' original Bloku array is left untouched.
            For i = 1 To BlokAdet
                CurrentBlok = Bloku(i)
                ' The reads always come from this project's Bloku, and the loop bound is this
                ' project's own count. Example with blocks A,B,C: i=1 removes slot 3 and appends
                ' A', giving A,B,A'. i=2 removes slot 1 and appends B', giving B,A',B'. i=3 gives
                ' A',B',C', the original order.
                CloningProject.RemoveBlok(If(i = 1, BlokAdet, 1))
                ' Clone returns Object. Option Strict Off lets it pass to AddBlok's Blok parameter
                ' through a cast done at run time.
                CloningProject.AddBlok(CurrentBlok.Clone)
            Next

            ' Declared as Object, so the .Clone call below is late bound and resolved at run time
            ' on the stored item.
            Dim CurrentKaba As Object
            CurrentKaba = New KabaInsaat
            ' Same walk as for the blocks, so the shared KabaInsaati array is never
            ' written.
            For i = 1 To KabaINSAdet
                CurrentKaba = KabaInsaati(i)
                CloningProject.RemoveKaba(If(i = 1, KabaINSAdet, 1))
                CloningProject.AddKaba(CurrentKaba.Clone)
            Next

            Clone = CloningProject
        End Function

    End Class

    <Serializable()>
    Partial Public Class Blok

        Implements ICloneable

        Public Name As String 'blokun ismi
        Private ScFc As Integer 'blokun scalefactotu
        ''' <summary>
        ''' Upper bound of the Dairesi(1..DaireAdet) walks in Proje's cost gatherers.
        ''' </summary>
        Public DaireAdet As Long
        Public Dairesi() As Daire
        Public IsKalemAdet As Long 'bloğa ait bir dizidir.Bu dizi inşaat düzeyindeki eşyaları sayar.
        Public IsKalemi() As IsKalem 'bloğa ait bir dizidir. Bu dizi inşaat düzeyindeki eşyaları gösterir.
        Public TuglaAdet As Long 'bloğa ait bir dizidir.Bu dizi inşaat düzeyindeki eşyaları sayar.
        Public Tuglasi() As Tugla 'bloğa ait bir dizidir. Bu dizi inşaat düzeyindeki eşyaları gösterir.


        ''' <summary>
        ''' Both reading and writing keep the value at 1 or more. ScFc left at its default 0 reads
        ''' as 1, setting -5 stores 1, and setting 3 stores 3.
        ''' </summary>
        Public Property ScaleFactor() As Integer 'Fabrikasyonda kullanılan çarpan sayısıdır.
            Get
                If ScFc <= 0 Then
                    ScaleFactor = 1
                Else
                    ScaleFactor = ScFc
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value <= 0 Then
                    ScFc = 1
                Else
                    ScFc = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Searches in order for the first row whose IDName, wIDName, Birim and Comment all equal
        ''' the arguments after trimming, ignoring case under the current culture. It returns that
        ''' index or -1. VB's Trim turns Nothing into an empty string, so a Nothing field matches an
        ''' empty argument. On a caught exception the result is left unassigned and comes back as 0.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            Try
                Dim toplamAdet As Long
                Dim i As Long
                ' The loop covers indices 0 through the last. An empty array gives -1 and no
                ' passes, so the result is -1.
                toplamAdet = pMyMal.Length - 1

                For i = 0 To toplamAdet
                    ' And, not AndAlso, is used, so all four comparisons run for every row.
                    If String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        ExistInMyMal = i
                        Exit Function
                    End If
                Next
                ExistInMyMal = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
        ''' <summary>
        ''' Matches on IsTanim instead of the ID fields. The target is pMinhaliDeger, a space, then
        ''' pwIDName, trimmed only at its ends, together with a trimmed Comment. Example: "A" and
        ''' "B" give "A B", and with an empty pwIDName the target trims to "A".
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Try
                Dim toplamAdet As Long
                Dim i As Long
                toplamAdet = pMyMal.Length - 1

                For i = 0 To toplamAdet
                    If String.Equals(Trim(pMyMal(i).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        ExistInMyMalKapi = i
                        Exit Function
                    End If
                Next
                ExistInMyMalKapi = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Rebuilds the fixed door label and compares IsTanim to it without regard to case. For
        ''' example, pEn "100" and pBoy "210" give "Blok Giriş Kapısı En = 100,Boy = 210". The inner
        ''' spacing must match exactly, because Trim strips only the ends.
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Try
                Dim toplamAdet As Long
                Dim i As Long
                toplamAdet = pMyMal.Length - 1

                For i = 0 To toplamAdet
                    If String.Equals(Trim(pMyMal(i).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        ExistInMyMalBlokKapi = i
                        Exit Function
                    End If
                Next
                ExistInMyMalBlokKapi = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function


        ''' <summary>
        ''' Finds the first row that matches on IDName, wIDName and Birim and whose next rows carry
        ''' the marker IDs the flags ask for. Mazotlu asks for -700, TamiratBakimli for -701 and
        ''' OzelGiderli for -702, always in that ascending order and with no gaps. With no flag set,
        ''' the first key match is returned.
        ''' </summary>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            Try
                Dim toplamAdet As Long
                Dim i As Long
                toplamAdet = pMyMal.Length - 1

                For i = 0 To toplamAdet
                    If String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) Then

                        ' Each branch first checks that enough rows follow i. Running out returns
                        ' -1 at once, and no match is lost by that, because any later key match
                        ' would sit even nearer the end. Example: all three flags with a match at
                        ' i = 4 in an array of length 7 needs rows 5..7, but the last index is 6,
                        ' so the result is -1.
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal.Length - 1 < i + 2 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal.Length - 1 < i + 3 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            ' When the key matches but the marker rows differ, the loop moves on
                            ' to the next row instead of returning.
                            If pMyMal(i + 1).ID = -700 And _
                               pMyMal(i + 2).ID = -701 And _
                               pMyMal(i + 3).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal.Length - 1 < i + 2 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -700 And _
                               pMyMal(i + 2).ID = -701 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal.Length - 1 < i + 2 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -701 And _
                               pMyMal(i + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If

                        ElseIf Mazotlu And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal.Length - 1 < i + 2 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -700 And _
                               pMyMal(i + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf Mazotlu Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -700 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -701 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then ExistInMyMalIsMakinesi = -1 : Exit Function
                            If pMyMal(i + 1).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        Else
                            ExistInMyMalIsMakinesi = i
                            Exit Function
                        End If
                    End If
                Next

                ExistInMyMalIsMakinesi = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

    End Class
End Module
