' Handles the tree view's context-menu commands that add, delete, cut, copy and paste entries of
' the project model MyProje. Each handler finds its model object by walking up from
' TreeView1.SelectedNode through its parents and turning each node's Name into an index with
' NumberOfKey, so the tree's nesting must mirror the model's nesting (blok, daire, kat, oda, work
' item, sub item; and kaba insaat, its works, work items, sub items). Every handler that changes
' the model first stores a clone of it in UndoProje, then edits, then calls RefreshTreeView to
' rebuild the tree from the model. Copy and cut put a clone in CopyKabaIns or CopyBlok, and the
' paste handlers clone that again when adding it. Failures are caught and written to
' AddtoAppDebugger, and the user sees no message.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Kaba Insaat Duzenle "
    '------------------------------------------------------------------------
    'KABA INSAAT TYPE--------------------------------------------------------
    '------------------------------------------------------------------------
    Private Sub KabaAltIsKalemEkle_Click(sender As Object, e As EventArgs) Handles KabaAltIsKalemEkle.Click
        Try

            ' The undo snapshot is taken before the selection is inspected. It is therefore
            ' replaced on every click, including the "Yeni İş Kalemi" refusal and any failure
            ' below, and in those cases it equals the unchanged project.
            UndoProje = MyProje.Clone()

            Dim Node As TreeNode = TreeView1.SelectedNode
            ' The selected node is a work item. Its parent indexes KabaInsIsı and its grandparent
            ' indexes KabaInsaati. A node with fewer than two ancestors makes Parent.Parent
            ' Nothing, and the exception lands in the Catch before anything is added.
            Dim index As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            Dim indexParent As Long =NumberOfKey( TreeView1.SelectedNode.Parent.Name)
            Dim indexParentParent As Long =NumberOfKey( TreeView1.SelectedNode.Parent.Parent.Name)
            ' The work item's ID is read before the text check below. The whole three-level path
            ' must therefore resolve even when the click ends in the refusal message.
            Dim id As Long = MyProje.KabaInsaati(indexParentParent).KabaInsIsı(indexParent).IsKalemi(index).ID
            ' A node still showing the default text "Yeni İş Kalemi" is refused. Children can then
            ' only be added under work items that have been defined.
            Select Case Node.Text
                Case "Yeni İş Kalemi"
                    MsgBox("İş kalemi tanımlanmadan alt iş kalemi girilemez", MsgBoxStyle.Critical, "ALT İŞ KALEMİ EKLE")
                    Exit Sub
                Case Else
                    ' The ID decides which child collection gets the new entry. For example, ID 26
                    ' adds a Kamyon, ID 44 adds an IsMakine, and any other value, such as 30, adds
                    ' a SubIsKalem. These ID sets must match those in KabaAltIsKalemDelete_Click,
                    ' which uses the parent's ID to decide which collection a child index points
                    ' into.
                    Select Case id
                        Case 15, 26 'Kamyon
                            MyProje.KabaInsaati(indexParentParent).KabaInsIsı(indexParent).IsKalemi(index).AddKamyonu(New Kamyon("Yeni Kamyon"))
                        Case 16, 27, 41, 42, 43, 44, 45, 46, 47, 51 'Is makineleri
                            MyProje.KabaInsaati(indexParentParent).KabaInsIsı(indexParent).IsKalemi(index).AddIsMakine(New IsMakine("Yeni İş Makinesi"))
                        Case Else
                            MyProje.KabaInsaati(indexParentParent).KabaInsIsı(indexParent).IsKalemi(index).AddSubIskalem(New SubIsKalem("Yeni Alt İş Kalemi"))
                    End Select
            End Select

            ' The new child appears as a node only after this rebuild. An exception above skips
            ' the rebuild, so the tree stays as it was.
            RefreshTreeView()
        Catch ex As Exception
            ' The exception is only logged, with its source, stack trace and message, and the
            ' handler then returns normally. Every handler in this file ends with this same block,
            ' so a failed edit leaves no visible trace beyond the log.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
#End Region


#Region "Orta Insaat Duzenle "
    '------------------------------------------------------------------------
    'ORTA INSAAT TYPE--------------------------------------------------------
    '***********************************************************************
    'BLOK DELETE***********************************************************
    '***********************************************************************
    Private Sub BlokSilMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokSilMenuItem.Click
        Try
           
            ' The snapshot goes to UndoProje before the removal, so the state before this delete
            ' is kept.
            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' Only the selected node's own index is needed. The node is taken to be a blok whose
            ' key indexes MyProje.Bloku directly.
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' Reading the name first means that an index which does not resolve throws here,
            ' before RemoveBlok is reached.
            Dim sName = MyProje.Bloku(IndexOfSelectedItem).Name
            MyProje.RemoveBlok(IndexOfSelectedItem)

            ' Rebuilding removes the deleted blok's node, so no later command can read a key for
            ' an entry that no longer exists.
            RefreshTreeView()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    '***********************************************************************
    'BLOK PASTE************************************************************
    '***********************************************************************
    Private Sub BlokPasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokPasteToolStripMenuItem.Click
        Try

            UndoProje = MyProje.Clone()

            ' A further Clone of CopyBlok is added, so the clipboard object itself is not handed
            ' to the project and can be pasted again. If nothing has been copied or cut yet,
            ' CopyBlok is Nothing: the call throws into the Catch, and only the undo snapshot has
            ' changed.
            MyProje.AddBlok(CType(CopyBlok.Clone, Blok))

            RefreshTreeView()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    '***********************************************************************
    'Daire DELETE*********************************************************
    '***********************************************************************
    Private Sub DaireSilMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireSilMenuItem.Click, DaireSil2.Click
        Try

            UndoProje = MyProje.Clone()

            ' This handler serves both DaireSilMenuItem and DaireSil2. In both cases the selected
            ' node is a daire, and its parent is the blok that owns it.
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim sName = MyProje.Bloku(PindexOfSelectedItem).Dairesi(IndexOfSelectedItem).Name
            ' The parent index selects the blok and the node's own index selects the daire within
            ' it. For example, keys giving 3 and 1 remove Bloku(3).Dairesi(1).
            MyProje.Bloku(PindexOfSelectedItem).RemoveDaire(IndexOfSelectedItem)

            RefreshTreeView()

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


#Region "Ince Insaat Duzenle "

    '------------------------------------------------------------------------
    'INCE INSAAT Edit TYPEs--------------------------------------------------------
    '***********************************************************************
    'KAT DELETE***********************************************************
    '***********************************************************************
    Private Sub KatSilMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatSilMenuItem.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' A kat node's parent is its daire and its grandparent is its blok. The three indices
            ' are applied outermost first, as Bloku(grandparent).Dairesi(parent).RemoveKat(self).
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
            ' The name is read first as a check: a key that does not resolve throws here, and
            ' RemoveKat is never called.
            Dim sName = MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).Kati(IndexOfSelectedItem).Name
            MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).RemoveKat(IndexOfSelectedItem)

            RefreshTreeView()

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

#Region "ODA TYPE"
    '------------------------------------------------------------------------
    'ODA TYPE--------------------------------------------------------
    Private Sub TuglaSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuglaSil.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' A tugla hangs directly under a daire rather than under a kat. So its parent indexes
            ' Dairesi and its grandparent indexes Bloku.
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
            ' Cins is read here rather than Name. A bad index still throws before RemoveTugla.
            Dim StuglasiName = MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).Tuglasi(IndexOfSelectedItem).Cins
            MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).RemoveTugla(IndexOfSelectedItem)

            RefreshTreeView()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub OdaSilMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaSilMenuItem.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' Four levels are resolved: the oda (self), its kat (parent), its daire (grandparent)
            ' and its blok (great-grandparent). For example, keys giving 0, 2, 1 and 3 address
            ' Bloku(3).Dairesi(1).Kati(2).RemoveOda(0).
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
            Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
            Dim sName = MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).Kati(PindexOfSelectedItem).Odasi(IndexOfSelectedItem).Name
            MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).Kati(PindexOfSelectedItem).RemoveOda(IndexOfSelectedItem)


            RefreshTreeView()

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

#Region "ONAY TYPEs"
    '------------------------------------------------------------------------
    'ONAY TYPEs--------------------------------------------------------
    '***********************************************************************
    'ONAY DELETE***********************************************************
    '***********************************************************************
    Private Sub IsKalemiSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsKalemiSil.Click
        Dim DeletedType As String
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' TreeNode.Level counts ancestors, with root nodes at 0. The depth of the selected
            ' work item therefore tells which container owns it: 2 for a blok, 3 for a daire, 4
            ' for a kat, 5 for an oda. Each deeper case adds one more Parent hop to the path.
            Dim Level As Long = SelectedNode.Level
            Select Case Level
                Case 5 'Oda
                    DeletedType = "oda"
                    ' At level 5 the parent is the oda, then come the kat, the daire and the blok.
                    ' The blok index comes from the fourth ancestor.
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
                    Dim PPPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Parent.Name)
                    Dim sName = MyProje.Bloku(PPPPindexOfSelectedItem).Dairesi(PPPindexOfSelectedItem).Kati(PPindexOfSelectedItem).Odasi(PindexOfSelectedItem).IsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPPPindexOfSelectedItem).Dairesi(PPPindexOfSelectedItem).Kati(PPindexOfSelectedItem).Odasi(PindexOfSelectedItem).RemoveIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case 4 'Kat
                    DeletedType = "kat"
                    ' At level 4 the parent is the kat, and the blok index comes from the third
                    ' ancestor.
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
                    Dim sName = MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).Kati(PindexOfSelectedItem).IsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).Kati(PindexOfSelectedItem).RemoveIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case 3 'Daire
                    DeletedType = "daire"
                    ' At level 3 the parent is the daire and the grandparent is the blok.
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim sName = MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).IsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPindexOfSelectedItem).Dairesi(PindexOfSelectedItem).RemoveIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()

                Case 2 'Blok
                    DeletedType = "blok"
                    ' At level 2 the parent is the blok itself, so one hop is enough.
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim sName = MyProje.Bloku(PindexOfSelectedItem).IsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PindexOfSelectedItem).RemoveIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case Else
                    ' Other levels leave the model as it was, but the undo snapshot has already
                    ' been replaced with an equal copy.
                    Exit Sub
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

    '***********************************************************************
    'Alt Onay DELETE*****************************************************
    '***********************************************************************
    Private Sub AltIsKalemSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltIsKalemSil.Click
        Dim DeletedType As String
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' Sub items sit one level below the work items handled by IsKalemiSil_Click. Each case
            ' here is therefore that handler's level plus one: 3 for a blok, 4 for a daire, 5 for
            ' a kat, 6 for an oda.
            Dim Level As Long = SelectedNode.Level
            Select Case Level
                Case 6 'Oda
                    DeletedType = "oda"
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
                    Dim PPPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Parent.Name)
                    ' At level 6 there are five ancestors: work item, oda, kat, daire and blok.
                    ' The blok index comes from the fifth Parent hop.
                    Dim PPPPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Parent.Parent.Name)
                    Dim Name = MyProje.Bloku(PPPPPindexOfSelectedItem).Dairesi(PPPPindexOfSelectedItem).Kati(PPPindexOfSelectedItem).Odasi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).AltIsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPPPPindexOfSelectedItem).Dairesi(PPPPindexOfSelectedItem).Kati(PPPindexOfSelectedItem).Odasi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).RemoveSubIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case 5 'Kat
                    DeletedType = "kat"
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
                    Dim PPPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Parent.Name)
                    ' At level 5 the path is the same minus the oda: work item, kat, daire, blok.
                    Dim Name = MyProje.Bloku(PPPPindexOfSelectedItem).Dairesi(PPPindexOfSelectedItem).Kati(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).AltIsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPPPindexOfSelectedItem).Dairesi(PPPindexOfSelectedItem).Kati(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).RemoveSubIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case 4 'Daire
                    DeletedType = "daire"
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    Dim PPPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
                    ' Under a daire work item, the work item's ID decides whether the child index
                    ' points into IsMakinesi or into AltIsKalemi. For IDs 152, 127 and 172 the
                    ' child is an IsMakine. The same index means different entries in the two
                    ' collections, so the choice must follow the ID.
                    Select Case MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).ID
                        Case 152, 127, 172 ' BORU KALIBI, BEKSPENSER ,ANTENDA AHSAP KALIP
                            Dim Name = MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).IsMakinesi(IndexOfSelectedItem).Name
                            MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).RemoveIsMakine(IndexOfSelectedItem)
                            RefreshTreeView()
                        Case Else
                            Dim Name = MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).AltIsKalemi(IndexOfSelectedItem).Name
                            MyProje.Bloku(PPPindexOfSelectedItem).Dairesi(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).RemoveSubIsKalem(IndexOfSelectedItem)
                            RefreshTreeView()
                    End Select

                Case 3 'Blok
                    DeletedType = "blok"
                    Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
                    Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
                    Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
                    ' At level 3 the parent is the blok's work item and the grandparent is the
                    ' blok.
                    Dim Name = MyProje.Bloku(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).AltIsKalemi(IndexOfSelectedItem).Name
                    MyProje.Bloku(PPindexOfSelectedItem).IsKalemi(PindexOfSelectedItem).RemoveSubIsKalem(IndexOfSelectedItem)
                    RefreshTreeView()
                Case Else
                    ' A selection at any other depth does nothing here, though UndoProje has
                    ' already been overwritten.
                    Exit Sub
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

#End Region


#Region "KabaInsaat Delete Edit"
    '>> KABA INSAATTAN SILME >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
    Private Sub KabaInsSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsSil.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' A kaba insaat node's own index addresses MyProje.KabaInsaati directly, with no
            ' parent lookup.
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim sName = MyProje.KabaInsaati(IndexOfSelectedItem).Name
            MyProje.RemoveKaba(IndexOfSelectedItem)
            RefreshTreeView()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub

    Private Sub KabaIsSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsSil.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' The parent node indexes KabaInsaati, and the kaba insaat itself removes the selected
            ' work through RemoveSubIs.
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim sName = MyProje.KabaInsaati(PindexOfSelectedItem).KabaInsIsı(IndexOfSelectedItem).Name
            MyProje.KabaInsaati(PindexOfSelectedItem).RemoveSubIs(IndexOfSelectedItem)
            RefreshTreeView()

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
    ''' Also the "Büz Boru Sil" item of RM_BuzBoru, the menu a work item named with "Büz" gets instead
    ''' of RM_KabaInsIsKalem. Its pipes are no tree nodes (BuzBoruCard edits them as rows), so it
    ''' deletes the pipe work item itself.
    ''' </summary>
    Private Sub KabaIsKalemSil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsKalemSil.Click, BuzBoruSil.Click
        Try

            UndoProje = MyProje.Clone()

            ' Both attached menu items resolve the same three-level path: the work item (self),
            ' its KabaInsIsı (parent) and its KabaInsaat (grandparent).
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            Dim PindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim PPindexOfSelectedItem As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
            Dim sName = MyProje.KabaInsaati(PPindexOfSelectedItem).KabaInsIsı(PindexOfSelectedItem).IsKalemi(IndexOfSelectedItem).Name
            ' The removal goes through the owning KabaInsIsı. For example, keys giving 2, 0 and 1
            ' remove IsKalemi(2) from KabaInsaati(1).KabaInsIsı(0).
            MyProje.KabaInsaati(PPindexOfSelectedItem).KabaInsIsı(PindexOfSelectedItem).RemoveIsKalem(IndexOfSelectedItem)
            RefreshTreeView()

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub


    Private Sub KabaAltIsKalemDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaAltIsKalemDelete.Click
        Try

            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            ' The selected child needs three ancestors: its work item, that item's KabaInsIsı, and
            ' the KabaInsaat. With fewer, a Parent access returns Nothing and the handler throws
            ' into the Catch.
            Dim index As Long = NumberOfKey(SelectedNode.Name)
            Dim indexparent As Long = NumberOfKey(SelectedNode.Parent.Name)
            Dim indexparentparent As Long = NumberOfKey(SelectedNode.Parent.Parent.Name)
            Dim indexparentparentparent As Long = NumberOfKey(SelectedNode.Parent.Parent.Parent.Name)
            ' The parent work item's ID, not the selected child, decides the collection. For
            ' example, ID 15 uses Kamyonu and RemoveKamyonu, ID 47 uses IsMakinesi and
            ' RemoveIsMakine, and ID 20 uses AltIsKalemi and RemoveSubIsKalem. These sets mirror
            ' KabaAltIsKalemEkle_Click, so an entry added as a Kamyon is removed from the same
            ' list.
            Dim id As Long = MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).ID
            Select Case id
                Case 15, 26 'Kamyon
                    Dim sName = MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).Kamyonu(index).Name
                    MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).RemoveKamyonu(index)
                    RefreshTreeView()
                Case 16, 27, 41, 42, 43, 44, 45, 46, 47, 51 'Is makineleri
                    Dim sName = MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).IsMakinesi(index).Name
                    MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).RemoveIsMakine(index)
                    RefreshTreeView()
                Case Else
                    Dim sName = MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).AltIsKalemi(index).Name
                    MyProje.KabaInsaati(indexparentparentparent).KabaInsIsı(indexparentparent).IsKalemi(indexparent).RemoveSubIsKalem(index)
                    RefreshTreeView()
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
    '<<KABA INSAATTAN SILME<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
#End Region

#Region "KABA INSAAT KOPYALA KES YAPISTIR"
    '*********************************************************
    'Copy Kaba Insaat                                        *
    '*********************************************************
    Private Sub KabaInsCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsCopy.Click
        Try
            ' Copying leaves the model untouched, so no undo snapshot is taken.
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' CopyKabaIns receives the Clone result and replaces any earlier clipboard content.
            ' KabaInsPaste_Click clones it again on each paste.
            CopyKabaIns = CType(MyProje.KabaInsaati(IndexOfSelectedItem).Clone, KabaInsaat)
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    '*********************************************************
    'Cut Kaba Insaat                                        *
    '*********************************************************
    Private Sub KabaInsKes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsKes.Click
        Try

            ' Cut changes the model, so unlike copy it takes a snapshot first.
            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' The clone is stored before RemoveKaba runs. If cloning fails, nothing is removed. If
            ' the removal fails, the clipboard already holds the copy.
            CopyKabaIns = CType(MyProje.KabaInsaati(IndexOfSelectedItem).Clone, KabaInsaat)
            ' The selection and index are read again. No refresh happens after the first read, so
            ' they give the same entry that was just cloned.
            SelectedNode = TreeView1.SelectedNode
            IndexOfSelectedItem = NumberOfKey(SelectedNode.Name)
            MyProje.RemoveKaba(IndexOfSelectedItem)

            RefreshTreeView()
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    '*********************************************************
    'Copy Blok                                        *
    '*********************************************************
    Private Sub BlokKopyalaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokKopyalaToolStripMenuItem.Click
        Try
            ' No snapshot is needed here either, because only the clipboard changes.
            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' This overwrites any earlier CopyBlok. BlokPasteToolStripMenuItem_Click adds a clone
            ' of it.
            CopyBlok = CType(MyProje.Bloku(IndexOfSelectedItem).Clone, Blok)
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

#Region "BLOK CUT COPY PASTE"
    '*********************************************************
    'Cut Blok                                        *
    '*********************************************************
    Private Sub BlokKesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokKesToolStripMenuItem.Click
        Try

            ' The snapshot is taken before the blok is cloned and removed, so it still contains
            ' the blok.
            UndoProje = MyProje.Clone()

            Dim SelectedNode As TreeNode = TreeView1.SelectedNode
            Dim IndexOfSelectedItem As Long = NumberOfKey(SelectedNode.Name)
            ' The clipboard is filled before RemoveBlok. A failure while cloning therefore leaves
            ' the blok in the project.
            CopyBlok = CType(MyProje.Bloku(IndexOfSelectedItem).Clone, Blok)
            SelectedNode = TreeView1.SelectedNode
            ' The key is read again without any refresh in between, so it yields the same index
            ' that was cloned above.
            IndexOfSelectedItem = NumberOfKey(SelectedNode.Name)
            MyProje.RemoveBlok(IndexOfSelectedItem)

            ' The tree is rebuilt so that the cut blok's node disappears.
            RefreshTreeView()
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

#Region "Typeların Kopyalanıp yapıştırılması"

    '*********************************************************
    'Paste Kaba Insaat                                       *
    '*********************************************************
    Private Sub KabaInsPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsPaste.Click
        Try

            ' The snapshot comes before the paste. It is therefore replaced even when the paste
            ' fails because nothing was copied.
            UndoProje = MyProje.Clone()

            ' If no kaba insaat has been copied or cut, CopyKabaIns is Nothing and this call
            ' throws into the Catch. Pasting does not read the selected node, so where the entry
            ' goes is left to AddKaba.
            MyProje.AddKaba(CType(CopyKabaIns.Clone, KabaInsaat))
            ' The rebuilt tree shows the pasted kaba insaat as a new node.
            RefreshTreeView()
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

End Class
