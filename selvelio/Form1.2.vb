' Handles the main project form's tree view, its closing sequence and its delete prompts. When a
' node is selected, the form-level context menu is chosen from the node kind that TypeOfKey
' derives from the node's Name, and the node's text further splits a few kinds. A double-click
' sends two kinds to their edit handlers, and a right mouse-down selects the node under the cursor
' before the menu opens. On close, the form first tries to close MaliyetForm, then asks about
' saving, and records the outcome in Form1Closed. Each delete helper passes its noun to Siliyimmi,
' which builds the Yes/No confirmation.
Option Explicit On

Imports System.Drawing.Color
Imports System.Management
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports System.IO.Directory
Imports System.Drawing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables the undo button only while UndoProje holds something, so it must be called again
    ''' whenever UndoProje is set or cleared.
    ''' </summary>
    Public Sub Form1Enableds()
        If Not IsNothing(UndoProje) Then
            Undo_But1.Enabled = True
        Else
            Undo_But1.Enabled = False
        End If
    End Sub
    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Try
            ' Only AltIsKalem and Tugla nodes open an editor, while the other listed kinds do
            ' nothing. With no selected node, SelectedNode is Nothing, and the resulting exception
            ' is logged instead of being raised.
            Select Case TypeOfKey(TreeView1.SelectedNode.Name)
                Case "AltIsKalem"
                    AltIsKalemEdit_Click(sender, e)
                Case "IsKalem"
                Case "Oda"
                Case "Kat"
                Case "Daire"
                Case "Blok"
                Case "Proje"
                Case "Tugla"
                    TuglaEdit_Click(sender, e)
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
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Selects the node on any button, so AfterSelect has already set the matching menu when
        ' other handlers read SelectedNode.
        TreeView1.SelectedNode = e.Node
    End Sub
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        ' Mono opens the right-click menu before NodeMouseClick, so the node is selected here already.
        If e.Button = MouseButtons.Right AndAlso TreeView1.GetNodeAt(e.X, e.Y) IsNot Nothing Then TreeView1.SelectedNode = TreeView1.GetNodeAt(e.X, e.Y)
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ' Replacing Me.ContextMenuStrip on every selection keeps the right-click menu tied to
            ' the last selected node. Case Else clears it, so unknown kinds show no menu.
            Select Case TypeOfKey(TreeView1.SelectedNode.Name)
                Case "Proje"
                    Me.ContextMenuStrip = RM_Proje
                Case "Blok"
                    Me.ContextMenuStrip = RM_Blok
                Case "Daire"
                    ' Daire nodes whose text contains any of these common-area labels get
                    ' RM_Daire2, and every other Daire node gets RM_Daire. For example, "Otopark
                    ' 1" gets RM_Daire2.
                    If TreeView1.SelectedNode.Text.Contains("Merdiven Sahanlık") Or TreeView1.SelectedNode.Text.Contains("Dış Cephe") Or TreeView1.SelectedNode.Text.Contains("Apartman Holü") Or TreeView1.SelectedNode.Text.Contains("Telefon") Or TreeView1.SelectedNode.Text.Contains("Su Deposu") Or TreeView1.SelectedNode.Text.Contains("Otopark") Or TreeView1.SelectedNode.Text.Contains("Yürüyüş-Yolları-Site Duvarları") Or TreeView1.SelectedNode.Text.Contains("Doğalgaz") Or TreeView1.SelectedNode.Text.Contains("Depolar ve Makine") Then
                        Me.ContextMenuStrip = RM_Daire2
                    Else
                        Me.ContextMenuStrip = RM_Daire
                    End If
                Case "Kat"
                    Me.ContextMenuStrip = RM_Kat
                Case "Oda"
                    Me.ContextMenuStrip = RM_Oda
                Case "IsKalem"
                    Me.ContextMenuStrip = RM_IsKalemi
                Case "AltIsKalem"
                    Me.ContextMenuStrip = RM_AltIsKalem
                Case "KabaInsaat"
                    Me.ContextMenuStrip = RM_KabaIns
                Case "KabaInsaatIsı"
                    Me.ContextMenuStrip = RM_KabaInsIs
                Case "KabaIsKalem"
                    ' A KabaIsKalem node whose text contains "Büz" gets the pipe menu instead of
                    ' the usual item menu.
                    If TreeView1.SelectedNode.Text.Contains("Büz") Then
                        Me.ContextMenuStrip = RM_BuzBoru
                    Else
                        Me.ContextMenuStrip = RM_KabaInsIsKalem
                    End If
                Case "KabaAltIsKalem"
                    Me.ContextMenuStrip = RM_KabaInsAltIsKalem
                Case "Tugla"
                    Me.ContextMenuStrip = RM_Tugla
                Case Else
                    Me.ContextMenuStrip = Nothing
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
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' MaliyetFormClosed is read again right after Close(). If it is still False, the other
        ' form stayed open, so this close is cancelled and Form1Closed stays False.
        If MaliyetFormClosed = False Then
            MaliyetForm.Close()
            If MaliyetFormClosed = False Then
                Form1Closed = False
                e.Cancel = True
                Exit Sub
            End If
        End If
        Dim result As DialogResult
        ' Yes saves through MDIMain and lets the form close, Cancel stops the close, and No closes
        ' without saving. In every branch, Form1Closed records whether the close goes ahead.
        result = MessageBox.Show("Projeyi kapatmadan önce kaydetmek istiyormusunuz?", "Proje Kapat", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If result = DialogResult.Yes Then
            Form1Closed = True
            'proje kaydet
            MDIMain.SaveToolStripButton_Click(sender, e)

        ElseIf result = DialogResult.Cancel Then
            Form1Closed = False
            e.Cancel = True
        Else
            Form1Closed = True
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the closed flag before the tree is built for the loaded project.
        Form1Closed = False
        Me.Icon = My.Resources.Resource1.document
        RefreshTreeView()
    End Sub
    ''' <summary>
    ''' Each wrapper only adds its Turkish noun to the shared prompt. For example,
    ''' BlokSiliyimmi("A") asks about "A bloğu silinecektir, ...".
    ''' </summary>
    Public Function BlokSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "bloğu")
    End Function
    Public Function DaireSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "dairesi")
    End Function
    Public Function KatSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "katı")
    End Function
    Public Function OdaSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "odası")
    End Function
    Public Function IsKalemiSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "iş kalemi")
    End Function
    Public Function AltIsKalemiSiliyimmi(ByVal sName As String) As Boolean
        Return Siliyimmi(sName, "alt iş kalemi")
    End Function
    Public Function Siliyimmi(ByVal sName As String, ByVal Neyi As String) As Boolean
        Dim mResult

        mResult = MessageBox.Show(sName & " " & Neyi & " silinecektir, bu işlemin geri dönüşü yoktur, devam etmek istiyormusunuz", "Sil", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' mResult is an untyped Object, and the comparison works because DialogResult.Yes and
        ' vbYes both equal 6. The function returns True only when the user picks Yes.
        If mResult = vbYes Then
            Siliyimmi = True
        Else
            Siliyimmi = False
        End If
    End Function
   
End Class
