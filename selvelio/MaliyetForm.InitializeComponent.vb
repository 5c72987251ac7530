Partial Class MaliyetForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MaliyetForm))
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MGridToolStrip = New System.Windows.Forms.ToolStrip()
        Me.Save_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ekle_But1 = New System.Windows.Forms.ToolStripButton()
        Me.Selection_Combo1 = New System.Windows.Forms.ToolStripComboBox()
        Me.Select_But1 = New System.Windows.Forms.ToolStripButton()
        Me.Sum_But1 = New System.Windows.Forms.ToolStripButton()
        Me.Sil_But1 = New System.Windows.Forms.ToolStripButton()
        Me.DeleteAll_But1 = New System.Windows.Forms.ToolStripButton()
        Me.Undo_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelSorter = New System.Windows.Forms.ToolStripComboBox()
        Me.SortAZ_But1 = New System.Windows.Forms.ToolStripButton()
        Me.SortZA_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FillUp_But1 = New System.Windows.Forms.ToolStripButton()
        Me.FillDown_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FullMoveUp_But1 = New System.Windows.Forms.ToolStripButton()
        Me.MoveUp_But1 = New System.Windows.Forms.ToolStripButton()
        Me.MoveDown_But1 = New System.Windows.Forms.ToolStripButton()
        Me.FullMoveDown_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.LabelSatir1 = New System.Windows.Forms.ToolStripLabel()
        Me.MGrid1 = New System.Windows.Forms.DataGridView()
        Me.IsTanim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Birim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Miktar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MalzemeBRM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsciBRM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MalzemeFCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsciFCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1FCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2FCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1Top = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2Top = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDVTutar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1TopKDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2TopKDV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGridToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SelRel_But1 = New System.Windows.Forms.ToolStripComboBox()
        Me.SelBrm_But1 = New System.Windows.Forms.ToolStripComboBox()
        Me.RefreshLoad_But1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Kur1Label = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Kur2Label = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontBut1 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MGrid2ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.Save_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ekle_But2 = New System.Windows.Forms.ToolStripButton()
        Me.Selection_Combo2 = New System.Windows.Forms.ToolStripComboBox()
        Me.Select_But2 = New System.Windows.Forms.ToolStripButton()
        Me.Sum_But2 = New System.Windows.Forms.ToolStripButton()
        Me.Sil_But2 = New System.Windows.Forms.ToolStripButton()
        Me.DeleteAll_But2 = New System.Windows.Forms.ToolStripButton()
        Me.Undo_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelSorter2 = New System.Windows.Forms.ToolStripComboBox()
        Me.SortAZ_But2 = New System.Windows.Forms.ToolStripButton()
        Me.SortZA_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.FillUp_But2 = New System.Windows.Forms.ToolStripButton()
        Me.FillDown_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.FullMoveUp_But2 = New System.Windows.Forms.ToolStripButton()
        Me.MoveUp_But2 = New System.Windows.Forms.ToolStripButton()
        Me.MoveDown_But2 = New System.Windows.Forms.ToolStripButton()
        Me.FullMoveDown_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.LabelSatir2 = New System.Windows.Forms.ToolStripLabel()
        Me.MGrid2 = New System.Windows.Forms.DataGridView()
        Me.IsTanim1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.wID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comment1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Birim1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Miktar1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MalzemeBRM1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsciBRM1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MalzemeFCT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsciFCT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDV1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1FCT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2FCT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1Top1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2Top1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KDVTutar1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur1TopKDV1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kur2TopKDV1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MGrid2ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.SelRel_But2 = New System.Windows.Forms.ToolStripComboBox()
        Me.SelBrm_But2 = New System.Windows.Forms.ToolStripComboBox()
        Me.RefreshLoad_But2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.Kur1Label2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.Kur2Label2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontBut2 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.IncePrint_But = New System.Windows.Forms.Button()
        Me.IncePrintPreview_But = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.IncePrintCols_Check = New System.Windows.Forms.CheckedListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.KabaPrint_But = New System.Windows.Forms.Button()
        Me.KabaPrintPreview_But = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.KabaPrintCols_Check = New System.Windows.Forms.CheckedListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.KapakPrint_But = New System.Windows.Forms.Button()
        Me.KapakPrintPreview_But = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.KapakList = New System.Windows.Forms.CheckedListBox()
        Me.FillerMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MGridToolStrip.SuspendLayout()
        CType(Me.MGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MGridToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.MGrid2ToolStrip.SuspendLayout()
        CType(Me.MGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MGrid2ToolStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.FillerMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1082, 451)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1074, 422)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "İnce İnşaat Maliyet Giriş"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.MGridToolStrip, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MGrid1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.MGridToolStrip1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1066, 414)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'MGridToolStrip
        '
        Me.MGridToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MGridToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save_But1, Me.ToolStripSeparator6, Me.Ekle_But1, Me.Selection_Combo1, Me.Select_But1, Me.Sum_But1, Me.Sil_But1, Me.DeleteAll_But1, Me.Undo_But1, Me.ToolStripSeparator1, Me.SelSorter, Me.SortAZ_But1, Me.SortZA_But1, Me.ToolStripSeparator3, Me.FillUp_But1, Me.FillDown_But1, Me.ToolStripSeparator5, Me.FullMoveUp_But1, Me.MoveUp_But1, Me.MoveDown_But1, Me.FullMoveDown_But1, Me.ToolStripSeparator4, Me.LabelSatir1})
        Me.MGridToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MGridToolStrip.Name = "MGridToolStrip"
        Me.MGridToolStrip.Size = New System.Drawing.Size(1066, 25)
        Me.MGridToolStrip.TabIndex = 0
        '
        'Save_But1
        '
        Me.Save_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save_But1.Image = My.Resources.Resource1.saveHS
        Me.Save_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save_But1.Name = "Save_But1"
        Me.Save_But1.Size = New System.Drawing.Size(23, 22)
        Me.Save_But1.Text = "İnce İnşaat Maliyeti Kaydet"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'Ekle_But1
        '
        Me.Ekle_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ekle_But1.Image = My.Resources.Resource1.NewCardHS
        Me.Ekle_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ekle_But1.Name = "Ekle_But1"
        Me.Ekle_But1.Size = New System.Drawing.Size(23, 22)
        Me.Ekle_But1.Text = "Ekle"
        '
        'Selection_Combo1
        '
        Me.Selection_Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Selection_Combo1.Name = "Selection_Combo1"
        Me.Selection_Combo1.Size = New System.Drawing.Size(200, 25)
        '
        'Select_But1
        '
        Me.Select_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Select_But1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Select_But1.Image = CType(resources.GetObject("Select_But1.Image"), System.Drawing.Image)
        Me.Select_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Select_But1.Name = "Select_But1"
        Me.Select_But1.Size = New System.Drawing.Size(35, 22)
        Me.Select_But1.Text = "Seç"
        '
        'Sum_But1
        '
        Me.Sum_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Sum_But1.Image = CType(resources.GetObject("Sum_But1.Image"), System.Drawing.Image)
        Me.Sum_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sum_But1.Name = "Sum_But1"
        Me.Sum_But1.Size = New System.Drawing.Size(23, 22)
        Me.Sum_But1.Text = "Toplam"
        '
        'Sil_But1
        '
        Me.Sil_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Sil_But1.Image = My.Resources.Resource1.DeleteHS
        Me.Sil_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sil_But1.Name = "Sil_But1"
        Me.Sil_But1.Size = New System.Drawing.Size(23, 22)
        Me.Sil_But1.Text = "Sil"
        '
        'DeleteAll_But1
        '
        Me.DeleteAll_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteAll_But1.Image = My.Resources.Resource1.DeleteFolderHS
        Me.DeleteAll_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteAll_But1.Name = "DeleteAll_But1"
        Me.DeleteAll_But1.Size = New System.Drawing.Size(23, 22)
        Me.DeleteAll_But1.Text = "Hepsini Sil"
        '
        'Undo_But1
        '
        Me.Undo_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Undo_But1.Image = My.Resources.Resource1.Edit_UndoHS
        Me.Undo_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Undo_But1.Name = "Undo_But1"
        Me.Undo_But1.Size = New System.Drawing.Size(23, 22)
        Me.Undo_But1.Text = "Geri Al"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'SelSorter
        '
        Me.SelSorter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelSorter.Name = "SelSorter"
        Me.SelSorter.Size = New System.Drawing.Size(121, 25)
        '
        'SortAZ_But1
        '
        Me.SortAZ_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortAZ_But1.Image = My.Resources.Resource1.SortHS
        Me.SortAZ_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortAZ_But1.Name = "SortAZ_But1"
        Me.SortAZ_But1.Size = New System.Drawing.Size(23, 22)
        Me.SortAZ_But1.Text = "Adan Zye"
        '
        'SortZA_But1
        '
        Me.SortZA_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortZA_But1.Image = My.Resources.Resource1.SortHSDown
        Me.SortZA_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortZA_But1.Name = "SortZA_But1"
        Me.SortZA_But1.Size = New System.Drawing.Size(23, 22)
        Me.SortZA_But1.Text = "Zden Aya"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'FillUp_But1
        '
        Me.FillUp_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillUp_But1.Image = My.Resources.Resource1.FillUpHS
        Me.FillUp_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FillUp_But1.Name = "FillUp_But1"
        Me.FillUp_But1.Size = New System.Drawing.Size(23, 22)
        Me.FillUp_But1.Text = "Aşağı Satırlara Aktar"
        Me.FillUp_But1.ToolTipText = "Yukarı Satırlara Aktar"
        '
        'FillDown_But1
        '
        Me.FillDown_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillDown_But1.Image = My.Resources.Resource1.FillDownHS
        Me.FillDown_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FillDown_But1.Name = "FillDown_But1"
        Me.FillDown_But1.Size = New System.Drawing.Size(23, 22)
        Me.FillDown_But1.Text = "Yukarı Satırlara Aktar"
        Me.FillDown_But1.ToolTipText = "Aşağı Satırlara Aktar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'FullMoveUp_But1
        '
        Me.FullMoveUp_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FullMoveUp_But1.Image = My.Resources.Resource1.DataContainer_MoveFirsHS
        Me.FullMoveUp_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FullMoveUp_But1.Name = "FullMoveUp_But1"
        Me.FullMoveUp_But1.Size = New System.Drawing.Size(23, 22)
        Me.FullMoveUp_But1.Text = "En Yukarı Gönder"
        '
        'MoveUp_But1
        '
        Me.MoveUp_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveUp_But1.Image = My.Resources.Resource1.DataContainer_MovePreviousHS
        Me.MoveUp_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveUp_But1.Name = "MoveUp_But1"
        Me.MoveUp_But1.Size = New System.Drawing.Size(23, 22)
        Me.MoveUp_But1.Text = "Satırı Yukarı Taşı"
        '
        'MoveDown_But1
        '
        Me.MoveDown_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveDown_But1.Image = My.Resources.Resource1.DataContainer_MoveNextHS
        Me.MoveDown_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveDown_But1.Name = "MoveDown_But1"
        Me.MoveDown_But1.Size = New System.Drawing.Size(23, 22)
        Me.MoveDown_But1.Text = "Satırı Aşağı Taşı"
        '
        'FullMoveDown_But1
        '
        Me.FullMoveDown_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FullMoveDown_But1.Image = My.Resources.Resource1.DataContainer_MoveLastHS
        Me.FullMoveDown_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FullMoveDown_But1.Name = "FullMoveDown_But1"
        Me.FullMoveDown_But1.Size = New System.Drawing.Size(23, 22)
        Me.FullMoveDown_But1.Text = "En Aşağı Gönder"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'LabelSatir1
        '
        Me.LabelSatir1.Name = "LabelSatir1"
        Me.LabelSatir1.Size = New System.Drawing.Size(33, 22)
        Me.LabelSatir1.Text = "Satır:"
        '
        'MGrid1
        '
        Me.MGrid1.AllowUserToAddRows = False
        Me.MGrid1.AllowUserToDeleteRows = False
        Me.MGrid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.MGrid1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.MGrid1.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.MGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IsTanim, Me.ID, Me.wID, Me.Comment, Me.Birim, Me.Miktar, Me.MalzemeBRM, Me.IsciBRM, Me.MalzemeFCT, Me.IsciFCT, Me.KDV, Me.Kur1FCT, Me.Kur2FCT, Me.Kur1Top, Me.Kur2Top, Me.KDVTutar, Me.Kur1TopKDV, Me.Kur2TopKDV})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MGrid1.DefaultCellStyle = DataGridViewCellStyle22
        Me.MGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid1.Location = New System.Drawing.Point(3, 61)
        Me.MGrid1.Name = "MGrid1"
        Me.MGrid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.MGrid1.Size = New System.Drawing.Size(1060, 350)
        Me.MGrid1.TabIndex = 1
        '
        'IsTanim
        '
        Me.IsTanim.Frozen = True
        Me.IsTanim.HeaderText = "İşin Tanımı"
        Me.IsTanim.Name = "IsTanim"
        Me.IsTanim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsTanim.Width = 57
        '
        'ID
        '
        DataGridViewCellStyle25.Format = "N0"
        DataGridViewCellStyle25.NullValue = "0"
        Me.ID.DefaultCellStyle = DataGridViewCellStyle25
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID.Visible = False
        Me.ID.Width = 24
        '
        'wID
        '
        DataGridViewCellStyle27.Format = "N0"
        DataGridViewCellStyle27.NullValue = "0"
        Me.wID.DefaultCellStyle = DataGridViewCellStyle27
        Me.wID.HeaderText = "wID"
        Me.wID.Name = "wID"
        Me.wID.ReadOnly = True
        Me.wID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wID.Visible = False
        Me.wID.Width = 32
        '
        'Comment
        '
        Me.Comment.HeaderText = "Açıklama"
        Me.Comment.Name = "Comment"
        Me.Comment.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Comment.Width = 56
        '
        'Birim
        '
        Me.Birim.HeaderText = "Birim"
        Me.Birim.Name = "Birim"
        Me.Birim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Birim.Width = 35
        '
        'Miktar
        '
        DataGridViewCellStyle28.Format = "N2"
        Me.Miktar.DefaultCellStyle = DataGridViewCellStyle28
        Me.Miktar.HeaderText = "Miktar"
        Me.Miktar.Name = "Miktar"
        Me.Miktar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Miktar.Width = 42
        '
        'MalzemeBRM
        '
        DataGridViewCellStyle29.Format = "N2"
        Me.MalzemeBRM.DefaultCellStyle = DataGridViewCellStyle29
        Me.MalzemeBRM.HeaderText = "Malzeme Birim Fiyat"
        Me.MalzemeBRM.Name = "MalzemeBRM"
        Me.MalzemeBRM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MalzemeBRM.Width = 75
        '
        'IsciBRM
        '
        DataGridViewCellStyle30.Format = "N2"
        Me.IsciBRM.DefaultCellStyle = DataGridViewCellStyle30
        Me.IsciBRM.HeaderText = "İşçilik Birim Fiyat"
        Me.IsciBRM.Name = "IsciBRM"
        Me.IsciBRM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsciBRM.Width = 60
        '
        'MalzemeFCT
        '
        DataGridViewCellStyle31.Format = "N2"
        Me.MalzemeFCT.DefaultCellStyle = DataGridViewCellStyle31
        Me.MalzemeFCT.HeaderText = "Malzeme Ks."
        Me.MalzemeFCT.Name = "MalzemeFCT"
        Me.MalzemeFCT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MalzemeFCT.Width = 66
        '
        'IsciFCT
        '
        DataGridViewCellStyle32.Format = "N2"
        Me.IsciFCT.DefaultCellStyle = DataGridViewCellStyle32
        Me.IsciFCT.HeaderText = "İşçilik Ks."
        Me.IsciFCT.Name = "IsciFCT"
        Me.IsciFCT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsciFCT.Width = 51
        '
        'KDV
        '
        DataGridViewCellStyle33.Format = """%"" 0"
        Me.KDV.DefaultCellStyle = DataGridViewCellStyle33
        Me.KDV.HeaderText = "KDV (%)"
        Me.KDV.Name = "KDV"
        Me.KDV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KDV.Width = 47
        '
        'Kur1FCT
        '
        DataGridViewCellStyle16.Format = "N2"
        Me.Kur1FCT.DefaultCellStyle = DataGridViewCellStyle16
        Me.Kur1FCT.HeaderText = "Kur1 Çarpanı"
        Me.Kur1FCT.Name = "Kur1FCT"
        Me.Kur1FCT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1FCT.Width = 67
        '
        'Kur2FCT
        '
        DataGridViewCellStyle17.Format = "N2"
        Me.Kur2FCT.DefaultCellStyle = DataGridViewCellStyle17
        Me.Kur2FCT.HeaderText = "Kur2 Çarpanı"
        Me.Kur2FCT.Name = "Kur2FCT"
        Me.Kur2FCT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2FCT.Width = 67
        '
        'Kur1Top
        '
        DataGridViewCellStyle18.Format = "N2"
        Me.Kur1Top.DefaultCellStyle = DataGridViewCellStyle18
        Me.Kur1Top.HeaderText = "Kur1 Top."
        Me.Kur1Top.Name = "Kur1Top"
        Me.Kur1Top.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1Top.Width = 54
        '
        'Kur2Top
        '
        DataGridViewCellStyle19.Format = "N2"
        Me.Kur2Top.DefaultCellStyle = DataGridViewCellStyle19
        Me.Kur2Top.HeaderText = "Kur2 Top."
        Me.Kur2Top.Name = "Kur2Top"
        Me.Kur2Top.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2Top.Width = 54
        '
        'KDVTutar
        '
        DataGridViewCellStyle20.Format = "N2"
        Me.KDVTutar.DefaultCellStyle = DataGridViewCellStyle20
        Me.KDVTutar.HeaderText = "KDV Tutarı"
        Me.KDVTutar.Name = "KDVTutar"
        Me.KDVTutar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KDVTutar.Width = 59
        '
        'Kur1TopKDV
        '
        DataGridViewCellStyle21.Format = "N2"
        Me.Kur1TopKDV.DefaultCellStyle = DataGridViewCellStyle21
        Me.Kur1TopKDV.HeaderText = "Kur1 Top.+KDV"
        Me.Kur1TopKDV.Name = "Kur1TopKDV"
        Me.Kur1TopKDV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1TopKDV.Width = 79
        '
        'Kur2TopKDV
        '
        DataGridViewCellStyle23.Format = "N2"
        Me.Kur2TopKDV.DefaultCellStyle = DataGridViewCellStyle23
        Me.Kur2TopKDV.HeaderText = "Kur2 Top.+KDV"
        Me.Kur2TopKDV.Name = "Kur2TopKDV"
        Me.Kur2TopKDV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2TopKDV.Width = 79
        '
        'MGridToolStrip1
        '
        Me.MGridToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MGridToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelRel_But1, Me.SelBrm_But1, Me.RefreshLoad_But1, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.Kur1Label, Me.ToolStripLabel2, Me.Kur2Label, Me.ToolStripSeparator13, Me.FontBut1})
        Me.MGridToolStrip1.Location = New System.Drawing.Point(0, 29)
        Me.MGridToolStrip1.Name = "MGridToolStrip1"
        Me.MGridToolStrip1.Size = New System.Drawing.Size(1066, 25)
        Me.MGridToolStrip1.TabIndex = 2
        Me.MGridToolStrip1.Text = "MGridToolStrip1"
        '
        'SelRel_But1
        '
        Me.SelRel_But1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelRel_But1.Items.AddRange(New Object() {"Genel", "Bloklar", "Daireler", "Katlar", "Odalar"})
        Me.SelRel_But1.Name = "SelRel_But1"
        Me.SelRel_But1.Size = New System.Drawing.Size(75, 25)
        '
        'SelBrm_But1
        '
        Me.SelBrm_But1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelBrm_But1.Items.AddRange(New Object() {"Birim Maliyetleri Genelden Alma", "Birim Maliyetleri Genelden Al"})
        Me.SelBrm_But1.Name = "SelBrm_But1"
        Me.SelBrm_But1.Size = New System.Drawing.Size(175, 25)
        '
        'RefreshLoad_But1
        '
        Me.RefreshLoad_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshLoad_But1.Image = My.Resources.Resource1.OpenSelectedItemHS
        Me.RefreshLoad_But1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshLoad_But1.Name = "RefreshLoad_But1"
        Me.RefreshLoad_But1.Size = New System.Drawing.Size(23, 22)
        Me.RefreshLoad_But1.Text = "Yükle"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel1.Text = "Kur1:"
        '
        'Kur1Label
        '
        Me.Kur1Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Kur1Label.Name = "Kur1Label"
        Me.Kur1Label.Size = New System.Drawing.Size(40, 25)
        Me.Kur1Label.Text = "YTL"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel2.Text = "Kur2:"
        '
        'Kur2Label
        '
        Me.Kur2Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Kur2Label.Name = "Kur2Label"
        Me.Kur2Label.Size = New System.Drawing.Size(40, 25)
        Me.Kur2Label.Text = "USD"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'FontBut1
        '
        Me.FontBut1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontBut1.Image = My.Resources.Resource1.FontHS
        Me.FontBut1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontBut1.Name = "FontBut1"
        Me.FontBut1.Size = New System.Drawing.Size(23, 22)
        Me.FontBut1.Text = "Font Değiştir"
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1074, 422)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Kaba İnşaat Maliyet Giriş"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.MGrid2ToolStrip, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MGrid2, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.MGrid2ToolStrip2, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1066, 414)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'MGrid2ToolStrip
        '
        Me.MGrid2ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MGrid2ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save_But2, Me.ToolStripSeparator7, Me.Ekle_But2, Me.Selection_Combo2, Me.Select_But2, Me.Sum_But2, Me.Sil_But2, Me.DeleteAll_But2, Me.Undo_But2, Me.ToolStripSeparator8, Me.SelSorter2, Me.SortAZ_But2, Me.SortZA_But2, Me.ToolStripSeparator9, Me.FillUp_But2, Me.FillDown_But2, Me.ToolStripSeparator10, Me.FullMoveUp_But2, Me.MoveUp_But2, Me.MoveDown_But2, Me.FullMoveDown_But2, Me.ToolStripSeparator11, Me.LabelSatir2})
        Me.MGrid2ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MGrid2ToolStrip.Name = "MGrid2ToolStrip"
        Me.MGrid2ToolStrip.Size = New System.Drawing.Size(1066, 25)
        Me.MGrid2ToolStrip.TabIndex = 0
        '
        'Save_But2
        '
        Me.Save_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Save_But2.Image = My.Resources.Resource1.saveHS
        Me.Save_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save_But2.Name = "Save_But2"
        Me.Save_But2.Size = New System.Drawing.Size(23, 22)
        Me.Save_But2.Text = "Kaba İnşaat Maliyeti Kaydet"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'Ekle_But2
        '
        Me.Ekle_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ekle_But2.Image = My.Resources.Resource1.NewCardHS
        Me.Ekle_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ekle_But2.Name = "Ekle_But2"
        Me.Ekle_But2.Size = New System.Drawing.Size(23, 22)
        Me.Ekle_But2.Text = "Ekle"
        '
        'Selection_Combo2
        '
        Me.Selection_Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Selection_Combo2.Name = "Selection_Combo2"
        Me.Selection_Combo2.Size = New System.Drawing.Size(200, 25)
        '
        'Select_But2
        '
        Me.Select_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Select_But2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Select_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Select_But2.Name = "Select_But2"
        Me.Select_But2.Size = New System.Drawing.Size(35, 22)
        Me.Select_But2.Text = "Seç"
        '
        'Sum_But2
        '
        Me.Sum_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Sum_But2.Image = My.Resources.Resource1.Total
        Me.Sum_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sum_But2.Name = "Sum_But2"
        Me.Sum_But2.Size = New System.Drawing.Size(23, 22)
        Me.Sum_But2.Text = "Toplam"
        '
        'Sil_But2
        '
        Me.Sil_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Sil_But2.Image = My.Resources.Resource1.DeleteHS
        Me.Sil_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sil_But2.Name = "Sil_But2"
        Me.Sil_But2.Size = New System.Drawing.Size(23, 22)
        Me.Sil_But2.Text = "Sil"
        '
        'DeleteAll_But2
        '
        Me.DeleteAll_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteAll_But2.Image = My.Resources.Resource1.DeleteFolderHS
        Me.DeleteAll_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteAll_But2.Name = "DeleteAll_But2"
        Me.DeleteAll_But2.Size = New System.Drawing.Size(23, 22)
        Me.DeleteAll_But2.Text = "Hepsini Sil"
        '
        'Undo_But2
        '
        Me.Undo_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Undo_But2.Image = My.Resources.Resource1.Edit_UndoHS
        Me.Undo_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Undo_But2.Name = "Undo_But2"
        Me.Undo_But2.Size = New System.Drawing.Size(23, 22)
        Me.Undo_But2.Text = "Geri Al"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'SelSorter2
        '
        Me.SelSorter2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelSorter2.Name = "SelSorter2"
        Me.SelSorter2.Size = New System.Drawing.Size(121, 25)
        '
        'SortAZ_But2
        '
        Me.SortAZ_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortAZ_But2.Image = My.Resources.Resource1.SortHS
        Me.SortAZ_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortAZ_But2.Name = "SortAZ_But2"
        Me.SortAZ_But2.Size = New System.Drawing.Size(23, 22)
        Me.SortAZ_But2.Text = "Adan Zye"
        '
        'SortZA_But2
        '
        Me.SortZA_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortZA_But2.Image = My.Resources.Resource1.SortHSDown
        Me.SortZA_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortZA_But2.Name = "SortZA_But2"
        Me.SortZA_But2.Size = New System.Drawing.Size(23, 22)
        Me.SortZA_But2.Text = "Zden Aya"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'FillUp_But2
        '
        Me.FillUp_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillUp_But2.Image = My.Resources.Resource1.FillUpHS
        Me.FillUp_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FillUp_But2.Name = "FillUp_But2"
        Me.FillUp_But2.Size = New System.Drawing.Size(23, 22)
        Me.FillUp_But2.Text = "Aşağı Satırlara Aktar"
        Me.FillUp_But2.ToolTipText = "Yukarı Satırlara Aktar"
        '
        'FillDown_But2
        '
        Me.FillDown_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillDown_But2.Image = My.Resources.Resource1.FillDownHS
        Me.FillDown_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FillDown_But2.Name = "FillDown_But2"
        Me.FillDown_But2.Size = New System.Drawing.Size(23, 22)
        Me.FillDown_But2.Text = "Yukarı Satırlara Aktar"
        Me.FillDown_But2.ToolTipText = "Aşağı Satırlara Aktar"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'FullMoveUp_But2
        '
        Me.FullMoveUp_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FullMoveUp_But2.Image = My.Resources.Resource1.DataContainer_MoveFirsHS
        Me.FullMoveUp_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FullMoveUp_But2.Name = "FullMoveUp_But2"
        Me.FullMoveUp_But2.Size = New System.Drawing.Size(23, 22)
        Me.FullMoveUp_But2.Text = "En Yukarı Gönder"
        '
        'MoveUp_But2
        '
        Me.MoveUp_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveUp_But2.Image = My.Resources.Resource1.DataContainer_MovePreviousHS
        Me.MoveUp_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveUp_But2.Name = "MoveUp_But2"
        Me.MoveUp_But2.Size = New System.Drawing.Size(23, 22)
        Me.MoveUp_But2.Text = "Satırı Yukarı Taşı"
        '
        'MoveDown_But2
        '
        Me.MoveDown_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveDown_But2.Image = My.Resources.Resource1.DataContainer_MoveNextHS
        Me.MoveDown_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveDown_But2.Name = "MoveDown_But2"
        Me.MoveDown_But2.Size = New System.Drawing.Size(23, 22)
        Me.MoveDown_But2.Text = "Satırı Aşağı Taşı"
        '
        'FullMoveDown_But2
        '
        Me.FullMoveDown_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FullMoveDown_But2.Image = My.Resources.Resource1.DataContainer_MoveLastHS
        Me.FullMoveDown_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FullMoveDown_But2.Name = "FullMoveDown_But2"
        Me.FullMoveDown_But2.Size = New System.Drawing.Size(23, 22)
        Me.FullMoveDown_But2.Text = "En Aşağı Gönder"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'LabelSatir2
        '
        Me.LabelSatir2.Name = "LabelSatir2"
        Me.LabelSatir2.Size = New System.Drawing.Size(33, 22)
        Me.LabelSatir2.Text = "Satır:"
        '
        'MGrid2
        '
        Me.MGrid2.AllowUserToAddRows = False
        Me.MGrid2.AllowUserToDeleteRows = False
        Me.MGrid2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.MGrid2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.MGrid2.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MGrid2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.MGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IsTanim1, Me.ID1, Me.wID1, Me.Comment1, Me.Birim1, Me.Miktar1, Me.MalzemeBRM1, Me.IsciBRM1, Me.MalzemeFCT1, Me.IsciFCT1, Me.KDV1, Me.Kur1FCT1, Me.Kur2FCT1, Me.Kur1Top1, Me.Kur2Top1, Me.KDVTutar1, Me.Kur1TopKDV1, Me.Kur2TopKDV1})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MGrid2.DefaultCellStyle = DataGridViewCellStyle34
        Me.MGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MGrid2.Location = New System.Drawing.Point(3, 61)
        Me.MGrid2.Name = "MGrid2"
        Me.MGrid2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.MGrid2.Size = New System.Drawing.Size(1060, 350)
        Me.MGrid2.TabIndex = 1
        '
        'IsTanim1
        '
        Me.IsTanim1.Frozen = True
        Me.IsTanim1.HeaderText = "İşin Tanımı"
        Me.IsTanim1.Name = "IsTanim1"
        Me.IsTanim1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsTanim1.Width = 57
        '
        'ID1
        '
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0"
        Me.ID1.DefaultCellStyle = DataGridViewCellStyle1
        Me.ID1.HeaderText = "ID"
        Me.ID1.Name = "ID1"
        Me.ID1.ReadOnly = True
        Me.ID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID1.Visible = False
        Me.ID1.Width = 24
        '
        'wID1
        '
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = "0"
        Me.wID1.DefaultCellStyle = DataGridViewCellStyle2
        Me.wID1.HeaderText = "wID"
        Me.wID1.Name = "wID1"
        Me.wID1.ReadOnly = True
        Me.wID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.wID1.Visible = False
        Me.wID1.Width = 32
        '
        'Comment1
        '
        Me.Comment1.HeaderText = "Açıklama"
        Me.Comment1.Name = "Comment1"
        Me.Comment1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Comment1.Width = 56
        '
        'Birim1
        '
        Me.Birim1.HeaderText = "Birim"
        Me.Birim1.Name = "Birim1"
        Me.Birim1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Birim1.Width = 35
        '
        'Miktar1
        '
        DataGridViewCellStyle3.Format = "N2"
        Me.Miktar1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Miktar1.HeaderText = "Miktar"
        Me.Miktar1.Name = "Miktar1"
        Me.Miktar1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Miktar1.Width = 42
        '
        'MalzemeBRM1
        '
        DataGridViewCellStyle4.Format = "N2"
        Me.MalzemeBRM1.DefaultCellStyle = DataGridViewCellStyle4
        Me.MalzemeBRM1.HeaderText = "Malzeme Birim Fiyat"
        Me.MalzemeBRM1.Name = "MalzemeBRM1"
        Me.MalzemeBRM1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MalzemeBRM1.Width = 75
        '
        'IsciBRM1
        '
        DataGridViewCellStyle5.Format = "N2"
        Me.IsciBRM1.DefaultCellStyle = DataGridViewCellStyle5
        Me.IsciBRM1.HeaderText = "İşçilik Birim Fiyat"
        Me.IsciBRM1.Name = "IsciBRM1"
        Me.IsciBRM1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsciBRM1.Width = 60
        '
        'MalzemeFCT1
        '
        DataGridViewCellStyle6.Format = "N2"
        Me.MalzemeFCT1.DefaultCellStyle = DataGridViewCellStyle6
        Me.MalzemeFCT1.HeaderText = "Malzeme Katsayısı"
        Me.MalzemeFCT1.Name = "MalzemeFCT1"
        Me.MalzemeFCT1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MalzemeFCT1.Width = 89
        '
        'IsciFCT1
        '
        DataGridViewCellStyle7.Format = "N2"
        Me.IsciFCT1.DefaultCellStyle = DataGridViewCellStyle7
        Me.IsciFCT1.HeaderText = "İşçilik Katsayısı"
        Me.IsciFCT1.Name = "IsciFCT1"
        Me.IsciFCT1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsciFCT1.Width = 75
        '
        'KDV1
        '
        DataGridViewCellStyle8.Format = """%"" 0"
        Me.KDV1.DefaultCellStyle = DataGridViewCellStyle8
        Me.KDV1.HeaderText = "KDV (%)"
        Me.KDV1.Name = "KDV1"
        Me.KDV1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KDV1.Width = 47
        '
        'Kur1FCT1
        '
        DataGridViewCellStyle9.Format = "N2"
        Me.Kur1FCT1.DefaultCellStyle = DataGridViewCellStyle9
        Me.Kur1FCT1.HeaderText = "Kur1 Çarpanı"
        Me.Kur1FCT1.Name = "Kur1FCT1"
        Me.Kur1FCT1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1FCT1.Width = 67
        '
        'Kur2FCT1
        '
        DataGridViewCellStyle10.Format = "N2"
        Me.Kur2FCT1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Kur2FCT1.HeaderText = "Kur2 Çarpanı"
        Me.Kur2FCT1.Name = "Kur2FCT1"
        Me.Kur2FCT1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2FCT1.Width = 67
        '
        'Kur1Top1
        '
        DataGridViewCellStyle11.Format = "N2"
        Me.Kur1Top1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Kur1Top1.HeaderText = "Kur1 Toplam"
        Me.Kur1Top1.Name = "Kur1Top1"
        Me.Kur1Top1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1Top1.Width = 66
        '
        'Kur2Top1
        '
        DataGridViewCellStyle12.Format = "N2"
        Me.Kur2Top1.DefaultCellStyle = DataGridViewCellStyle12
        Me.Kur2Top1.HeaderText = "Kur2 Toplam"
        Me.Kur2Top1.Name = "Kur2Top1"
        Me.Kur2Top1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2Top1.Width = 66
        '
        'KDVTutar1
        '
        DataGridViewCellStyle13.Format = "N2"
        Me.KDVTutar1.DefaultCellStyle = DataGridViewCellStyle13
        Me.KDVTutar1.HeaderText = "KDV Tutarı"
        Me.KDVTutar1.Name = "KDVTutar1"
        Me.KDVTutar1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KDVTutar1.Width = 59
        '
        'Kur1TopKDV1
        '
        DataGridViewCellStyle14.Format = "N2"
        Me.Kur1TopKDV1.DefaultCellStyle = DataGridViewCellStyle14
        Me.Kur1TopKDV1.HeaderText = "Kur1 Toplam+KDV"
        Me.Kur1TopKDV1.Name = "Kur1TopKDV1"
        Me.Kur1TopKDV1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur1TopKDV1.Width = 91
        '
        'Kur2TopKDV1
        '
        DataGridViewCellStyle26.Format = "N2"
        Me.Kur2TopKDV1.DefaultCellStyle = DataGridViewCellStyle26
        Me.Kur2TopKDV1.HeaderText = "Kur2 Toplam+KDV"
        Me.Kur2TopKDV1.Name = "Kur2TopKDV1"
        Me.Kur2TopKDV1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Kur2TopKDV1.Width = 91
        '
        'MGrid2ToolStrip2
        '
        Me.MGrid2ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MGrid2ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelRel_But2, Me.SelBrm_But2, Me.RefreshLoad_But2, Me.ToolStripSeparator12, Me.ToolStripLabel4, Me.Kur1Label2, Me.ToolStripLabel5, Me.Kur2Label2, Me.ToolStripSeparator14, Me.FontBut2})
        Me.MGrid2ToolStrip2.Location = New System.Drawing.Point(0, 29)
        Me.MGrid2ToolStrip2.Name = "MGrid2ToolStrip2"
        Me.MGrid2ToolStrip2.Size = New System.Drawing.Size(1066, 25)
        Me.MGrid2ToolStrip2.TabIndex = 2
        Me.MGrid2ToolStrip2.Text = "ToolStrip2"
        '
        'SelRel_But2
        '
        Me.SelRel_But2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelRel_But2.Items.AddRange(New Object() {"Genel", "Kaba İnşaat"})
        Me.SelRel_But2.Name = "SelRel_But2"
        Me.SelRel_But2.Size = New System.Drawing.Size(75, 25)
        '
        'SelBrm_But2
        '
        Me.SelBrm_But2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelBrm_But2.Items.AddRange(New Object() {"Birim Maliyetleri Genelden Alma", "Birim Maliyetleri Genelden Al"})
        Me.SelBrm_But2.Name = "SelBrm_But2"
        Me.SelBrm_But2.Size = New System.Drawing.Size(175, 25)
        '
        'RefreshLoad_But2
        '
        Me.RefreshLoad_But2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshLoad_But2.Image = My.Resources.Resource1.OpenSelectedItemHS
        Me.RefreshLoad_But2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshLoad_But2.Name = "RefreshLoad_But2"
        Me.RefreshLoad_But2.Size = New System.Drawing.Size(23, 22)
        Me.RefreshLoad_But2.Text = "Yükle"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel4.Text = "Kur1:"
        '
        'Kur1Label2
        '
        Me.Kur1Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Kur1Label2.Name = "Kur1Label2"
        Me.Kur1Label2.Size = New System.Drawing.Size(40, 25)
        Me.Kur1Label2.Text = "YTL"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(33, 22)
        Me.ToolStripLabel5.Text = "Kur2:"
        '
        'Kur2Label2
        '
        Me.Kur2Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Kur2Label2.Name = "Kur2Label2"
        Me.Kur2Label2.Size = New System.Drawing.Size(40, 25)
        Me.Kur2Label2.Text = "USD"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'FontBut2
        '
        Me.FontBut2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontBut2.Image = My.Resources.Resource1.FontSchemeHS
        Me.FontBut2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontBut2.Name = "FontBut2"
        Me.FontBut2.Size = New System.Drawing.Size(23, 22)
        Me.FontBut2.Text = "Font Değiştir"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.IncePrint_But)
        Me.TabPage3.Controls.Add(Me.IncePrintPreview_But)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1074, 422)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Ince İnşaat Maliyet Yazdır"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'IncePrint_But
        '
        Me.IncePrint_But.Image = My.Resources.Resource1.PrintHS
        Me.IncePrint_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IncePrint_But.Location = New System.Drawing.Point(178, 35)
        Me.IncePrint_But.Name = "IncePrint_But"
        Me.IncePrint_But.Size = New System.Drawing.Size(85, 23)
        Me.IncePrint_But.TabIndex = 3
        Me.IncePrint_But.Text = "Yazdır"
        Me.IncePrint_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IncePrint_But.UseVisualStyleBackColor = True
        '
        'IncePrintPreview_But
        '
        Me.IncePrintPreview_But.Image = My.Resources.Resource1.PrintPreviewHS
        Me.IncePrintPreview_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IncePrintPreview_But.Location = New System.Drawing.Point(178, 6)
        Me.IncePrintPreview_But.Name = "IncePrintPreview_But"
        Me.IncePrintPreview_But.Size = New System.Drawing.Size(85, 23)
        Me.IncePrintPreview_But.TabIndex = 2
        Me.IncePrintPreview_But.Text = "Ön İzleme"
        Me.IncePrintPreview_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IncePrintPreview_But.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.IncePrintCols_Check)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(164, 346)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Yazdırılacak Sütünlar"
        '
        'IncePrintCols_Check
        '
        Me.IncePrintCols_Check.FormattingEnabled = True
        Me.IncePrintCols_Check.Location = New System.Drawing.Point(6, 19)
        Me.IncePrintCols_Check.Name = "IncePrintCols_Check"
        Me.IncePrintCols_Check.Size = New System.Drawing.Size(152, 319)
        Me.IncePrintCols_Check.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.KabaPrint_But)
        Me.TabPage4.Controls.Add(Me.KabaPrintPreview_But)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1074, 422)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Kaba İnşaat Maliyet Yazdır"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'KabaPrint_But
        '
        Me.KabaPrint_But.Image = My.Resources.Resource1.PrintHS
        Me.KabaPrint_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KabaPrint_But.Location = New System.Drawing.Point(178, 35)
        Me.KabaPrint_But.Name = "KabaPrint_But"
        Me.KabaPrint_But.Size = New System.Drawing.Size(85, 23)
        Me.KabaPrint_But.TabIndex = 6
        Me.KabaPrint_But.Text = "Yazdır"
        Me.KabaPrint_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KabaPrint_But.UseVisualStyleBackColor = True
        '
        'KabaPrintPreview_But
        '
        Me.KabaPrintPreview_But.Image = My.Resources.Resource1.PrintPreviewHS
        Me.KabaPrintPreview_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KabaPrintPreview_But.Location = New System.Drawing.Point(178, 6)
        Me.KabaPrintPreview_But.Name = "KabaPrintPreview_But"
        Me.KabaPrintPreview_But.Size = New System.Drawing.Size(85, 23)
        Me.KabaPrintPreview_But.TabIndex = 5
        Me.KabaPrintPreview_But.Text = "Ön İzleme"
        Me.KabaPrintPreview_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KabaPrintPreview_But.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.KabaPrintCols_Check)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(164, 346)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Yazdırılacak Sütünlar"
        '
        'KabaPrintCols_Check
        '
        Me.KabaPrintCols_Check.FormattingEnabled = True
        Me.KabaPrintCols_Check.Location = New System.Drawing.Point(6, 19)
        Me.KabaPrintCols_Check.Name = "KabaPrintCols_Check"
        Me.KabaPrintCols_Check.Size = New System.Drawing.Size(152, 319)
        Me.KabaPrintCols_Check.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.KapakPrint_But)
        Me.TabPage5.Controls.Add(Me.KapakPrintPreview_But)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1074, 422)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Kapak Yazdır"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'KapakPrint_But
        '
        Me.KapakPrint_But.Image = My.Resources.Resource1.PrintHS
        Me.KapakPrint_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KapakPrint_But.Location = New System.Drawing.Point(193, 35)
        Me.KapakPrint_But.Name = "KapakPrint_But"
        Me.KapakPrint_But.Size = New System.Drawing.Size(85, 23)
        Me.KapakPrint_But.TabIndex = 8
        Me.KapakPrint_But.Text = "Yazdır"
        Me.KapakPrint_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KapakPrint_But.UseVisualStyleBackColor = True
        '
        'KapakPrintPreview_But
        '
        Me.KapakPrintPreview_But.Image = My.Resources.Resource1.PrintPreviewHS
        Me.KapakPrintPreview_But.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KapakPrintPreview_But.Location = New System.Drawing.Point(193, 6)
        Me.KapakPrintPreview_But.Name = "KapakPrintPreview_But"
        Me.KapakPrintPreview_But.Size = New System.Drawing.Size(85, 23)
        Me.KapakPrintPreview_But.TabIndex = 7
        Me.KapakPrintPreview_But.Text = "Ön İzleme"
        Me.KapakPrintPreview_But.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KapakPrintPreview_But.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.KapakList)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(179, 346)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Yazdırılacak Satırlar"
        '
        'KapakList
        '
        Me.KapakList.FormattingEnabled = True
        Me.KapakList.Items.AddRange(New Object() {"Proje Adı", "Şirket Adı", "Tarih", "Ada Parsel", "Ruhsat No", "Mevkii", "Dönüm", "Şantiye Şefi", "Toplam Blok Adet", "Toplam Daire Adet", "Toplam Kat Adet", "Toplam Oda Adet", "Toplam İnce İş Kalem Adet", "Toplam Kaba İş Kalem Adet", "Toplam İnce İnşaat Fiyat", "Toplam Kaba İnşaat Fiyat", "Toplam İnşaat Fiyat"})
        Me.KapakList.Location = New System.Drawing.Point(6, 19)
        Me.KapakList.Name = "KapakList"
        Me.KapakList.Size = New System.Drawing.Size(167, 319)
        Me.KapakList.TabIndex = 0
        '
        'FillerMenu
        '
        Me.FillerMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.FillerMenu.Name = "Filler"
        Me.FillerMenu.Size = New System.Drawing.Size(182, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MaliyetForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 451)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MaliyetForm"
        Me.Text = "MaliyetForm"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.MGridToolStrip.ResumeLayout(False)
        Me.MGridToolStrip.PerformLayout()
        CType(Me.MGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MGridToolStrip1.ResumeLayout(False)
        Me.MGridToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.MGrid2ToolStrip.ResumeLayout(False)
        Me.MGrid2ToolStrip.PerformLayout()
        CType(Me.MGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MGrid2ToolStrip2.ResumeLayout(False)
        Me.MGrid2ToolStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.FillerMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
