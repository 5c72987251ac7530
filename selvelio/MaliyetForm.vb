' Holds the fields, Win32 declaration and control fields of a Windows Forms form. It copies its
' header and alternating-row fonts and colours from labels on MDIMain when it is constructed. It
' declares SendMessage with the redraw and paint message codes, and keeps row arrays and two
' public arrays of MaliyetSatiriType. Dispose releases the designer component container before the
' base form cleans up.
Imports Microsoft.Office.Interop
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MaliyetForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without bounds, so the array stays Nothing until code assigns it.
    ''' </summary>
    Dim UndoRow() As DataGridViewRow 'SECENEK DEGISI
    ''' <summary>
    ''' With WM_SETREDRAW, a wParam of 0 stops the control repainting and 1 turns repainting back
    ''' on.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" _
      (ByVal Hwnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, _
      ByVal lParam As Int32) As Int32 'Redraw durdurma icin
    ''' <summary>
    ''' Both arrays start as Nothing, like UndoRow, until assigned.
    ''' </summary>
    Dim allRows(), allRows2() As DataGridViewRow
    ''' <summary>
    ''' Standard Win32 message identifiers: &amp;HB is WM_SETREDRAW and &amp;HF is WM_PAINT.
    ''' </summary>
    Const WM_SETREDRAW As Int32 = &HB, WM_PAINT As Int32 = &HF  ' Constants

    Private drIndex As Integer
    Private SayfaNo As Integer

    ''' <summary>
    ''' Public, so other code can read or replace these arrays; they are Nothing until then.
    ''' </summary>
    Public MyInceMaliyet() As MaliyetSatiriType
    Public MyKabaMaliyet() As MaliyetSatiriType

    ''' <summary>
    ''' Field initializers run inside New before InitializeComponent, so MDIMain's labels must
    ''' already exist. Their styles are read once per form instance, and later label changes do not
    ''' reach this form.
    ''' </summary>
    Private MalHeadFont As Font = MDIMain.MalHeadFont_Label.Font
    Private MalOddLineFont As Font = MDIMain.MalOddLine.Font
    Private MalEvenLineFont As Font = MDIMain.MalEvenLine.Font

    ''' <summary>
    ''' Color is a structure, so these fields hold copies taken at construction time.
    ''' </summary>
    Private MalHeadBackColor As Color = MDIMain.MalHeadFont_Label.BackColor
    Private MalHeadForeColor As Color = MDIMain.MalHeadFont_Label.ForeColor
    Private MalOddLineBackColor As Color = MDIMain.MalOddLine.BackColor
    Private MalOddLineForeColor As Color = MDIMain.MalOddLine.ForeColor
    Private MalEvenLineBackColor As Color = MDIMain.MalEvenLine.BackColor
    Private MalEvenLineForeColor As Color = MDIMain.MalEvenLine.ForeColor

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls.
    ''' </summary>
    Friend WithEvents KabaPrint_But As System.Windows.Forms.Button
    Friend WithEvents KabaPrintPreview_But As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KabaPrintCols_Check As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' Grid columns; they are added to a grid by designer initialization.
    ''' </summary>
    Friend WithEvents IsTanim1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents wID1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comment1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Birim1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Miktar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MalzemeBRM1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsciBRM1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MalzemeFCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsciFCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1FCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2FCT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1Top1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2Top1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KDVTutar1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur1TopKDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kur2TopKDV1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents KapakList As System.Windows.Forms.CheckedListBox
    Friend WithEvents KapakPrint_But As System.Windows.Forms.Button
    Friend WithEvents KapakPrintPreview_But As System.Windows.Forms.Button

End Class
