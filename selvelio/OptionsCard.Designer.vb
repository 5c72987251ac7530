Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsCard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsCard))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TOnDisp = New System.Windows.Forms.PictureBox
        Me.TOnSec = New System.Windows.Forms.Button
        Me.TArkaDisp = New System.Windows.Forms.PictureBox
        Me.TArkaSec = New System.Windows.Forms.Button
        Me.AOnDisp = New System.Windows.Forms.PictureBox
        Me.AOnSec = New System.Windows.Forms.Button
        Me.AArkaDisp = New System.Windows.Forms.PictureBox
        Me.AArkaSec = New System.Windows.Forms.Button
        Me.IOnDisp = New System.Windows.Forms.PictureBox
        Me.IOnSec = New System.Windows.Forms.Button
        Me.IArkaDisp = New System.Windows.Forms.PictureBox
        Me.IArkaSec = New System.Windows.Forms.Button
        Me.OOnDisp = New System.Windows.Forms.PictureBox
        Me.OOnSec = New System.Windows.Forms.Button
        Me.OArkaDisp = New System.Windows.Forms.PictureBox
        Me.OArkaSec = New System.Windows.Forms.Button
        Me.KOnDisp = New System.Windows.Forms.PictureBox
        Me.KOnSec = New System.Windows.Forms.Button
        Me.KArkaDisp = New System.Windows.Forms.PictureBox
        Me.KArkaSec = New System.Windows.Forms.Button
        Me.DOnDisp = New System.Windows.Forms.PictureBox
        Me.DOnSec = New System.Windows.Forms.Button
        Me.DArkaDisp = New System.Windows.Forms.PictureBox
        Me.DArkaSec = New System.Windows.Forms.Button
        Me.BOnDisp = New System.Windows.Forms.PictureBox
        Me.BOnSec = New System.Windows.Forms.Button
        Me.BArkaDisp = New System.Windows.Forms.PictureBox
        Me.BArkaSec = New System.Windows.Forms.Button
        Me.VOnDisp = New System.Windows.Forms.PictureBox
        Me.VOnSec = New System.Windows.Forms.Button
        Me.VArkaDisp = New System.Windows.Forms.PictureBox
        Me.VArkaSec = New System.Windows.Forms.Button
        Me.COnDisp = New System.Windows.Forms.PictureBox
        Me.COnSec = New System.Windows.Forms.Button
        Me.CArkaDisp = New System.Windows.Forms.PictureBox
        Me.CArkaSec = New System.Windows.Forms.Button
        Me.XOnDisp = New System.Windows.Forms.PictureBox
        Me.XOnSec = New System.Windows.Forms.Button
        Me.XArkaDisp = New System.Windows.Forms.PictureBox
        Me.XarkaSec = New System.Windows.Forms.Button
        Me.ZOnDisp = New System.Windows.Forms.PictureBox
        Me.ZOnSec = New System.Windows.Forms.Button
        Me.ZArkaDisp = New System.Windows.Forms.PictureBox
        Me.ZArkaSec = New System.Windows.Forms.Button
        Me.PArkaDisp = New System.Windows.Forms.PictureBox
        Me.PArkaSec = New System.Windows.Forms.Button
        Me.ILabel = New System.Windows.Forms.Label
        Me.KLabel = New System.Windows.Forms.Label
        Me.TLabel = New System.Windows.Forms.Label
        Me.ALabel = New System.Windows.Forms.Label
        Me.OLabel = New System.Windows.Forms.Label
        Me.Dlabel = New System.Windows.Forms.Label
        Me.BLabel = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.VLabel = New System.Windows.Forms.Label
        Me.CLabel = New System.Windows.Forms.Label
        Me.XLabel = New System.Windows.Forms.Label
        Me.ZLabel = New System.Windows.Forms.Label
        Me.PLabel = New System.Windows.Forms.Label
        Me.POnDisp = New System.Windows.Forms.PictureBox
        Me.POnSec = New System.Windows.Forms.Button
        Me.frmFont1Disp = New System.Windows.Forms.TextBox
        Me.Font1_But = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.frmOpacity = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ButSave = New System.Windows.Forms.Button
        Me.ButClose = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.TOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZOnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PArkaDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.POnDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(467, 516)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.frmFont1Disp)
        Me.TabPage1.Controls.Add(Me.Font1_But)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(459, 487)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Yazı Tipleri & Renkler"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(439, 439)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Renkler"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TOnDisp, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.TOnSec, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.TArkaDisp, 3, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.TArkaSec, 4, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.AOnDisp, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.AOnSec, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.AArkaDisp, 3, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.AArkaSec, 4, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.IOnDisp, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.IOnSec, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.IArkaDisp, 3, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.IArkaSec, 4, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.OOnDisp, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.OOnSec, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.OArkaDisp, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.OArkaSec, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.KOnDisp, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.KOnSec, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.KArkaDisp, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.KArkaSec, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.DOnDisp, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.DOnSec, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.DArkaDisp, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.DArkaSec, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.BOnDisp, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.BOnSec, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.BArkaDisp, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.BArkaSec, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.VOnDisp, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VOnSec, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VArkaDisp, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.VArkaSec, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.COnDisp, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.COnSec, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CArkaDisp, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CArkaSec, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.XOnDisp, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.XOnSec, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.XArkaDisp, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.XarkaSec, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ZOnDisp, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ZOnSec, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ZArkaDisp, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ZArkaSec, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PArkaDisp, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PArkaSec, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ILabel, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.KLabel, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TLabel, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.ALabel, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.OLabel, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Dlabel, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.BLabel, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.VLabel, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CLabel, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.XLabel, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ZLabel, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PLabel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.POnDisp, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.POnSec, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 13
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(433, 420)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'TOnDisp
        '
        Me.TOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.TOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOnDisp.Location = New System.Drawing.Point(91, 389)
        Me.TOnDisp.Name = "TOnDisp"
        Me.TOnDisp.Size = New System.Drawing.Size(78, 26)
        Me.TOnDisp.TabIndex = 66
        Me.TOnDisp.TabStop = False
        '
        'TOnSec
        '
        Me.TOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOnSec.Image = CType(resources.GetObject("TOnSec.Image"), System.Drawing.Image)
        Me.TOnSec.Location = New System.Drawing.Point(177, 389)
        Me.TOnSec.Name = "TOnSec"
        Me.TOnSec.Size = New System.Drawing.Size(78, 26)
        Me.TOnSec.TabIndex = 67
        Me.TOnSec.UseVisualStyleBackColor = True
        '
        'TArkaDisp
        '
        Me.TArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.TArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TArkaDisp.Location = New System.Drawing.Point(263, 389)
        Me.TArkaDisp.Name = "TArkaDisp"
        Me.TArkaDisp.Size = New System.Drawing.Size(78, 26)
        Me.TArkaDisp.TabIndex = 64
        Me.TArkaDisp.TabStop = False
        '
        'TArkaSec
        '
        Me.TArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TArkaSec.Image = CType(resources.GetObject("TArkaSec.Image"), System.Drawing.Image)
        Me.TArkaSec.Location = New System.Drawing.Point(349, 389)
        Me.TArkaSec.Name = "TArkaSec"
        Me.TArkaSec.Size = New System.Drawing.Size(79, 26)
        Me.TArkaSec.TabIndex = 65
        Me.TArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.TArkaSec.UseVisualStyleBackColor = True
        '
        'AOnDisp
        '
        Me.AOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.AOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AOnDisp.Location = New System.Drawing.Point(91, 357)
        Me.AOnDisp.Name = "AOnDisp"
        Me.AOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.AOnDisp.TabIndex = 62
        Me.AOnDisp.TabStop = False
        '
        'AOnSec
        '
        Me.AOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AOnSec.Image = CType(resources.GetObject("AOnSec.Image"), System.Drawing.Image)
        Me.AOnSec.Location = New System.Drawing.Point(177, 357)
        Me.AOnSec.Name = "AOnSec"
        Me.AOnSec.Size = New System.Drawing.Size(78, 24)
        Me.AOnSec.TabIndex = 63
        Me.AOnSec.UseVisualStyleBackColor = True
        '
        'AArkaDisp
        '
        Me.AArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.AArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AArkaDisp.Location = New System.Drawing.Point(263, 357)
        Me.AArkaDisp.Name = "AArkaDisp"
        Me.AArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.AArkaDisp.TabIndex = 60
        Me.AArkaDisp.TabStop = False
        '
        'AArkaSec
        '
        Me.AArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AArkaSec.Image = CType(resources.GetObject("AArkaSec.Image"), System.Drawing.Image)
        Me.AArkaSec.Location = New System.Drawing.Point(349, 357)
        Me.AArkaSec.Name = "AArkaSec"
        Me.AArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.AArkaSec.TabIndex = 61
        Me.AArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.AArkaSec.UseVisualStyleBackColor = True
        '
        'IOnDisp
        '
        Me.IOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.IOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IOnDisp.Location = New System.Drawing.Point(91, 325)
        Me.IOnDisp.Name = "IOnDisp"
        Me.IOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.IOnDisp.TabIndex = 58
        Me.IOnDisp.TabStop = False
        '
        'IOnSec
        '
        Me.IOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IOnSec.Image = CType(resources.GetObject("IOnSec.Image"), System.Drawing.Image)
        Me.IOnSec.Location = New System.Drawing.Point(177, 325)
        Me.IOnSec.Name = "IOnSec"
        Me.IOnSec.Size = New System.Drawing.Size(78, 24)
        Me.IOnSec.TabIndex = 59
        Me.IOnSec.UseVisualStyleBackColor = True
        '
        'IArkaDisp
        '
        Me.IArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.IArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IArkaDisp.Location = New System.Drawing.Point(263, 325)
        Me.IArkaDisp.Name = "IArkaDisp"
        Me.IArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.IArkaDisp.TabIndex = 56
        Me.IArkaDisp.TabStop = False
        '
        'IArkaSec
        '
        Me.IArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IArkaSec.Image = CType(resources.GetObject("IArkaSec.Image"), System.Drawing.Image)
        Me.IArkaSec.Location = New System.Drawing.Point(349, 325)
        Me.IArkaSec.Name = "IArkaSec"
        Me.IArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.IArkaSec.TabIndex = 57
        Me.IArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.IArkaSec.UseVisualStyleBackColor = True
        '
        'OOnDisp
        '
        Me.OOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.OOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OOnDisp.Location = New System.Drawing.Point(91, 293)
        Me.OOnDisp.Name = "OOnDisp"
        Me.OOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.OOnDisp.TabIndex = 54
        Me.OOnDisp.TabStop = False
        '
        'OOnSec
        '
        Me.OOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OOnSec.Image = CType(resources.GetObject("OOnSec.Image"), System.Drawing.Image)
        Me.OOnSec.Location = New System.Drawing.Point(177, 293)
        Me.OOnSec.Name = "OOnSec"
        Me.OOnSec.Size = New System.Drawing.Size(78, 24)
        Me.OOnSec.TabIndex = 55
        Me.OOnSec.UseVisualStyleBackColor = True
        '
        'OArkaDisp
        '
        Me.OArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.OArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OArkaDisp.Location = New System.Drawing.Point(263, 293)
        Me.OArkaDisp.Name = "OArkaDisp"
        Me.OArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.OArkaDisp.TabIndex = 52
        Me.OArkaDisp.TabStop = False
        '
        'OArkaSec
        '
        Me.OArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OArkaSec.Image = CType(resources.GetObject("OArkaSec.Image"), System.Drawing.Image)
        Me.OArkaSec.Location = New System.Drawing.Point(349, 293)
        Me.OArkaSec.Name = "OArkaSec"
        Me.OArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.OArkaSec.TabIndex = 53
        Me.OArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OArkaSec.UseVisualStyleBackColor = True
        '
        'KOnDisp
        '
        Me.KOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.KOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KOnDisp.Location = New System.Drawing.Point(91, 261)
        Me.KOnDisp.Name = "KOnDisp"
        Me.KOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.KOnDisp.TabIndex = 50
        Me.KOnDisp.TabStop = False
        '
        'KOnSec
        '
        Me.KOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KOnSec.Image = CType(resources.GetObject("KOnSec.Image"), System.Drawing.Image)
        Me.KOnSec.Location = New System.Drawing.Point(177, 261)
        Me.KOnSec.Name = "KOnSec"
        Me.KOnSec.Size = New System.Drawing.Size(78, 24)
        Me.KOnSec.TabIndex = 51
        Me.KOnSec.UseVisualStyleBackColor = True
        '
        'KArkaDisp
        '
        Me.KArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.KArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KArkaDisp.Location = New System.Drawing.Point(263, 261)
        Me.KArkaDisp.Name = "KArkaDisp"
        Me.KArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.KArkaDisp.TabIndex = 48
        Me.KArkaDisp.TabStop = False
        '
        'KArkaSec
        '
        Me.KArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KArkaSec.Image = CType(resources.GetObject("KArkaSec.Image"), System.Drawing.Image)
        Me.KArkaSec.Location = New System.Drawing.Point(349, 261)
        Me.KArkaSec.Name = "KArkaSec"
        Me.KArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.KArkaSec.TabIndex = 49
        Me.KArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.KArkaSec.UseVisualStyleBackColor = True
        '
        'DOnDisp
        '
        Me.DOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.DOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DOnDisp.Location = New System.Drawing.Point(91, 229)
        Me.DOnDisp.Name = "DOnDisp"
        Me.DOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.DOnDisp.TabIndex = 46
        Me.DOnDisp.TabStop = False
        '
        'DOnSec
        '
        Me.DOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DOnSec.Image = CType(resources.GetObject("DOnSec.Image"), System.Drawing.Image)
        Me.DOnSec.Location = New System.Drawing.Point(177, 229)
        Me.DOnSec.Name = "DOnSec"
        Me.DOnSec.Size = New System.Drawing.Size(78, 24)
        Me.DOnSec.TabIndex = 47
        Me.DOnSec.UseVisualStyleBackColor = True
        '
        'DArkaDisp
        '
        Me.DArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.DArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DArkaDisp.Location = New System.Drawing.Point(263, 229)
        Me.DArkaDisp.Name = "DArkaDisp"
        Me.DArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.DArkaDisp.TabIndex = 44
        Me.DArkaDisp.TabStop = False
        '
        'DArkaSec
        '
        Me.DArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DArkaSec.Image = CType(resources.GetObject("DArkaSec.Image"), System.Drawing.Image)
        Me.DArkaSec.Location = New System.Drawing.Point(349, 229)
        Me.DArkaSec.Name = "DArkaSec"
        Me.DArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.DArkaSec.TabIndex = 45
        Me.DArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.DArkaSec.UseVisualStyleBackColor = True
        '
        'BOnDisp
        '
        Me.BOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.BOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOnDisp.Location = New System.Drawing.Point(91, 197)
        Me.BOnDisp.Name = "BOnDisp"
        Me.BOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.BOnDisp.TabIndex = 42
        Me.BOnDisp.TabStop = False
        '
        'BOnSec
        '
        Me.BOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOnSec.Image = CType(resources.GetObject("BOnSec.Image"), System.Drawing.Image)
        Me.BOnSec.Location = New System.Drawing.Point(177, 197)
        Me.BOnSec.Name = "BOnSec"
        Me.BOnSec.Size = New System.Drawing.Size(78, 24)
        Me.BOnSec.TabIndex = 43
        Me.BOnSec.UseVisualStyleBackColor = True
        '
        'BArkaDisp
        '
        Me.BArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.BArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BArkaDisp.Location = New System.Drawing.Point(263, 197)
        Me.BArkaDisp.Name = "BArkaDisp"
        Me.BArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.BArkaDisp.TabIndex = 40
        Me.BArkaDisp.TabStop = False
        '
        'BArkaSec
        '
        Me.BArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BArkaSec.Image = CType(resources.GetObject("BArkaSec.Image"), System.Drawing.Image)
        Me.BArkaSec.Location = New System.Drawing.Point(349, 197)
        Me.BArkaSec.Name = "BArkaSec"
        Me.BArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.BArkaSec.TabIndex = 41
        Me.BArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BArkaSec.UseVisualStyleBackColor = True
        '
        'VOnDisp
        '
        Me.VOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.VOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VOnDisp.Location = New System.Drawing.Point(91, 165)
        Me.VOnDisp.Name = "VOnDisp"
        Me.VOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.VOnDisp.TabIndex = 38
        Me.VOnDisp.TabStop = False
        '
        'VOnSec
        '
        Me.VOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VOnSec.Image = CType(resources.GetObject("VOnSec.Image"), System.Drawing.Image)
        Me.VOnSec.Location = New System.Drawing.Point(177, 165)
        Me.VOnSec.Name = "VOnSec"
        Me.VOnSec.Size = New System.Drawing.Size(78, 24)
        Me.VOnSec.TabIndex = 39
        Me.VOnSec.UseVisualStyleBackColor = True
        '
        'VArkaDisp
        '
        Me.VArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.VArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VArkaDisp.Location = New System.Drawing.Point(263, 165)
        Me.VArkaDisp.Name = "VArkaDisp"
        Me.VArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.VArkaDisp.TabIndex = 36
        Me.VArkaDisp.TabStop = False
        '
        'VArkaSec
        '
        Me.VArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VArkaSec.Image = CType(resources.GetObject("VArkaSec.Image"), System.Drawing.Image)
        Me.VArkaSec.Location = New System.Drawing.Point(349, 165)
        Me.VArkaSec.Name = "VArkaSec"
        Me.VArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.VArkaSec.TabIndex = 37
        Me.VArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.VArkaSec.UseVisualStyleBackColor = True
        '
        'COnDisp
        '
        Me.COnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.COnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.COnDisp.Location = New System.Drawing.Point(91, 133)
        Me.COnDisp.Name = "COnDisp"
        Me.COnDisp.Size = New System.Drawing.Size(78, 24)
        Me.COnDisp.TabIndex = 34
        Me.COnDisp.TabStop = False
        '
        'COnSec
        '
        Me.COnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.COnSec.Image = CType(resources.GetObject("COnSec.Image"), System.Drawing.Image)
        Me.COnSec.Location = New System.Drawing.Point(177, 133)
        Me.COnSec.Name = "COnSec"
        Me.COnSec.Size = New System.Drawing.Size(78, 24)
        Me.COnSec.TabIndex = 35
        Me.COnSec.UseVisualStyleBackColor = True
        '
        'CArkaDisp
        '
        Me.CArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.CArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CArkaDisp.Location = New System.Drawing.Point(263, 133)
        Me.CArkaDisp.Name = "CArkaDisp"
        Me.CArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.CArkaDisp.TabIndex = 32
        Me.CArkaDisp.TabStop = False
        '
        'CArkaSec
        '
        Me.CArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CArkaSec.Image = CType(resources.GetObject("CArkaSec.Image"), System.Drawing.Image)
        Me.CArkaSec.Location = New System.Drawing.Point(349, 133)
        Me.CArkaSec.Name = "CArkaSec"
        Me.CArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.CArkaSec.TabIndex = 33
        Me.CArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CArkaSec.UseVisualStyleBackColor = True
        '
        'XOnDisp
        '
        Me.XOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.XOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XOnDisp.Location = New System.Drawing.Point(91, 101)
        Me.XOnDisp.Name = "XOnDisp"
        Me.XOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.XOnDisp.TabIndex = 30
        Me.XOnDisp.TabStop = False
        '
        'XOnSec
        '
        Me.XOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XOnSec.Image = CType(resources.GetObject("XOnSec.Image"), System.Drawing.Image)
        Me.XOnSec.Location = New System.Drawing.Point(177, 101)
        Me.XOnSec.Name = "XOnSec"
        Me.XOnSec.Size = New System.Drawing.Size(78, 24)
        Me.XOnSec.TabIndex = 31
        Me.XOnSec.UseVisualStyleBackColor = True
        '
        'XArkaDisp
        '
        Me.XArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.XArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XArkaDisp.Location = New System.Drawing.Point(263, 101)
        Me.XArkaDisp.Name = "XArkaDisp"
        Me.XArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.XArkaDisp.TabIndex = 28
        Me.XArkaDisp.TabStop = False
        '
        'XarkaSec
        '
        Me.XarkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XarkaSec.Image = CType(resources.GetObject("XarkaSec.Image"), System.Drawing.Image)
        Me.XarkaSec.Location = New System.Drawing.Point(349, 101)
        Me.XarkaSec.Name = "XarkaSec"
        Me.XarkaSec.Size = New System.Drawing.Size(79, 24)
        Me.XarkaSec.TabIndex = 29
        Me.XarkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.XarkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.XarkaSec.UseVisualStyleBackColor = True
        '
        'ZOnDisp
        '
        Me.ZOnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.ZOnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZOnDisp.Location = New System.Drawing.Point(91, 69)
        Me.ZOnDisp.Name = "ZOnDisp"
        Me.ZOnDisp.Size = New System.Drawing.Size(78, 24)
        Me.ZOnDisp.TabIndex = 26
        Me.ZOnDisp.TabStop = False
        '
        'ZOnSec
        '
        Me.ZOnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZOnSec.Image = CType(resources.GetObject("ZOnSec.Image"), System.Drawing.Image)
        Me.ZOnSec.Location = New System.Drawing.Point(177, 69)
        Me.ZOnSec.Name = "ZOnSec"
        Me.ZOnSec.Size = New System.Drawing.Size(78, 24)
        Me.ZOnSec.TabIndex = 27
        Me.ZOnSec.UseVisualStyleBackColor = True
        '
        'ZArkaDisp
        '
        Me.ZArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.ZArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZArkaDisp.Location = New System.Drawing.Point(263, 69)
        Me.ZArkaDisp.Name = "ZArkaDisp"
        Me.ZArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.ZArkaDisp.TabIndex = 24
        Me.ZArkaDisp.TabStop = False
        '
        'ZArkaSec
        '
        Me.ZArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZArkaSec.Image = CType(resources.GetObject("ZArkaSec.Image"), System.Drawing.Image)
        Me.ZArkaSec.Location = New System.Drawing.Point(349, 69)
        Me.ZArkaSec.Name = "ZArkaSec"
        Me.ZArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.ZArkaSec.TabIndex = 25
        Me.ZArkaSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ZArkaSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ZArkaSec.UseVisualStyleBackColor = True
        '
        'PArkaDisp
        '
        Me.PArkaDisp.BackColor = System.Drawing.SystemColors.Control
        Me.PArkaDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PArkaDisp.Location = New System.Drawing.Point(263, 37)
        Me.PArkaDisp.Name = "PArkaDisp"
        Me.PArkaDisp.Size = New System.Drawing.Size(78, 24)
        Me.PArkaDisp.TabIndex = 22
        Me.PArkaDisp.TabStop = False
        '
        'PArkaSec
        '
        Me.PArkaSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PArkaSec.Image = CType(resources.GetObject("PArkaSec.Image"), System.Drawing.Image)
        Me.PArkaSec.Location = New System.Drawing.Point(349, 37)
        Me.PArkaSec.Name = "PArkaSec"
        Me.PArkaSec.Size = New System.Drawing.Size(79, 24)
        Me.PArkaSec.TabIndex = 23
        Me.PArkaSec.UseVisualStyleBackColor = True
        '
        'ILabel
        '
        Me.ILabel.AutoSize = True
        Me.ILabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ILabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ILabel.Location = New System.Drawing.Point(5, 322)
        Me.ILabel.Name = "ILabel"
        Me.ILabel.Size = New System.Drawing.Size(78, 30)
        Me.ILabel.TabIndex = 19
        Me.ILabel.Text = "İş Kalemi"
        Me.ILabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KLabel
        '
        Me.KLabel.AutoSize = True
        Me.KLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.KLabel.Location = New System.Drawing.Point(5, 258)
        Me.KLabel.Name = "KLabel"
        Me.KLabel.Size = New System.Drawing.Size(78, 30)
        Me.KLabel.TabIndex = 18
        Me.KLabel.Text = "Kat"
        Me.KLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TLabel
        '
        Me.TLabel.AutoSize = True
        Me.TLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TLabel.Location = New System.Drawing.Point(5, 386)
        Me.TLabel.Name = "TLabel"
        Me.TLabel.Size = New System.Drawing.Size(78, 32)
        Me.TLabel.TabIndex = 17
        Me.TLabel.Text = "Tuğla"
        Me.TLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ALabel
        '
        Me.ALabel.AutoSize = True
        Me.ALabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ALabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ALabel.Location = New System.Drawing.Point(5, 354)
        Me.ALabel.Name = "ALabel"
        Me.ALabel.Size = New System.Drawing.Size(78, 30)
        Me.ALabel.TabIndex = 16
        Me.ALabel.Text = "Alt İş Kalemi"
        Me.ALabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OLabel
        '
        Me.OLabel.AutoSize = True
        Me.OLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.OLabel.Location = New System.Drawing.Point(5, 290)
        Me.OLabel.Name = "OLabel"
        Me.OLabel.Size = New System.Drawing.Size(78, 30)
        Me.OLabel.TabIndex = 15
        Me.OLabel.Text = "Oda"
        Me.OLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dlabel
        '
        Me.Dlabel.AutoSize = True
        Me.Dlabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Dlabel.Location = New System.Drawing.Point(5, 226)
        Me.Dlabel.Name = "Dlabel"
        Me.Dlabel.Size = New System.Drawing.Size(78, 30)
        Me.Dlabel.TabIndex = 14
        Me.Dlabel.Text = "Daire"
        Me.Dlabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BLabel
        '
        Me.BLabel.AutoSize = True
        Me.BLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BLabel.Location = New System.Drawing.Point(5, 194)
        Me.BLabel.Name = "BLabel"
        Me.BLabel.Size = New System.Drawing.Size(78, 30)
        Me.BLabel.TabIndex = 13
        Me.BLabel.Text = "Blok"
        Me.BLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.Location = New System.Drawing.Point(349, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 30)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Arka renk Seç"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.Location = New System.Drawing.Point(263, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 30)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Arka Renk Örnek"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.Location = New System.Drawing.Point(177, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 30)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Yazı Tipi Renk Seç"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label8.Location = New System.Drawing.Point(91, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 30)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Yazı Tipi Renk Örnek"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 30)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Nesne"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VLabel
        '
        Me.VLabel.AutoSize = True
        Me.VLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.VLabel.Location = New System.Drawing.Point(5, 162)
        Me.VLabel.Name = "VLabel"
        Me.VLabel.Size = New System.Drawing.Size(78, 30)
        Me.VLabel.TabIndex = 7
        Me.VLabel.Text = "Kaba İnşaat Alt İş Kalemi"
        Me.VLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CLabel
        '
        Me.CLabel.AutoSize = True
        Me.CLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CLabel.Location = New System.Drawing.Point(5, 130)
        Me.CLabel.Name = "CLabel"
        Me.CLabel.Size = New System.Drawing.Size(78, 30)
        Me.CLabel.TabIndex = 6
        Me.CLabel.Text = "Kaba İnşaat İş Kalemi"
        Me.CLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XLabel
        '
        Me.XLabel.AutoSize = True
        Me.XLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XLabel.Location = New System.Drawing.Point(5, 98)
        Me.XLabel.Name = "XLabel"
        Me.XLabel.Size = New System.Drawing.Size(78, 30)
        Me.XLabel.TabIndex = 5
        Me.XLabel.Text = "Kaba İnşaat İşi"
        Me.XLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ZLabel
        '
        Me.ZLabel.AutoSize = True
        Me.ZLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ZLabel.Location = New System.Drawing.Point(5, 66)
        Me.ZLabel.Name = "ZLabel"
        Me.ZLabel.Size = New System.Drawing.Size(78, 30)
        Me.ZLabel.TabIndex = 4
        Me.ZLabel.Text = "Kaba İnşaat"
        Me.ZLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PLabel
        '
        Me.PLabel.AutoSize = True
        Me.PLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.PLabel.Location = New System.Drawing.Point(5, 34)
        Me.PLabel.Name = "PLabel"
        Me.PLabel.Size = New System.Drawing.Size(78, 30)
        Me.PLabel.TabIndex = 3
        Me.PLabel.Text = "Proje"
        Me.PLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'POnDisp
        '
        Me.POnDisp.BackColor = System.Drawing.SystemColors.Control
        Me.POnDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.POnDisp.Location = New System.Drawing.Point(91, 37)
        Me.POnDisp.Name = "POnDisp"
        Me.POnDisp.Size = New System.Drawing.Size(78, 24)
        Me.POnDisp.TabIndex = 20
        Me.POnDisp.TabStop = False
        '
        'POnSec
        '
        Me.POnSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.POnSec.Image = CType(resources.GetObject("POnSec.Image"), System.Drawing.Image)
        Me.POnSec.Location = New System.Drawing.Point(177, 37)
        Me.POnSec.Name = "POnSec"
        Me.POnSec.Size = New System.Drawing.Size(78, 24)
        Me.POnSec.TabIndex = 21
        Me.POnSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.POnSec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.POnSec.UseVisualStyleBackColor = True
        '
        'frmFont1Disp
        '
        Me.frmFont1Disp.Location = New System.Drawing.Point(74, 6)
        Me.frmFont1Disp.Name = "frmFont1Disp"
        Me.frmFont1Disp.ReadOnly = True
        Me.frmFont1Disp.Size = New System.Drawing.Size(75, 20)
        Me.frmFont1Disp.TabIndex = 2
        Me.frmFont1Disp.Text = "abcABC123"
        '
        'Font1_But
        '
        Me.Font1_But.Image = My.Resources.Resource1.FontHS
        Me.Font1_But.Location = New System.Drawing.Point(155, 4)
        Me.Font1_But.Name = "Font1_But"
        Me.Font1_But.Size = New System.Drawing.Size(26, 23)
        Me.Font1_But.TabIndex = 1
        Me.Font1_But.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Yazı Tipi:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.frmOpacity)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(459, 487)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sorgu Formları"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmOpacity
        '
        Me.frmOpacity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.frmOpacity.FormattingEnabled = True
        Me.frmOpacity.Items.AddRange(New Object() {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10"})
        Me.frmOpacity.Location = New System.Drawing.Point(143, 6)
        Me.frmOpacity.Name = "frmOpacity"
        Me.frmOpacity.Size = New System.Drawing.Size(55, 21)
        Me.frmOpacity.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Sorgu Kart Şeffaflığı:"
        '
        'ButSave
        '
        Me.ButSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButSave.Image = My.Resources.Resource1.saveHS
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButSave.Location = New System.Drawing.Point(331, 518)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(63, 44)
        Me.ButSave.TabIndex = 9
        Me.ButSave.Text = "Kaydet"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButClose.Image = My.Resources.Resource1.RestartHS
        Me.ButClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButClose.Location = New System.Drawing.Point(400, 518)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(63, 44)
        Me.ButClose.TabIndex = 11
        Me.ButClose.Text = "Kapat"
        Me.ButClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'OptionsCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 567)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsCard"
        Me.Text = "Ayarlar"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.TOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZOnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PArkaDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.POnDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents frmFont1Disp As System.Windows.Forms.TextBox
    Friend WithEvents Font1_But As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PLabel As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VLabel As System.Windows.Forms.Label
    Friend WithEvents CLabel As System.Windows.Forms.Label
    Friend WithEvents XLabel As System.Windows.Forms.Label
    Friend WithEvents ZLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ILabel As System.Windows.Forms.Label
    Friend WithEvents KLabel As System.Windows.Forms.Label
    Friend WithEvents TLabel As System.Windows.Forms.Label
    Friend WithEvents ALabel As System.Windows.Forms.Label
    Friend WithEvents OLabel As System.Windows.Forms.Label
    Friend WithEvents Dlabel As System.Windows.Forms.Label
    Friend WithEvents BLabel As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents POnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents POnSec As System.Windows.Forms.Button
    Friend WithEvents PArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents PArkaSec As System.Windows.Forms.Button
    Friend WithEvents TOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents TOnSec As System.Windows.Forms.Button
    Friend WithEvents TArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents TArkaSec As System.Windows.Forms.Button
    Friend WithEvents AOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents AOnSec As System.Windows.Forms.Button
    Friend WithEvents AArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents AArkaSec As System.Windows.Forms.Button
    Friend WithEvents IOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents IOnSec As System.Windows.Forms.Button
    Friend WithEvents IArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents IArkaSec As System.Windows.Forms.Button
    Friend WithEvents OOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents OOnSec As System.Windows.Forms.Button
    Friend WithEvents OArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents OArkaSec As System.Windows.Forms.Button
    Friend WithEvents KOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents KOnSec As System.Windows.Forms.Button
    Friend WithEvents KArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents KArkaSec As System.Windows.Forms.Button
    Friend WithEvents DOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents DOnSec As System.Windows.Forms.Button
    Friend WithEvents DArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents DArkaSec As System.Windows.Forms.Button
    Friend WithEvents BOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents BOnSec As System.Windows.Forms.Button
    Friend WithEvents BArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents BArkaSec As System.Windows.Forms.Button
    Friend WithEvents VOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents VOnSec As System.Windows.Forms.Button
    Friend WithEvents VArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents VArkaSec As System.Windows.Forms.Button
    Friend WithEvents COnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents COnSec As System.Windows.Forms.Button
    Friend WithEvents CArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents CArkaSec As System.Windows.Forms.Button
    Friend WithEvents XOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents XOnSec As System.Windows.Forms.Button
    Friend WithEvents XArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents XarkaSec As System.Windows.Forms.Button
    Friend WithEvents ZOnDisp As System.Windows.Forms.PictureBox
    Friend WithEvents ZOnSec As System.Windows.Forms.Button
    Friend WithEvents ZArkaDisp As System.Windows.Forms.PictureBox
    Friend WithEvents ZArkaSec As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frmOpacity As System.Windows.Forms.ComboBox
End Class
