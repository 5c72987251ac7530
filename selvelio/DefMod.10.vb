' Builds a room's cost table from nested work data. An Oda holds IsKalem items, and each IsKalem
' holds SubIsKalem rows plus machine, truck and pipe lists; Auto_InceMaliyet walks one room's
' items and sub-items to produce MaliyetSatiriType rows. Every list is an array whose valid
' entries run from index 1 up to a paired count field, with slot 0 unused. The Add and Remove
' methods grow or shrink the array with ReDim Preserve and keep the count in step. The Clone
' methods copy an object, then give the copy its own arrays and cloned items so it can be edited
' on its own.
Option Strict Off
Option Explicit On

Partial Public Module DefMod


    Partial Public Class Oda
        Implements System.ICloneable

        ''' <summary>
        ''' Returns the cost rows for this room. Row 0 is a header with ID -1, rows 1 up to
        ''' RowAdet-1 hold one entry per distinct sub-item, and the last row is a total marker with
        ''' ID -66. A sub-item that matches an earlier row adds to that row's Miktar instead of
        ''' getting a new row, so each data row holds the summed quantity of all its matches.
        ''' </summary>
        Public Function Auto_InceMaliyet() As MaliyetSatiriType()
            Try

                Dim i As Long, j As Long, x As Long


                Dim Maliyet() As MaliyetSatiriType
                Dim RowAdet As Long


                ' The header row names the room and its scale factor. For a room named Salon with
                ' ScaleFactor 2, the label is "Oda:Salon [x2]".
                RowAdet = 0
                ReDim Maliyet(0)
                Maliyet(0).ID = -1
                Maliyet(0).IsTanim = "Oda:" & Me.Name & " [x" & Me.ScaleFactor & "]"


                ' From here on, RowAdet is the index of the next free slot, so it is 1 after the
                ' header.
                RowAdet = RowAdet + 1


                With Me
                    For i = 1 To .IsKalemAdet
                        For j = 1 To .IsKalemi(i).AltIsKalemAdet

                            ' Items with ID 7 are matched by the sub-item's MinhaliDeger, the item
                            ' name and the comments. All other items are matched by the sub-item
                            ' name, the item name, Birim and the comments. x is then used as the
                            ' index of the matching row, with -1 meaning no match.
                            If .IsKalemi(i).ID = 7 Then
                                x = ExistInMyMalKapi(Maliyet, .IsKalemi(i).AltIsKalemi(j).MinhaliDeger, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(j).Comments)
                            Else
                                x = ExistInMyMal(Maliyet, .IsKalemi(i).AltIsKalemi(j).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(j).Birim, .IsKalemi(i).AltIsKalemi(j).Comments)
                            End If

                            If x = -1 Then

                                ' The array grows by one slot before any branch decides to write a
                                ' row. If no row is written (ID 7 without a matching door, or
                                ' sub-item 40), RowAdet stays the same. That empty slot is then
                                ' reused by the next new row or by the TOPLAM row, so no blank row
                                ' is left in the result.
                                ReDim Preserve Maliyet(RowAdet)

                                Select Case .IsKalemi(i).ID


                                    ' Only item IDs 6 and 7 get special handling; every other ID
                                    ' falls to Case Else and is always written.
                                    Case 6 To 7
                                        Select Case .IsKalemi(i).ID
                                            Case 7
                                                ' For item 7, a row is written only when
                                                ' DBOdaKapiSayByName returns True for this room's
                                                ' name and the sub-item ID is 12. Any other sub-item
                                                ' ID under item 7 adds nothing.
                                                If DBOdaKapiSayByName(.Name) = False Then
                                                Else
                                                    Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                        Case 12
                                                            Maliyet(RowAdet).wID = .IsKalemi(i).ID
                                                            Maliyet(RowAdet).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                                            Maliyet(RowAdet).wIDName = .IsKalemi(i).Name
                                                            Maliyet(RowAdet).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                                            ' Door rows are labelled with the MinhaliDeger value
                                                            ' followed by the item name, not with Auto_IsTanim.
                                                            Maliyet(RowAdet).IsTanim = .IsKalemi(i).AltIsKalemi(j).MinhaliDeger & " " & .IsKalemi(i).Name
                                                            ' Each matching door entry counts as one piece,
                                                            ' scaled by the room. With ScaleFactor 3, the first
                                                            ' entry gives 3 and a second matching entry raises
                                                            ' it to 6.
                                                            Maliyet(RowAdet).Miktar = 1 * Me.ScaleFactor
                                                            Maliyet(RowAdet).Birim = "adet"
                                                            Maliyet(RowAdet).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                                            RowAdet = RowAdet + 1
                                                    End Select
                                                End If
                                            Case 6
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    ' Sub-item 40 under item 6 produces neither a row
                                                    ' nor a quantity.
                                                    Case 40

                                                    Case Else
                                                        Maliyet(RowAdet).wID = .IsKalemi(i).ID
                                                        Maliyet(RowAdet).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                                        Maliyet(RowAdet).wIDName = .IsKalemi(i).Name
                                                        Maliyet(RowAdet).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                                        Maliyet(RowAdet).IsTanim = Maliyet(RowAdet).Auto_IsTanim()
                                                        ' The quantity is the sub-item's net value times the
                                                        ' room scale. A net value of 9.5 with ScaleFactor 2
                                                        ' gives 19.
                                                        Maliyet(RowAdet).Miktar = .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                                        Maliyet(RowAdet).Birim = .IsKalemi(i).AltIsKalemi(j).Birim
                                                        Maliyet(RowAdet).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                                        RowAdet = RowAdet + 1
                                                End Select
                                        End Select
                                    ' Same fill as the item 6 branch, with the row label taken
                                    ' from the row's Auto_IsTanim.
                                    Case Else
                                        Maliyet(RowAdet).wID = .IsKalemi(i).ID
                                        Maliyet(RowAdet).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                        Maliyet(RowAdet).wIDName = .IsKalemi(i).Name
                                        Maliyet(RowAdet).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                        Maliyet(RowAdet).IsTanim = Maliyet(RowAdet).Auto_IsTanim()
                                        Maliyet(RowAdet).Miktar = .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                        Maliyet(RowAdet).Birim = .IsKalemi(i).AltIsKalemi(j).Birim
                                        Maliyet(RowAdet).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                        RowAdet = RowAdet + 1
                                End Select

                            Else
                                'Var ise, Maliyet'teki Miktar'ı artır

                                Select Case .IsKalemi(i).ID
                                    Case 6 To 7
                                        Select Case .IsKalemi(i).ID
                                            Case 7
                                                If DBOdaKapiSayByName(.Name) = False Then
                                                Else
                                                    Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                        Case 12
                                                            ' A merge adds the same amount a new row would start
                                                            ' with, so the branch rules here must stay in step
                                                            ' with the new-row branches above. Otherwise merged
                                                            ' and first-time totals would differ.
                                                            Maliyet(x).Miktar = Maliyet(x).Miktar + 1 * Me.ScaleFactor
                                                    End Select
                                                End If
                                            Case 6
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 40

                                                    Case Else
                                                        ' For example, an existing row at 19 plus a second
                                                        ' entry whose net value is 4, with ScaleFactor 2,
                                                        ' becomes 27.
                                                        Maliyet(x).Miktar = Maliyet(x).Miktar + .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                                End Select
                                        End Select
                                    Case Else
                                        Maliyet(x).Miktar = Maliyet(x).Miktar + .IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor
                                End Select
                            End If


                        Next j
                    Next i
                End With

                ' The total row is appended last, at RowAdet. With three data rows the result has
                ' indices 0 to 4, with the total at index 4. Only its ID and label are set here.
                ReDim Preserve Maliyet(RowAdet)
                Maliyet(RowAdet).ID = -66
                Maliyet(RowAdet).IsTanim = "TOPLAM"


                ' The result is assigned only after the loops finish. If an exception occurs, it
                ' is logged and the function returns Nothing.
                Auto_InceMaliyet = Maliyet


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
        ''' Sets the count to pName's given size and allocates empty slots 1 to N for callers to
        ''' fill by index. A later AddIskalem appends at N+1.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pIsKalemAdet As Long)
            Name = pName
            IsKalemAdet = pIsKalemAdet
            ReDim IsKalemi(IsKalemAdet)
        End Sub
        ''' <summary>
        ''' Leaves IsKalemi as Nothing with a count of 0. The first AddIskalem creates the array
        ''' through ReDim Preserve.
        ''' </summary>
        Public Sub New(ByVal pName As String)
            Name = pName

        End Sub
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Appends at the end. With a count of 2, the count becomes 3, the array is resized to
        ''' indices 0 to 3, and the item is stored at index 3. The same object is stored, not a
        ''' copy.
        ''' </summary>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try
                IsKalemAdet = IsKalemAdet + 1
                ReDim Preserve IsKalemi(IsKalemAdet)

                IsKalemi(IsKalemAdet) = pIsKalem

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
        ''' Index is a 1-based position. Every later item shifts down by one, and then the last slot
        ''' is cut off. With 4 items, removing index 2 moves items 3 and 4 to slots 2 and 3, and the
        ''' count becomes 3.
        ''' </summary>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To IsKalemAdet - 1
                    Me.IsKalemi(x) = Me.IsKalemi(x + 1)
                Next x
                Me.IsKalemAdet = Me.IsKalemAdet - 1
                ReDim Preserve Me.IsKalemi(Me.IsKalemAdet)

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
        ''' MemberwiseClone copies every field of Oda. The loop then replaces each IsKalem in the
        ''' copied array with that item's own Clone, so the nested sub-item, machine and truck lists
        ''' are copied as IsKalem.Clone does. The loop runs from 1 to IsKalemAdet, so it needs the
        ''' array to have at least that many slots.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim i As Long
            Clone = MemberwiseClone()


            Dim IK As New IsKalem
            ' The clone first gets its own copy of the array, so replacing its items in place
            ' changes nothing in the original's array, and the items keep their order.
            If IsKalemi IsNot Nothing Then CType(Clone, Oda).IsKalemi = CType(IsKalemi.Clone, IsKalem())
            For i = 1 To IsKalemAdet
                IK = IsKalemi(i)
                CType(Clone, Oda).IsKalemi(i) = CType(IK.Clone, IsKalem)
            Next i


        End Function

        ''' <summary>
        ''' A serializable value type with twelve Single fields, so assigning a BC copies every
        ''' field rather than sharing it.
        ''' </summary>
        <Serializable()> _
        Public Structure BC
            Public Alan As Single ' hesaplana
            Public Cevre As Single ' hesaplanacak
            Public Cparapet As Single
            Public Htoprak As Single
            Public Hcakil As Single
            Public Hkorkuluk As Single
            Public Ckorkuluk As Single
            Public Hdolgu As Single
            Public Adolgu As Single
            Public BHAToprak As Single
            Public BHACakil As Single
            Public HParapet As Single
        End Structure


    End Class

    ''' <summary>
    ''' A work item with four list pairs (sub-items, machines, trucks and pipes). Each pair keeps
    ''' the 1-based array-and-count rule and has its own Add and Remove methods.
    ''' </summary>
    <Serializable()> _
    Public Class IsKalem
        Implements System.ICloneable
        Public ID As Long
        Public Name As String

        Public IsMakineAdet As Long
        Public IsMakinesi() As IsMakine

        Public KamyonAdet As Long
        Public Kamyonu() As Kamyon

        Public AltIsKalemAdet As Long
        Public AltIsKalemi() As SubIsKalem

        Public BuzBoruAdet As Long
        Public BuzBorusu() As BuzBoru

        ''' <summary>
        ''' Uses the same append pattern as Oda.AddIskalem. The count goes up first, so the new
        ''' machine lands at the new last index.
        ''' </summary>
        Public Sub AddIsMakine(ByVal pIsMakine As IsMakine)
            Try
                IsMakineAdet = IsMakineAdet + 1
                ReDim Preserve IsMakinesi(IsMakineAdet)

                IsMakinesi(IsMakineAdet) = pIsMakine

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
        ''' Uses the same shift-down-then-shrink pattern as Oda.RemoveIsKalem, applied to the
        ''' machine list.
        ''' </summary>
        Public Sub RemoveIsMakine(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To IsMakineAdet - 1
                    Me.IsMakinesi(x) = Me.IsMakinesi(x + 1)
                Next x
                Me.IsMakineAdet = Me.IsMakineAdet - 1
                ReDim Preserve Me.IsMakinesi(Me.IsMakineAdet)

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
        ''' Appends a truck at index KamyonAdet after increasing the count. The array is created on
        ''' first use if it was Nothing.
        ''' </summary>
        Public Sub AddKamyonu(ByVal pKamyon As Kamyon)
            Try
                KamyonAdet = KamyonAdet + 1
                ReDim Preserve Kamyonu(KamyonAdet)

                Kamyonu(KamyonAdet) = pKamyon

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
        ''' Shifts later trucks down over position Index, then drops the final slot and decreases
        ''' KamyonAdet.
        ''' </summary>
        Public Sub RemoveKamyonu(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To KamyonAdet - 1
                    Me.Kamyonu(x) = Me.Kamyonu(x + 1)
                Next x
                Me.KamyonAdet = Me.KamyonAdet - 1
                ReDim Preserve Me.Kamyonu(Me.KamyonAdet)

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
        ''' Appends a sub-item. These are the rows that Oda.Auto_InceMaliyet reads through
        ''' AltIsKalemi(1 to AltIsKalemAdet).
        ''' </summary>
        Public Sub AddSubIskalem(ByVal pSubIskalem As SubIsKalem)
            Try
                AltIsKalemAdet = AltIsKalemAdet + 1
                ReDim Preserve AltIsKalemi(AltIsKalemAdet)

                AltIsKalemi(AltIsKalemAdet) = pSubIskalem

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
        ''' Removing a sub-item shifts the positions of all later ones. Any code that holds a
        ''' sub-item index must reread it after this call.
        ''' </summary>
        Public Sub RemoveSubIsKalem(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To AltIsKalemAdet - 1
                    Me.AltIsKalemi(x) = Me.AltIsKalemi(x + 1)
                Next x
                Me.AltIsKalemAdet = Me.AltIsKalemAdet - 1
                ReDim Preserve Me.AltIsKalemi(Me.AltIsKalemAdet)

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
        ''' Appends a pipe at the new last index after the count goes up.
        ''' </summary>
        Public Sub AddBuzBoru(ByVal pBuzBoru As BuzBoru)
            Try
                BuzBoruAdet = BuzBoruAdet + 1
                ReDim Preserve BuzBorusu(BuzBoruAdet)

                BuzBorusu(BuzBoruAdet) = pBuzBoru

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
        ''' Uses the same shift-and-shrink removal as the other lists; the fields are used here
        ''' without Me, with no change in behavior.
        ''' </summary>
        Public Sub RemoveBuzBoru(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To BuzBoruAdet - 1
                    BuzBorusu(x) = BuzBorusu(x + 1)
                Next x
                BuzBoruAdet = BuzBoruAdet - 1
                ReDim Preserve BuzBorusu(BuzBoruAdet)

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
        ''' Sets the sub-item count to pAltIsKalemAdet and allocates slots 1 to N as Nothing. Those
        ''' slots must be filled before Auto_InceMaliyet or Clone reads them.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pAltIsKalemAdet As Long)
            Name = pName
            AltIsKalemAdet = pAltIsKalemAdet
            ReDim AltIsKalemi(AltIsKalemAdet)
        End Sub
        Public Sub New(ByVal pName As String)
            Name = pName

        End Sub
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies the item's fields, then gives the copy its own sub-item, machine and truck
        ''' arrays, each filled with per-item clones.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim i As Long
            Clone = MemberwiseClone()


            Dim AIK As New SubIsKalem
            ' As in Oda.Clone, each list in the clone first gets its own copy of the array
            ' shared by MemberwiseClone, and its items are then replaced in place, in order.
            If AltIsKalemi IsNot Nothing Then CType(Clone, IsKalem).AltIsKalemi = CType(AltIsKalemi.Clone, SubIsKalem())
            For i = 1 To AltIsKalemAdet
                AIK = AltIsKalemi(i)
                CType(Clone, IsKalem).AltIsKalemi(i) = CType(AIK.Clone, SubIsKalem)
            Next i

            Dim IM As New IsMakine
            ' The machine list is handled like the sub-item list: the array is copied, then each
            ' entry from 1 to IsMakineAdet is replaced by its own Clone.
            If IsMakinesi IsNot Nothing Then CType(Clone, IsKalem).IsMakinesi = CType(IsMakinesi.Clone, IsMakine())
            For i = 1 To IsMakineAdet
                IM = IsMakinesi(i)
                CType(Clone, IsKalem).IsMakinesi(i) = CType(IM.Clone, IsMakine)
            Next i

            Dim K As New Kamyon
            ' The truck list is copied in the same way, with each entry from 1 to KamyonAdet
            ' passed through Kamyon.Clone.
            If Kamyonu IsNot Nothing Then CType(Clone, IsKalem).Kamyonu = CType(Kamyonu.Clone, Kamyon())
            For i = 1 To KamyonAdet
                K = Kamyonu(i)
                CType(Clone, IsKalem).Kamyonu(i) = CType(K.Clone, Kamyon)
            Next i

            ' Only the pipe array itself is copied. Its entries are carried over by Array.Clone as
            ' they are, with no per-item Clone call.
            If BuzBorusu IsNot Nothing Then CType(Clone, IsKalem).BuzBorusu = CType(BuzBorusu.Clone, BuzBoru())

        End Function



    End Class

    ''' <summary>
    ''' A single measured entry of a work item. Its net value, MinhaliDeger, feeds the quantities
    ''' and matching in Oda.Auto_InceMaliyet.
    ''' </summary>
    <Serializable()> _
    Public Class SubIsKalem
        Implements System.ICloneable
        Public ID As Long
        Public wid As Long
        Public Name As String

        Public Deger As Single
        Public Birim As String

        Public Comments As String

        ''' <summary>
        ''' Declared with bound 10, so the array has indices 0 to 10. MinhaliDeger subtracts only
        ''' indices 1 to 10, and index 0 is ignored.
        ''' </summary>
        Public Minha(10) As Single

        Public Sub New(ByVal pName As String)
            Name = pName

        End Sub
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Returns Deger minus Minha(1) through Minha(10). With Deger 12, Minha(1) = 2, Minha(3) =
        ''' 0.5 and the rest 0, the result is 9.5. If every Minha entry is 0, the result is Deger
        ''' unchanged.
        ''' </summary>
        Public Function MinhaliDeger() As Single
            Dim i As Long
            Try
                MinhaliDeger = Deger
                For i = 1 To 10
                    MinhaliDeger = MinhaliDeger - Minha(i)
                Next i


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
        ''' MemberwiseClone copies the fields one by one, so the copy and the original share the
        ''' same Minha array object. Writing Minha(i) on either one changes what the other's
        ''' MinhaliDeger returns.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Clone = MemberwiseClone()

        End Function

    End Class

    <Serializable()> _
    Partial Public Class KabaInsaatIsı
        Implements System.ICloneable
        Public ID As Long
        Public Name As String

        ''' <summary>
        ''' Nakliye has no paired count field, and none of the list methods below touch it.
        ''' </summary>
        Public Nakliye() As NakliyeType

        Public IsKalemAdet As Long
        Public IsKalemi() As IsKalem

        Public IsMakineAdet As Long
        Public IsMakinesi() As IsMakine

        Public KamyonAdet As Long
        Public Kamyonu() As Kamyon

        ''' <summary>
        ''' Uses the same 1-based append as Oda.AddIskalem: the count goes up, the array is resized,
        ''' and the item is stored at the new last index.
        ''' </summary>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try
                IsKalemAdet = IsKalemAdet + 1
                ReDim Preserve IsKalemi(IsKalemAdet)

                IsKalemi(IsKalemAdet) = pIsKalem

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
        ''' Shifts the items after Index down by one, then decreases IsKalemAdet and trims the array
        ''' to the new count.
        ''' </summary>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To IsKalemAdet - 1
                    Me.IsKalemi(x) = Me.IsKalemi(x + 1)
                Next x
                Me.IsKalemAdet = Me.IsKalemAdet - 1
                ReDim Preserve Me.IsKalemi(Me.IsKalemAdet)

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
        ''' Appends a machine directly to this construction work, separate from any machines held
        ''' inside its IsKalem items.
        ''' </summary>
        Public Sub AddIsMakine(ByVal pIsMakine As IsMakine)
            Try
                IsMakineAdet = IsMakineAdet + 1
                ReDim Preserve IsMakinesi(IsMakineAdet)

                IsMakinesi(IsMakineAdet) = pIsMakine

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
        ''' Removes the machine at 1-based position Index using the same shift-then-shrink steps as
        ''' the other lists.
        ''' </summary>
        Public Sub RemoveIsMakine(ByVal Index As Long)
            Dim x As Long
            Try


                For x = Index To IsMakineAdet - 1
                    Me.IsMakinesi(x) = Me.IsMakinesi(x + 1)
                Next x
                Me.IsMakineAdet = Me.IsMakineAdet - 1
                ReDim Preserve Me.IsMakinesi(Me.IsMakineAdet)

            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                With ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try

        End Sub


    End Class


End Module
