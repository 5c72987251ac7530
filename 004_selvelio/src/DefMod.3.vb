' Gathers MaliyetSatiriType rows from a Proje's Bloku tree at four depths (each Blok, Dairesi,
' Kati or Odasi) into one flat array, prefixing the first row of each child's result with the
' names of the levels above it. Proje keeps Bloku and KabaInsaati as 1-based arrays whose upper
' bounds are BlokAdet and KabaINSAdet; the add and remove methods keep that pairing, and Clone
' uses them to swap each entry for its clone. Blok adds a ScaleFactor that never reads below 1 and
' private scans that return a matching row's index or -1. Methods with a Try block log exceptions
' through AddtoAppDebugger instead of rethrowing.
Option Explicit On

Partial Public Module DefMod
    Partial Public Class Proje
        Implements ICloneable

        ''' <summary>
        ''' Appends each block's rows, blocks 1 to BlokAdet, without labels. The result always ends
        ''' with one default element: the seed slot is overwritten by the first row, and each resize
        ''' adds one slot more than it fills. Example: batches of 3 then 2 rows give length 4 (rows
        ''' 0-2), then length 6 (rows 3-4, slot 5 empty). BlokAdet 0 yields just the default
        ''' element; a caught exception yields Nothing.
        ''' </summary>
        Public Function Auto_InceMaliyetBloklar() As MaliyetSatiriType()
            Try
                Dim i As Long, j As Long, k As Long
                Dim myToMal() As MaliyetSatiriType
                Dim InceMal() As MaliyetSatiriType

                ReDim myToMal(0)
                For i = 1 To BlokAdet
                    InceMal = Bloku(i).Auto_InceMaliyet
                    ' k is the trailing empty slot, so each batch starts there and overwrites it.
                    k = myToMal.Length - 1
                    ReDim Preserve myToMal(InceMal.Length - 1 + myToMal.Length)
                    For j = 0 To InceMal.Length - 1
                        myToMal(k + j) = InceMal(j)
                    Next
                Next
                Auto_InceMaliyetBloklar = myToMal
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Same append pattern, over every Dairesi of every block.
        ''' </summary>
        Public Function Auto_InceMaliyetDaireler() As MaliyetSatiriType()
            Try
                Dim i As Long, j As Long, k As Long, m As Long = 0
                Dim myToMal() As MaliyetSatiriType
                Dim InceMal() As MaliyetSatiriType

                ReDim myToMal(0)
                For i = 1 To BlokAdet
                    For j = 1 To Bloku(i).DaireAdet
                        InceMal = Bloku(i).Dairesi(j).Auto_InceMaliyet
                        ' Only the first row is labelled: block Name "A" turns IsTanim "X" into
                        ' "Blok:A X". Reading InceMal(0) means an empty child result raises an
                        ' index error, so the whole call logs and returns Nothing.
                        InceMal(0).IsTanim = "Blok:" & Bloku(i).Name & " " & InceMal(0).IsTanim
                        k = myToMal.Length - 1
                        ReDim Preserve myToMal(InceMal.Length - 1 + myToMal.Length)
                        For m = 0 To InceMal.Length - 1
                            myToMal(k + m) = InceMal(m)
                        Next
                    Next
                Next
                Auto_InceMaliyetDaireler = myToMal
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function

        Public Function Auto_InceMaliyetKatlar() As MaliyetSatiriType()
            Try
                Dim i As Long, j As Long, k As Long, m As Long = 0, c As Long = 0
                Dim myToMal() As MaliyetSatiriType
                Dim InceMal() As MaliyetSatiriType

                ReDim myToMal(0)
                For i = 1 To BlokAdet
                    For j = 1 To Bloku(i).DaireAdet
                        For c = 1 To Bloku(i).Dairesi(j).KatAdet
                            InceMal = Bloku(i).Dairesi(j).Kati(c).Auto_InceMaliyet
                            ' Block "A", Dairesi Name "1" and IsTanim "X" give "Blok:A Daire:1 X".
                            InceMal(0).IsTanim = "Blok:" & Bloku(i).Name & " Daire:" & Bloku(i).Dairesi(j).Name & " " & InceMal(0).IsTanim
                            k = myToMal.Length - 1
                            ReDim Preserve myToMal(InceMal.Length - 1 + myToMal.Length)
                            For m = 0 To InceMal.Length - 1
                                myToMal(k + m) = InceMal(m)
                            Next
                        Next
                    Next
                Next
                Auto_InceMaliyetKatlar = myToMal
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function

        Public Function Auto_InceMaliyetOdalar() As MaliyetSatiriType()
            Try
                Dim i As Long, j As Long, k As Long, m As Long = 0, c As Long = 0, ifr As Long = 0
                Dim myToMal() As MaliyetSatiriType
                Dim InceMal() As MaliyetSatiriType

                ReDim myToMal(0)
                For i = 1 To BlokAdet
                    For j = 1 To Bloku(i).DaireAdet
                        For c = 1 To Bloku(i).Dairesi(j).KatAdet
                            For ifr = 1 To Bloku(i).Dairesi(j).Kati(c).OdaAdet
                                InceMal = Bloku(i).Dairesi(j).Kati(c).Odasi(ifr).Auto_InceMaliyet
                                ' Adds the Kati Name, e.g. "Blok:A Daire:1 Kat:2 X".
                                InceMal(0).IsTanim = "Blok:" & Bloku(i).Name & " Daire:" & Bloku(i).Dairesi(j).Name & " Kat:" & Bloku(i).Dairesi(j).Kati(c).Name & " " & InceMal(0).IsTanim
                                k = myToMal.Length - 1
                                ReDim Preserve myToMal(InceMal.Length - 1 + myToMal.Length)
                                For m = 0 To InceMal.Length - 1
                                    myToMal(k + m) = InceMal(m)
                                Next
                            Next
                        Next
                    Next
                Next
                Auto_InceMaliyetOdalar = myToMal
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function


        ''' <summary>
        ''' CLng sits outside any Try, so non-numeric pBlokAdet throws to the caller. The ReDim
        ''' leaves slots 1 to BlokAdet as Nothing until assigned, yet the walkers and Clone
        ''' dereference them; slot 0 is never used.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pTarih As Date, ByVal pSirketAdi As String, ByVal pBlokAdet As String)
            Name = pName
            Tarih = pTarih
            SirketAdi = pSirketAdi
            BlokAdet = CLng(pBlokAdet)
            ReDim Bloku(BlokAdet)
        End Sub

        Public Sub New()
            'do nothing
        End Sub

        ''' <summary>
        ''' Incrementing before storing keeps entries at 1..KabaINSAdet with slot 0 unused.
        ''' </summary>
        Public Sub AddKaba(ByVal pKaba As KabaInsaat)
            Try
                KabaINSAdet = KabaINSAdet + 1
                ReDim Preserve KabaInsaati(KabaINSAdet)
                KabaInsaati(KabaINSAdet) = pKaba
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Shifts later entries down one place, then drops the last slot. Example: count 3, Index 1
        ''' moves 2 to 1 and 3 to 2, and the count becomes 2.
        ''' </summary>
        Public Sub RemoveKaba(ByVal Index As Long)
            Try
                Dim t As Long
                For t = Index To KabaINSAdet - 1
                    KabaInsaati(t) = KabaInsaati(t + 1)
                Next
                KabaINSAdet = KabaINSAdet - 1
                ReDim Preserve KabaInsaati(KabaINSAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Same 1-based append as AddKaba, keeping BlokAdet equal to the upper bound.
        ''' </summary>
        Public Sub AddBlok(ByVal pBlok As Blok)
            Try
                BlokAdet = BlokAdet + 1
                ReDim Preserve Bloku(BlokAdet)
                Bloku(BlokAdet) = pBlok
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Same shift-and-shrink as RemoveKaba.
        ''' </summary>
        Public Sub RemoveBlok(ByVal Index As Long)
            Try
                Dim t As Long
                For t = Index To BlokAdet - 1
                    Bloku(t) = Bloku(t + 1)
                Next
                BlokAdet = BlokAdet - 1
                ReDim Preserve Bloku(BlokAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Sub

        Public Sub Destroy()
            Finalize()
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies the counts but shares the arrays, so each pass removes one clone
        ''' entry and appends a clone of original entry BlokAdet + 1 - t, read from Me. Trace with
        ''' A,B,C: t=3 gives A,B,A'; t=2 removes index 2, giving A,A',B'; t=1 removes index 1,
        ''' giving A',B',C'. No Try here, so a Nothing slot throws to the caller.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim TempClas As Proje
            Dim t As Long
            TempClas = MemberwiseClone()
            Dim TempObj As New Blok
            For t = BlokAdet To 1 Step -1
                TempObj = Bloku(BlokAdet + 1 - t)
                ' The first removal is at the last index, so no shift runs on the shared array,
                ' and ReDim Preserve gives the clone its own array before later shifts.
                TempClas.RemoveBlok(t)
                TempClas.AddBlok(TempObj.Clone)
            Next
            ' Typed As Object so Clone binds late; the same remove-and-append order replaces every
            ' KabaInsaati entry.
            Dim TempObjKaba As Object = New KabaInsaat
            For t = KabaINSAdet To 1 Step -1
                TempObjKaba = KabaInsaati(KabaINSAdet + 1 - t)
                TempClas.RemoveKaba(t)
                TempClas.AddKaba(TempObjKaba.Clone)
            Next
            Return TempClas
        End Function


    End Class

    <Serializable()> _
    Partial Public Class Blok
        Implements ICloneable
        Public Name As String
        Private ScFc As Integer
        ''' <summary>
        ''' Any value at or below 0 is stored and read as 1; setting -5 reads back 1, and an unset
        ''' ScFc of 0 also reads 1.
        ''' </summary>
        Public Property ScaleFactor() As Integer
            Get
                If ScFc > 0 Then
                    Return ScFc
                Else
                    Return 1
                End If
            End Get
            Set(ByVal value As Integer)
                If value > 0 Then
                    ScFc = value
                Else
                    ScFc = 1
                End If
            End Set
        End Property

        ''' <summary>
        ''' Proje's walkers read Dairesi(1) to Dairesi(DaireAdet).
        ''' </summary>
        Public DaireAdet As Long
        Public Dairesi() As Daire
        Public IsKalemAdet As Long
        Public IsKalemi() As IsKalem
        Public TuglaAdet As Long
        Public Tuglasi() As Tugla


        ''' <summary>
        ''' Returns the first index whose IDName, wIDName, Birim and Comment all equal the
        ''' arguments, ignoring case under the current culture and outer spaces, or -1. If an
        ''' exception is caught, e.g. pMyMal is Nothing, control falls past the Catch and 0, the
        ''' Long default, is returned, the same value as a match at row 0.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            Try
                Dim t As Long
                For t = 0 To pMyMal.Length - 1
                    ' VB's Trim gives an empty string for Nothing, so a Nothing field equals an
                    ' empty or all-space argument.
                    If String.Equals(Trim(pMyMal(t).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(t).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                            String.Equals(Trim(pMyMal(t).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                            String.Equals(Trim(pMyMal(t).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then

                        Return t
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
        ''' Compares IsTanim with pMinhaliDeger and pwIDName joined by one space, plus Comment. "X"
        ''' and "Y" build "X Y"; an empty pwIDName gives "X ", trimmed to "X". Inner spacing must
        ''' match exactly.
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Try
                Dim t As Long
                For t = 0 To pMyMal.Length - 1
                    If (String.Equals(Trim(pMyMal(t).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase)) And _
                        (String.Equals(Trim(pMyMal(t).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                        Return t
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
        ''' With pEn "1" and pBoy "2" the compared text is "Blok Giriş Kapısı En = 1,Boy = 2", so
        ''' "1.0" does not match "1".
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Try
                Dim t As Long
                For t = 0 To pMyMal.Length - 1
                    If (String.Equals(Trim(pMyMal(t).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase)) And _
                        (String.Equals(Trim(pMyMal(t).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                        Return t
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
        ''' Matches IDName, wIDName and Birim but not Comment, then requires marker rows directly
        ''' after: ID -700 for Mazotlu, -701 for TamiratBakimli, -702 for OzelGiderli, in that
        ''' order. A key match with the wrong markers continues the scan; one with too few rows left
        ''' returns -1 at once, since any later key match would also overrun.
        ''' </summary>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, _
                                                ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            Try
                Dim t As Long
                For t = 0 To pMyMal.Length - 1
                    If (String.Equals(Trim(pMyMal(t).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase)) And _
                        (String.Equals(Trim(pMyMal(t).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase)) And _
                            (String.Equals(Trim(pMyMal(t).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase)) Then


                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' Bounds are checked before indexing so t+3 never reads past the end.
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If pMyMal.Length - 1 < t + 2 Then Return -1
                            If pMyMal.Length - 1 < t + 3 Then Return -1
                            If (pMyMal(t + 1).ID = -700) And (pMyMal(t + 2).ID = -701) And (pMyMal(t + 3).ID = -702) Then
                                Return t
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If pMyMal.Length - 1 < t + 2 Then Return -1
                            If (pMyMal(t + 1).ID = -700) And (pMyMal(t + 2).ID = -701) Then
                                Return t
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If pMyMal.Length - 1 < t + 2 Then Return -1
                            If (pMyMal(t + 1).ID = -701) And (pMyMal(t + 2).ID = -702) Then
                                Return t
                            End If
                        ElseIf Mazotlu And OzelGiderli Then
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If pMyMal.Length - 1 < t + 2 Then Return -1
                            If (pMyMal(t + 1).ID = -700) And (pMyMal(t + 2).ID = -702) Then
                                Return t
                            End If
                        ElseIf Mazotlu Then
                            ' Only requested markers are checked; a row followed by -700 then -701
                            ' still matches Mazotlu alone.
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If (pMyMal(t + 1).ID = -700) Then
                                Return t
                            End If
                        ElseIf TamiratBakimli Then
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If (pMyMal(t + 1).ID = -701) Then
                                Return t
                            End If
                        ElseIf OzelGiderli Then
                            If pMyMal.Length - 1 < t + 1 Then Return -1
                            If (pMyMal(t + 1).ID = -702) Then
                                Return t
                            End If
                        Else
                            ' With no flag set, the key match alone suffices.
                            Return t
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



    End Class

End Module
