' Holds two partial classes, Kat and Oda, which keep rooms and work items in 1-based arrays paired
' with counters; slot 0 is left unused and each counter equals its array's upper bound. Kat's Add
' and Remove methods grow and shrink these arrays with ReDim Preserve, and Clone rebuilds both
' arrays with cloned elements. Auto_InceMaliyet walks the floor's own items, then each room's
' items, and merges sub-items into one cost-line array, multiplying quantities by the floor's
' ScaleFactor and, for rooms, also by the room's ScaleFactor. Oda adds a scale factor clamped to
' at least 1, a height helper, and linear lookups that find a matching row in a cost-line array or
' return -1.
Partial Public Module DefMod

    Partial Public Class Kat
        Implements ICloneable
#Region "Properties"
        'Property Variables
#End Region

#Region "Class Functions"

        ''' <summary>
        ''' İnce maliyeti verir.
        ''' </summary>
        Public Function Auto_InceMaliyet() As MaliyetSatiriType()
            ' The result is a cost-line array with a header row at index 0, one merged row per
            ' distinct sub-item, and a closing total row. Rows are looked up before they are
            ' added, so repeated sub-items add to one quantity instead of making new rows. If an
            ' exception is caught, it is logged and the function returns Nothing.
            Try
                Dim i, j, k As Long
                Dim Index As Long
                Dim OdaIsKalemiMaliyetSatiri() As MaliyetSatiriType
                Dim ToplamMaliyet() As MaliyetSatiriType
                Dim Counter As Long

                ' Counter always holds the next free index in ToplamMaliyet, and it is the size
                ' that each ReDim Preserve grows the array to.
                Counter = 0
                ReDim ToplamMaliyet(0)
                ToplamMaliyet(0).ID = -1
                ' Header label, e.g. Name "A" with ScaleFactor 2 gives "Kat:A [x2]"; ID -1 sets
                ' this row apart from item rows.
                ToplamMaliyet(0).IsTanim = "Kat:" + Me.Name + " [x" + CStr(Me.ScaleFactor) + "]"
                Counter = Counter + 1

                With Me
                    For i = 1 To .IsKalemAdet
                        For j = 1 To .IsKalemi(i).AltIsKalemAdet
                            ' Floor-level sub-items are keyed by sub-item name, item name, unit
                            ' and comment, and are scaled only by the floor factor. For example,
                            ' two matching sub-items with MinhaliDeger 5 and 3 and ScaleFactor 2
                            ' end as one row with Miktar 16.
                            Index = ExistInMyMal(ToplamMaliyet, .IsKalemi(i).AltIsKalemi(j).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(j).Birim, .IsKalemi(i).AltIsKalemi(j).Comments)
                            If Index = -1 Then
                                ReDim Preserve ToplamMaliyet(Counter)
                                ToplamMaliyet(Counter).wID = .IsKalemi(i).ID
                                ToplamMaliyet(Counter).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                ToplamMaliyet(Counter).wIDName = .IsKalemi(i).Name
                                ToplamMaliyet(Counter).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                ' Auto_IsTanim is read only after wID, ID, wIDName and IDName have
                                ' been set on this row.
                                ToplamMaliyet(Counter).IsTanim = ToplamMaliyet(Counter).Auto_IsTanim
                                ToplamMaliyet(Counter).Miktar = (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor)
                                ToplamMaliyet(Counter).Birim = .IsKalemi(i).AltIsKalemi(j).Birim
                                ToplamMaliyet(Counter).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                Counter = Counter + 1
                            Else
                                ToplamMaliyet(Index).Miktar = ToplamMaliyet(Index).Miktar + ((.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor))
                            End If
                        Next
                    Next

                    ' Room quantities are multiplied by both the floor and the room factor. Inside
                    ' the With block, .Name, .IsKalemi and .IsKalemAdet refer to room k, not to
                    ' the floor.
                    For k = 1 To .OdaAdet
                        With .Odasi(k)
                            For i = 1 To .IsKalemAdet
                                For j = 1 To .IsKalemi(i).AltIsKalemAdet 'Associated Maliyet CAN BE A Miktar or String ie.Kapı   Type of Items However it Prints As text if Not Deted.
                                    ' Items with ID 7 are matched by their description text and
                                    ' comment rather than by name and unit, because their rows
                                    ' carry the text built below as "value item-name".
                                    If .IsKalemi(i).ID = 7 Then
                                        Index = ExistInMyMalKapi(ToplamMaliyet, .IsKalemi(i).AltIsKalemi(j).MinhaliDeger, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(j).Comments)
                                    Else
                                        Index = ExistInMyMal(ToplamMaliyet, .IsKalemi(i).AltIsKalemi(j).Name, .IsKalemi(i).Name, .IsKalemi(i).AltIsKalemi(j).Birim, .IsKalemi(i).AltIsKalemi(j).Comments)
                                    End If
                                    If Index = -1 Then
                                        ' The array grows before the case is known. When a branch
                                        ' writes nothing (Continue For, a door sub-item other than
                                        ' 12, or sub-item 40 under item 6), Counter stays put, so
                                        ' the spare slot is overwritten by the next append or
                                        ' dropped by the final ReDim.
                                        ReDim Preserve ToplamMaliyet(Counter)
                                        Select Case .IsKalemi(i).ID
                                            Case 7
                                                ' Continue For here moves on to the next j, so the
                                                ' sub-item is skipped whenever DBOdaKapiSayByName
                                                ' returns False for this room's name.
                                                If Not DBOdaKapiSayByName(.Name) Then Continue For
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12 'Giriş
                                                        ToplamMaliyet(Counter).wID = .IsKalemi(i).ID
                                                        ToplamMaliyet(Counter).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                                        ToplamMaliyet(Counter).wIDName = .IsKalemi(i).Name
                                                        ToplamMaliyet(Counter).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                                        ' The IsTanim set here is the key that
                                                        ' ExistInMyMalKapi compares later, e.g. MinhaliDeger
                                                        ' 90 and item name "Kapı" give "90 Kapı".
                                                        ToplamMaliyet(Counter).IsTanim = CStr(.IsKalemi(i).AltIsKalemi(j).MinhaliDeger) + " " + .IsKalemi(i).Name
                                                        ' A door row counts pieces rather than using
                                                        ' MinhaliDeger: each matching room adds 1 × floor
                                                        ' factor × room factor, e.g. 2 × 3 = 6.
                                                        ToplamMaliyet(Counter).Miktar = (1 * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)
                                                        ToplamMaliyet(Counter).Birim = "adet"
                                                        ToplamMaliyet(Counter).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                                        Counter = Counter + 1
                                                End Select
                                            Case 6
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    ' Sub-item 40 under item 6 gets no row and adds no
                                                    ' quantity in this method, in either branch.
                                                    Case 40 'Foyto Bölgenin Kendinde Tanımlı
                                                    Case Else
                                                        ToplamMaliyet(Counter).wID = .IsKalemi(i).ID
                                                        ToplamMaliyet(Counter).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                                        ToplamMaliyet(Counter).wIDName = .IsKalemi(i).Name
                                                        ToplamMaliyet(Counter).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                                        ToplamMaliyet(Counter).IsTanim = ToplamMaliyet(Counter).Auto_IsTanim
                                                        ToplamMaliyet(Counter).Miktar = (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)
                                                        ToplamMaliyet(Counter).Birim = .IsKalemi(i).AltIsKalemi(j).Birim
                                                        ToplamMaliyet(Counter).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                                        Counter = Counter + 1
                                                End Select

                                            Case Else
                                                ToplamMaliyet(Counter).wID = .IsKalemi(i).ID
                                                ToplamMaliyet(Counter).ID = .IsKalemi(i).AltIsKalemi(j).ID
                                                ToplamMaliyet(Counter).wIDName = .IsKalemi(i).Name
                                                ToplamMaliyet(Counter).IDName = .IsKalemi(i).AltIsKalemi(j).Name
                                                ToplamMaliyet(Counter).IsTanim = ToplamMaliyet(Counter).Auto_IsTanim
                                                ToplamMaliyet(Counter).Miktar = (.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)
                                                ToplamMaliyet(Counter).Birim = .IsKalemi(i).AltIsKalemi(j).Birim
                                                ToplamMaliyet(Counter).Comment = Trim(.IsKalemi(i).AltIsKalemi(j).Comments)
                                                Counter = Counter + 1
                                        End Select
                                    Else
                                        ' The merge branch repeats the append branch's case
                                        ' choices and scaling, so a sub-item that is skipped or
                                        ' counted when first seen is treated the same way on later
                                        ' matches.
                                        Select Case .IsKalemi(i).ID
                                            Case 7
                                                If Not DBOdaKapiSayByName(.Name) Then Continue For
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 12 'Giriş
                                                        ' Door rows add the same fixed 1 × floor × room
                                                        ' count on each match, whatever the MinhaliDeger
                                                        ' value is.
                                                        ToplamMaliyet(Index).Miktar = (ToplamMaliyet(Index).Miktar + ((1 * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)))
                                                End Select
                                            Case 6
                                                Select Case .IsKalemi(i).AltIsKalemi(j).ID
                                                    Case 40 'Foyto
                                                    Case Else
                                                        ToplamMaliyet(Index).Miktar = (ToplamMaliyet(Index).Miktar + ((.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)))
                                                End Select

                                            Case Else
                                                ToplamMaliyet(Index).Miktar = (ToplamMaliyet(Index).Miktar + ((.IsKalemi(i).AltIsKalemi(j).MinhaliDeger * Me.ScaleFactor * Me.Odasi(k).ScaleFactor)))
                                        End Select
                                    End If
                                Next
                            Next
                        End With
                    Next

                End With
                ' This ReDim trims any spare slot left by a skipped branch and adds the closing
                ' row at index Counter. That row is marked by ID -66 and IsTanim "TOPLAM", and its
                ' Miktar is not summed here.
                ReDim Preserve ToplamMaliyet(Counter)
                ToplamMaliyet(Counter).ID = -66
                ToplamMaliyet(Counter).IsTanim = "TOPLAM"
                Auto_InceMaliyet = ToplamMaliyet
            Catch x As Exception
                ' Each handler in this module logs the source, stack trace and message through
                ' AddtoAppDebugger and does not rethrow.
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function

#End Region

#Region "Class Initializers"
        ''' <summary>
        ''' Kat Sınıfı Yaratıcısı
        ''' </summary>
        ''' <param name="pName">Kat Adı</param>
        ''' <param name="pOdaAdet">Kat içindeki toplam oda adedi</param>
        Public Sub New(ByVal pName As String, ByVal pOdaAdet As Long, ByVal Gereksiz As Boolean)
            ' ReDim Odasi(OdaAdet) makes slots 0 to pOdaAdet, all empty, so rooms can be assigned
            ' straight to indices 1 to pOdaAdet. Gereksiz is not read.
            Name = pName
            OdaAdet = pOdaAdet
            ReDim Odasi(OdaAdet)
        End Sub

        ''' <summary>
        ''' Kat Sınıfı Yaratıcısı
        ''' </summary>
        ''' <param name="pName">Kat Adı</param>
        Public Sub New(ByVal pName As String)
            ' This constructor does not allocate Odasi or IsKalemi. The first AddOda or AddIskalem
            ' call creates the array through ReDim Preserve.
            Name = pName
        End Sub

        ''' <summary>
        ''' Kat Sınıfı Yaratıcısı
        ''' </summary>
        ''' <param name="pName">Kat Adı</param>
        ''' <param name="pKatYeri">Katın yeri</param>
        Public Sub New(ByVal pName As String, ByVal pKatYeri As Long)
            Name = pName
            Me.KatYeri = pKatYeri
        End Sub

        ''' <summary>
        ''' Kat Sınıfı Yaratıcısı
        ''' </summary>
        Public Sub New()

        End Sub
#End Region

#Region "Kat Object's in Communication with DataBase"

        ''' <summary>
        ''' Katın işleneceği Sınıfa Oda Ekleme Metodu. Bir veritabanına yollanma amacı taşımaz.
        ''' </summary>
        Public Sub AddOda(ByVal pOda As Oda)
            Try
                ' The count is raised before the ReDim, so the new room lands at index OdaAdet and
                ' slot 0 stays unused, which keeps the 1-to-OdaAdet loops elsewhere valid.
                OdaAdet = OdaAdet + 1
                ReDim Preserve Odasi(OdaAdet)
                Odasi(OdaAdet) = pOda
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Kat Sınıfının işlendiği sınıfdaan bir oda çıkarma metodu. ByVal Index As Long sıfır noktası 0 dır.
        ''' </summary>
        ''' <param name="Index">Silinecek Index'in Bulunduğu Yer</param>
        Public Sub RemoveOda(ByVal Index As Long)
            Try
                Dim i As Long
                ' Elements after Index move down one place and the last slot is dropped. For
                ' example, with OdaAdet 4 and Index 2, rooms 3 and 4 move to 2 and 3 and the bound
                ' becomes 3. If Index is OdaAdet or higher, nothing moves and only the last room
                ' is removed.
                For i = Index To OdaAdet - 1
                    Odasi(i) = Odasi(i + 1)
                Next
                OdaAdet = OdaAdet - 1
                ReDim Preserve Odasi(OdaAdet)
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Kat Sınıfı İşlenmektedir. Yeni Bir İş Kalemi Ekleme Metodu.
        ''' </summary>
        ''' <param name="pIsKalem">Eklenecek İş Kalemi</param>
        Public Sub AddIskalem(ByVal pIsKalem As IsKalem)
            Try
                ' This works the same way as AddOda: the item goes to index IsKalemAdet, and slot
                ' 0 stays unused.
                IsKalemAdet = IsKalemAdet + 1
                ReDim Preserve IsKalemi(IsKalemAdet)
                IsKalemi(IsKalemAdet) = pIsKalem
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Sub


        ''' <summary>
        ''' Kat Sınıfının işlendiği sınıfdan bir iş kalemi çıkarma metodu. ByVal Index As Long sıfır noktası 0 dır.
        ''' </summary>
        ''' <param name="Index">Silinecek Index'in Bulunduğu Yer</param>
        Public Sub RemoveIsKalem(ByVal Index As Long)
            Try
                Dim i As Long

                ' This uses the same shift-and-shrink as RemoveOda, applied to the item array and
                ' its counter.
                For i = Index To IsKalemAdet - 1
                    IsKalemi(i) = IsKalemi(i + 1)
                Next

                IsKalemAdet = IsKalemAdet - 1
                ReDim Preserve IsKalemi(IsKalemAdet)
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Sub

#End Region

#Region "Creating a Copy for Overlapping"
        ''' <summary>
        ''' Yeni bir kat üretiyor, içindekilerle beraber.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim i As Long
            ' MemberwiseClone gives a shallow copy: the counters are copied, but Odasi and
            ' IsKalemi start as the same arrays as this floor's. The first removal at i = OdaAdet
            ' shifts nothing and only runs ReDim Preserve, so the copy gets its own array before
            ' anything is written. This floor's array is never changed.
            Dim ACopyKat As Kat = CType(MemberwiseClone(), Kat)
            Dim ACopyOda As New Oda
            Dim ACopyIsKalemi As Object
            ' Trace with 3 rooms r1, r2, r3. After i=3 the copy is r1, r2, c1. After i=2 it is r1,
            ' c1, c2. After i=1 it is c1, c2, c3: every original is replaced by its clone, in the
            ' original order.
            For i = OdaAdet To 1 Step -1
                ' The room at the mirrored position is read from this floor's array, which keeps
                ' its original order. Slot i of the copy is then removed, and the room's clone is
                ' appended at the copy's end.
                ACopyOda = Odasi(OdaAdet - i + 1)
                ACopyKat.RemoveOda(i)
                ACopyKat.AddOda(ACopyOda.Clone)
            Next
            ACopyIsKalemi = New IsKalem
            ' Items are copied with the same remove-and-append scheme. ACopyIsKalemi is typed
            ' Object, so its Clone call is resolved at run time.
            For i = IsKalemAdet To 1 Step -1
                ACopyIsKalemi = IsKalemi(IsKalemAdet - i + 1)
                ACopyKat.RemoveIsKalem(i)
                ACopyKat.AddIskalem(ACopyIsKalemi.Clone)
            Next
            Return ACopyKat
        End Function

#End Region

    End Class

    <Serializable()> Partial Public Class Oda
        Implements ICloneable
#Region "Properties"
        'Property Variables
        'Odaya ait özellikler
        Public Name As String
        ''' <summary> Yapılacak olan işin blok kısmından gelen bir tasarı oranı  kullanıcı
        '''tasarı scroll bar kısmı 3000' e göre atadığı oranı burdada kullanıyoruz.
        ''' Blok kısmındaki ScaleFactortan gelir. [Lokal Ölçek]  M2 ,M3 adet cinsinden miktar giren işidler çarpılır. </summary>
        Private ScFc As Integer
        Public Alan As Single
        Public Cevre As Single
        Public ha As Single 'initial ala hesaplarken kullanılacak değerle bunlar bir üst oda sınıfı kullanan Bölge sınıfı tarafından doldurulacaktır.
        Public hk As Single
        Public hd As Single
        Public hs As Single
        Public hser As Single
        Public hsk As Single

        Public BCCard As BC
        Public IsKalemAdet As Long
        Public IsKalemi() As IsKalem

        ''' <summary>
        ''' Both the getter and the setter map zero or negative values to 1. A new Oda whose ScFc is
        ''' still 0 therefore reads as 1, and room quantities in Auto_InceMaliyet are never
        ''' multiplied by zero or by a negative number.
        ''' </summary>
        Public Property ScaleFactor As Integer
            Get
                If ScFc <= 0 Then Return 1
                Return ScFc
            End Get
            Set(ByVal tr As Integer)
                If tr <= 0 Then
                    ScFc = 1
                Else
                    ScFc = tr
                End If
            End Set
        End Property
#End Region

#Region "Class Functions"
        ''' <summary>
        ''' Kapı hesapları için net yükseklik
        ''' </summary>
        Public Function hb() As Single
            ' The net height is ha minus hs minus a fixed 0.03, e.g. ha 2.80 and hs 0.15 give
            ' 2.62. Both values must be filled in before this is called.
            Try
                hb = ha - hs - 0.03 '301012 günü iskelet ölçüleri için kesinleştirildi.
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function

        ''' <summary>
        ''' İçindeki ArrayView olan İş kalemleri ile işlemleri yapacak, ScrollView(DataGrid) ile pMyMal() tasarısı üzerinden çalışacak.
        ''' </summary>
        Private Function ExistInMyMal(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal pComment As String) As Long
            ' This is a linear scan that returns the first row whose IDName, wIDName, Birim and
            ' Comment all match after trimming, ignoring case under the current culture, or -1 if
            ' none match. All four tests use And, so each comparison runs even after one fails.
            Try
                Dim i As Long
                Dim H As Long

                H = pMyMal.Length - 1
                For i = 0 To H
                    If String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) And _
                    String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        Return i
                    End If
                Next
                Return -1
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function

        ''' <summary>
        ''' A row matches when its IsTanim equals pMinhaliDeger, a space and pwIDName after
        ''' trimming, and its Comment matches too. Names and units are not compared, so two door
        ''' items with the same text and comment share a row.
        ''' </summary>
        Private Function ExistInMyMalKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pMinhaliDeger As String, ByVal pwIDName As String, ByVal pComment As String) As Long
            Try
                Dim i As Long
                Dim H As Long

                H = pMyMal.Length - 1
                For i = 0 To H
                    If String.Equals(Trim(pMyMal(i).IsTanim), Trim(pMinhaliDeger + " " + pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        Return i
                    End If
                Next
                Return -1
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function


        ''' <summary>
        ''' Sadece kapı Alt elemanları için geliştirilmiştir. Üzerinde Düzenli çalışılmalıdır. Direk karakter karşılaştırdığı için çok kısıtlı
        ''' </summary>
        Private Function ExistInMyMalBlokKapi(ByVal pMyMal() As MaliyetSatiriType, ByVal pEn As String, ByVal pBoy As String, ByVal pComment As String) As Long
            ' The key text is built exactly, e.g. pEn "100" and pBoy "210" give "Blok Giriş Kapısı
            ' En = 100,Boy = 210". Trim only removes outer spaces, so spacing inside the key must
            ' match the stored IsTanim.
            Try
                Dim i As Long
                Dim H As Long

                H = pMyMal.Length - 1
                For i = 0 To H
                    If String.Equals(Trim(pMyMal(i).IsTanim), Trim("Blok Giriş Kapısı En = " + pEn + ",Boy = " + pBoy), StringComparison.CurrentCultureIgnoreCase) And _
                           String.Equals(Trim(pMyMal(i).Comment), Trim(pComment), StringComparison.CurrentCultureIgnoreCase) Then
                        Return i
                    End If
                Next
                Return -1
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function


        ''' <summary>
        ''' İçindeki ArrayView olan İş kalemleri ile işlemleri yapacak, ScrollView(DataGrid) ile pMyMal() tasarısı üzerinden çalışacak.
        ''' </summary>
        ''' <param name="pMyMal">Arıyacağımız Tasarı Değeri</param>
        ''' <param name="pIDName">İş Kaleminin İsmi</param>
        ''' <param name="pBirim">Yapılan İşin mesafe bölgesi olsun</param>
        Private Function ExistInMyMalIsMakinesi(ByVal pMyMal() As MaliyetSatiriType, ByVal pIDName As String, ByVal pwIDName As String, ByVal pBirim As String, ByVal Mazotlu As Boolean, ByVal TamiratBakimli As Boolean, ByVal OzelGiderli As Boolean) As Long
            ' After matching IDName, wIDName and Birim, this also requires the rows right after
            ' the match to be marker rows. Their IDs are -700 for Mazotlu, -701 for TamiratBakimli
            ' and -702 for OzelGiderli, in that order, one row per flag that is set.
            Try
                Dim i As Long
                Dim H As Long

                H = pMyMal.Length - 1
                For i = 0 To H
                    If String.Equals(Trim(pMyMal(i).IDName), Trim(pIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(i).wIDName), Trim(pwIDName), StringComparison.CurrentCultureIgnoreCase) And _
                       String.Equals(Trim(pMyMal(i).Birim), Trim(pBirim), StringComparison.CurrentCultureIgnoreCase) Then
                        ' With all three flags set, rows i+1 to i+3 must have IDs -700, -701 and
                        ' -702. If the IDs differ, the scan moves on to the next candidate row.
                        If Mazotlu And TamiratBakimli And OzelGiderli Then
                            ' Returning -1 at once when there are too few rows after i loses
                            ' nothing, because any later candidate would be even closer to the end
                            ' of the array.
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If (pMyMal.Length - 1) < (i + 2) Then Return -1
                            If (pMyMal.Length - 1) < (i + 3) Then Return -1
                            'MalHizmet tablosunda tanım IDName geldiği için ID geldiğinin teyidini alıyoruz...
                            If (pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -701) And (pMyMal(i + 3).ID = -702) Then
                                Return i
                            End If
                        ElseIf Mazotlu And TamiratBakimli Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If (pMyMal.Length - 1) < (i + 2) Then Return -1
                            If (pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -701) Then
                                Return i
                            End If
                        ElseIf TamiratBakimli And OzelGiderli Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If (pMyMal.Length - 1) < (i + 2) Then Return -1
                            If (pMyMal(i + 1).ID = -701) And (pMyMal(i + 2).ID = -702) Then
                                Return i
                            End If
                        ElseIf Mazotlu And OzelGiderli Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If (pMyMal.Length - 1) < (i + 2) Then Return -1
                            If (pMyMal(i + 1).ID = -700) And (pMyMal(i + 2).ID = -702) Then
                                Return i
                            End If
                        ElseIf Mazotlu Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If pMyMal(i + 1).ID = -700 Then
                                Return i
                            End If
                        ElseIf TamiratBakimli Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If pMyMal(i + 1).ID = -701 Then
                                Return i
                            End If
                        ElseIf OzelGiderli Then
                            If (pMyMal.Length - 1) < (i + 1) Then Return -1
                            If pMyMal(i + 1).ID = -702 Then
                                Return i
                            End If
                        Else
                            Return i
                        End If
                    End If
                Next
                Return -1
            Catch x As Exception
                AddtoAppDebugger("Exception Raised")
                AddtoAppDebugger("    Source:" + x.Source)
                AddtoAppDebugger("    StackTrace:" + x.StackTrace)
                AddtoAppDebugger("    Message:" + x.Message)
            End Try
        End Function
#End Region

    End Class
End Module
