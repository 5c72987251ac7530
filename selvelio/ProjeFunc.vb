Imports System.Diagnostics
Imports Microsoft.Office.Interop.Excel

Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO
Imports selvelio.STRFunc
Imports System.IO


''' <summary>
''' Keeps the program's single current project, MyProje, and handles it as a whole: creating it,
''' filling its header, writing it to a binary file and reading it back, and showing it in Form1's
''' TreeView. Each refresh rebuilds the tree from scratch. Below the root, every node key is one or
''' two letters for the kind of item plus the item's 1-based index in its parent's collection, and
''' TypeOfKey, NumberOfKey and ColorOfNode read those keys back. SagTusItemleri walks the same block
''' hierarchy to build a flat list of dotted names with values. MyProje must be set by NewProje or
''' by a successful Load_Binary first, because the other routines use it directly. Most routines
''' write failures to AppLog.txt through AddtoAppDebugger and then carry on, so a function that
''' fails returns its type's default value instead of throwing.
''' </summary>
Module ProjeFunc

    ''' <summary>
    ''' Replaces the shared MyProje with a fresh Proje. Whatever project was loaded before is
    ''' dropped at once, with no save or prompt, so callers must save first if the old contents
    ''' matter.
    ''' </summary>
    Public Sub NewProje()
        MyProje = New Proje
    End Sub

    ''' <summary>
    ''' Copies the header values onto the current MyProje field by field, with no checks or
    ''' conversion. MyProje must already exist (through NewProje or Load_Binary); otherwise the
    ''' first assignment raises a NullReferenceException, which nothing here catches.
    ''' </summary>
    Public Sub ProjeBilgisiGir(ByVal pAdi As String, ByVal pSirketAdi As String, ByVal pTarih As Date, ByVal pAdaParsel As String, ByVal pRuhsatNo As String, ByVal pMevkii As String, ByVal pDonum As String, ByVal pSantiyeSefi As String)
        MyProje.Name = pAdi
        MyProje.SirketAdi = pSirketAdi
        MyProje.Tarih = pTarih
        MyProje.AdaParsel = pAdaParsel
        MyProje.RuhsatNo = pRuhsatNo
        MyProje.Mevkii = pMevkii
        MyProje.Donum = pDonum
        MyProje.SantiyeSefi = pSantiyeSefi
    End Sub

    Public Sub Check_MyProjeVSDatabase()
    End Sub

    ''' <summary>
    ''' Appends one line of text to AppLog.txt, in the application's folder, and closes the file
    ''' again at once. The Catch blocks of nearly every routine in this module call it three or four
    ''' times in a row.
    ''' </summary>
    Public Sub AddtoAppDebugger(ByVal Tex As String)
        ' File number 33 is fixed, and the file is locked for both reading and writing while it is
        ' open. If that number is already in use, or another process holds the log, FileOpen
        ' throws. That exception comes out of the caller's Catch block, because nothing here
        ' catches it.
        FileOpen(33, My.Application.Info.DirectoryPath & "\AppLog.txt", OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite)
        ' WriteLine, the Visual Basic file-number form, writes a string enclosed in quotation
        ' marks, so each log entry appears in the file as a quoted line.
        WriteLine(33, Tex)
        FileClose(33)
    End Sub


    ''' <summary>
    ''' Writes the whole MyProje object graph to FileName with BinaryFormatter. Load_Binary reads
    ''' that same format back, but only through ProjeBinder's whitelist of types.
    ''' </summary>
    Public Sub Save_Binary(ByVal FileName As String)
        Dim binreader As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim binser As MemoryStream
        Try
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
        binreader = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        binser = New MemoryStream
        ' Serializes into memory first, so the target file is only opened once the entire graph
        ' has been turned into bytes.
        binreader.Serialize(binser, MyProje)
        ' The False argument means the write replaces any existing file instead of appending to
        ' it.
        My.Computer.FileSystem.WriteAllBytes(FileName, binser.GetBuffer(), False)
    End Sub


    ''' <summary>
    ''' Reads a project file written by Save_Binary and makes it the current MyProje. On any failure
    ''' it logs the error, forgets the current file name and warns the user. It does not throw, so
    ''' callers cannot tell from the call alone whether the load worked.
    ''' </summary>
    Public Sub Load_Binary(ByVal FileName As String)
        Try
            Dim binreader As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' Without this binder, the formatter would build whatever types the file names. With
            ' it, an unknown type stops the whole load with a SerializationException, which goes
            ' to the Catch below.
            binreader.Binder = New ProjeBinder
            Dim tem() As Byte
            Dim binser As New MemoryStream
            tem = My.Computer.FileSystem.ReadAllBytes(FileName)
            ' MyProje is assigned only after both the deserialization and the cast to Proje
            ' succeed. If either fails, the project that was current before the call stays in
            ' place.
            MyProje = CType(binreader.Deserialize(New System.IO.MemoryStream(tem)), Proje)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
            ' The callers go on with the new project they made before the load; without the file's
            ' name, Kaydet asks for one instead of writing that project over the file.
            DefMod.FileName = Nothing
            MsgBox("Proje dosyası açılamadı: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' A project file may name only the types that Proje's fields hold, directly or through the
    ''' fields of those, so reading a file from elsewhere builds no other class.
    ''' </summary>
    Private Class ProjeBinder
        Inherits Runtime.Serialization.SerializationBinder
        ''' <summary>
        ''' Holds every type a project file may contain. It is filled once, in the constructor, and
        ''' BindToType only reads it afterwards.
        ''' </summary>
        Private ReadOnly Turler As New HashSet(Of Type)

        ''' <summary>
        ''' Starts from Proje and grows the set by following field types outward. This runs once for
        ''' each binder, which means once for each Load_Binary call.
        ''' </summary>
        Public Sub New()
            TurEkle(GetType(Proje))
        End Sub

        ''' <summary>
        ''' Adds a type and, recursively, the declared types of all its instance fields. Take a
        ''' Proje field of type List(Of X): the walk adds List(Of X), then the X() array behind it,
        ''' then X, then X's own fields.
        ''' </summary>
        Private Sub TurEkle(ByVal Tur As Type)
            ' Primitive types are left out because the formatter writes them without calling the
            ' binder. The HashSet.Add test stops the recursion when a type has already been
            ' visited, so a type that holds itself, or a cycle between types, ends after one pass.
            If Tur.IsPrimitive OrElse Not Turler.Add(Tur) Then Exit Sub
            ' The element type of an array is added as well, because the array's own fields do not
            ' expose it.
            If Tur.IsArray Then TurEkle(Tur.GetElementType)
            ' Only declared field types are followed. An object held in a field typed as a base
            ' class, an interface or Object is accepted only if its exact type was reached some
            ' other way; otherwise loading that file fails.
            For Each Alan As Reflection.FieldInfo In Tur.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                TurEkle(Alan.FieldType)
            Next
        End Sub

        ''' <summary>
        ''' Called by the formatter for every type named in the stream, and returns the matching
        ''' whitelisted type. The search is linear, but the set is only as large as Proje's type
        ''' graph.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            For Each Tur As Type In Turler
                ' Both the type's full name and the assembly's full display name must match
                ' exactly. Because the display name includes the version, a file saved by a build
                ' with a different assembly version is rejected.
                If Tur.FullName = typeName And Tur.Assembly.FullName = assemblyName Then Return Tur
            Next
            ' This exception stops the deserialization, and Load_Binary's Catch reports it to the
            ' user.
            Throw New Runtime.Serialization.SerializationException("Proje dosyasında beklenmeyen tür: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Rebuilds Form1.TreeView1 from MyProje while keeping the user's view. It records which nodes
    ''' were expanded and selected, clears the tree, adds one node per project item, then re-expands
    ''' and reselects the matching nodes and colours them all. Nodes are matched by their position
    ''' in the tree, not by their text.
    ''' </summary>
    Public Sub RefreshTreeView()
        Try
            ' Loop counters for up to seven nested levels of project items, plus r for the ten
            ' deduction slots.
            Dim i, j, k, l, m, n, r As Long
            Dim pTip As String
            ' Disables the main window and shows the wait cursor for the whole rebuild. Both the
            ' success path and the Catch call AppWorking(False), so the window is re-enabled
            ' either way.
            AppWorking(True)
            Dim IsExpandeds As New ArrayList
            Dim ProjeNode As TreeNode


            ' The title shows the project's name at the time of the refresh, so a rename needs
            ' another refresh before it appears.
            Form1.Text = "Proje : " & MyProje.Name
            With Form1.TreeView1
                'Çalışıyor...
                Dim TempNode As TreeNode
                ' Takes a snapshot of the old tree six levels deep, from the root down to
                ' TempNode6. Each expanded node goes into IsExpandeds, and the last selected node
                ' seen becomes ProjeNode. The node objects themselves are kept and later matched
                ' by position through GetNodeByNode.
                For Each TempNode In Form1.TreeView1.Nodes
                    If TempNode.IsExpanded Then 'Expand edilmişler expand edilecekler arrayine atılıyor.
                        IsExpandeds.Add(TempNode)
                    End If
                    If TempNode.IsSelected Then 'Selected alınıyor.
                        ProjeNode = TempNode
                    End If
                    ColorOfNode(TempNode)
                    If TempNode.Nodes.Count > 0 Then
                        Dim TempNode2 As TreeNode
                        For Each TempNode2 In TempNode.Nodes
                            If TempNode2.IsExpanded Then
                                IsExpandeds.Add(TempNode2)
                            End If
                            If TempNode2.IsSelected Then
                                ProjeNode = TempNode2
                            End If
                            ColorOfNode(TempNode2)
                            If TempNode2.Nodes.Count > 0 Then
                                Dim TempNode3 As TreeNode
                                For Each TempNode3 In TempNode2.Nodes
                                    If TempNode3.IsExpanded Then
                                        IsExpandeds.Add(TempNode3)
                                    End If
                                    If TempNode3.IsSelected Then
                                        ProjeNode = TempNode3
                                    End If
                                    ColorOfNode(TempNode3)
                                    If TempNode3.Nodes.Count > 0 Then
                                        Dim TempNode4 As TreeNode
                                        For Each TempNode4 In TempNode3.Nodes
                                            If TempNode4.IsExpanded Then
                                                IsExpandeds.Add(TempNode4)
                                            End If
                                            If TempNode4.IsSelected Then
                                                ProjeNode = TempNode4
                                            End If
                                            ColorOfNode(TempNode4)
                                            If TempNode4.Nodes.Count > 0 Then
                                                Dim TempNode5 As TreeNode
                                                For Each TempNode5 In TempNode4.Nodes
                                                    If TempNode5.IsExpanded Then
                                                        IsExpandeds.Add(TempNode5)
                                                    End If
                                                    If TempNode5.IsSelected Then
                                                        ProjeNode = TempNode5
                                                    End If
                                                    ColorOfNode(TempNode5)
                                                    If TempNode5.Nodes.Count > 0 Then
                                                        Dim TempNode6 As TreeNode
                                                        ' Level five is the deepest level this snapshot
                                                        ' reaches, so the state of nodes below it is not
                                                        ' recorded.
                                                        For Each TempNode6 In TempNode5.Nodes
                                                            If TempNode6.IsSelected Then
                                                                ProjeNode = TempNode6
                                                            End If
                                                            If TempNode6.IsExpanded Then
                                                                IsExpandeds.Add(TempNode6)
                                                            End If
                                                            ColorOfNode(TempNode6)
                                                        Next
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
                ' Every old node goes here. From this point only the snapshot taken above links
                ' the new tree to the old one.
                .Nodes.Clear()
                ' The root key is just "P". Every other key is a prefix letter or two plus a
                ' 1-based index, which TypeOfKey and NumberOfKey later take apart.
                .Nodes.Add("P", "Proje: " & MyProje.Name)
                ' The rough-construction branch: Z<i> for each entry, X<j> for its jobs, C<k> for
                ' their work items, and V<l> below those. All loops start at 1, matching the
                ' 1-based collections, and a count of 0 adds nothing.
                For i = 1 To (MyProje.KabaINSAdet)
                    ' Moves the progress bar once per top-level entry. With three entries the
                    ' calls are (1,1,3), (2,1,3) and (3,1,3).
                    PBar1Move(i, 1, MyProje.KabaINSAdet)
                    ' The scale factor is shown in brackets. An entry named Temel with ScaleFactor
                    ' 2 reads "Kaba İnşaat: Temel [x2]".
                    .Nodes("P").Nodes.Add("Z" & CStr(i), "Kaba İnşaat: " & MyProje.KabaInsaati(i).Name & " [x" & MyProje.KabaInsaati(i).ScaleFactor & "]")
                    For j = 1 To MyProje.KabaInsaati(i).KabaInsIsAdet
                        ' Each new node is reached again through a chain of key lookups from the
                        ' root. The keys must therefore be unique among siblings for these paths
                        ' to find the node that was just added.
                        .Nodes("P").Nodes("Z" & CStr(i)).Nodes.Add("X" & CStr(j), MyProje.KabaInsaati(i).KabaInsIsı(j).Name)

                        For k = 1 To MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemAdet
                            ' Key C<k> under X<j>. Keys only need to be unique among siblings, so
                            ' C1 appears under every job.
                            .Nodes("P").Nodes("Z" & CStr(i)).Nodes("X" & CStr(j)).Nodes.Add("C" & CStr(k), MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Name)
                            For l = 1 To MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemAdet
                                ' Sub-items under a rough-construction work item take V keys.
                                ' Trucks and machines in the two loops below reuse V1, V2 and so
                                ' on under the same parent.
                                .Nodes("P").Nodes("Z" & CStr(i)).Nodes("X" & CStr(j)).Nodes("C" & CStr(k)).Nodes.Add("V" & CStr(l), MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Name)
                                ' Builds the tooltip one vbCr-separated line at a time: name,
                                ' value with unit, each non-zero deduction, then the comment text.
                                pTip = MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Name & vbCr
                                pTip += CStr(MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Deger) & " " & MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Birim & vbCr
                                ' Only deduction slots 1 to 10 are read. A slot holding 0 or a
                                ' negative number adds no line.
                                For r = 1 To 10
                                    If MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Minha(r) > 0 Then
                                        ' In this branch the deduction line has no separator. Slot
                                        ' 3 holding 2 reads "Minha(3)2", whereas the block, flat,
                                        ' floor and room branches below write "Minha(3) = 2".
                                        pTip += "Minha(" & CStr(r) & ")" & CStr(MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Minha(r)) & vbCr
                                    End If
                                Next
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).AltIsKalemi(l).Comments
                                ' This lookup by key is reliable because the sub-item loop runs
                                ' before any truck or machine V node is added. Nodes("V" & l)
                                ' therefore still finds the sub-item.
                                .Nodes("P").Nodes("Z" & CStr(i)).Nodes("X" & CStr(j)).Nodes("C" & CStr(k)).Nodes("V" & CStr(l)).ToolTipText = pTip
                            Next
                            For l = 1 To MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).KamyonAdet
                                ' Trucks reuse the V keys of the sub-items, so a lookup by key
                                ' would return the first node with that key. The node returned by
                                ' Add is kept instead and its tooltip set directly. TypeOfKey
                                ' reports these nodes as "KabaAltIsKalem" too.
                                Dim KamyonNode As TreeNode = .Nodes("P").Nodes("Z" & CStr(i)).Nodes("X" & CStr(j)).Nodes("C" & CStr(k)).Nodes.Add("V" & CStr(l), MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Kamyonu(l).Name)
                                pTip = MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Kamyonu(l).Name & vbCr
                                ' Sefer and Hacim are joined straight into the text, so they
                                ' appear in the current culture's number format.
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Kamyonu(l).Sefer & " sefer" & vbCr
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Kamyonu(l).Hacim & " m3" & vbCr
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).Kamyonu(l).Comment & vbCr
                                KamyonNode.ToolTipText = pTip
                            Next
                            For l = 1 To MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakineAdet
                                ' Machines also reuse V keys under the same work item, so, as with
                                ' trucks, the tooltip goes on the node object that Add returned.
                                Dim MakineNode As TreeNode = .Nodes("P").Nodes("Z" & CStr(i)).Nodes("X" & CStr(j)).Nodes("C" & CStr(k)).Nodes.Add("V" & CStr(l), MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakinesi(l).Name)
                                pTip = MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakinesi(l).Name & vbCr
                                ' The value and its unit share one tooltip line, with the comment
                                ' on the next.
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakinesi(l).Deger & " "
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakinesi(l).Birim & " " & vbCr
                                pTip += MyProje.KabaInsaati(i).KabaInsIsı(j).IsKalemi(k).IsMakinesi(l).Comment & vbCr
                                MakineNode.ToolTipText = pTip
                            Next

                        Next
                    Next
                Next
                ' The block branch: B<i> for each block. Under it come IB/AB for the block's own
                ' work items and D<j> for its flats, which are filled by the loops that follow.
                For i = 1 To MyProje.BlokAdet
                    PBar1Move(i, 1, MyProje.BlokAdet)
                    ' A block named A with ScaleFactor 3 is labelled "Blok: A [x3]".
                    .Nodes("P").Nodes.Add("B" & CStr(i), "Blok: " & MyProje.Bloku(i).Name & " [x" & MyProje.Bloku(i).ScaleFactor & "]")

                    'Blok Is Kalemleri
                    For j = 1 To MyProje.Bloku(i).IsKalemAdet
                        ' Block-level work items use IB, keeping them apart from the flats' D keys
                        ' under the same block node.
                        .Nodes("P").Nodes("B" & CStr(i)).Nodes.Add("IB" & CStr(j), MyProje.Bloku(i).IsKalemi(j).Name)
                        For k = 1 To MyProje.Bloku(i).IsKalemi(j).AltIsKalemAdet
                            ' AB sub-items carry the same tooltip layout as the other sub-item
                            ' nodes, built from the same fields.
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes("IB" & CStr(j)).Nodes.Add("AB" & CStr(k), MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Name)
                            pTip = MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Name & vbCr
                            pTip += CStr(MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Deger) & " " & MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Birim & vbCr
                            For r = 1 To 10
                                If MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Minha(r) > 0 Then
                                    pTip += "Minha(" & CStr(r) & ")" & CStr(MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Minha(r)) & vbCr
                                End If
                            Next
                            pTip += MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Comments
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes("IB" & CStr(j)).Nodes("AB" & CStr(k)).ToolTipText = pTip
                        Next
                    Next

                    ' Each flat becomes D<j> under its block. Under it go work items (ID/AD),
                    ' bricks (T<k>) and floors (K<k>), in that order.
                    For j = 1 To MyProje.Bloku(i).DaireAdet
                        ' String.Contains is an ordinal, case-sensitive test. Only names
                        ' containing one of these exact phrases skip the "Daire: " prefix;
                        ' "otopark" in lower case would still get it.
                        If MyProje.Bloku(i).Dairesi(j).Name.Contains("Merdiven Sahanlık") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Dış Cephe") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Apartman Holü") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Telefon") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Su Deposu") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Otopark") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Yürüyüş-Yolları-Site Duvarları") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Doğalgaz") Or _
                            MyProje.Bloku(i).Dairesi(j).Name.Contains("Su Deposu") Then
                            ' Shared areas show their bare name, so a flat named "Otopark 1" with
                            ' ScaleFactor 1 reads "Otopark 1 [x1]".
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes.Add("D" & CStr(j), "" & MyProje.Bloku(i).Dairesi(j).Name & " [x" & MyProje.Bloku(i).Dairesi(j).ScaleFactor & "]")
                        Else
                            ' Any other flat reads, for example, "Daire: D3 [x1]".
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes.Add("D" & CStr(j), "Daire: " & MyProje.Bloku(i).Dairesi(j).Name & " [x" & MyProje.Bloku(i).Dairesi(j).ScaleFactor & "]")
                        End If


                        'Daire Is Kalemleri
                        For k = 1 To MyProje.Bloku(i).Dairesi(j).IsKalemAdet
                            ' Flat-level work items use ID, which keeps them apart from the T and
                            ' K siblings under the same flat.
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes.Add("ID" & CStr(k), MyProje.Bloku(i).Dairesi(j).IsKalemi(k).Name)
                            For l = 1 To MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemAdet
                                ' Sub-items of a flat work item are AD<l>. Machines under the same
                                ' work item below reuse these AD keys.
                                .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("ID" & CStr(k)).Nodes.Add("AD" & CStr(l), MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Name)
                                pTip = MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Name & vbCr
                                pTip += CStr(MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Deger) & " " & MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Birim & vbCr
                                For r = 1 To 10
                                    If MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Minha(r) > 0 Then
                                        ' Here the deduction line includes " = ", unlike the
                                        ' rough-construction and block tooltips.
                                        pTip += "Minha(" & CStr(r) & ") = " & CStr(MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Minha(r)) & vbCr
                                    End If
                                Next
                                pTip += MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Comments
                                .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("ID" & CStr(k)).Nodes("AD" & CStr(l)).ToolTipText = pTip
                            Next


                            For l = 1 To MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakineAdet
                                ' As with rough-construction machines, the AD key can repeat the
                                ' key of a sub-item. The tooltip is therefore set on the node
                                ' object that Add returned, and TypeOfKey reports these nodes as
                                ' "AltIsKalem".
                                Dim MakineNode As TreeNode = .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("ID" & CStr(k)).Nodes.Add("AD" & CStr(l), MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakinesi(l).Name)
                                pTip = MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakinesi(l).Name & vbCr
                                pTip += MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakinesi(l).Deger & " "
                                pTip += MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakinesi(l).Birim & " " & vbCr
                                pTip += MyProje.Bloku(i).Dairesi(j).IsKalemi(k).IsMakinesi(l).Comment & vbCr
                                MakineNode.ToolTipText = pTip
                            Next
                        Next


                        'Tuglalar
                        For k = 1 To MyProje.Bloku(i).Dairesi(j).TuglaAdet
                            ' Brick nodes show the brick's Cins and no scale factor; they have no
                            ' children in this tree.
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes.Add("T" & CStr(k), "Tuğla: " & MyProje.Bloku(i).Dairesi(j).Tuglasi(k).Cins)
                        Next

                        'Katlar
                        For k = 1 To MyProje.Bloku(i).Dairesi(j).KatAdet
                            ' Floors are K<k> under the flat, labelled "Kat: " plus the name and
                            ' scale factor in brackets.
                            .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes.Add("K" & CStr(k), "Kat: " & MyProje.Bloku(i).Dairesi(j).Kati(k).Name & " [x" & MyProje.Bloku(i).Dairesi(j).Kati(k).ScaleFactor & "]")

                            'Kat is Kalemleri
                            For l = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemAdet
                                ' Floor-level work items use IK so they do not clash with the O<l>
                                ' room nodes added under the same floor.
                                .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes.Add("IK" & CStr(l), MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).Name)
                                For m = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemAdet
                                    ' AK sub-items carry the same tooltip layout, with " = " in
                                    ' the deduction lines.
                                    .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes("IK" & CStr(l)).Nodes.Add("AK" & CStr(m), MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Name)
                                    pTip = MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Name & vbCr
                                    pTip += CStr(MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Deger) & " " & MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Birim & vbCr
                                    For r = 1 To 10
                                        If MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Minha(r) > 0 Then
                                            pTip += "Minha(" & CStr(r) & ") = " & CStr(MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Minha(r)) & vbCr
                                        End If
                                    Next
                                    pTip += MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Comments
                                    .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes("IK" & CStr(l)).Nodes("AK" & CStr(m)).ToolTipText = pTip
                                Next
                            Next


                            'ODALAR
                            For l = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).OdaAdet
                                ' Room labels have no type prefix, only the room's name and its
                                ' scale factor.
                                .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes.Add("O" & CStr(l), MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name & " [x" & MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).ScaleFactor & "]")


                                For m = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemAdet
                                    ' Room work items use a bare I, and their sub-items a bare A.
                                    ' These are the deepest nodes in the tree, at level six
                                    ' counting the root as zero.
                                    .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes("O" & CStr(l)).Nodes.Add("I" & CStr(m), MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).Name)
                                    For n = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemAdet
                                        ' The chain of key lookups here runs seven levels deep, so
                                        ' every key on the path must be unique among its siblings.
                                        .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes("O" & CStr(l)).Nodes("I" & CStr(m)).Nodes.Add("A" & CStr(n), MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Name)
                                        pTip = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Name & vbCr
                                        pTip += CStr(MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Deger) & " " & MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Birim & vbCr
                                        For r = 1 To 10
                                            If MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Minha(r) > 0 Then
                                                pTip += "Minha(" & CStr(r) & ") = " & CStr(MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Minha(r)) & vbCr
                                            End If
                                        Next
                                        pTip += MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Comments
                                        ' Sets the tooltip through the full key path, which is
                                        ' safe here because rooms add only sub-items under a work
                                        ' item.
                                        .Nodes("P").Nodes("B" & CStr(i)).Nodes("D" & CStr(j)).Nodes("K" & CStr(k)).Nodes("O" & CStr(l)).Nodes("I" & CStr(m)).Nodes("A" & CStr(n)).ToolTipText = pTip
                                    Next
                                Next
                            Next
                        Next
                    Next
                Next
                ' The root is always expanded, whatever its state was before. GetNodeByNode only
                ' searches below the root, so the root could not be restored from the snapshot
                ' anyway.
                .Nodes("P").Expand()
                Dim EnyNode As TreeNode
                ' Re-expands nodes by position. If an item was inserted or removed before a
                ' refresh, the positions shift and the neighbouring node is expanded instead.
                For Each EnyNode In IsExpandeds
                    ' The snapshot node is matched by its NodeUniqueIndex path, the chain of
                    ' sibling indexes from the node up to the root, against the new nodes below
                    ' the root. Nothing is returned when no node sits at that position any more.
                    Dim ys As TreeNode = GetNodeByNode(EnyNode, .Nodes("P"))
                    If Not (IsNothing(ys)) Then
                        ys.Expand()
                    End If
                Next
                ' The old selection is restored the same way. If nothing was selected, ProjeNode
                ' is Nothing and GetNodeByNode returns Nothing, so the selection is left unset.
                Dim yst As TreeNode = GetNodeByNode(ProjeNode, .Nodes("P"))
                If Not (IsNothing(yst)) Then
                    .SelectedNode = yst
                    ' A selected node that has children is also expanded, so its contents show
                    ' right after the refresh.
                    If HasChildNode(yst) Then
                        yst.Expand()
                    End If
                End If
                ' Colours the rebuilt nodes. The colours set during the snapshot pass went onto
                ' the old node objects, which were removed by the Clear above. This pass also
                ' stops at level five.
                For Each TempNode In Form1.TreeView1.Nodes
                    ColorOfNode(TempNode)
                    If TempNode.Nodes.Count > 0 Then
                        Dim TempNode2 As TreeNode
                        For Each TempNode2 In TempNode.Nodes
                            ColorOfNode(TempNode2)
                            If TempNode2.Nodes.Count > 0 Then
                                Dim TempNode3 As TreeNode
                                For Each TempNode3 In TempNode2.Nodes
                                    ColorOfNode(TempNode3)
                                    If TempNode3.Nodes.Count > 0 Then
                                        Dim TempNode4 As TreeNode
                                        For Each TempNode4 In TempNode3.Nodes
                                            ColorOfNode(TempNode4)
                                            If TempNode4.Nodes.Count > 0 Then
                                                Dim TempNode5 As TreeNode
                                                For Each TempNode5 In TempNode4.Nodes
                                                    ColorOfNode(TempNode5)
                                                    If TempNode5.Nodes.Count > 0 Then
                                                        Dim TempNode6 As TreeNode
                                                        For Each TempNode6 In TempNode5.Nodes
                                                            ColorOfNode(TempNode6)
                                                        Next
                                                    End If
                                                Next
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
                ' The font is set after the rebuild, so it applies to the whole tree in one step.
                .Font = Form1Font
                ' Called after the tree and its selection are final, so whatever it checks sees
                ' the new tree.
                Form1.Form1Enableds()
            End With
            ' Re-enables the main window on the normal path; Exit Sub then skips the Catch.
            AppWorking(False)
            Exit Sub
        Catch ex As Exception
            ' An exception partway through leaves the tree as far as it was built. The window is
            ' still re-enabled before the error is logged.
            AppWorking(False)
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Searches the descendants of ParentNode for the node at the same position as MyNode,
    ''' comparing NodeUniqueIndex strings, so MyNode may belong to a tree that no longer exists.
    ''' ParentNode itself is never compared.
    ''' </summary>
    Private Function GetNodeByNode(ByVal MyNode As TreeNode, ByVal ParentNode As TreeNode) As TreeNode
        Try
            ' Either argument being Nothing gives Nothing at once. RefreshTreeView relies on this
            ' when nothing was selected.
            If IsNothing(MyNode) Or IsNothing(ParentNode) Then
                Return Nothing
            End If
            Dim TempNode As New TreeNode
            Dim inTempNode As TreeNode
            ' All direct children are checked before any recursion, so a match at a shallower
            ' level is found before the search goes deeper.
            For Each TempNode In ParentNode.Nodes
                If NodeUniqueIndex(MyNode) = NodeUniqueIndex(TempNode) Then
                    Return TempNode
                End If
            Next
            ' A depth-first descent into each child in turn; the first match found in any subtree
            ' is returned. If nothing matches, control falls off the end and the function returns
            ' Nothing.
            For Each TempNode In ParentNode.Nodes
                inTempNode = GetNodeByNode(MyNode, TempNode)
                If Not (IsNothing(inTempNode)) Then
                    Return inTempNode
                End If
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
    ''' Builds a position key from the node's own index and each ancestor's index up to the root.
    ''' Because it uses only positions, nodes in two separate trees get equal keys when they sit at
    ''' the same place.
    ''' </summary>
    Public Function NodeUniqueIndex(ByVal xNode As TreeNode) As String
        Try
            Dim pNode As TreeNode
            Dim Level As Long
            Dim Index As Long
            Dim Text As String = ""
            pNode = xNode
            ' Level is the node's depth, 0 for a root, so the loop below runs Level + 1 times,
            ' once per node from this one up to the root.
            Index = xNode.Level
            For Level = Index To 0 Step -1
                ' Str puts a leading space before a non-negative number, and that space separates
                ' the parts. The third child (Index 2) of the first child (Index 0) of root 0
                ' gives " 2 0 0", read from the node upward.
                Text = Text & Str(pNode.Index)
                ' Index is the starting depth and does not change, so for any non-root node the
                ' walk steps to the parent on every pass. The last pass lands on the root's
                ' parent, which is never read.
                If Index > 0 Then
                    pNode = pNode.Parent
                End If
            Next Level
            Return Text
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Function

    Private Function GetNodeByKey(ByVal pKey As String, ByVal MyNode As TreeNode) As TreeNode
        Try
            Dim TempNode As New TreeNode
            For Each TempNode In MyNode.Nodes
                If TempNode.Name = pKey Then
                    Return TempNode
                ElseIf HasChildNode(TempNode) Then
                    Return GetNodeByKey(pKey, TempNode)
                Else
                    Return Nothing
                End If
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
    ''' Reports whether the node has any children. If pNode is Nothing, the exception is logged and
    ''' the result is False, the Boolean default.
    ''' </summary>
    Private Function HasChildNode(ByVal pNode As TreeNode) As Boolean
        Try
            If pNode.Nodes.Count > 0 Then
                Return True
            Else
                Return False
            End If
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
    ''' Maps a tree key to the kind of project item it stands for, judging by its first character
    ''' alone.
    ''' </summary>
    Public Function TypeOfKey(ByVal NodeName As String) As String
        Try
            Select Case Mid(NodeName, 1, 1)
                Case "P"
                    Return "Proje"
                Case "Z"
                    Return "KabaInsaat"
                Case "X"
                    Return "KabaInsaatIsı"
                Case "C"
                    Return "KabaIsKalem"
                Case "V"
                    Return "KabaAltIsKalem"
                Case "B"
                    Return "Blok"
                Case "D"
                    Return "Daire"
                Case "K"
                    Return "Kat"
                Case "O"
                    Return "Oda"
                Case "I"
                    Return "IsKalem"
                Case "A"
                    Return "AltIsKalem"
                Case "T"
                    Return "Tugla"
                ' Unknown first letters, and an empty key, give an empty string.
                Case Else
                    Return ""
            End Select
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Function

    Public Sub ColorOfNode(ByRef xNode As TreeNode)
        Try
            ' A key whose first letter matches no case leaves the node's colours unchanged.
            Select Case Mid(xNode.Name, 1, 1)
                Case "P"
                    xNode.BackColor = PArkaColor
                    xNode.ForeColor = POnColor
                Case "Z"
                    xNode.BackColor = ZArkaColor
                    xNode.ForeColor = ZOnColor
                Case "X"
                    xNode.BackColor = XArkaColor
                    xNode.ForeColor = XOnColor
                Case "C"
                    xNode.BackColor = CArkaColor
                    xNode.ForeColor = COnColor
                Case "V"
                    xNode.BackColor = VArkaColor
                    xNode.ForeColor = VOnColor
                Case "B"
                    xNode.BackColor = BArkaColor
                    xNode.ForeColor = BOnColor
                Case "D"
                    xNode.BackColor = DArkaColor
                    xNode.ForeColor = DOnColor
                Case "K"
                    xNode.BackColor = KArkaColor
                    xNode.ForeColor = KOnColor
                Case "O"
                    xNode.BackColor = OArkaColor
                    xNode.ForeColor = OOnColor
                Case "I"
                    xNode.BackColor = IArkaColor
                    xNode.ForeColor = IOnColor
                Case "A"
                    xNode.BackColor = AArkaColor
                    xNode.ForeColor = AOnColor
                Case "T"
                    xNode.BackColor = TArkaColor
                    xNode.ForeColor = TOnColor
            End Select
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

#Region " Scripting Functions "

    ''' <summary>
    ''' Returns the index number carried in a key, such as 12 for a key built as "IB" &amp;
    ''' CStr(12).
    ''' </summary>
    Public Function NumberOfKey(ByVal NodeName As String) As Long
        ' The function's default is 0. On a failure the Catch returns nothing explicitly, so
        ' callers get 0; no key built by RefreshTreeView has index 0, so 0 always means no number
        ' was found.
        NumberOfKey = Nothing
        Try
            Dim i As Long
            Dim Texi As Long
            Dim Num As Long
            Texi = 0
            Num = 0
            ' Counts the characters that TextLockInteger accepts and remembers where the first one
            ' stands. The later Mid assumes that all accepted characters form one unbroken run.
            For i = 1 To NodeName.Length
                Dim xpoint As Int16 = Asc(Mid(NodeName, i, 1))
                ' The character's ANSI code, as returned by Asc, is what gets tested.
                If TextLockInteger(xpoint) Then
                    If Num = 0 Then
                        Num = i
                    End If
                    Texi = Texi + 1
                End If
            Next
            ' For "IB12", if the codes of '1' and '2' are accepted and the letters are not, Num is
            ' 3 and Texi is 2, so Mid gives "12" and CLng gives 12. With no accepted character Num
            ' stays 0, Mid rejects the start position 0, and the Catch returns 0.
            Return CLng(Mid(NodeName, Num, Texi))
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
    ''' Fills MyItems with one name/value pair for every measurable value under every block,
    ''' appending each pair. The names are the item names joined with dots. Rough-construction
    ''' entries contribute nothing, because only MyProje.Bloku is walked.
    ''' </summary>
    Public Sub SagTusItemleri(ByRef MyItems() As CalcItemType)
        Try
            Dim i, j, k, l, m, n, yIndex As Long
            ' Starting at -1 means the first pair lands at index 0, and in the end the array's
            ' upper bound is the number of pairs minus one.
            yIndex = -1
            ' The order is fixed: block work items first, then for each flat its card values, its
            ' work items, and then for each floor its work items and its rooms.
            For i = 1 To MyProje.BlokAdet
                'Blok 
                For j = 1 To MyProje.Bloku(i).IsKalemAdet
                    For k = 1 To MyProje.Bloku(i).IsKalemi(j).AltIsKalemAdet
                        yIndex = yIndex + 1
                        ' The array grows by one element for every value, copying it each time.
                        ' For a project with thousands of values this is the slowest step.
                        ReDim Preserve MyItems(yIndex)
                        ' Name is built with &= and ReDim Preserve keeps existing elements. The
                        ' array passed in should therefore be empty or Nothing, or the new text is
                        ' appended to names that are already there.
                        MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                        MyItems(yIndex).Name &= "."
                        MyItems(yIndex).Name &= MyProje.Bloku(i).IsKalemi(j).Name
                        MyItems(yIndex).Name &= "."
                        MyItems(yIndex).Name &= MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Name
                        ' Work-item values are stored as strings through CStr, so they follow the
                        ' current culture's number format.
                        MyItems(yIndex).Value = CStr(MyProje.Bloku(i).IsKalemi(j).AltIsKalemi(k).Deger)
                    Next
                Next
                'Daire
                For j = 1 To MyProje.Bloku(i).DaireAdet
                    ' The flat's type decides which card supplies its summary values: "dc" reads
                    ' DCCard, "ms" reads MSCard, and any other value, including an empty one,
                    ' reads AHCard.
                    Select Case MyProje.Bloku(i).Dairesi(j).DaireType
                        ' A "dc" flat adds two totals and then three values for each floor of its
                        ' card. These are named like "A.D1.Toplam Yüzey Alanı" and
                        ' "A.D1.Kat:1.Alanı".
                        Case "dc"
                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= ".Toplam Yüzey Alanı"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).DCCard.ToplamYuzeyAlani

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= ".Toplam Yükseklik"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).DCCard.YukseklikToplam

                            ' Floor 0 of the card's arrays is skipped. A card whose Alan array has
                            ' length 4 yields floors 1 to 3, so 9 values plus the two totals, 11
                            ' pairs in all.
                            For k = 1 To MyProje.Bloku(i).Dairesi(j).DCCard.Alan.Length - 1
                                yIndex = yIndex + 1
                                ReDim Preserve MyItems(yIndex)
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= "Kat:" & CStr(k)
                                MyItems(yIndex).Name &= ".Çevresi"
                                ' The perimeter is stored net of its deduction. Cevre(1) = 40 with
                                ' CevreMinha(1) = 5 gives 35.
                                MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).DCCard.Cevre(k) - MyProje.Bloku(i).Dairesi(j).DCCard.CevreMinha(k)

                                yIndex = yIndex + 1
                                ReDim Preserve MyItems(yIndex)
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= "Kat:" & CStr(k)
                                MyItems(yIndex).Name &= ".Alanı"
                                MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).DCCard.Alan(k) - MyProje.Bloku(i).Dairesi(j).DCCard.AlanMinha(k)

                                yIndex = yIndex + 1
                                ReDim Preserve MyItems(yIndex)
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= "Kat:" & CStr(k)
                                MyItems(yIndex).Name &= ".Çıkma Tavan Alanı"
                                MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).DCCard.CikmaTavanAlan(k)
                            Next
                        ' An "ms" flat adds seven values from MSCard, named like "A.D1.Alan" and
                        ' "A.D1.hk".
                        Case "ms"
                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= "Alan"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.Alan

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= "Cevre"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.Cevre

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "ha"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.ha

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hb"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.hb

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hk"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.hk

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hs"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.hs

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "sk"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).MSCard.sk
                        ' Every other flat adds the same seven names from AHCard.
                        Case Else
                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= "Alan"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.Alan

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= ""
                            MyItems(yIndex).Name &= "Cevre"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.Cevre

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "ha"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.ha

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hb"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.hb

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hk"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.hk

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "hs"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.hs

                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= "sk"
                            MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).AHCard.sk
                    End Select


                    'Daire Is Kalemleri
                    For k = 1 To MyProje.Bloku(i).Dairesi(j).IsKalemAdet
                        ' Flat work items add one pair per sub-item, named
                        ' block.flat.workItem.subItem.
                        For l = 1 To MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemAdet
                            yIndex = yIndex + 1
                            ReDim Preserve MyItems(yIndex)
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).IsKalemi(k).Name
                            MyItems(yIndex).Name &= "."
                            MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Name
                            MyItems(yIndex).Value = CStr(MyProje.Bloku(i).Dairesi(j).IsKalemi(k).AltIsKalemi(l).Deger)
                        Next
                    Next

                    ' Floors are walked under each flat, whatever the flat's type, so a "dc" flat
                    ' can contribute both card floors and floor items.
                    For k = 1 To MyProje.Bloku(i).Dairesi(j).KatAdet
                        'Kat is Kalemleri
                        For l = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemAdet
                            ' Floor work items add names of the form
                            ' block.flat.floor.workItem.subItem.
                            For m = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemAdet
                                yIndex = yIndex + 1
                                ReDim Preserve MyItems(yIndex)
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).Name
                                MyItems(yIndex).Name &= "."
                                MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Name
                                MyItems(yIndex).Value = CStr(MyProje.Bloku(i).Dairesi(j).Kati(k).IsKalemi(l).AltIsKalemi(m).Deger)
                            Next
                        Next

                        'ODALAR
                        For l = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).OdaAdet
                            ' Rooms are told apart by their exact name. Only a room named exactly
                            ' "Bahçe" reads the eleven BCCard values; every other room adds nine
                            ' values of its own.
                            Select Case MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                ' The garden values are named like "A.D1.Zemin.Bahçe.Adolgu", one
                                ' for each BCCard field.
                                Case "Bahçe"
                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Adolgu"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Adolgu

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Alan"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Alan

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "BHACakil"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.BHACakil

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "BHAToprak"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.BHAToprak

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Cevre"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Cevre

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Ckorkuluk"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Ckorkuluk

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Cparapet"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Cparapet

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Hcakil"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Hcakil

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Hdolgu"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Hdolgu

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Hkorkuluk"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Hkorkuluk

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "HParapet"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.HParapet

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Htoprak"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).BCCard.Htoprak

                                ' Ordinary rooms add Alan, Çevre and seven height-type values, for
                                ' example "A.D1.Zemin.Salon.Alan".
                                Case Else
                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Alan"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Alan

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "Çevre"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Cevre

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "ha"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).ha

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "hb"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hb()

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "hd"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hd

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "hk"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hk

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    ' The label is written "hş", but the value comes from the
                                    ' room's hs.
                                    MyItems(yIndex).Name &= "hş"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hs

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= "hser"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hser

                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    ' The label is "sk", but the value is read from the room's
                                    ' hsk.
                                    MyItems(yIndex).Name &= "sk"
                                    MyItems(yIndex).Value = MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).hsk
                            End Select

                            ' Room work items follow the room's own values, one pair per sub-item,
                            ' named block.flat.floor.room.workItem.subItem.
                            For m = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemAdet
                                For n = 1 To MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemAdet
                                    yIndex = yIndex + 1
                                    ReDim Preserve MyItems(yIndex)
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).Name
                                    MyItems(yIndex).Name &= "."
                                    MyItems(yIndex).Name &= MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Name
                                    ' Unlike the other pairs, this value is added to whatever the
                                    ' element already held rather than assigned. An element passed
                                    ' in with Value "3" and a Deger of 2 ends up as "5".
                                    MyItems(yIndex).Value = CStr(CDbl(MyItems(yIndex).Value) + MyProje.Bloku(i).Dairesi(j).Kati(k).Odasi(l).IsKalemi(m).AltIsKalemi(n).Deger)
                                Next
                            Next

                        Next
                    Next

                Next


            Next
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Sets the main window's progress bar to one step of a loop, for example (2, 1, 5) for the
    ''' second of five blocks.
    ''' </summary>
    Public Sub PBar1Move(ByVal ValIterator As Integer, ByVal MinVal As Integer, ByVal MaxVal As Integer)
        Try
            With MDIMain.Pbar1
                .Step = 1
                ' The range is reset on every call, so consecutive loops of different lengths can
                ' each use the bar without any setup of their own.
                .Maximum = MaxVal
                .Minimum = MinVal
                ' A value outside Minimum..Maximum makes the bar throw. The Catch logs it and the
                ' bar keeps its earlier value.
                .Value = ValIterator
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
    ''' Switches the main window between busy and idle states. A call with True must be matched by a
    ''' call with False, or the window stays disabled.
    ''' </summary>
    Public Sub AppWorking(ByVal Working As Boolean)
        If Working = True Then
            MDIMain.Enabled = False
            MDIMain.Cursor = Cursors.WaitCursor
            MDIMain.Status2.Text = "Çalşıyor..."
        ElseIf Working = False Then
            MDIMain.Enabled = True
            MDIMain.Cursor = Cursors.Arrow
            MDIMain.Status2.Text = "Tamam..."
            ' The beep marks the end of every long task that closes with AppWorking(False),
            ' including one that ended in an error.
            Beep()
        End If
    End Sub
End Module
