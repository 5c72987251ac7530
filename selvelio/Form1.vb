' Declares part of the main form class. The constructor builds the controls, and Dispose frees the
' designer's component container before the base form releases its own resources. The WithEvents
' fields hold the menu items, separators, the ContextMenuStrip, the ToolStrip and its buttons, so
' that event handlers declared with Handles can bind to them. The imports give this file
' unqualified access to file, registry, Excel interop, printing, OleDb, management and
' cryptography types.
Imports System.IO.Path
Imports System.IO.Directory
Imports System.IO.File
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Windows.Forms.Form
Imports System.Data.OleDb
Imports System.Management
Imports System.Security.Cryptography

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because every WithEvents
    ''' field below stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, so managed components are
        ' left alone during finalization.
        If disposing Then
            ' The guard avoids a NullReferenceException when no container was ever assigned to
            ' components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's window and child controls are released
        ' even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new instance to one moves any
    ''' Handles-bound handlers to that new object.
    ''' </summary>
    Friend WithEvents TuglaCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuglaCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuglaSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Daire2TuglaEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Daire2TuglaPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TelefonEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuDeposuEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtoparkEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YYSDEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DogalgazEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DmEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SosyalTesisEkle As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a ContextMenuStrip, unlike the ToolStripMenuItem fields around it, so it can be
    ''' attached to a control as its own right-click menu.
    ''' </summary>
    Friend WithEvents RM_BuzBoru As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BuzBoruEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuzBoruSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStrip1 is the container that the ToolStripButton and separator fields declared after it
    ''' are placed on.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Undo_But1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NavBack_But1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavFor_But1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavUp_But1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BlokScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Daire2ScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaInsScFcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaAllCalcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Yenile_But As System.Windows.Forms.ToolStripButton
    Friend WithEvents Daire2AllCalcMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
