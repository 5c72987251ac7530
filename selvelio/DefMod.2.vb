' Gathers the cost rows (MaliyetSatiriType) of a Proje's rough-construction parts into single
' arrays. The parts are held in KabaInsaati from index 1 to KabaINSAdet. Auto_KabaMaliyet frames
' the rows that each part appends through KabaMaliyetEkle with a -10 header and a -66 total row.
' Auto_KabaMaliyetKabaInsaatlar instead joins, one after another, the arrays each part returns
' from its own Auto_KabaMaliyet. ExistInMyMalIsMakinesi finds a named row only when the special
' rows -700, -701 and -702 asked for by its flags follow it directly. Each method logs a caught
' exception through AddtoAppDebugger and does not rethrow it.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32

Partial Public Module DefMod

#Region "COMMON DATA TYPES AND ARRAYS FOR ALL OBJECTS"

        Partial Public Class Proje
        Implements ICloneable

        'toplam adedi
        'Kaba Istrehil ve Istimlak Aded 
        'alindi
#Region "KABA INSAAT NESNELERININ ELEMANLARI"
#End Region

#Region "CONSTRUCTOR"

#End Region

#Region "CLONE"

#End Region

#Region "METHODS"


#Region "KABA INSAATLAR KISMI METODLARI"

        '''<summary>This function will try to find out if a MaliyetSatiri in myMal
        '''is a sub element of IHAC or subelement of IHAFM 
        '''give -1 if not as you will 	check for -1 to input IHAC or IHAFM in incerasing that elements length by 1</summary>
        '''<remarks></remarks>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, _
                                                ByVal pIDName As String, _
                                                ByVal pwIDName As String, _
                                                ByVal pBirim As String, _
                                                ByVal Mazotlu As Boolean, _
                                                ByVal TamiratBakimli As Boolean, _
                                                ByVal OzelGiderli As Boolean) As Long
            'PARAMETRE MALIYET SATIRLARINI BULAMAZSA
            '-1 GONDERECEKTIR.-1 HATA ANLAMINA GELIR.SIKICA CHECKLENMELI.
            Try
                Dim i As Long
                ' Scans from the start and returns the first index that matches by name, second
                ' name and unit and is followed by the IDs the flags ask for; a name match with
                ' the wrong follow-up rows is skipped and the scan goes on.
                For i = 0 To pMyMal.Length - 1
                    ' VB's And does not short-circuit, so all three comparisons run for every row;
                    ' they trim and ignore case under the current culture, so "Kg " and "kg" count
                    ' as the same unit.
                    If String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) Then
                        ' Each flag adds one follow-up row in the fixed order -700 (Mazotlu), -701
                        ' (TamiratBakimli), -702 (OzelGiderli), with no gaps, so the expected IDs
                        ' sit right after the matched row.
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' The bounds are checked one at a time before any i + n index is read,
                            ' because the non-short-circuit And would still evaluate an
                            ' out-of-range read; a match too close to the end to hold its
                            ' follow-up rows ends the search with -1.
                            If (i + 1) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If (i + 2) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If (i + 3) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            ' Example: all three flags set, 8 rows, match at i = 4: rows 5, 6 and
                            ' 7 must be -700, -701 and -702 for 4 to be returned; a match at i = 6
                            ' stops at the i + 2 check with -1.
                            If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 And pMyMal(i + 3).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If (i + 1) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If (i + 2) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If (i + 1) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If (i + 2) > (pMyMal.Length - 1) Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(i + 1).ID = -701 And pMyMal(i + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        Else
                            ' This pair is tested only after the two pairs above fail, so no -701
                            ' is expected between -700 and -702. Example: match at i = 2 in 5 rows
                            ' returns 2 only if rows 3 and 4 are -700 and -702.
                            If Mazotlu And OzelGiderli Then
                                If (i + 1) > (pMyMal.Length - 1) Then
                                    ExistInMyMalIsMakinesi = -1
                                    Exit Function
                                End If
                                If (i + 2) > (pMyMal.Length - 1) Then
                                    ExistInMyMalIsMakinesi = -1
                                    Exit Function
                                End If
                                If pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -702 Then
                                    ExistInMyMalIsMakinesi = i
                                    Exit Function
                                End If
                            ElseIf Mazotlu Then
                                If (i + 1) > (pMyMal.Length - 1) Then
                                    ExistInMyMalIsMakinesi = -1
                                    Exit Function
                                End If
                                If pMyMal(i + 1).ID = -700 Then
                                    ExistInMyMalIsMakinesi = i
                                    Exit Function
                                End If
                            ElseIf TamiratBakimli Then
                                If (i + 1) > (pMyMal.Length - 1) Then
                                    ExistInMyMalIsMakinesi = -1
                                    Exit Function
                                End If
                                If pMyMal(i + 1).ID = -701 Then
                                    ExistInMyMalIsMakinesi = i
                                    Exit Function
                                End If
                            ElseIf OzelGiderli Then
                                If (i + 1) > (pMyMal.Length - 1) Then
                                    ExistInMyMalIsMakinesi = -1
                                    Exit Function
                                End If
                                If pMyMal(i + 1).ID = -702 Then
                                    ExistInMyMalIsMakinesi = i
                                    Exit Function
                                End If
                            Else
                                ' With no flag set, the first row matching the three names is
                                ' returned, whatever follows it.
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        End If
                    End If
                Next i
                ' Reached only when no row qualifies, an empty array included.
                ExistInMyMalIsMakinesi = -1
                Exit Function
            Catch ex As Exception
                ' Logs the exception's source, stack trace and message; the exception is not
                ' passed to the caller.
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function


        ''' <summary>
        ''' All rough-construction parts in one list, merged as Auto_InceMaliyet merges the blocks:
        ''' a header with ID -10 named "PROJE GENEL" like the first table's (MaliyetForm's
        ''' GetValueFromGenel2 looks the second table's general section up by that name), the rows
        ''' of every KabaInsaat, each scaled by its own factor and merged into the same rows, and the
        ''' TOPLAM row with ID -66. Never Nothing.
        ''' </summary>
        Public Function Auto_KabaMaliyet() As MaliyetSatiriType()
            Dim i As Long
            Dim j As Long
            Dim Sonuc() As MaliyetSatiriType
            ' Index 0 always holds the -10 header, so the parts' rows start at index 1, which is
            ' why j begins there.
            ReDim Sonuc(0)
            Sonuc(0).ID = -10
            Sonuc(0).IsTanim = "PROJE GENEL"
            ' j is handed to each part's KabaMaliyetEkle together with Sonuc; the total row is
            ' written at whatever index j holds after the last part.
            j = 1
            Try
                ' Parts are numbered from 1, not 0. With KabaINSAdet = 0 the loop is skipped and
                ' the result is just the header at 0 and TOPLAM at 1.
                For i = 1 To KabaINSAdet
                    KabaInsaati(i).KabaMaliyetEkle(Sonuc, j)
                Next i
                ' ReDim Preserve makes j the upper bound, keeping rows 0 to j - 1 and placing
                ' TOPLAM as the final element.
                ReDim Preserve Sonuc(j)
                Sonuc(j).ID = -66
                Sonuc(j).IsTanim = "TOPLAM"
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
            ' Also reached after a caught exception, so the caller gets the rows gathered so far,
            ' header included.
            Return Sonuc
        End Function

        ''' <summary>
        ''' Appends the arrays returned by each part's Auto_KabaMaliyet one after another, with no
        ''' header or total of its own and no merging of rows.
        ''' </summary>
        Public Function Auto_KabaMaliyetKabaInsaatlar() As MaliyetSatiriType()
            Try
                Dim i As Long
                Dim j As Long
                Dim Sonuc() As MaliyetSatiriType
                Dim AnlikEleman As Long
                ' Starts with one empty slot, which the first part's rows overwrite.
                ReDim Sonuc(0)
                Dim KabaInsaatKaba() As MaliyetSatiriType
                For i = 1 To KabaINSAdet
                    KabaInsaatKaba = KabaInsaati(i).Auto_KabaMaliyet()
                    ' AnlikEleman is the last index, the empty slot left by the previous step, and
                    ' the next part's copy begins there.
                    AnlikEleman = Sonuc.Length - 1
                    ' The array grows by exactly the part's length, so one empty trailing slot
                    ' always remains. Example: from the length-1 start, a 5-row part gives
                    ' Sonuc(5), with rows at 0 to 4 and 5 left empty; a following 3-row part gives
                    ' Sonuc(8), with rows at 5 to 7 and 8 empty.
                    ReDim Preserve Sonuc(KabaInsaatKaba.Length - 1 + Sonuc.Length)
                    For j = 0 To KabaInsaatKaba.Length - 1
                        Sonuc(AnlikEleman + j) = KabaInsaatKaba(j)
                    Next j
                Next i
                ' Assigned only after every part is copied; if an exception is caught, the
                ' function returns Nothing.
                Auto_KabaMaliyetKabaInsaatlar = Sonuc
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function
#End Region


#End Region

    End Class

#End Region

End Module
