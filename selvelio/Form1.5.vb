' Handles the tree-view menu commands that copy, cut, paste, rename and rescale items of the
' project hierarchy held in MyProje. Each handler reads the selected TreeView node and passes its
' Name, and the Names of its ancestors, through NumberOfKey to get indices. It then walks from
' KabaInsaati or Bloku down through Dairesi, Kati and Odasi or Tuglasi. Copy handlers store a
' Clone in CopyDaire, CopyTugla, CopyKat or CopyOda, and paste handlers add a further Clone of
' that field under the selected parent. Every handler that changes the project first stores a
' Clone of MyProje in UndoProje and ends with RefreshTreeView. Any exception is caught and written
' to AddtoAppDebugger as source, stack trace and message.
Imports System.math


Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D

Imports System.Data.OleDb

Imports Microsoft.Office.Interop.Excel

Imports Microsoft.VisualBasic

Partial Public Class Form1

    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region "Kopyala / Keser / Yapıştır"

    ''' <summary>
    ''' Copies the selected Daire into CopyDaire. The node is the Daire and its parent is the Blok,
    ''' so keys map as Bloku(parent).Dairesi(node): node key 4 and parent key 1 clone
    ''' Bloku(1).Dairesi(4). Copying leaves the project unchanged, so no undo snapshot is taken and
    ''' the tree is not refreshed. Two menu items share this handler.
    ''' </summary>
    Private Sub DaireCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireCopy.Click, DaireKopyala2.Click
        Try
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            ' A top-level node has no Parent, so this line throws a NullReferenceException and the
            ' Catch logs it. The assignment to CopyDaire is then never reached, so the clipboard
            ' keeps its previous contents.
            b = NumberOfKey(selnode.Parent.Name)

            ' The clipboard field is overwritten on each copy, so only the latest copied Daire can
            ' be pasted.
            CopyDaire = MyProje.Bloku(b).Dairesi(a).Clone
            '***************************************************
        Catch ex As Exception
            ' The user is shown no error; the handler logs the exception's details and returns.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try

    End Sub

    ''' <summary>
    ''' A cut is a copy followed by a removal. The Daire is cloned into CopyDaire and then removed
    ''' from its Blok with RemoveDaire, so DairePaste can put it back. Two menu items share this
    ''' handler.
    ''' </summary>
    Private Sub DaireCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireCut.Click, DaireKes2.Click
        Try
            ' The undo snapshot is taken before any lookup, so UndoProje is replaced even when a
            ' later step throws.
            UndoProje = MyProje.Clone
            ' -----------------------------------------------------------------------------
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            ' The clone must be taken before RemoveDaire runs, while the Daire is still at index a
            ' in Bloku(b).
            CopyDaire = MyProje.Bloku(b).Dairesi(a).Clone

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            MyProje.Bloku(b).RemoveDaire(a)
            ' Rebuilds the tree from MyProje so that the removed Daire's node disappears.
            RefreshTreeView()
            '**************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' The paste target is the selected Blok node itself, so only that node's key is read and no
    ''' parent lookup is needed.
    ''' </summary>
    Private Sub DairePaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DairePaste.Click
        Try
            UndoProje = MyProje.Clone
            '*************************************************************
            Dim a As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)

            ' A new Clone of the clipboard is added on every paste, so CopyDaire itself never
            ' enters the project and the same copy can be pasted again. If nothing has been copied
            ' yet, CopyDaire is the empty flat that DefMod creates at start-up.
            MyProje.Bloku(a).AddDaire(CopyDaire.Clone)
            RefreshTreeView()
            '******************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' A Tugla node sits under a Daire, which sits under a Blok, so three keys are read from the
    ''' node upward. With keys 2, 0 and 1 the handler clones Bloku(1).Dairesi(0).Tuglasi(2).
    ''' </summary>
    Private Sub TuglaCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuglaCopy.Click
        Try
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            ' Parent.Parent must exist. A node less than two levels deep throws here, and the
            ' exception is logged.
            c = NumberOfKey(selnode.Parent.Parent.Name)

            CopyTugla = MyProje.Bloku(c).Dairesi(b).Tuglasi(a).Clone
            '*************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Follows the DaireCut pattern one level lower: snapshot, clone into CopyTugla, then
    ''' RemoveTugla on the owning Daire.
    ''' </summary>
    Private Sub TuglaCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuglaCut.Click
        Try
            UndoProje = MyProje.Clone
            '***************************************************************************
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            CopyTugla = MyProje.Bloku(c).Dairesi(b).Tuglasi(a).Clone

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            ' The removal is called on the Daire at Bloku(c).Dairesi(b), which holds the Tugla at
            ' index a.
            MyProje.Bloku(c).Dairesi(b).RemoveTugla(a)
            RefreshTreeView()
            '*******************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Pastes CopyTugla into the selected Daire. Here a is the Daire and b its Blok, one level
    ''' shallower than in TuglaCopy, where a is the Tugla. Two menu items share this handler.
    ''' </summary>
    Private Sub DaireTuglaPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireTuglaPaste.Click, Daire2TuglaPaste.Click
        Try
            UndoProje = MyProje.Clone
            '*******************************************************************************************
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            ' A new Clone is added on every paste, so repeated pastes each add a separate Tugla
            ' and CopyTugla itself stays outside the project.
            MyProje.Bloku(b).Dairesi(a).AddTugla(CopyTugla.Clone)
            RefreshTreeView()
            '*******************************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Kat nodes also hang under a Daire under a Blok, so this is the same three-level walk as
    ''' TuglaCopy, ending in Kati instead of Tuglasi.
    ''' </summary>
    Private Sub KatCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatCopy.Click
        Try
            '*********************************************************************************
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            CopyKat = MyProje.Bloku(c).Dairesi(b).Kati(a).Clone
            '*****************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' In order: snapshot, clone into CopyKat, then RemoveKat on the owning Daire. The clone has to
    ''' come before the removal.
    ''' </summary>
    Private Sub KatCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatCut.Click
        Try
            UndoProje = MyProje.Clone
            '***********************************************************************************
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            CopyKat = MyProje.Bloku(c).Dairesi(b).Kati(a).Clone

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            ' The Kat is removed through its Daire, Bloku(c).Dairesi(b), using the Kat's own index
            ' a.
            MyProje.Bloku(c).Dairesi(b).RemoveKat(a)
            RefreshTreeView()
            '*******************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' The target is the selected Daire node, so the Kat is added at the same level that KatCopy
    ''' reads it from.
    ''' </summary>
    Private Sub KatPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatPaste.Click
        Try
            UndoProje = MyProje.Clone
            '***************************************************************************************
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            ' Each paste adds its own Clone of CopyKat, so the clipboard can be pasted many times.
            MyProje.Bloku(b).Dairesi(a).AddKat(CopyKat.Clone)
            RefreshTreeView()
            '*******************************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Oda is the deepest level: the node is the Oda, its parent the Kat, then the Daire, then the
    ''' Blok. With keys 2, 1, 0 and 3 read upward, the Oda is Bloku(3).Dairesi(0).Kati(1).Odasi(2).
    ''' </summary>
    Private Sub OdaCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaCopy.Click
        Try
            Dim a, b, c, d As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)
            ' Three Parent steps are needed. A node with fewer ancestors throws here, and the
            ' Catch logs it.
            d = NumberOfKey(selnode.Parent.Parent.Parent.Name)

            CopyOda = MyProje.Bloku(d).Dairesi(c).Kati(b).Odasi(a).Clone
            '************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Clones the Oda into CopyOda before RemoveOda takes it out of the owning Kat.
    ''' </summary>
    Private Sub OdaCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaCut.Click
        Try
            UndoProje = MyProje.Clone
            '******************************************************************************************	
            Dim a, b, c, d As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)
            d = NumberOfKey(selnode.Parent.Parent.Parent.Name)

            CopyOda = MyProje.Bloku(d).Dairesi(c).Kati(b).Odasi(a).Clone

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)
            d = NumberOfKey(selnode.Parent.Parent.Parent.Name)

            ' The removal is called on the Kat at Bloku(d).Dairesi(c).Kati(b), with the Oda's
            ' index a.
            MyProje.Bloku(d).Dairesi(c).Kati(b).RemoveOda(a)
            RefreshTreeView()
            '**********************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' The target is a selected Kat node: a is the Kat, b its Daire and c its Blok, one level
    ''' shallower than the OdaCopy walk.
    ''' </summary>
    Private Sub OdaPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaPaste.Click
        Try
            UndoProje = MyProje.Clone
            '**********************************************************************************************
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            MyProje.Bloku(c).Dairesi(b).Kati(a).AddOda(CopyOda.Clone)
            RefreshTreeView()
            '******************************************************************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
#End Region

#Region "Ad Değiştir / Ölçek"
    ''' <summary>
    ''' KabaInsaati entries are indexed by the selected node's own key alone, so the selected node
    ''' is read as a top-level KabaInsaati entry.
    ''' </summary>
    Private Sub KabaInsRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsRename.Click
        Try
            UndoProje = MyProje.Clone
            Dim a As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)

            ' The prompt starts with the current name. InputBox returns an empty string when the
            ' user cancels, and an empty result is not assigned, so Cancel keeps the old name.
            Dim newName As String = InputBox("Ad Girin", "Ad Değiştir", MyProje.KabaInsaati(a).Name)
            If newName <> "" Then MyProje.KabaInsaati(a).Name = newName
            ' The tree is refreshed even when the prompt is cancelled, and by then the undo
            ' snapshot has already been replaced.
            RefreshTreeView()
            '***********************************

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Opens ScFcDialog modally, seeded with the item's name and current ScaleFactor. RScFc is
    ''' written back only when the dialog closes with OK.
    ''' </summary>
    Private Sub KabaInsScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaInsScFcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim myDialog As ScFcDialog
            Dim a As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)

            myDialog = New ScFcDialog(MyProje.KabaInsaati(a).Name, MyProje.KabaInsaati(a).ScaleFactor)
            myDialog.ShowDialog()
            ' ShowDialog returns only once the dialog is closed. Any result other than OK discards
            ' RScFc and leaves the scale unchanged.
            If myDialog.DialogResult = DialogResult.OK Then
                MyProje.KabaInsaati(a).ScaleFactor = myDialog.RScFc
            End If
            RefreshTreeView()
            '********************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same rename steps as KabaInsRename on Bloku. Clearing the box and pressing OK also
    ''' yields an empty string, so a Blok name can never be set to empty here.
    ''' </summary>
    Private Sub BlokRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokRenameMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim a As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)

            Dim newName As String = InputBox("Ad Girin", "Ad Değiştir", MyProje.Bloku(a).Name)
            If newName <> "" Then MyProje.Bloku(a).Name = newName
            RefreshTreeView()
            '***********************************

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Edits a Blok's ScaleFactor through ScFcDialog. The Blok index comes from the selected node
    ''' alone.
    ''' </summary>
    Private Sub BlokScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokScFcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim myDialog As ScFcDialog
            Dim a As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)

            myDialog = New ScFcDialog(MyProje.Bloku(a).Name, MyProje.Bloku(a).ScaleFactor)
            myDialog.ShowDialog()
            If myDialog.DialogResult = DialogResult.OK Then
                MyProje.Bloku(a).ScaleFactor = myDialog.RScFc
            End If
            RefreshTreeView()
            '********************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Renames the Daire found from the node key and its parent's key, the same lookup as
    ''' DaireCopy.
    ''' </summary>
    Private Sub DaireRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireRenameMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            Dim newName As String = InputBox("Ad Girin", "Ad Değiştir", MyProje.Bloku(b).Dairesi(a).Name)
            If newName <> "" Then MyProje.Bloku(b).Dairesi(a).Name = newName
            RefreshTreeView()
            '***********************************

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' The dialog is seeded with the name and scale factor of Bloku(b).Dairesi(a). On OK, RScFc is
    ''' stored back at that same position.
    ''' </summary>
    Private Sub DaireScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireScFcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim myDialog As ScFcDialog
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            myDialog = New ScFcDialog(MyProje.Bloku(b).Dairesi(a).Name, MyProje.Bloku(b).Dairesi(a).ScaleFactor)
            myDialog.ShowDialog()
            If myDialog.DialogResult = DialogResult.OK Then
                MyProje.Bloku(b).Dairesi(a).ScaleFactor = myDialog.RScFc
            End If
            RefreshTreeView()
            '********************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Handles a second menu item with the same lookup and dialog steps as DaireScFcMenuItem_Click.
    ''' </summary>
    Private Sub Daire2ScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Daire2ScFcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim myDialog As ScFcDialog
            Dim a, b As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)

            myDialog = New ScFcDialog(MyProje.Bloku(b).Dairesi(a).Name, MyProje.Bloku(b).Dairesi(a).ScaleFactor)
            myDialog.ShowDialog()
            If myDialog.DialogResult = DialogResult.OK Then
                MyProje.Bloku(b).Dairesi(a).ScaleFactor = myDialog.RScFc
            End If
            RefreshTreeView()
            '********************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Walks three levels, node to Kat, parent to Daire and grandparent to Blok, matching the
    ''' lookup in KatCopy.
    ''' </summary>
    Private Sub KatRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatRenameMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            Dim newName As String = InputBox("Ad Girin", "Ad Değiştir", MyProje.Bloku(c).Dairesi(b).Kati(a).Name)
            If newName <> "" Then MyProje.Bloku(c).Dairesi(b).Kati(a).Name = newName
            RefreshTreeView()
            '***********************************

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' Seeds the dialog from the Kat at Bloku(c).Dairesi(b).Kati(a). With keys 0, 2 and 1 read
    ''' upward, that is Bloku(1).Dairesi(2).Kati(0).
    ''' </summary>
    Private Sub KatScFcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatScFcMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim myDialog As ScFcDialog
            Dim a, b, c As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)

            myDialog = New ScFcDialog(MyProje.Bloku(c).Dairesi(b).Kati(a).Name, MyProje.Bloku(c).Dairesi(b).Kati(a).ScaleFactor)
            myDialog.ShowDialog()
            If myDialog.DialogResult = DialogResult.OK Then
                MyProje.Bloku(c).Dairesi(b).Kati(a).ScaleFactor = myDialog.RScFc
            End If
            RefreshTreeView()
            '********************************************
        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub

    ''' <summary>
    ''' The rename walks four levels, from Oda through Kat and Daire up to the Blok. The prompt's
    ''' empty result on Cancel is not stored here either.
    ''' </summary>
    Private Sub OdaRenameMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdaRenameMenuItem.Click
        Try
            UndoProje = MyProje.Clone
            Dim a, b, c, d As Long
            Dim selnode As TreeNode

            selnode = Me.TreeView1.SelectedNode
            a = NumberOfKey(selnode.Name)
            b = NumberOfKey(selnode.Parent.Name)
            c = NumberOfKey(selnode.Parent.Parent.Name)
            d = NumberOfKey(selnode.Parent.Parent.Parent.Name)

            ' The current Oda name is the prompt's default text, so pressing OK without editing
            ' stores the same name again.
            Dim newName As String = InputBox("Ad Girin", "Ad Değiştir", MyProje.Bloku(d).Dairesi(c).Kati(b).Odasi(a).Name)
            If newName <> "" Then MyProje.Bloku(d).Dairesi(c).Kati(b).Odasi(a).Name = newName
            RefreshTreeView()
            '***********************************

        Catch ex As Exception
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" + .Source)
                AddtoAppDebugger("    StackTrace:" + .StackTrace)
                AddtoAppDebugger("    Message:" + .Message)
            End With
        End Try
    End Sub
#End Region

End Class
