<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NakliyeCard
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.IsKalemName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AracTipi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TopHacim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hacim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Birim = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Sefer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.SatirEkle = New System.Windows.Forms.ToolStripButton
        Me.SatirSil = New System.Windows.Forms.ToolStripButton
        Me.UndoButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.RefLoad = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SortAZ = New System.Windows.Forms.ToolStripButton
        Me.SortZA = New System.Windows.Forms.ToolStripButton
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(269, 227)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.OK_Button.Image = My.Resources.Resource1.TaskHS
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(5, 9)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(63, 44)
        Me.OK_Button.TabIndex = 8
        Me.OK_Button.Text = "Tamam"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cancel_Button.Image = My.Resources.Resource1.DeleteHS
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancel_Button.Location = New System.Drawing.Point(78, 9)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(63, 44)
        Me.Cancel_Button.TabIndex = 9
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IsKalemName, Me.AracTipi, Me.TopHacim, Me.Hacim, Me.Birim, Me.Sefer})
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.Location = New System.Drawing.Point(3, 3)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(412, 217)
        Me.Grid1.TabIndex = 14
        '
        'IsKalemName
        '
        Me.IsKalemName.HeaderText = "İş Kalemi Adı"
        Me.IsKalemName.Name = "IsKalemName"
        Me.IsKalemName.Width = 92
        '
        'AracTipi
        '
        Me.AracTipi.HeaderText = "Araç Tipi"
        Me.AracTipi.Name = "AracTipi"
        Me.AracTipi.Width = 74
        '
        'TopHacim
        '
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = "0"
        Me.TopHacim.DefaultCellStyle = DataGridViewCellStyle1
        Me.TopHacim.HeaderText = "Toplam Hacim"
        Me.TopHacim.Name = "TopHacim"
        Me.TopHacim.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TopHacim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TopHacim.Width = 81
        '
        'Hacim
        '
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.Hacim.DefaultCellStyle = DataGridViewCellStyle2
        Me.Hacim.HeaderText = "Hacim"
        Me.Hacim.Name = "Hacim"
        Me.Hacim.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Hacim.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Hacim.Width = 43
        '
        'Birim
        '
        Me.Birim.HeaderText = "Birim"
        Me.Birim.Items.AddRange(New Object() {"m3", "litre", "kg", "ton", "adet"})
        Me.Birim.Name = "Birim"
        Me.Birim.Width = 35
        '
        'Sefer
        '
        DataGridViewCellStyle3.Format = "N0"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Sefer.DefaultCellStyle = DataGridViewCellStyle3
        Me.Sefer.HeaderText = "Sefer"
        Me.Sefer.Name = "Sefer"
        Me.Sefer.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sefer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Sefer.Width = 38
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SatirEkle, Me.SatirSil, Me.UndoButton, Me.ToolStripSeparator1, Me.RefLoad, Me.ToolStripSeparator2, Me.SortAZ, Me.SortZA})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(418, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SatirEkle
        '
        Me.SatirEkle.Image = My.Resources.Resource1.NewCardHS
        Me.SatirEkle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SatirEkle.Name = "SatirEkle"
        Me.SatirEkle.Size = New System.Drawing.Size(46, 22)
        Me.SatirEkle.Text = "Ekle"
        Me.SatirEkle.ToolTipText = "Ekle"
        '
        'SatirSil
        '
        Me.SatirSil.Image = My.Resources.Resource1.DeleteHS
        Me.SatirSil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SatirSil.Name = "SatirSil"
        Me.SatirSil.Size = New System.Drawing.Size(37, 22)
        Me.SatirSil.Text = "Sil"
        '
        'UndoButton
        '
        Me.UndoButton.Image = My.Resources.Resource1.Edit_UndoHS
        Me.UndoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoButton.Name = "UndoButton"
        Me.UndoButton.Size = New System.Drawing.Size(58, 22)
        Me.UndoButton.Text = "Geri Al"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'RefLoad
        '
        Me.RefLoad.Image = My.Resources.Resource1.RefreshDocViewHS
        Me.RefLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefLoad.Name = "RefLoad"
        Me.RefLoad.Size = New System.Drawing.Size(93, 22)
        Me.RefLoad.Text = "Yeniden Yükle"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'SortAZ
        '
        Me.SortAZ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortAZ.Image = My.Resources.Resource1.SortUpHS
        Me.SortAZ.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortAZ.Name = "SortAZ"
        Me.SortAZ.Size = New System.Drawing.Size(23, 22)
        Me.SortAZ.Text = "A-Z Sırala"
        '
        'SortZA
        '
        Me.SortZA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SortZA.Image = My.Resources.Resource1.SortHSDown
        Me.SortZA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SortZA.Name = "SortZA"
        Me.SortZA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SortZA.Size = New System.Drawing.Size(23, 22)
        Me.SortZA.Text = "Z-A Sırala"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Grid1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(418, 293)
        Me.TableLayoutPanel2.TabIndex = 16
        '
        'NakliyeCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 318)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "NakliyeCard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NakliyeCard"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SatirEkle As System.Windows.Forms.ToolStripButton
    Friend WithEvents SatirSil As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents IsKalemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AracTipi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopHacim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hacim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Birim As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Sefer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortAZ As System.Windows.Forms.ToolStripButton
    Friend WithEvents SortZA As System.Windows.Forms.ToolStripButton
    Friend WithEvents UndoButton As System.Windows.Forms.ToolStripButton
End Class
