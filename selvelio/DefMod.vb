' Holds the shared data model and global state for the program. Proje keeps project details, a
' block array and two cost-row arrays; its totals walk the Blok, Daire and Kat arrays from index 1
' up to each stored count, and its cost readers scan for marker IDs to count rows or read one
' row's totals. Two nested comparers let callers sort ID/name pairs and companies by name. Every
' method catches its own exceptions, passes the source, stack trace and message to
' AddtoAppDebugger, and returns whatever value it had, so callers get 0, -1 or a partial sum
' instead of an exception. Module-level fields hold the open project, an undo copy, copy buffers,
' display colours and form flags that other code reads and writes.
Imports System
Imports System.Math
Imports selvelio.DefMod
Imports selvelio.MathForFem1


Partial Public Module DefMod
    ''' <summary>
    ''' Pairs a numeric ID with a display name so lists can be sorted by name while each entry keeps
    ''' its ID.
    ''' </summary>
    Public Class ID_Name_Sorter
        Public ID As Long
        Public Name As String

        ''' <summary>
        ''' Leaves ID at 0 and Name as Nothing until the caller sets them.
        ''' </summary>
        Public Sub New()
        End Sub
        Public Sub New(ByVal pID As Long, ByVal pName As String)
            Name = pName
            ID = pID
        End Sub
        ''' <summary>
        ''' Comparer for sorting ID_Name_Sorter lists by Name, for example with List.Sort or
        ''' Array.Sort.
        ''' </summary>
        Public Class SortByName
            Implements System.Collections.Generic.IComparer(Of ID_Name_Sorter)
            ''' <summary>
            ''' Orders by Name using a case-sensitive, culture-aware comparison; a Nothing name
            ''' sorts before any text. If x or y itself is Nothing, the exception is caught and
            ''' logged, and 0 is returned, so the pair counts as equal.
            ''' </summary>
            Public Function Compare(ByVal x As selvelio.DefMod.ID_Name_Sorter, ByVal y As selvelio.DefMod.ID_Name_Sorter) As Integer Implements System.Collections.Generic.IComparer(Of selvelio.DefMod.ID_Name_Sorter).Compare
                Dim myReturn As Integer
                Try
                    myReturn = String.Compare(x.Name, y.Name)
                Catch ex As Exception
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & ex.Source)
                    AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                    AddtoAppDebugger("    Message:" & ex.Message)
                End Try
                ' Holds the comparison result, or 0 when an exception was caught.
                Return myReturn
            End Function

        End Class
    End Class
    ''' <summary>
    ''' A company record; only Name is set by the constructors, and every other field stays at its
    ''' default until assigned.
    ''' </summary>
    Public Class Companies
        Public Name As String
        Public Adress As String
        Public VergiNo As Long
        Public Tel As String
        Public Fax As String
        Public Web As String
        Public EMail As String


        Public Sub New(ByVal pName As String)
            Name = pName
        End Sub
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Comparer for sorting Companies by Name.
        ''' </summary>
        Public Class SortByName
            Implements System.Collections.Generic.IComparer(Of Companies)
            Public Function Compare(ByVal x As selvelio.DefMod.Companies, ByVal y As selvelio.DefMod.Companies) As Integer Implements System.Collections.Generic.IComparer(Of selvelio.DefMod.Companies).Compare
                Dim myReturn As Integer
                Try
                    ' The True argument makes the comparison ignore case, unlike
                    ' ID_Name_Sorter.SortByName, so "abc" and "ABC" compare as equal here.
                    myReturn = String.Compare(x.Name, y.Name, True)
                Catch ex As Exception
                    AddtoAppDebugger("Exception Raised")
                    AddtoAppDebugger("    Source:" & ex.Source)
                    AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                    AddtoAppDebugger("    Message:" & ex.Message)
                End Try
                Return myReturn
            End Function
        End Class
    End Class
    'Bu modulde su sekildedir. Dimension Public olanlar değiştirilebilir
    'Dimension Private olanlar default tanımlamalardır

    <Serializable()> _
    Partial Public Class Proje
        Implements System.ICloneable
        Public Name As String
        Public SirketAdi As String
        Public Tarih As Date
        Public AdaParsel As String
        Public RuhsatNo As String
        Public Mevkii As String
        Public Donum As String
        Public SantiyeSefi As String

        Public BlokAdet As Long
        ''' <summary>
        ''' The aggregate methods read blocks from index 1 through BlokAdet, so the array needs at
        ''' least BlokAdet + 1 slots, and slot 0 is never counted.
        ''' </summary>
        Public Bloku() As Blok

        'Bu bölüm blok yapısını kapsayacaktır
        Public KabaINSAdet As Long
        ''' <summary>
        ''' Kept beside KabaINSAdet as its count.
        ''' </summary>
        Public KabaInsaati() As KabaInsaat

        ''' <summary>
        ''' The Ince methods scan these rows; the row with ID -1 carries the totals, and rows after
        ''' it are counted as items.
        ''' </summary>
        Public InceMaliyet() As MaliyetSatiriType
        ''' <summary>
        ''' The Kaba methods scan these rows the same way, but the totals row has ID -10.
        ''' </summary>
        Public KabaMaliyet() As MaliyetSatiriType

#Region "Proje Toplam Özellikleri"
        ''' <summary>
        ''' Returns the stored BlokAdet as it is; it does not check it against the length of Bloku.
        ''' </summary>
        Public Function ToplamBlokAdet() As Long
            Dim myReturn As Long
            Try
                myReturn = Me.BlokAdet
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Sums DaireAdet over blocks 1 to BlokAdet. If a block slot is Nothing or out of range,
        ''' the exception is logged and the sum built so far is returned, so a result can be
        ''' partial.
        ''' </summary>
        Public Function ToplamDaireAdet() As Long
            Dim myReturn As Long
            Dim Blk As Long
            Try
                ' When BlokAdet is 0 or negative the loop never runs and the result is 0.
                For Blk = 1 To BlokAdet
                    myReturn += Bloku(Blk).DaireAdet
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Sums KatAdet over every apartment of every block, using each block's DaireAdet as the
        ''' upper bound of its 1-based Dairesi loop.
        ''' </summary>
        Public Function ToplamKatAdet() As Long
            Dim myReturn As Long
            Dim Blk As Long 'Blok'un sayısı
            Dim Dai As Long 'Daire'nin sayısı
            Try
                For Blk = 1 To BlokAdet
                    ' Apartments are read from index 1 through DaireAdet, so Dairesi also needs a
                    ' spare slot 0.
                    For Dai = 1 To Bloku(Blk).DaireAdet
                        myReturn += Bloku(Blk).Dairesi(Dai).KatAdet
                    Next
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Counts rooms three levels deep: block, then apartment, then floor, adding each floor's
        ''' OdaAdet. For example, 2 blocks with 1 apartment each, 2 floors per apartment and 3 rooms
        ''' per floor give 2*1*2*3 = 12.
        ''' </summary>
        Public Function ToplamOdaAdet() As Long
            Dim myReturn As Long
            Dim Blk As Long 'Blok'un sayısı
            Dim Dai As Long 'Daire'nin sayısı
            Dim Kat As Long 'Kat'ın sayısı
            Try
                For Blk = 1 To BlokAdet
                    For Dai = 1 To Bloku(Blk).DaireAdet
                        ' Floors are read from index 1 through KatAdet, the same 1-based rule as
                        ' the outer loops.
                        For Kat = 1 To Bloku(Blk).Dairesi(Dai).KatAdet
                            myReturn += Bloku(Blk).Dairesi(Dai).Kati(Kat).OdaAdet
                        Next
                    Next
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Counts the InceMaliyet rows after the row with ID -1, up to and including the row with
        ''' ID -66. For IDs [5, -1, 7, 8, -66, 9] the result is 3, counting 7, 8 and -66. It returns
        ''' 0 if -1 never appears or if -66 comes first. If -66 is missing, every row after -1 is
        ''' counted.
        ''' </summary>
        Public Function InceIsKalemAdet() As Long
            Dim myReturn As Long
            Dim isBasladimi As Boolean
            Dim lLoop As Long
            Try
                ' If InceMaliyet is Nothing, reading Length throws; the exception is logged and 0
                ' is returned.
                For lLoop = 0 To Me.InceMaliyet.Length - 1
                    ' The count is taken before the marker test, so the -1 row itself is not
                    ' counted, but the -66 row is counted because the flag is still set when it is
                    ' reached.
                    If isBasladimi Then myReturn += 1
                    ' A second row with ID -1 after counting has started is counted and simply
                    ' sets the flag again.
                    If Me.InceMaliyet(lLoop).ID = -1 Then 'Faze 1.3
                        isBasladimi = True
                    ElseIf Me.InceMaliyet(lLoop).ID = -66 Then  'Faze 2.6
                        isBasladimi = False
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Counts KabaMaliyet rows the same way as InceIsKalemAdet, but starts after the row with
        ''' ID -10 instead of -1. For IDs [-10, 3, -66] the result is 2.
        ''' </summary>
        Public Function KabaIsKalemAdet() As Long
            Dim myReturn As Long
            Dim isBasladimi As Boolean
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.KabaMaliyet.Length - 1
                    ' The increment comes before the marker test, so the -10 row is excluded and
                    ' the -66 row is included.
                    If isBasladimi Then myReturn += 1
                    If Me.KabaMaliyet(lLoop).ID = -10 Then '1.10
                        isBasladimi = True
                    ElseIf Me.KabaMaliyet(lLoop).ID = -66 Then  '2.6
                        isBasladimi = False
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Returns Kur1Top from the first InceMaliyet row with ID -1. It returns 0 when no such row
        ''' exists or when the array is Nothing; in the second case the exception is logged.
        ''' </summary>
        Public Function InceInsFiyatKur1() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                ' Only the first matching row is used; Exit For skips any later rows with the same
                ' ID.
                For lLoop = 0 To Me.InceMaliyet.Length - 1
                    If Me.InceMaliyet(lLoop).ID = -1 Then 'Faze 1.3
                        myReturn = Me.InceMaliyet(lLoop).Kur1Top
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Same scan as InceInsFiyatKur1, but reads Kur2Top from the -1 row.
        ''' </summary>
        Public Function InceInsFiyatKur2() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.InceMaliyet.Length - 1
                    If Me.InceMaliyet(lLoop).ID = -1 Then 'Faze 1.3
                        myReturn = Me.InceMaliyet(lLoop).Kur2Top
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Same scan, but reads Kur1TopKDV from the -1 row.
        ''' </summary>
        Public Function InceInsFiyatKur1KDV() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.InceMaliyet.Length - 1
                    If Me.InceMaliyet(lLoop).ID = -1 Then 'Faze 1.3
                        myReturn = Me.InceMaliyet(lLoop).Kur1TopKDV
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Same scan, but reads Kur2TopKDV from the -1 row.
        ''' </summary>
        Public Function InceInsFiyatKur2KDV() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.InceMaliyet.Length - 1
                    If Me.InceMaliyet(lLoop).ID = -1 Then 'Faze 1.3
                        myReturn = Me.InceMaliyet(lLoop).Kur2TopKDV
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Returns Kur1Top from the first KabaMaliyet row with ID -10, or 0 when there is no such
        ''' row or the array is missing.
        ''' </summary>
        Public Function KabaInsFiyatKur1() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.KabaMaliyet.Length - 1
                    If Me.KabaMaliyet(lLoop).ID = -10 Then '1.10
                        myReturn = Me.KabaMaliyet(lLoop).Kur1Top
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Kaba counterpart of InceInsFiyatKur2; it reads Kur2Top from the -10 row.
        ''' </summary>
        Public Function KabaInsFiyatKur2() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.KabaMaliyet.Length - 1
                    If Me.KabaMaliyet(lLoop).ID = -10 Then '1.10
                        myReturn = Me.KabaMaliyet(lLoop).Kur2Top
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Kaba counterpart of InceInsFiyatKur1KDV; it reads Kur1TopKDV from the -10 row.
        ''' </summary>
        Public Function KabaInsFiyatKur1KDV() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.KabaMaliyet.Length - 1
                    If Me.KabaMaliyet(lLoop).ID = -10 Then '1.10
                        myReturn = Me.KabaMaliyet(lLoop).Kur1TopKDV
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Kaba counterpart of InceInsFiyatKur2KDV; it reads Kur2TopKDV from the -10 row.
        ''' </summary>
        Public Function KabaInsFiyatKur2KDV() As Single
            Dim myReturn As Single
            Dim lLoop As Long
            Try
                For lLoop = 0 To Me.KabaMaliyet.Length - 1
                    If Me.KabaMaliyet(lLoop).ID = -10 Then '1.10
                        myReturn = Me.KabaMaliyet(lLoop).Kur2TopKDV
                        Exit For
                    End If
                Next
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Adds the Ince and Kaba Kur1 totals. A missing marker row adds 0, so the sum quietly
        ''' covers only the side that was found. For example, 1500 + 0 gives 1500 when KabaMaliyet
        ''' has no -10 row.
        ''' </summary>
        Public Function TopInsFiyatKur1() As Single
            Dim myReturn As Single
            Try
                ' Both parts are Single, so large totals keep only about seven significant digits.
                myReturn = Me.InceInsFiyatKur1 + Me.KabaInsFiyatKur1
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Adds the Ince and Kaba Kur2 totals the same way.
        ''' </summary>
        Public Function TopInsFiyatKur2() As Single
            Dim myReturn As Single
            Try
                myReturn = Me.InceInsFiyatKur2 + Me.KabaInsFiyatKur2
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Adds the two Kur1 KDV totals; each part falls back to 0 independently.
        ''' </summary>
        Public Function TopInsFiyatKur1KDV() As Single
            Dim myReturn As Single
            Try
                myReturn = Me.InceInsFiyatKur1KDV + Me.KabaInsFiyatKur1KDV
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Adds the two Kur2 KDV totals; each part falls back to 0 independently.
        ''' </summary>
        Public Function TopInsFiyatKur2KDV() As Single
            Dim myReturn As Single
            Try
                myReturn = Me.InceInsFiyatKur2KDV + Me.KabaInsFiyatKur2KDV
            Catch ex As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Returns the index of the first row whose IDName, wIDName, Birim and Comment all match
        ''' the arguments, ignoring case and outer spaces. It returns -1 when no row matches or when
        ''' an exception occurs, for example when pMyMal is Nothing.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            Dim myReturn As Long
            Dim lLoop As Long
            Dim lis As Long
            Try
                ' For an empty array lis is -1, the loop never runs, and the result is -1.
                lis = pMyMal.Length - 1
                For lLoop = 0 To lis
                    ' VB's Trim turns Nothing into an empty string, so a Nothing field matches an
                    ' empty argument. Because the conditions are joined with And rather than
                    ' AndAlso, all four comparisons are always evaluated.
                    If String.Equals(Trim(pMyMal(lLoop).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(lLoop).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(lLoop).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(lLoop).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        myReturn = lLoop
                        Return myReturn
                    End If
                Next
                ' Reached only after no row matched; a match returns from inside the loop.
                myReturn = -1
            Catch ex As Exception
                ' Makes a failed scan look the same as "not found", so callers cannot tell the two
                ' apart.
                myReturn = -1
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Finds the first row whose IsTanim equals pMinhaliDeger, a space, and pwIDName, and whose
        ''' Comment also matches; it returns -1 if there is none.
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Dim myReturn As Long
            Dim lLoop As Long
            Dim lis As Long
            Try
                lis = pMyMal.Length - 1
                For lLoop = 0 To lis
                    ' Trim applies only to the joined text, so inner spaces still count. With
                    ' pMinhaliDeger "X " and pwIDName "B", the key becomes "X  B" with two spaces,
                    ' which does not match a row holding "X B".
                    If String.Equals(Trim(pMyMal(lLoop).IsTanim), Trim(pMinhaliDeger & " " & pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(lLoop).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        myReturn = lLoop
                        Return myReturn
                    End If
                Next
                myReturn = -1
            Catch ex As Exception
                myReturn = -1
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
        ''' <summary>
        ''' Finds the first row whose IsTanim is the fixed entrance-door text built from pEn and
        ''' pBoy, and whose Comment matches; it returns -1 otherwise.
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            Dim myReturn As Long
            Dim lLoop As Long
            Dim lis As Long
            Try
                lis = pMyMal.Length - 1
                For lLoop = 0 To lis
                    ' With pEn "90" and pBoy "210", the key is "Blok Giriş Kapısı En = 90,Boy =
                    ' 210". There is no space after the comma, so stored text must have that exact
                    ' spacing; only letter case and outer spaces are ignored.
                    If String.Equals(Trim(pMyMal(lLoop).IsTanim), Trim("Blok Giriş Kapısı En = " & pEn & ",Boy = " & pBoy), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(lLoop).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        myReturn = lLoop
                        Return myReturn
                    End If
                Next
                myReturn = -1
            Catch ex As Exception
                myReturn = -1
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" & ex.Source)
                AddtoAppDebugger("    StackTrace:" & ex.StackTrace)
                AddtoAppDebugger("    Message:" & ex.Message)
            End Try
            Return myReturn
        End Function
#End Region


    End Class

#Region "Degiskenler"
    ''' <summary>
    ''' An OLE DB connection string for the Jet provider that points at Database1.mdb in the
    ''' application's directory. It is typed As Object, so callers must treat it as a String.
    ''' </summary>
    Public MyDB1Conn As Object = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Database1.mdb"
    ''' <summary>
    ''' Stays Nothing until code elsewhere fills it.
    ''' </summary>
    Public MyCompanies() As Companies 'Genel amacli yapimlar icin kullanilan yardimci firmalar listesi
    ''' <summary>
    ''' Stays Nothing until a project is created or loaded, so code that reads it before then will
    ''' throw.
    ''' </summary>
    Public MyProje As Proje 'O an acik olan Proje 
    ''' <summary>
    ''' Starts as an empty Proje whose arrays are Nothing; the Proje methods called on it then log
    ''' exceptions and return 0.
    ''' </summary>
    Public UndoProje As Proje = New Proje ' Son degisiklikden önceki projeyi sakliyor
    ''' <summary>
    ''' Each copy buffer is created once at startup and holds one object of its type for pasting.
    ''' </summary>
    Public CopyKabaIns As New KabaInsaat 'Kopyalama yapmak icin kullanilan nesne degisken
    Public CopyBlok As New Blok 'Kopyalama yapmak icin kullanilan nesne degisken
    Public CopyDaire As New Daire 'Kopyalama yapmak icin kullanilan nesne degisken
    Public CopyKat As New Kat 'Kopyalama yapmak icin kullanilan nesne degisken
    Public CopyOda As New Oda 'Kopyalama yapmak icin kullanilan nesne degisken
    ''' <summary>
    ''' A copy buffer for a Tugla, created like the other buffers.
    ''' </summary>
    Public CopyTugla As New Tugla
    ''' <summary>
    ''' A Single that starts at 0 until something assigns it.
    ''' </summary>
    Public MyOpacity As Single

    ''' <summary>
    ''' Each element type has a pair of colours: On for the foreground and Arka for the background.
    ''' All of them stay at the default Color value until they are assigned.
    ''' </summary>
    Public POnColor As Color 'Pencere ögesi Ön Renk, Arka Renk Offset Rengi
    Public PArkaColor As Color
    Public ZOnColor As Color 'Zemin ögesi Ön Renk, Arka Renk Offset Rengi
    Public ZArkaColor As Color
    Public XOnColor As Color 'Kanal ögesi Ön Renk, Arka Renk Offset Rengi
    Public XArkaColor As Color
    Public COnColor As Color 'Cixma ögesi Ön Renk, Arka Renk Offset Rengi
    Public CArkaColor As Color
    Public VOnColor As Color 'Vinc Yolu ögesi Ön Renk, Arka Renk Offset Rengi
    Public VArkaColor As Color
    Public BOnColor As Color 'Balkon ögesi Ön Renk, Arka Renk Offset Rengi
    Public BArkaColor As Color
    Public DOnColor As Color 'Duvar ögesi Ön Renk, Arka Renk Offset Rengi
    Public DArkaColor As Color
    Public KOnColor As Color 'Kapi ögesi Ön Renk, Arka Renk Offset Rengi
    Public KArkaColor As Color
    Public OOnColor As Color 'Oda ögesi Ön Renk, Arka Renk Offset Rengi
    Public OArkaColor As Color
    Public IOnColor As Color 'Ic Tugla ögesi Ön Renk, Arka Renk Offset Rengi
    Public IArkaColor As Color
    Public AOnColor As Color 'Ara Tugla ögesi Ön Renk, Arka Renk Offset Rengi
    Public AArkaColor As Color
    Public TOnColor As Color 'Dis Tugla ögesi Ön Renk, Arka Renk Offset Rengi
    Public TArkaColor As Color

    ''' <summary>
    ''' Starts True, meaning no cost form is open yet.
    ''' </summary>
    Public MaliyetFormClosed As Boolean = True 'Maliyet icin Acik olan formlarin kapanip kapanmadigini takip edip daha sonra acilmasini sagla
    ''' <summary>
    ''' Starts True, the same as MaliyetFormClosed.
    ''' </summary>
    Public Form1Closed As Boolean = True
    ''' <summary>
    ''' Stays Nothing until it is set.
    ''' </summary>
    Public Form1Font As Font
    ''' <summary>
    ''' Starts as Nothing, since no file name is assigned here.
    ''' </summary>
    Public FileName As String
#End Region
End Module
