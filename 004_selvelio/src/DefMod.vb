' Holds the program's shared data model and global state. It defines an ID-and-name record and a
' company record, each with a nested comparer that orders by name. It defines a serializable
' project class whose methods total nested counts (blocks, then apartments, then floors, then
' rooms) over 1-based arrays, and read header rows of two cost tables. It also holds module-wide
' globals: the current project, a separate undo project, copy buffers, colour settings, a database
' connection string and form-closed flags. Every method catches its own exceptions, logs them
' through AddtoAppDebugger, and returns whatever value its result variable held when the failure
' happened.
Partial Public Module DefMod
    ''' <summary>
    ''' Pairs a Long ID with a display name so lists of such pairs can be sorted by name through the
    ''' nested SortByName comparer.
    ''' </summary>
    Public Class ID_Name_Sorter
        Public ID As Long
        Public Name As String
        Public Class SortByName
            Implements System.Collections.Generic.IComparer(Of ID_Name_Sorter)

            ''' <summary>
            ''' Orders two records by Name using String.Compare, which is culture-sensitive and
            ''' case-sensitive. A Nothing Name sorts before any string, and two Nothing names
            ''' compare equal. If x or y is itself Nothing, reading .Name throws; the catch logs it
            ''' and the function returns 0, so that pair is treated as equal.
            ''' </summary>
            Function Compare(ByVal x As ID_Name_Sorter, ByVal y As ID_Name_Sorter) As Integer Implements System.Collections.Generic.IComparer(Of ID_Name_Sorter).Compare
                Try
                    Dim p1 As ID_Name_Sorter = CType(x, ID_Name_Sorter)
                    Dim p2 As ID_Name_Sorter = CType(y, ID_Name_Sorter)

                    ' Unlike the Companies comparer, case matters here: "abc" and "ABC" give a
                    ' non-zero result.
                    Compare = String.Compare(p1.Name, p2.Name)
                Catch p_ex As Exception
                    AddtoAppDebugger("Exception Raised")
                    With p_ex
                        AddtoAppDebugger("    Source:" & .Source)
                        AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
        End Class
        ''' <summary>
        ''' Leaves ID at 0 and Name at Nothing; callers fill the public fields afterwards.
        ''' </summary>
        Public Sub New()

        End Sub
        Public Sub New(ByVal pID As Long, ByVal pName As String)
            Name = pName
            ID = pID
        End Sub
    End Class

    ''' <summary>
    ''' Plain record of contact fields for a company; only Name takes part in sorting.
    ''' </summary>
    Public Class Companies
        Public Name As String
        Public Adress As String
        Public VergiNo As Long
        Public Tel As String
        Public Fax As String
        Public Web As String
        Public EMail As String

        Public Class SortByName
            Implements System.Collections.Generic.IComparer(Of Companies)

            ''' <summary>
            ''' Orders companies by Name ignoring case, so "abc" and "ABC" give 0. As with the other
            ''' comparer, a Nothing argument is caught and logged, and the pair is treated as equal.
            ''' </summary>
            Function Compare(ByVal x As Companies, ByVal y As Companies) As Integer Implements System.Collections.Generic.IComparer(Of Companies).Compare
                Try
                    Dim p1 As Companies = CType(x, Companies)
                    Dim p2 As Companies = CType(y, Companies)

                    Compare = String.Compare(p1.Name, p2.Name, True)
                Catch p_ex As Exception
                    AddtoAppDebugger("Exception Raised")
                    With p_ex
                        AddtoAppDebugger("    Source:" & .Source)
                        AddtoAppDebugger("    StackTrace:" & .StackTrace)
                        AddtoAppDebugger("    Message:" & .Message)
                    End With
                End Try
            End Function
        End Class

        Public Sub New(ByVal pName As String)
            Name = pName
        End Sub
        Public Sub New()
            ' nothing to do
        End Sub
    End Class

    <System.Serializable()> Partial Public Class Proje
        Implements ICloneable

        Public Name, SirketAdi As String
        Public Tarih As Date
        Public AdaParsel, RuhsatNo, Mevkii, Donum, SantiyeSefi As String
        ''' <summary>
        ''' Number of blocks in use. The count methods read Bloku(1) to Bloku(BlokAdet), so index 0
        ''' is skipped and Bloku needs an upper bound of at least BlokAdet.
        ''' </summary>
        Public BlokAdet As Long
        Public Bloku() As Blok
        Public KabaINSAdet As Long
        Public KabaInsaati() As KabaInsaat
        ''' <summary>
        ''' Cost rows are scanned from index 0. A row with ID -1 (fine costs) or -10 (rough costs)
        ''' marks the main header, and ID -66 ends the counted section.
        ''' </summary>
        Public InceMaliyet() As MaliyetSatiriType
        Public KabaMaliyet() As MaliyetSatiriType

        ''' <summary>
        ''' Returns the stored block count directly; no array is read, so an empty or Nothing Bloku
        ''' does not affect it.
        ''' </summary>
        Public Function ToplamBlokAdet() As Long
            Try
                ToplamBlokAdet = BlokAdet
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Sums DaireAdet over blocks 1 to BlokAdet. Example: BlokAdet = 2 with DaireAdet 3 and 4
        ''' gives 7; BlokAdet = 0 skips the loop and gives 0. If a block is Nothing or the array is
        ''' too short, the catch returns the partial sum reached so far.
        ''' </summary>
        Public Function ToplamDaireAdet() As Long
            Try
                Dim i As Long
                For i = 1 To BlokAdet
                    ToplamDaireAdet = ToplamDaireAdet + Bloku(i).DaireAdet
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Walks each block's apartments 1 to DaireAdet and adds each apartment's KatAdet. Example:
        ''' one block with two apartments of 2 and 3 floors gives 5. It relies on every Dairesi
        ''' array reaching index DaireAdet.
        ''' </summary>
        Public Function ToplamKatAdet() As Long
            Try
                Dim i, j As Long
                For i = 1 To BlokAdet
                    For j = 1 To Bloku(i).DaireAdet
                        ToplamKatAdet = ToplamKatAdet + Bloku(i).Dairesi(j).KatAdet
                    Next
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same nesting one level deeper, adding OdaAdet for floors 1 to KatAdet of each apartment.
        ''' Example: one apartment with floors holding 4 and 2 rooms gives 6. Any index gap ends the
        ''' walk and returns the partial total.
        ''' </summary>
        Public Function ToplamOdaAdet() As Long
            Try
                Dim i, j, k As Long
                For i = 1 To BlokAdet
                    For j = 1 To Bloku(i).DaireAdet
                        For k = 1 To Bloku(i).Dairesi(j).KatAdet
                            ToplamOdaAdet = ToplamOdaAdet + Bloku(i).Dairesi(j).Kati(k).OdaAdet
                        Next
                    Next
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Counts fine-cost rows after the first ID -1 header. The increment runs before the
        ''' current row's ID is checked, so the header row is not counted but the -66 row is.
        ''' Example: IDs -1, 5, 7, -66 give 3. Without a -1 row the result is 0; without a -66 row,
        ''' counting runs to the end of the array.
        ''' </summary>
        Public Function InceIsKalemAdet() As Long
            Try
                Dim i As Long
                Dim p As Boolean
                For i = 0 To InceMaliyet.Length - 1
                    ' p was set by the previous row, so this counts the current row only if a
                    ' header has already been passed.
                    If p Then
                        InceIsKalemAdet = InceIsKalemAdet + 1
                    End If

                    If InceMaliyet(i).ID = -1 Then 'Ana Baõlýk.
                        p = True
                    ElseIf InceMaliyet(i).ID = -66 Then
                        p = False
                        Exit For 'stop the for-loop.
                    End If


                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same counting rule as InceIsKalemAdet, but applied to KabaMaliyet with -10 as the header
        ''' ID. Example: IDs 3, -10, 8, -66 give 2.
        ''' </summary>
        Public Function KabaIsKalemAdet() As Long
            Try
                Dim i As Long
                Dim p As Boolean
                For i = 0 To KabaMaliyet.Length - 1
                    If p Then
                        KabaIsKalemAdet = KabaIsKalemAdet + 1
                    End If

                    If KabaMaliyet(i).ID = -10 Then 'Ana Baõlýk.
                        p = True
                    ElseIf KabaMaliyet(i).ID = -66 Then
                        p = False
                        Exit For 'stop the for-loop.
                    End If


                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns Kur1Top of the first -1 header row. It returns 0 when there is no such row, or
        ''' when InceMaliyet is Nothing and the exception is caught.
        ''' </summary>
        Public Function InceInsFiyatKur1() As Single
            Try
                Dim i As Long
                For i = 0 To InceMaliyet.Length - 1
                    If InceMaliyet(i).ID = -1 Then 'Ana Baõlýk.
                        InceInsFiyatKur1 = InceMaliyet(i).Kur1Top
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same lookup as InceInsFiyatKur1, returning Kur2Top of the first -1 row, or 0.
        ''' </summary>
        Public Function InceInsFiyatKur2() As Single
            Try
                Dim i As Long
                For i = 0 To InceMaliyet.Length - 1
                    If InceMaliyet(i).ID = -1 Then 'Ana Baõlýk.
                        InceInsFiyatKur2 = InceMaliyet(i).Kur2Top
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same lookup, returning Kur1TopKDV of the first -1 row, or 0.
        ''' </summary>
        Public Function InceInsFiyatKur1KDV() As Single
            Try
                Dim i As Long
                For i = 0 To InceMaliyet.Length - 1
                    If InceMaliyet(i).ID = -1 Then 'Ana Baõlýk.
                        InceInsFiyatKur1KDV = InceMaliyet(i).Kur1TopKDV
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same lookup, returning Kur2TopKDV of the first -1 row, or 0.
        ''' </summary>
        Public Function InceInsFiyatKur2KDV() As Single
            Try
                Dim i As Long
                For i = 0 To InceMaliyet.Length - 1
                    If InceMaliyet(i).ID = -1 Then 'Ana Baõlýk.
                        InceInsFiyatKur2KDV = InceMaliyet(i).Kur2TopKDV
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns Kur1Top of the first -10 header row in KabaMaliyet, or 0 when there is none.
        ''' </summary>
        Public Function KabaInsFiyatKur1() As Single
            Try
                Dim i As Long
                For i = 0 To KabaMaliyet.Length - 1
                    If KabaMaliyet(i).ID = -10 Then 'Ana Baõlýk.
                        KabaInsFiyatKur1 = KabaMaliyet(i).Kur1Top
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns Kur2Top of the first -10 row in KabaMaliyet, or 0.
        ''' </summary>
        Public Function KabaInsFiyatKur2() As Single
            Try
                Dim i As Long
                For i = 0 To KabaMaliyet.Length - 1
                    If KabaMaliyet(i).ID = -10 Then 'Ana Baõlýk.
                        KabaInsFiyatKur2 = KabaMaliyet(i).Kur2Top
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns Kur1TopKDV of the first -10 row in KabaMaliyet, or 0.
        ''' </summary>
        Public Function KabaInsFiyatKur1KDV() As Single
            Try
                Dim i As Long
                For i = 0 To KabaMaliyet.Length - 1
                    If KabaMaliyet(i).ID = -10 Then 'Ana Baõlýk.
                        KabaInsFiyatKur1KDV = KabaMaliyet(i).Kur1TopKDV
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns Kur2TopKDV of the first -10 row in KabaMaliyet, or 0.
        ''' </summary>
        Public Function KabaInsFiyatKur2KDV() As Single
            Try
                Dim i As Long
                For i = 0 To KabaMaliyet.Length - 1
                    If KabaMaliyet(i).ID = -10 Then 'Ana Baõlýk.
                        KabaInsFiyatKur2KDV = KabaMaliyet(i).Kur2TopKDV
                        Exit For
                    End If
                Next
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function


        ''' <summary>
        ''' Adds the fine and rough header totals. Each part falls back to 0 on its own, so a
        ''' missing table still leaves the other part's value. Example: 1500 + 2500 gives 4000.
        ''' </summary>
        Public Function TopInsFiyatKur1() As Single
            Try
                TopInsFiyatKur1 = InceInsFiyatKur1() + KabaInsFiyatKur1()
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same sum as TopInsFiyatKur1, using the Kur2Top values.
        ''' </summary>
        Public Function TopInsFiyatKur2() As Single
            Try
                TopInsFiyatKur2 = InceInsFiyatKur2() + KabaInsFiyatKur2()
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same sum, using the Kur1TopKDV values.
        ''' </summary>
        Public Function TopInsFiyatKur1KDV() As Single
            Try
                TopInsFiyatKur1KDV = InceInsFiyatKur1KDV() + KabaInsFiyatKur1KDV()
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Same sum, using the Kur2TopKDV values.
        ''' </summary>
        Public Function TopInsFiyatKur2KDV() As Single
            Try
                TopInsFiyatKur2KDV = InceInsFiyatKur2KDV() + KabaInsFiyatKur2KDV()
            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
            End Try
        End Function

        ''' <summary>
        ''' Returns the index of the first row whose IDName, wIDName, Birim and Comment all equal
        ''' the arguments, or -1. Each side is trimmed and compared ignoring case in the current
        ''' culture. VB Trim turns Nothing into an empty string, so Nothing, "" and spaces all match
        ''' one another. Because And is used rather than AndAlso, all four comparisons run for every
        ''' row.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, _
                                           ByVal pBirim As String, ByVal pComment As String) As Long
            Try

                Dim j, jup As Long
                jup = pMyMal.Length - 1
                For j = 0 To jup
                    If String.Equals(Trim(pMyMal(j).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(j).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(j).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(j).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        Return j
                    End If
                Next
                ' -1 means no match; an exception, such as pMyMal being Nothing, also gives -1.
                Return -1

            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Returns the index of the first row whose IsTanim equals pMinhaliDeger and pwIDName
        ''' joined by one space, and whose Comment also matches, or -1. Comparison is trimmed and
        ''' ignores case. Example: "A" and "B" look for "A B"; an empty pMinhaliDeger gives " B",
        ''' which trims to "B".
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, _
                                           ByVal pComment As String) As Long
            Try

                Dim j, jup As Long
                jup = pMyMal.Length - 1
                For j = 0 To jup
                    If String.Equals(Trim(pMyMal(j).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(j).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        Return j
                    End If
                Next
                Return -1

            Catch p_ex As Exception
                AddtoAppDebugger("Exception Raised")
                With p_ex
                    AddtoAppDebugger("    Source:" & .Source)
                    AddtoAppDebugger("    StackTrace:" & .StackTrace)
                    AddtoAppDebugger("    Message:" & .Message)
                End With
                Return -1
            End Try
        End Function


    End Class

    ''' <summary>
    ''' Module-wide state that every form shares; MyProje is the project being edited.
    ''' </summary>
    Public MyCompanies() As Companies
    Public MyProje As Proje
    Public MyOpacity As Single
    Public Form1Font As Font
    Public FileName As String

    ''' <summary>
    ''' Paired foreground (OnColor) and background (ArkaColor) colours for each lettered category.
    ''' They hold the default Color value until assigned.
    ''' </summary>
    Public POnColor, ZOnColor, XOnColor, COnColor, VOnColor, BOnColor, DOnColor As Color
    Public KOnColor, OOnColor, IOnColor, AOnColor, TOnColor As Color
    Public PArkaColor, ZArkaColor, XArkaColor, CArkaColor, VArkaColor, BArkaColor, DArkaColor As Color
    Public KArkaColor, OArkaColor, IArkaColor, AArkaColor, TArkaColor As Color

    ''' <summary>
    ''' Typed as Object but holds a Jet OLEDB connection string. It is built once, at module
    ''' initialisation, to point at Database1.mdb in the application's folder.
    ''' </summary>
    Public MyDB1Conn As Object = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Database1.mdb"

    ''' <summary>
    ''' A separate Proje instance from MyProje, created empty at startup.
    ''' </summary>
    Public UndoProje As New Proje

    ''' <summary>
    ''' Copy buffers for each level of the project hierarchy, each created empty at startup so they
    ''' are never Nothing before first use.
    ''' </summary>
    Public CopyKabaIns As New KabaInsaat, CopyBlok As New Blok
    Public CopyDaire As New Daire, CopyKat As New Kat
    Public CopyOda As New Oda, CopyTugla As New Tugla

    ''' <summary>
    ''' Both flags start True, so the forms count as closed until something sets a flag to False.
    ''' </summary>
    Public Form1Closed As Boolean = True
    Public MaliyetFormClosed As Boolean = True

End Module
