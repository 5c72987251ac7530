' Looks up existing cost rows (MaliyetSatiriType) in an array and builds one combined cost list
' for the project. Both private lookups scan from index 0, return the first matching index, and
' return -1 when nothing matches. The machine lookup also checks the marker rows that must come
' straight after a match. The list builder appends the rows from each KabaInsaati entry's
' Auto_KabaMaliyet in order. Every method logs any exception through AddtoAppDebugger and then
' returns its type's default: 0 for the lookups, Nothing for the list.
Option Strict Off
Option Explicit On
Partial Public Module DefMod
	Partial Public Class Proje
        Implements System.ICloneable
        ''' <summary>
        ''' Finds a row whose IsTanim equals "Blok Giriş Kapısı En = " &amp; pEn &amp; ",Boy = "
        ''' &amp; pBoy and whose Comment equals pComment. Both fields are trimmed and compared
        ''' case-insensitively under the current culture. For example, pEn "90" and pBoy "210" look
        ''' for "Blok Giriş Kapısı En = 90,Boy = 210".
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Try
                Dim k As Long
                ' An empty array gives sonDizi = -1, so the loop does not run and the result is
                ' -1.
                Dim sonDizi As Long = pMyMal.Length - 1
                For k = 0 To sonDizi
                    If String.Equals(Trim(pMyMal(k).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase) And String.Equals(Trim(pMyMal(k).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then 'Eğer kayıtlı ise index
                        ExistInMyMalBlokKapi = k
                        Exit Function
                    End If
                Next
                ExistInMyMalBlokKapi = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' A row is a candidate when its trimmed IDName, wIDName and Birim match the arguments,
        ''' ignoring case. The flags then decide which marker rows must follow it directly, always
        ''' in the order -700, -701, -702. For example, Mazotlu and OzelGiderli without
        ''' TamiratBakimli need ID -700 at k+1 and -702 at k+2.
        ''' </summary>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            Try
                Dim k As Long
                Dim sonDizi As Long = pMyMal.Length - 1
                For k = 0 To sonDizi
                    If String.Equals(Trim(pMyMal(k).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And String.Equals(Trim(pMyMal(k).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And String.Equals(Trim(pMyMal(k).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) Then 'Eğer kayıtlı ise index
                        '0)ID -700,-701,-702 Array üzerinde bu sırada varmı yokmu
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' When a candidate has too few rows after it, the search ends with -1.
                            ' Any later candidate would have even fewer rows left, so none of them
                            ' could fit either.
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal.Length - 1 < k + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal.Length - 1 < k + 3 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            ' When the markers differ, no exit happens and the scan moves on to
                            ' the next candidate row.
                            If pMyMal(k + 1).ID = -700 And pMyMal(k + 2).ID = -701 And pMyMal(k + 3).ID = -702 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal.Length - 1 < k + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -700 And pMyMal(k + 2).ID = -701 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal.Length - 1 < k + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -701 And pMyMal(k + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf Mazotlu And OzelGiderli Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal.Length - 1 < k + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -700 And pMyMal(k + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf Mazotlu Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -700 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf TamiratBakimli Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -701 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        ElseIf OzelGiderli Then
                            If pMyMal.Length - 1 < k + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            End If
                            If pMyMal(k + 1).ID = -702 Then
                                ExistInMyMalIsMakinesi = k
                                Exit Function
                            End If
                        Else
                            ' With no flag set, the first row matching the three fields is
                            ' returned without checking any marker rows.
                            ExistInMyMalIsMakinesi = k
                            Exit Function
                        End If
                    End If
                Next
                ExistInMyMalIsMakinesi = -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Concatenates the cost rows of KabaInsaati(1) to KabaInsaati(KabaINSAdet), keeping the
        ''' order of the items and of each item's own rows.
        ''' </summary>
        Function Auto_KabaMaliyetKabaInsaatlar() As MaliyetSatiriType()
            Try
                Dim k As Long
                Dim j As Long
                Dim FullMaliyet() As MaliyetSatiriType
                Dim startFullMaliyet() As MaliyetSatiriType
                Dim sonDizi As Long

                ' Starts with one default element. The first copy overwrites it, because each copy
                ' begins at the old last index.
                ReDim FullMaliyet(0)
                ' Items are read from index 1, not 0. When KabaINSAdet is 0, the result is the
                ' single default element.
                For k = 1 To KabaINSAdet
                    startFullMaliyet = Me.KabaInsaati(k).Auto_KabaMaliyet()
                    ' sonDizi is the old last index, which is where this item's rows start.
                    sonDizi = FullMaliyet.Length - 1
                    ' The new upper bound is the item's row count plus the old length minus 1, so
                    ' one default slot always stays at the end. For example, length 1 and 3 rows
                    ' give ReDim (3): rows go to 0–2 and slot 3 stays empty. Then 2 more rows give
                    ' ReDim (5): they go to 3–4 and slot 5 stays empty.
                    ReDim Preserve FullMaliyet(startFullMaliyet.Length - 1 + FullMaliyet.Length)
                    For j = 0 To startFullMaliyet.Length - 1
                        FullMaliyet(sonDizi + j) = startFullMaliyet(j)
                    Next
                Next
                ' The result still has its trailing default element, so callers see one extra
                ' empty row after the real ones.
                Auto_KabaMaliyetKabaInsaatlar = FullMaliyet
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
        End Function
    End Class

End Module
