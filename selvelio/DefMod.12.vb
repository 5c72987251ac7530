Partial Public Module DefMod

    'İŞ ANALİZİ
    Partial Public Structure MaliyetSatiriType

        ''' <summary>
        ''' The total with VAT is computed from Kur2Top, KDVTutar and Kur2FCT on every call and is
        ''' not kept in the structure. If an exception is caught, it is logged and the function
        ''' returns 0, the default of its Single result, so callers see no error.
        ''' </summary>
        Public Function Auto_Kur2TopKDV() As Single
            ' The sum is stored by assigning to the function name rather than by Return, so the
            ' result is set only when the whole expression has been evaluated; a failure before
            ' that leaves the name at its default.
            Try
                ' Division binds before addition, so only the VAT amount is converted. For
                ' example, Kur2Top 100, KDVTutar 18 and Kur2FCT 2 give 100 + 18 / 2 = 109. With
                ' Single, a Kur2FCT of zero does not throw: a positive KDVTutar gives Infinity,
                ' and a KDVTutar of zero gives NaN. This case never reaches the Catch below.
                Auto_Kur2TopKDV = Kur2Top + KDVTutar / Kur2FCT
            Catch ex As Exception
                ' The header line opens one report, and the three detail lines after it start with
                ' four spaces so they read as a group under it in the debugger output, always in
                ' the order Source, StackTrace, Message.
                AddtoAppDebugger("Exception Raised")
                ' The With block lets the next three lines read the caught exception's properties
                ' as .Source, .StackTrace and .Message without repeating ex.
                With ex
                    AddtoAppDebugger("    Source:" + .Source)
                    ' StackTrace usually spans several lines, so this single logged entry can run
                    ' over more than one line in the output.
                    AddtoAppDebugger("    StackTrace:" + .StackTrace)
                    AddtoAppDebugger("    Message:" + .Message)
                End With
            End Try
        End Function
        'SIRALAMA İÇİN
        Public Class SortByID
            Implements IComparer(Of MaliyetSatiriType)

            ''' <summary>
            ''' The plain comparers sort descending: x counts as smaller when its key is larger, so
            ''' a sort with this comparer puts the highest ID first. Each class ending in rev
            ''' reverses the test and sorts ascending. Because x and y are structures passed ByVal,
            ''' the comparer works on copies and cannot change the list items.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                ' Every comparer class in this structure has no fields, so one instance can be
                ' created once and reused for any number of sorts. From outside the module, each
                ' one is reached through the structure, as in MaliyetSatiriType.SortByID.
                With x
                    With y
                        ' Worked example with IDs 3, 7 and 5: Compare(3, 7) fails 3 > 7, passes 3
                        ' < 7 and returns 1, so 3 goes after 7. Compare(7, 5) returns -1, so 7
                        ' goes before 5. The sorted list reads 7, 5, 3.
                        If (x.ID > y.ID) Then
                            ' A negative result tells the sort to place x before y. Only the sign
                            ' is used, so fixed values of -1, 0 and 1 are enough.
                            Return -1
                        ElseIf (x.ID < y.ID) Then
                            ' The keys are compared with inequality tests rather than by
                            ' subtracting one from the other, so no difference is ever computed
                            ' and none can overflow, however far apart the two IDs are.
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending counterpart of SortByID: x comes first when its ID is smaller.
        ''' </summary>
        Public Class SortByIDrev
            Implements IComparer(Of MaliyetSatiriType)

            ''' <summary>
            ''' The key and the returned values match SortByID, but the inequalities are swapped.
            ''' For the IDs 3, 7 and 5 this gives 3, 5, 7. Rows with equal IDs get 0 from both
            ''' classes, so their relative order is left to the sorting algorithm.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        If (x.ID < y.ID) Then
                            Return -1
                        ElseIf (x.ID > y.ID) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        'SIRALAMA İÇİN
        Public Class SortBywID
            Implements IComparer(Of MaliyetSatiriType)

            ''' <summary>
            ''' Same descending rule as SortByID, keyed on wID.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                ' The wID keys are tested with the same operators as ID, so the -1, 0, 1 results
                ' and the handling of ties are the same as in SortByID. Only the member that is
                ' read differs.
                With x
                    With y
                        ' Example: for rows with wID 10 and 20, Compare(10, 20) fails the first
                        ' test and passes the second, so it returns 1 and the row with 20 sorts
                        ' first.
                        If (x.wID > y.wID) Then
                            Return -1
                        ElseIf (x.wID < y.wID) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by wID, the reverse of SortBywID.
        ''' </summary>
        Public Class SortBywIDrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' With wID 10 and 20, Compare(10, 20) returns -1 here, so the row with 10
                        ' sorts first, the opposite of the result from SortBywID.
                        If (x.wID < y.wID) Then
                            Return -1
                        ElseIf (x.wID > y.wID) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Descending by IDName. String.Compare with True as its third argument ignores case and
        ''' uses the current culture, so the same rows can sort differently on machines set to
        ''' different cultures.
        ''' </summary>
        Public Class SortByIDName
            Implements IComparer(Of MaliyetSatiriType)

            ''' <summary>
            ''' Passing y before x gives the descending order by swapping the arguments rather than
            ''' negating the result, so each plain string comparer here is the exact mirror of its
            ''' rev class, apart from rows that compare as equal.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Example with IDName values "alpha", "Beta" and "gamma": ignoring case,
                        ' alpha < beta < gamma, and swapping the arguments flips each sign, so the
                        ' rows end up as gamma, Beta, alpha. "Alpha" and "alpha" compare as 0.
                        Return String.Compare(y.IDName, x.IDName, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending counterpart of SortByIDName. The same three IDName values would end up as
        ''' alpha, Beta, gamma.
        ''' </summary>
        Public Class SortByIDNamerev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by IDName, with x before y. The case and culture rules are the
                        ' same as in SortByIDName.
                        Return String.Compare(x.IDName, y.IDName, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' This uses the same case-insensitive, culture-dependent String.Compare as SortByIDName,
        ''' applied to wIDName instead of IDName.
        ''' </summary>
        Public Class SortBywIDName
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by wIDName, because y is passed before x.
                        Return String.Compare(y.wIDName, x.wIDName, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by wIDName. It reverses SortBywIDName exactly, except for rows whose wIDName
        ''' values compare as equal.
        ''' </summary>
        Public Class SortBywIDNamerev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by wIDName, because x is passed before y.
                        Return String.Compare(x.wIDName, y.wIDName, True)
                    End With
                End With
            End Function
        End Class
        Public Class SortByIsTanim
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by IsTanim, because y is passed before x. The comparison
                        ' ignores case and depends on the current culture.
                        Return String.Compare(y.IsTanim, x.IsTanim, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Example: with IsTanim values "b", "A" and "c", the rows end up as A, b, c because case
        ''' is ignored. Under the culture note on SortByIsTanim, the same values could sort
        ''' differently on another machine.
        ''' </summary>
        Public Class SortByIsTanimrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by IsTanim, because x is passed before y.
                        Return String.Compare(x.IsTanim, y.IsTanim, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' String.Compare ranks a null string below every non-null string, even an empty one, and
        ''' treats two nulls as equal. Because y is passed first here, a row with a null Comment
        ''' compared against a row with text gets a positive result.
        ''' </summary>
        Public Class SortByComment
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Comment, because y is passed before x. A null Comment
                        ' sorts before any text.
                        Return String.Compare(y.Comment, x.Comment, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' In this ascending order, rows whose Comment is null come ahead of rows with any text,
        ''' including an empty Comment, because String.Compare ranks null lowest.
        ''' </summary>
        Public Class SortByCommentrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Comment, because x is passed before y.
                        Return String.Compare(x.Comment, y.Comment, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Birim is compared without regard to case and under the current culture, in descending
        ''' order, following the same pattern as the other string comparers.
        ''' </summary>
        Public Class SortByBirim
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Birim, because y is passed before x.
                        Return String.Compare(y.Birim, x.Birim, True)
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by Birim. Null Birim values come first, for the same reason as in
        ''' SortByCommentrev.
        ''' </summary>
        Public Class SortByBirimrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Birim, because x is passed before y.
                        Return String.Compare(x.Birim, y.Birim, True)
                    End With
                End With
            End Function
        End Class

        ''' <summary>
        ''' Worked example with Miktar 2, 5 and 3: Compare(2, 5) finds 5 &lt; 2 false and 2 &lt; 5
        ''' true, so it returns 1 and 2 goes after 5. The sorted result is 5, 3, 2.
        ''' </summary>
        Public Class SortByMiktar
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' The test is written as y < x so that the larger Miktar comes first,
                        ' which gives descending order. Every numeric column below repeats this
                        ' shape, and its rev class tests x < y for ascending order.
                        If (y.Miktar < x.Miktar) Then
                            ' Returning -1 when y is the smaller value places x, which holds the
                            ' larger Miktar, first.
                            Return -1
                        ElseIf (x.Miktar < y.Miktar) Then
                            ' Each numeric test uses only <. Equal values fail both tests and
                            ' reach the Else branch, so no separate equality test is needed.
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' The same Miktar values 2, 5 and 3 sort to 2, 3, 5 with this class.
        ''' </summary>
        Public Class SortByMiktarrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Miktar: the smaller value comes first.
                        If (x.Miktar < y.Miktar) Then
                            Return -1
                        ElseIf (y.Miktar < x.Miktar) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' MalzemeBRM is compared with the same two &lt; tests as Miktar. Rows with equal values
        ''' return 0 and keep no guaranteed order.
        ''' </summary>
        Public Class SortByMalzemeBRM
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by MalzemeBRM.
                        If (y.MalzemeBRM < x.MalzemeBRM) Then
                            Return -1
                        ElseIf (x.MalzemeBRM < y.MalzemeBRM) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by MalzemeBRM. This is the exact mirror of SortByMalzemeBRM, except for rows
        ''' with equal values.
        ''' </summary>
        Public Class SortByMalzemeBRMrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by MalzemeBRM.
                        If (x.MalzemeBRM < y.MalzemeBRM) Then
                            Return -1
                        ElseIf (y.MalzemeBRM < x.MalzemeBRM) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' IsciBRM is sorted descending in the same way as MalzemeBRM, and only this member is
        ''' read.
        ''' </summary>
        Public Class SortByIsciBRM
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by IsciBRM.
                        If (y.IsciBRM < x.IsciBRM) Then
                            Return -1
                        ElseIf (x.IsciBRM < y.IsciBRM) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by IsciBRM. The smaller value comes first.
        ''' </summary>
        Public Class SortByIsciBRMrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by IsciBRM.
                        If (x.IsciBRM < y.IsciBRM) Then
                            Return -1
                        ElseIf (y.IsciBRM < x.IsciBRM) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class

        ''' <summary>
        ''' MalzemeFCT is sorted descending with the same two &lt; tests used by every numeric
        ''' comparer in this structure.
        ''' </summary>
        Public Class SortByMalzemeFCT
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by MalzemeFCT.
                        If (y.MalzemeFCT < x.MalzemeFCT) Then
                            Return -1
                        ElseIf (x.MalzemeFCT < y.MalzemeFCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending counterpart of SortByMalzemeFCT.
        ''' </summary>
        Public Class SortByMalzemeFCTrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by MalzemeFCT.
                        If (x.MalzemeFCT < y.MalzemeFCT) Then
                            Return -1
                        ElseIf (y.MalzemeFCT < x.MalzemeFCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' IsciFCT is sorted descending. Rows with the same IsciFCT compare as 0.
        ''' </summary>
        Public Class SortByIsciFCT
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by IsciFCT.
                        If (y.IsciFCT < x.IsciFCT) Then
                            Return -1
                        ElseIf (x.IsciFCT < y.IsciFCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by IsciFCT. It reverses SortByIsciFCT for every pair of rows with different
        ''' values.
        ''' </summary>
        Public Class SortByIsciFCTrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by IsciFCT.
                        If (x.IsciFCT < y.IsciFCT) Then
                            Return -1
                        ElseIf (y.IsciFCT < x.IsciFCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' KDV is sorted on its own. The comparer does not look at KDVTutar or at any total, so
        ''' rows with the same KDV but different amounts compare as equal.
        ''' </summary>
        Public Class SortByKDV
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by KDV, the stored member, which is separate from KDVTutar.
                        If (y.KDV < x.KDV) Then
                            Return -1
                        ElseIf (x.KDV < y.KDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        Public Class SortByKDVrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by KDV.
                        If (x.KDV < y.KDV) Then
                            Return -1
                        ElseIf (y.KDV < x.KDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' KDVTutar is the VAT amount that Auto_Kur2TopKDV divides by Kur2FCT. Sorting on it orders
        ''' rows by that raw amount, before any conversion.
        ''' </summary>
        Public Class SortByKDVTutar
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by the VAT amount KDVTutar.
                        If (y.KDVTutar < x.KDVTutar) Then
                            Return -1
                        ElseIf (x.KDVTutar < y.KDVTutar) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        Public Class SortByKDVTutarrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by KDVTutar.
                        If (x.KDVTutar < y.KDVTutar) Then
                            Return -1
                        ElseIf (y.KDVTutar < x.KDVTutar) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class

        ''' <summary>
        ''' Kur1FCT is sorted descending. This comparer does not read Kur2FCT.
        ''' </summary>
        Public Class SortByKur1FCT
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Kur1FCT.
                        If (y.Kur1FCT < x.Kur1FCT) Then
                            Return -1
                        ElseIf (x.Kur1FCT < y.Kur1FCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending counterpart of SortByKur1FCT.
        ''' </summary>
        Public Class SortByKur1FCTrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Kur1FCT.
                        If (x.Kur1FCT < y.Kur1FCT) Then
                            Return -1
                        ElseIf (y.Kur1FCT < x.Kur1FCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Kur2FCT is the divisor in Auto_Kur2TopKDV. Sorting on it orders the rows by that divisor
        ''' alone and recomputes no total.
        ''' </summary>
        Public Class SortByKur2FCT
            Implements IComparer(Of MaliyetSatiriType)

            ''' <summary>
            ''' Because both tests are false for NaN, the Else branch returns 0 for a NaN Kur2FCT
            ''' against any row. Where such rows end up is then decided by the sorting algorithm.
            ''' </summary>
            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Kur2FCT. If Kur2FCT is NaN, the test is false in both
                        ' directions.
                        If (y.Kur2FCT < x.Kur2FCT) Then
                            Return -1
                        ElseIf (x.Kur2FCT < y.Kur2FCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by Kur2FCT. The NaN behaviour described for SortByKur2FCT holds here too.
        ''' </summary>
        Public Class SortByKur2FCTrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Kur2FCT.
                        If (x.Kur2FCT < y.Kur2FCT) Then
                            Return -1
                        ElseIf (y.Kur2FCT < x.Kur2FCT) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class

        ''' <summary>
        ''' Kur1Top is sorted descending. Only the stored member is read, and nothing is recomputed.
        ''' </summary>
        Public Class SortByKur1Top
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Kur1Top.
                        If (y.Kur1Top < x.Kur1Top) Then
                            Return -1
                        ElseIf (x.Kur1Top < y.Kur1Top) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending counterpart of SortByKur1Top.
        ''' </summary>
        Public Class SortByKur1Toprev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Kur1Top.
                        If (x.Kur1Top < y.Kur1Top) Then
                            Return -1
                        ElseIf (y.Kur1Top < x.Kur1Top) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Kur1TopKDV is read as stored. This class performs no VAT arithmetic of its own.
        ''' </summary>
        Public Class SortByKur1TopKDV
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by the stored Kur1TopKDV.
                        If (y.Kur1TopKDV < x.Kur1TopKDV) Then
                            Return -1
                        ElseIf (x.Kur1TopKDV < y.Kur1TopKDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by Kur1TopKDV, the mirror of SortByKur1TopKDV.
        ''' </summary>
        Public Class SortByKur1TopKDVrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Kur1TopKDV.
                        If (x.Kur1TopKDV < y.Kur1TopKDV) Then
                            Return -1
                        ElseIf (y.Kur1TopKDV < x.Kur1TopKDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class

        ''' <summary>
        ''' Kur2Top is the base amount that Auto_Kur2TopKDV adds to the converted VAT. Sorting on it
        ''' leaves the VAT out entirely.
        ''' </summary>
        Public Class SortByKur2Top
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Descending by Kur2Top.
                        If (y.Kur2Top < x.Kur2Top) Then
                            Return -1
                        ElseIf (x.Kur2Top < y.Kur2Top) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        ''' <summary>
        ''' Ascending by Kur2Top. The smallest base amount comes first.
        ''' </summary>
        Public Class SortByKur2Toprev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by Kur2Top.
                        If (x.Kur2Top < y.Kur2Top) Then
                            Return -1
                        ElseIf (y.Kur2Top < x.Kur2Top) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        Public Class SortByKur2TopKDV
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' This sorts on the stored Kur2TopKDV member and does not call
                        ' Auto_Kur2TopKDV, so the order follows whatever value that member holds.
                        If (y.Kur2TopKDV < x.Kur2TopKDV) Then
                            Return -1
                        ElseIf (x.Kur2TopKDV < y.Kur2TopKDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class
        Public Class SortByKur2TopKDVrev
            Implements IComparer(Of MaliyetSatiriType)

            Public Function Compare(ByVal x As MaliyetSatiriType, ByVal y As MaliyetSatiriType) As Integer _
            Implements IComparer(Of MaliyetSatiriType).Compare
                With x
                    With y
                        ' Ascending by the stored Kur2TopKDV. As with SortByKur2TopKDV,
                        ' Auto_Kur2TopKDV is not used here.
                        If (x.Kur2TopKDV < y.Kur2TopKDV) Then
                            Return -1
                        ElseIf (y.Kur2TopKDV < x.Kur2TopKDV) Then
                            Return 1
                        Else : Return 0
                        End If
                    End With
                End With
            End Function
        End Class

    End Structure

    ''' <summary>
    ''' Binary serialization records each field by name and type. Renaming, retyping or removing a
    ''' field here stops data serialized with the earlier layout from loading.
    ''' </summary>
    <Serializable()> _
    Public Structure NakliyeType
        ''' <summary>
        ''' Because this field is declared with Dim inside a Structure, it is public. A new
        ''' NakliyeType starts with Nothing in each String field and 0 in each numeric field, not
        ''' with empty strings.
        ''' </summary>
        Dim IsKalemAdi As String
        ''' <summary>
        ''' AracTipi is Nothing until it is assigned, so code that reads it before then gets a null
        ''' string rather than an empty one.
        ''' </summary>
        Dim AracTipi As String
        ''' <summary>
        ''' TopHacim and Hacim are two separate Single values. Nothing in the structure keeps one in
        ''' step with the other, so any relation between them must be kept by the code that fills
        ''' them.
        ''' </summary>
        Dim TopHacim As Single
        Dim Hacim As Single
        ''' <summary>
        ''' This Birim belongs to NakliyeType only. The Birim comparers above accept
        ''' MaliyetSatiriType alone, so they cannot be used to sort NakliyeType values.
        ''' </summary>
        Dim Birim As String
        ''' <summary>
        ''' Sefer is the only integer field. As an Int32 it holds whole numbers, and the binary
        ''' serializer records it under that exact type, so changing it to another integer type
        ''' falls under the layout rule in the summary.
        ''' </summary>
        Dim Sefer As Int32

    End Structure

End Module
