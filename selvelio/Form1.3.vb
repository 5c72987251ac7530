' Handles the project-tree menu commands that add new elements to MyProje: blocks, units (Daire)
' of several kinds, floors, rooms, work items, sub-items, machines and rough-construction jobs.
' Each add handler follows the same order. It assigns MyProje.Clone to UndoProje, then finds its
' target by walking up from TreeView1.SelectedNode and passing each node's Name through
' NumberOfKey. It then calls the matching Add method on the object reached through Bloku, Dairesi,
' Kati, Odasi, IsKalemi or KabaInsaati, and finally calls RefreshTreeView. The depth of the
' selected node therefore decides which keys are read, so each command only works when a node of
' the expected kind is selected. Any exception stops the handler before RefreshTreeView, and its
' details are written to AddtoAppDebugger.
Imports System.Xml.Serialization
Imports MSScriptControl
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "MenuItemClicks"
    ''' <summary>
    ''' Opens the ProjectCard form modally; unlike the add handlers, it takes no undo snapshot and
    ''' does not touch MyProje itself.
    ''' </summary>
    Private Sub ProjectCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectCardToolStripMenuItem.Click
        ProjectCard.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds a block named "Yeni Blok" at project level; it never reads TreeView1.SelectedNode, so
    ''' it does not depend on what is selected in the tree.
    ''' </summary>
    Private Sub BlokEkleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlokEkleToolStripMenuItem.Click
        Try
            ' UndoProje is assigned before the model is changed, so it is taken from the project
            ' as it stood before this edit; every handler below repeats this first step.
            UndoProje = MyProje.Clone
            MyProje.AddBlok(New Blok("Yeni Blok"))
            RefreshTreeView()
        Catch ex As Exception
            ' Any exception lands here with UndoProje already reassigned and RefreshTreeView
            ' skipped; the source, stack trace and message go to AddtoAppDebugger as three
            ' indented lines after a header line, the same pattern every handler in this region
            ' uses.
            AddtoAppDebugger("Exception Raised")
            With ex
                AddtoAppDebugger("    Source:" & .Source)
                AddtoAppDebugger("    StackTrace:" & .StackTrace)
                AddtoAppDebugger("    Message:" & .Message)
            End With
        End Try
    End Sub
    ''' <summary>
    ''' Expects a block node to be selected: that node's Name yields the block key, and the new
    ''' Daire is created with the kind string "normal".
    ''' </summary>
    Private Sub DaireEkleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireEkleMenuItem.Click
        Try
            UndoProje = MyProje.Clone

            ' If nothing is selected, SelectedNode is Nothing and reading Name throws; the Catch
            ' logs it and no Daire is added.
            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Yeni Daire", "normal"))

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
    ''' Same steps as DaireEkleMenuItem_Click with a block node selected; only the name and kind
    ''' string given to Daire differ, here "ms".
    ''' </summary>
    Private Sub MerdivenSahalıkEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MerdivenSahalıkEkleToolStripMenuItem.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Merdiven Sahanlık", "ms"))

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
    ''' Block-level unit of kind "dc"; the block key comes from the selected node's Name exactly as
    ''' in the handlers above.
    ''' </summary>
    Private Sub DisCepheEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisCepheEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Dış Cephe", "dc"))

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
    ''' Block-level unit of kind "ah", added to the block identified by the selected node.
    ''' </summary>
    Private Sub ApartmanHoluEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApartmanHoluEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Apartman Holü", "ah"))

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
    ''' Block-level unit of kind "tl", added to the block identified by the selected node.
    ''' </summary>
    Private Sub TelefonEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelefonEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Telefon", "tl"))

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
    ''' Block-level unit of kind "sd", added to the block identified by the selected node.
    ''' </summary>
    Private Sub SuDeposuEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuDeposuEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Su Deposu", "sd"))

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
    ''' Block-level unit of kind "op", added to the block identified by the selected node.
    ''' </summary>
    Private Sub OtoparkEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtoparkEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Otopark", "op"))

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
    ''' Block-level unit of kind "yysd"; its display name is the longest of the fixed names used
    ''' here.
    ''' </summary>
    Private Sub YYSDEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YYSDEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Yürüyüş-Yolları-Site Duvarları", "yysd"))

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
    ''' Block-level unit of kind "dg", added to the block identified by the selected node.
    ''' </summary>
    Private Sub DogalgazEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DogalgazEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Doğalgaz", "dg"))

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
    ''' Block-level unit of kind "dm", added to the block identified by the selected node.
    ''' </summary>
    Private Sub DmEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DmEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Depolar ve Makine", "dm"))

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
    ''' Uses kind "normal" like DaireEkleMenuItem_Click, so only the name "Sosyal Tesis" sets this
    ''' unit apart from a plain one.
    ''' </summary>
    Private Sub SosyalTesisEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SosyalTesisEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddDaire(New Daire("Sosyal Tesis", "normal"))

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
    ''' Expects a Daire node: the node's Name gives the unit key and its parent's Name gives the
    ''' block key.
    ''' </summary>
    Private Sub KatEkleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatEkleMenuItem.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim dairekey As Long = NumberOfKey(selectednode.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Name)

            ' The second Kat argument is the unit's current KatAdet plus one, read before AddKat
            ' runs; a unit that already has 3 floors passes 4.
            MyProje.Bloku(blokKey).Dairesi(dairekey).AddKat(New Kat("Yeni Kat", _
                                                            MyProje.Bloku(blokKey).Dairesi(dairekey).KatAdet + 1))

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
    ''' Bound to both DaireTuglaEkle and Daire2TuglaEkle, so both menu entries require a Daire node
    ''' whose parent is its block.
    ''' </summary>
    Private Sub DaireTuglaEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireTuglaEkle.Click, Daire2TuglaEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim dairekey As Long = NumberOfKey(selectednode.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).AddTugla(New Tugla("Yeni Tuğla"))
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
    ''' Expects a Kat node and resolves three keys: kat from the node, daire from its parent, blok
    ''' from the grandparent. With a shallower selection one of these Parent values is Nothing, and
    ''' the exception is logged.
    ''' </summary>
    Private Sub AddOdaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddOdaMenuItem.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim katkey As Long = NumberOfKey(selectednode.Name)
            Dim dairekey As Long = NumberOfKey(selectednode.Parent.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).AddOda(New Oda("Yeni Oda"))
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
    ''' Same key resolution as AddOdaMenuItem_Click; the only difference is that the new room is
    ''' named "BAHÇE".
    ''' </summary>
    Private Sub BahceEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BahceEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim katkey As Long = NumberOfKey(selectednode.Name)
            Dim dairekey As Long = NumberOfKey(selectednode.Parent.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).AddOda(New Oda("BAHÇE"))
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
    ''' Expects an Oda node and walks four levels up, from oda to kat, daire and blok, before adding
    ''' the item to that room.
    ''' </summary>
    Private Sub IsKalemEkleMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsKalemEkleMenuItem.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim odakey As Long = NumberOfKey(selectednode.Name)
            Dim katkey As Long = NumberOfKey(selectednode.Parent.Name)
            Dim dairekey As Long = NumberOfKey(selectednode.Parent.Parent.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).Odasi(odakey).AddIskalem(New IsKalem("Yeni İş Kalemi"))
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
    ''' Adds a child under a selected work-item node, which may hang under a room, floor, unit or
    ''' block; the node's Level decides how many ancestors are read and which path into MyProje is
    ''' used.
    ''' </summary>
    Private Sub AltIsKalemiEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AltIsKalemiEkle.Click
        Try
            ' The snapshot comes before the default-text check below, so a refused click still
            ' replaces UndoProje with a copy of the unchanged project.
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim selectednodelevel As Long = selectednode.Level

            ' An item still showing its default text "Yeni İş Kalemi" is refused with a critical
            ' message box. The test uses the node's visible Text, not the model.
            If selectednode.Text = "Yeni İş Kalemi" Then MsgBox("İş kalemi tanımlanmadan alt iş kalemi girilemez", MsgBoxStyle.Critical, "ALT İŞ KALEMİ EKLE") : Exit Sub

            ' Levels mirror tree depth: with block nodes at level 1, an item is at 2 under a
            ' block, 3 under a unit, 4 under a floor and 5 under a room. Any other level matches
            ' no Case, so nothing is added and the tree is not refreshed.
            Select Case selectednodelevel
                Case 5
                    Dim node As String = "oda"
                    ' Example at level 5: the node itself gives the item key, then its parents at
                    ' levels 4, 3, 2 and 1 give the oda, kat, daire and blok keys, in that order.
                    Dim ikKey As Long = NumberOfKey(selectednode.Name)
                    Dim odakey As Long = NumberOfKey(selectednode.Parent.Name)
                    Dim katkey As Long = NumberOfKey(selectednode.Parent.Parent.Name)
                    Dim dairekey As Long = NumberOfKey(selectednode.Parent.Parent.Parent.Name)
                    Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Parent.Parent.Name)

                    MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).Odasi(odakey).IsKalemi(ikKey).AddSubIskalem(New SubIsKalem("Yeni Alt İş Kalemi"))
                    RefreshTreeView()


                Case 4
                    Dim node As String = "kat"

                    ' At level 4 there is no room in the path, so the item is reached through Kati
                    ' directly.
                    Dim ikKey As Long = NumberOfKey(selectednode.Name)
                    Dim katkey As Long = NumberOfKey(selectednode.Parent.Name)
                    Dim dairekey As Long = NumberOfKey(selectednode.Parent.Parent.Name)
                    Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Parent.Name)

                    MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).IsKalemi(ikKey).AddSubIskalem(New SubIsKalem("Yeni Alt İş Kalemi"))
                    RefreshTreeView()

                Case 3

                    Dim node As String = "daire"

                    Dim ikKey As Long = NumberOfKey(selectednode.Name)
                    Dim dairekey As Long = NumberOfKey(selectednode.Parent.Name)
                    Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Name)

                    ' For unit-level items, the item's ID chooses the kind of child: IDs 152, 127
                    ' and 172 receive an IsMakine, and every other ID receives a SubIsKalem.
                    Select Case MyProje.Bloku(blokKey).Dairesi(dairekey).IsKalemi(ikKey).ID
                        Case 152, 127, 172
                            MyProje.Bloku(blokKey).Dairesi(dairekey).IsKalemi(ikKey).AddIsMakine(New IsMakine("Yeni İş Makinası"))
                        Case Else
                            MyProje.Bloku(blokKey).Dairesi(dairekey).IsKalemi(ikKey).AddSubIskalem(New SubIsKalem("Yeni Alt İş Kalemi"))
                    End Select

                    RefreshTreeView()

                Case 2
                    Dim node As String = "blok"
                    ' Block-level items only need two keys: the item from the selected node and
                    ' the block from its parent.
                    Dim ikKey As Long = NumberOfKey(selectednode.Name)
                    Dim blokKey As Long = NumberOfKey(selectednode.Parent.Name)

                    MyProje.Bloku(blokKey).IsKalemi(ikKey).AddSubIskalem(New SubIsKalem("Yeni Alt İş Kalemi"))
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
    ''' <summary>
    ''' Expects a Kat node; the item is attached to the floor itself rather than to one of its
    ''' rooms.
    ''' </summary>
    Private Sub KatIsKalemiEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KatIsKalemiEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim katkey As Long = NumberOfKey(selectednode.Name)
            Dim dairekey As Long = NumberOfKey(selectednode.Parent.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).Kati(katkey).AddIskalem(New IsKalem("Yeni İş Kalemi"))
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
    ''' Wired to both DaireIsKalemiEkle and DISKalEkle; both expect a Daire node whose parent is its
    ''' block.
    ''' </summary>
    Private Sub DaireIsKalemiEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaireIsKalemiEkle.Click, DISKalEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim dairekey As Long = NumberOfKey(selectednode.Name)
            Dim blokKey As Long = NumberOfKey(selectednode.Parent.Name)

            MyProje.Bloku(blokKey).Dairesi(dairekey).AddIskalem(New IsKalem("Yeni İş Kalemi"))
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
    ''' Adds a work item directly to the block whose node is selected, using a single key read from
    ''' that node's Name.
    ''' </summary>
    Private Sub BlokIsKalemEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            UndoProje = MyProje.Clone
            Dim blokno As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            MyProje.Bloku(blokno).AddIskalem(New IsKalem("Yeni İş Kalemi"))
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
    ''' Adds a rough-construction entry at project level through AddKaba; like BlokEkle, it does not
    ''' read the tree selection.
    ''' </summary>
    Private Sub KabeINSEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabeINSEkle.Click
        Try
            UndoProje = MyProje.Clone

            MyProje.AddKaba(New KabaInsaat("Yeni Kaba İnşaat"))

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
    ''' Expects a rough-construction node: its key indexes KabaInsaati, and the new KabaInsaatIsı is
    ''' added beneath that entry.
    ''' </summary>
    Private Sub KabaIsEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim blkkey As Long = NumberOfKey(TreeView1.SelectedNode.Name)

            MyProje.KabaInsaati(blkkey).AddSubIs(New KabaInsaatIsı("Yeni İş"))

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
    ''' Expects a job node under a rough-construction node: blkkey comes from the selected node and
    ''' indexes KabaInsIsı, while kabaIsKey comes from the parent and indexes KabaInsaati.
    ''' </summary>
    Private Sub KabaIsKalemEkle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KabaIsKalemEkle.Click
        Try
            UndoProje = MyProje.Clone

            Dim selectednode As TreeNode = TreeView1.SelectedNode
            Dim blkkey As Long = NumberOfKey(TreeView1.SelectedNode.Name)
            Dim kabaIsKey As Long = NumberOfKey(TreeView1.SelectedNode.Parent.Name)

            ' The default-text check runs only after the snapshot and both key reads, so a refused
            ' click still replaces UndoProje, and a missing Parent throws before the message box
            ' can appear.
            If selectednode.Text = "Yeni İş" Then MsgBox("İş tanımlanmadan iş kalemi girilemez", MsgBoxStyle.Critical, "İŞ KALEMİ EKLE") : Exit Sub
            MyProje.KabaInsaati(kabaIsKey).KabaInsIsı(blkkey).AddIskalem(New IsKalem("Yeni İş Kalemi"))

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
