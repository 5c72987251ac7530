' Keeps the child lists of a Blok (Daire, IsKalem and Tugla objects) as count-plus-array pairs,
' which can be grown, shrunk, deep-copied and scanned for the Daire with the most floors. Daire
' gets a scale factor held at 1 or more, plus lookups that find a matching row in a
' MaliyetSatiriType array. Blok's lists are 1-based: each Add raises the count and stores the item
' at that index, each Remove shifts later items down, and slot 0 stays unused. Clone uses Add and
' Remove to give the copy arrays of its own. The Daire lookups return the first matching 0-based
' index or -1, and Option Compare Text makes their string equality ignore case.
Option Compare Text
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Partial Public Module DefMod


    Partial Public Class Blok
        Implements ICloneable

        ''' <summary>
        ''' Returns the largest KatAdet among Dairesi(1) to Dairesi(DaireAdet), starting from the
        ''' implicit return value 0; e.g. KatAdet values 3, 5, 4 give 5, and no Daire gives 0. If a
        ''' slot is Nothing, the exception is logged and the maximum found so far is returned.
        ''' </summary>
        Public Function KatAdedi() As Long
            Try
                For i As Long = 1 To DaireAdet
                    KatAdedi = Math.Max(KatAdedi, Dairesi(i).KatAdet)
                Next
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
        ''' Sizes Dairesi to indices 0..pDaireAdet, so slots 1..pDaireAdet exist but hold Nothing
        ''' until assigned; because DaireAdet already equals pDaireAdet, a later AddDaire appends
        ''' after those slots instead of filling them.
        ''' </summary>
        Sub New(ByVal pName As String, ByVal pDaireAdet As Long)
            With Me
                .Name = pName
                .DaireAdet = pDaireAdet
                ReDim .Dairesi(.DaireAdet)
            End With
        End Sub

        ''' <summary>
        ''' Allocates no arrays; the Add methods still work straight after this, because ReDim
        ''' Preserve also accepts an array that is still Nothing.
        ''' </summary>
        Sub New(ByVal pName As String)
            With Me
                .Name = pName
            End With
        End Sub

        Sub New()

        End Sub

        ''' <summary>
        ''' Raises the count first, so ReDim Preserve copies the old items into an array one slot
        ''' longer and the new item lands in the last slot; e.g. with DaireAdet 2 the array becomes
        ''' 0..3 and pDaire goes to index 3. ReDim Preserve always allocates a new array, which
        ''' Clone depends on.
        ''' </summary>
        Public Sub AddDaire(ByVal pDaire As Daire)
            Try
                With Me
                    .DaireAdet += 1
                    ReDim Preserve .Dairesi(.DaireAdet)
                    .Dairesi(.DaireAdet) = pDaire
                End With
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
        ''' Index is expected in 1..DaireAdet. Items after Index move down one slot, then the count
        ''' drops and the array is cut, removing the duplicated last slot; e.g. A,B,C at 1..3 with
        ''' Index 2 become A,C with DaireAdet 2. When Index is the last item, no element is written
        ''' and only the shorter array is made.
        ''' </summary>
        Public Sub RemoveDaire(ByVal Index As Long)
            Try
                With Me
                    For i As Long = Index To .DaireAdet - 1
                        .Dairesi(i) = .Dairesi(i + 1)
                    Next
                    .DaireAdet -= 1
                    ReDim Preserve .Dairesi(.DaireAdet)
                End With
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Sub

        ''' <summary>
        ''' Same append pattern as AddDaire, applied to IsKalemAdet and IsKalemi.
        ''' </summary>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try
                With Me
                    .IsKalemAdet += 1
                    ReDim Preserve .IsKalemi(.IsKalemAdet)
                    .IsKalemi(.IsKalemAdet) = pIsKalem
                End With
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
        ''' Same shift-down-and-shrink pattern as RemoveDaire, with Index expected in
        ''' 1..IsKalemAdet.
        ''' </summary>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Try
                With Me
                    For i As Long = Index To .IsKalemAdet - 1
                        .IsKalemi(i) = .IsKalemi(i + 1)
                    Next
                    .IsKalemAdet -= 1
                    ReDim Preserve .IsKalemi(.IsKalemAdet)
                End With
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Sub

        ''' <summary>
        ''' Same append pattern as AddDaire, applied to TuglaAdet and Tuglasi.
        ''' </summary>
        Public Sub AddTugla(ByVal pTugla As Tugla)
            Try
                With Me
                    .TuglaAdet += 1
                    ReDim Preserve .Tuglasi(.TuglaAdet)
                    .Tuglasi(.TuglaAdet) = pTugla
                End With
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
        ''' Same shift-down-and-shrink pattern as RemoveDaire, with Index expected in 1..TuglaAdet.
        ''' </summary>
        Public Sub RemoveTugla(ByVal Index As Long)
            Try
                With Me
                    For i As Long = Index To .TuglaAdet - 1
                        .Tuglasi(i) = .Tuglasi(i + 1)
                    Next
                    .TuglaAdet -= 1
                    ReDim Preserve .Tuglasi(.TuglaAdet)
                End With
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Sub

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim newDaire As New Daire
            ' MemberwiseClone copies the fields only, so at this point the copy still shares the
            ' original's Dairesi, IsKalemi and Tuglasi arrays; the loops below replace them with
            ' arrays of cloned elements.
            Clone = Me.MemberwiseClone
            With CType(Clone, Blok)
                ' Each pass removes the copy's item at index i and appends a clone of the
                ' original's item counted from the front, so after all passes the copy holds
                ' clones in the original order. For A,B,C this gives A,B,A' then A,A',B' then
                ' A',B',C'. Starting at i = DaireAdet matters: that first removal shifts nothing,
                ' so the shared array is only read, and its ReDim Preserve gives the copy a new
                ' array before any later shift writes.
                For i As Long = DaireAdet To 1 Step -1
                    ' Unqualified DaireAdet and Dairesi inside this With refer to Me, the
                    ' original, whose array is only read here.
                    newDaire = Dairesi(DaireAdet - i + 1)
                    .RemoveDaire(i)
                    .AddDaire(newDaire.Clone)
                Next
                ' Held as Object, so the Clone call is late-bound and resolved at run time; the
                ' loop follows the same order and trace as the Daire loop.
                Dim newIsKalem As Object = New IsKalem
                For i As Long = IsKalemAdet To 1 Step -1
                    newIsKalem = IsKalemi(IsKalemAdet - i + 1)
                    .RemoveIsKalem(i)
                    .AddIskalem(newIsKalem.Clone)
                Next
                ' Same rebuild as the IsKalem loop, applied to Tuglasi.
                Dim newTugla As Object = New Tugla
                For i As Long = TuglaAdet To 1 Step -1
                    newTugla = Tuglasi(TuglaAdet - i + 1)
                    .RemoveTugla(i)
                    .AddTugla(newTugla.Clone)
                Next
            End With

        End Function

    End Class

    <Serializable()>
    Partial Public Class Daire
        Implements ICloneable
        Public Name As String
        ''' <summary>
        ''' Starts at 0 until set, which the getter reports as 1.
        ''' </summary>
        Private ScFc As Integer
        ''' <summary>
        ''' Never reports less than 1: the setter stores 1 for zero or negative input, e.g. setting
        ''' -3 stores 1, while setting 4 stores 4.
        ''' </summary>
        Public Property ScaleFactor As Integer
            Get
                Return If(ScFc > 0, ScFc, 1)
            End Get
            Set(value As Integer)
                ScFc = If(value > 0, value, 1)
            End Set
        End Property
        Public Nakliye() As NakliyeType
        ''' <summary>
        ''' Blok.KatAdedi takes the maximum of this value across a Blok's Daire list.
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
        ''' Linear search for the first row whose IDName, wIDName, Birim and Comment all equal the
        ''' given values after trimming both ends; because of Option Compare Text, ' Beton' matches
        ''' 'beton'. If pMyMal is Nothing, the exception is logged and the Long default 0 is
        ''' returned.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            Dim i, c As Long
            Try
                ' c is the last index; for an empty array it is -1, the loop body never runs and
                ' the result is -1.
                c = pMyMal.Length - 1
                For i = 0 To c
                    If Trim(pMyMal(i).IDName) = Trim(pIDName) _
                        And Trim(pMyMal(i).wIDName) = Trim(pwIDName) _
                        And Trim(pMyMal(i).Birim) = Trim(pBirim) _
                        And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        ExistInMyMal = i
                        Exit Function
                    End If
                Next i
                ExistInMyMal = -1
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Matches IsTanim against pMinhaliDeger and pwIDName joined by one space, plus Comment;
        ''' e.g. 'A' and 'B' give 'A B', which a row holding ' a b ' also matches, since only the
        ''' ends are trimmed and case is ignored. Inner spacing must match exactly.
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Dim i, c As Long
            Try
                c = pMyMal.Length - 1
                For i = 0 To c
                    If Trim(pMyMal(i).IsTanim) = Trim(pMinhaliDeger & " " & pwIDName) _
                        And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        ExistInMyMalKapi = i
                        Exit Function
                    End If
                Next i
                ExistInMyMalKapi = -1
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Builds the door text from pEn and pBoy, e.g. 90 and 210 give 'Blok Giriş Kapısı En =
        ''' 90,Boy = 210' with no space after the comma, then compares it with IsTanim and Comment
        ''' in the same trimmed, case-ignoring way.
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Dim i, c As Long
            Try
                c = pMyMal.Length - 1
                For i = 0 To c
                    If Trim(pMyMal(i).IsTanim) = Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy) _
                        And Trim(pMyMal(i).Comment) = Trim(pComment) Then
                        ExistInMyMalBlokKapi = i
                        Exit Function
                    End If
                Next i
                ExistInMyMalBlokKapi = -1
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Finds the first row matching IDName, wIDName and Birim (Comment is not compared). The
        ''' flags decide how many consecutive rows right after it must carry the marker IDs named in
        ''' the notes below, in that order.
        ''' </summary>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType,
                                                ByVal pIDName As String, ByVal pwIDName As String,
                                                ByVal pBirim As String, ByVal Mazotlu As Boolean,
                                                ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            'If Mazotlu and TamiratBakimli and OzelGiderli Find ID of - 700 and - 701 and - 702 after that row.
            'If Mazotlu and TamiratBakimli Find ID of - 700 and -701 after that row.
            'If Tamirat BakimlI and OzelGiderli Find ID of - 701 and - 702 after that row.
            'If Mazotlu and OzelGiderli Find ID of -700 and -702 after that row.
            'If Mazotlu only Find ID of -700 right after that row.
            'If TamratBakimli only Find ID of -701 right after that row.
            'If OzelGiderli only Find ID of -702 right after that row.
            Dim i, c As Long
            Try
                c = pMyMal.Length - 1
                For i = 0 To c
                    If Trim(pMyMal(i).IDName) = Trim(pIDName) _
                        And Trim(pMyMal(i).wIDName) = Trim(pwIDName) _
                        And Trim(pMyMal(i).Birim) = Trim(pBirim) Then
                        ' A name match whose required following rows run past the array's end ends
                        ' the search with -1 at once, since any later match would be nearer the
                        ' end. A match whose following IDs differ moves on to the next i.
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' Each check compares the last index, Length - 1, with the offset
                            ' needed; e.g. Length 5 and i = 2 give 4 < 5 = i + 3, so the third
                            ' following row is missing.
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal.Length - 1 < i + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal.Length - 1 < i + 3 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 And pMyMal(i + 3).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal.Length - 1 < i + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -701 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal.Length - 1 < i + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -701 And pMyMal(i + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf Mazotlu And OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal.Length - 1 < i + 2 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -700 And pMyMal(i + 2).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            Else
                                ' Continue For here has the same effect as leaving the If, which
                                ' also moves on to the next row.
                                Continue For
                            End If
                        ElseIf Mazotlu Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -700 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf TamiratBakimli Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -701 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        ElseIf OzelGiderli Then
                            If pMyMal.Length - 1 < i + 1 Then
                                ExistInMyMalIsMakinesi = -1
                                Exit Function
                            ElseIf pMyMal(i + 1).ID = -702 Then
                                ExistInMyMalIsMakinesi = i
                                Exit Function
                            End If
                        Else
                            ' With no flag set, the first name match is returned without looking
                            ' at the rows after it.
                            ExistInMyMalIsMakinesi = i
                            Exit Function
                        End If
                    Else
                        Continue For
                    End If
                Next i
                ' Reached only when no row qualifies; as in the other lookups, a caught exception
                ' leaves the return value at 0.
                ExistInMyMalIsMakinesi = -1
            Catch ex As Exception
                With ex
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

    End Class

End Module
