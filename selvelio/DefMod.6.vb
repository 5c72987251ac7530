' Keeps a block's apartments, work items and bricks in three one-based arrays, each paired with a
' count. The add and remove methods keep each count equal to its array's upper bound and leave
' slot 0 unused. Clone uses those same add and remove methods to turn a shallow copy into one
' whose elements are cloned. Each apartment has a scale factor that never reads below 1, plus
' private lookups that scan an array of cost rows for a matching entry and return its index or -1.
' Every method that catches an exception writes the source, stack trace and message through
' AddtoAppDebugger and carries on without rethrowing.
Partial Public Module DefMod
#Region "Class - Block"
    Partial Class Blok
        Implements ICloneable

        ''' <summary>
        ''' Returns the largest KatAdet among apartments 1..DaireAdet, starting from the function's
        ''' default of 0. With no apartments the loop is skipped and 0 comes back; floor counts 4, 7
        ''' and 5 give 7.
        ''' </summary>
        Public Function KatAdedi() As Long
            Try
                Dim i As Long
                If DaireAdet >= 1 Then
                    For i = 1 To DaireAdet
                        KatAdedi = Math.Max(KatAdedi, Dairesi(i).KatAdet)
                    Next
                End If
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Sizes Dairesi to 0..pDaireAdet, so each index 1..pDaireAdet exists but holds Nothing
        ''' until assigned.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pDaireAdet As Long)
            Name = pName
            DaireAdet = pDaireAdet
            ReDim Dairesi(DaireAdet)
        End Sub

        ''' <summary>
        ''' Leaves DaireAdet at 0 and Dairesi unallocated; the first AddDaire creates the array,
        ''' since ReDim Preserve on a Nothing array allocates a new one.
        ''' </summary>
        Public Sub New(ByVal pName As String)
            Name = pName
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Grows the array by one slot and stores the apartment at the new top index, so with
        ''' DaireAdet 2 the call fills Dairesi(3) and leaves the count at 3.
        ''' </summary>
        Public Sub AddDaire(ByVal pDaire As Daire)
            Try
                DaireAdet = DaireAdet + 1
                ReDim Preserve Dairesi(DaireAdet)
                Dairesi(DaireAdet) = pDaire
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Shifts every later apartment down one slot over Index, then drops the last slot; with A,
        ''' B, C in slots 1..3, RemoveDaire(1) leaves B, C in slots 1..2 and DaireAdet 2. Index is
        ''' expected in 1..DaireAdet.
        ''' </summary>
        Public Sub RemoveDaire(ByVal Index As Long)
            Try
                Dim i As Long
                For i = Index To DaireAdet - 1
                    Dairesi(i) = Dairesi(i + 1)
                Next
                DaireAdet = DaireAdet - 1
                ' ReDim Preserve copies into a new array, so after this line the object no longer
                ' shares its old array with any other reference; Clone depends on this.
                ReDim Preserve Dairesi(DaireAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Same grow-and-append scheme as AddDaire, applied to IsKalemi and IsKalemAdet.
        ''' </summary>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try

                Me.IsKalemAdet = Me.IsKalemAdet + 1
                ReDim Preserve Me.IsKalemi(Me.IsKalemAdet)
                Me.IsKalemi(Me.IsKalemAdet) = pIsKalem
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Same shift-down-and-shrink scheme as RemoveDaire, applied to the work items.
        ''' </summary>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Try
                Dim i As Long
                For i = Index To Me.IsKalemAdet - 1
                    Me.IsKalemi(i) = Me.IsKalemi(i + 1)
                Next
                Me.IsKalemAdet = Me.IsKalemAdet - 1

                ReDim Preserve Me.IsKalemi(Me.IsKalemAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Same grow-and-append scheme as AddDaire, applied to Tuglasi and TuglaAdet.
        ''' </summary>
        Public Sub AddTugla(ByVal pTugla As Tugla)
            Try
                Me.TuglaAdet = Me.TuglaAdet + 1
                ReDim Preserve Me.Tuglasi(Me.TuglaAdet)
                Me.Tuglasi(Me.TuglaAdet) = pTugla
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Same shift-down-and-shrink scheme as RemoveDaire, applied to the bricks.
        ''' </summary>
        Public Sub RemoveTugla(ByVal Index As Long)
            Try
                Dim i As Long
                For i = Index To Me.TuglaAdet - 1
                    Me.Tuglasi(i) = Me.Tuglasi(i + 1)
                Next
                Me.TuglaAdet = Me.TuglaAdet - 1

                ReDim Preserve Me.Tuglasi(Me.TuglaAdet)
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies the counts but leaves the copy's three arrays pointing at this
        ''' object's arrays. Each loop rebuilds one array: at step i it reads element count-i+1 from
        ''' the original, removes slot i of the copy and appends a clone, so elements come out in
        ''' order. Trace with A, B, C: i=3 reads A, the copy becomes A, B, then A, B, A'; i=2 reads
        ''' B, giving A, A', B'; i=1 reads C, giving A', B', C'.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim myNewBlok As Blok
            Dim myDaire As Daire
            Dim myIsn As Object
            Dim myTgl As Object
            Dim i As Long

            myNewBlok = DirectCast(Me.MemberwiseClone, Blok)

            myDaire = New Daire
            ' Removing slot i=DaireAdet first keeps the original intact. That call shifts nothing,
            ' and its ReDim Preserve detaches the copy's array before any later removal shifts
            ' elements.
            For i = DaireAdet To 1 Step -1
                myDaire = Dairesi(DaireAdet - i + 1)
                myNewBlok.RemoveDaire(i)
                myNewBlok.AddDaire(DirectCast(myDaire.Clone, Daire))
            Next

            myIsn = New IsKalem
            ' IsKalemi and Tuglasi elements are held here as Object, so Clone is called late-bound
            ' and its result is passed on to AddIskalem and AddTugla.
            For i = IsKalemAdet To 1 Step -1
                myIsn = IsKalemi(IsKalemAdet - i + 1)
                myNewBlok.RemoveIsKalem(i)
                myNewBlok.AddIskalem(myIsn.Clone)
            Next

            myTgl = New Tugla
            For i = TuglaAdet To 1 Step -1
                myTgl = Tuglasi(TuglaAdet - i + 1)
                myNewBlok.RemoveTugla(i)
                myNewBlok.AddTugla(myTgl.Clone)
            Next

            Clone = myNewBlok
        End Function
    End Class
#End Region

#Region "Class - Apartment"
    <Serializable()> Partial Class Daire
        Implements ICloneable
        Public Name As String
        ''' <summary>
        ''' Backing store for ScaleFactor; a value of 0 or below here is still read as 1.
        ''' </summary>
        Private ScFc As Integer
        Public Nakliye() As NakliyeType
        ''' <summary>
        ''' Blok.KatAdedi takes the largest of this value across a block's apartments.
        ''' </summary>
        Public KatAdet As Long
        Public Kati() As Kat
        Public IsKalemAdet As Long
        Public IsKalemi() As IsKalem
        Public TuglaAdet As Long
        Public Tuglasi() As Tugla

        Public DaireType As String
        Public DCCard As DC
        Public MSCard As MS
        Public AHCard As AH

        ''' <summary>
        ''' Clamps in both directions: setting 0 or -3 stores 1 and setting 4 stores 4. The getter
        ''' also maps any non-positive stored value to 1, so the property never returns less than 1.
        ''' </summary>
        Public Property ScaleFactor() As Integer
            Get
                If ScFc <= 0 Then
                    Return 1
                Else
                    Return ScFc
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
        ''' Linear search for the first row whose IDName, wIDName, Birim and Comment equal the
        ''' arguments after trimming both sides, ignoring case under the current culture. Because
        ''' And does not short-circuit, all four comparisons run for each row. An empty array makes
        ''' the upper bound -1, skips the loop and returns -1.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            Try
                Dim Uzunluk As Long = pMyMal.Length() - 1
                Dim i As Long
                For i = 0 To Uzunluk
                    If (String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Compares IsTanim with pMinhaliDeger and pwIDName joined by one space, and also compares
        ''' Comment. For example, "X" and "Y" look for "X Y"; with an empty pwIDName the trailing
        ''' space is trimmed and only "X" is sought.
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Try
                Dim Uzunluk As Long = pMyMal.Length() - 1
                Dim i As Long
                For i = 0 To Uzunluk
                    If (String.Equals(Trim(pMyMal(i).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Builds the expected IsTanim text from pEn and pBoy and also compares Comment; pEn "90"
        ''' and pBoy "210" look for "Blok Giriş Kapısı En = 90,Boy = 210".
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Try
                Dim Uzunluk As Long = pMyMal.Length() - 1
                Dim i As Long
                For i = 0 To Uzunluk
                    If (String.Equals(Trim(pMyMal(i).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase)) Then
                        Return i
                    End If
                Next
                Return -1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
                ex = Nothing
            End Try
        End Function

        ''' <summary>
        ''' Finds a header row matching IDName, wIDName and Birim. It then requires the rows right
        ''' after it to carry IDs -700, -701 and -702 for whichever of Mazotlu, TamiratBakimli and
        ''' OzelGiderli are set, in that order with no gaps. Example: Mazotlu with OzelGiderli needs
        ''' row i+1 at -700 and i+2 at -702.
        ''' </summary>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            Try
                Dim Uzunluk As Long = pMyMal.Length() - 1
                Dim i As Long
                For i = 0 To Uzunluk
                    If (String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                        String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase)) Then
                        ' ElseIf order matters: all three flags are tested before any pair, and
                        ' pairs before single flags, so the first true branch fixes how many
                        ' following rows are checked.
                        If (Mazotlu And TamiratBakimli And OzelGiderli) Then
                            ' Each bound check asks whether row i+k exists; if a matching header
                            ' sits too near the end, the search stops with -1 instead of trying
                            ' later rows.
                            If (pMyMal.Length() - 1 < i + 1) Then
                                Return -1
                            End If
                            If (pMyMal.Length() - 1 < i + 2) Then
                                Return -1
                            End If
                            If (pMyMal.Length() - 1 < i + 3) Then
                                Return -1
                            End If
                            ' When the following IDs differ, control falls through to Next and the
                            ' search continues with row i+1, so a later header with the right
                            ' sub-rows can still be found.
                            If ((pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -701) And (pMyMal(i + 3).ID = -702)) Then
                                Return i
                            End If
                        ElseIf (Mazotlu And TamiratBakimli) Then
                            If (pMyMal.Length() - 1 < i + 1) Then
                                Return -1
                            End If
                            If (pMyMal.Length() - 1 < i + 2) Then
                                Return -1
                            End If
                            If ((pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -701)) Then
                                Return i
                            End If
                        ElseIf (TamiratBakimli And OzelGiderli) Then
                            If (pMyMal.Length() - 1 < i + 1) Then
                                Return -1
                            End If
                            If (pMyMal.Length() - 1 < i + 2) Then
                                Return -1
                            End If
                            If ((pMyMal(i + 1).ID = -701) And (pMyMal(i + 2).ID = -702)) Then
                                Return i
                            End If
                        Else
                            If (Mazotlu And OzelGiderli) Then
                                If (pMyMal.Length() - 1 < i + 1) Then
                                    Return -1
                                End If
                                If (pMyMal.Length() - 1 < i + 2) Then
                                    Return -1
                                End If
                                If ((pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -702)) Then
                                    Return i
                                End If
                                ' A sub-row mismatch here moves on to try later rows.
                                Continue For
                            ElseIf (Mazotlu) Then
                                If (pMyMal.Length() - 1 < i + 1) Then
                                    Return -1
                                End If

                                If (pMyMal(i + 1).ID = -700) Then
                                    Return i
                                End If
                            ElseIf (TamiratBakimli) Then
                                If (pMyMal.Length() - 1 < i + 1) Then
                                    Return -1
                                End If
                                If (pMyMal(i + 1).ID = -701) Then
                                    Return i
                                End If
                            ElseIf (OzelGiderli) Then
                                If (pMyMal.Length() - 1 < i + 1) Then
                                    Return -1
                                End If
                                If (pMyMal(i + 1).ID = -702) Then
                                    Return i
                                End If
                            Else
                                ' With no flag set, the header match alone is enough.
                                Return i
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
                ex = Nothing
            End Try
        End Function

    End Class
#End Region

End Module
