<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuzBoruCard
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SatirSil = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SatirEkle = New System.Windows.Forms.ToolStripButton()
        Me.UndoButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.frmThickness = New System.Windows.Forms.ToolStripTextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AkarKot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TemelKot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuzAdet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AraMesafe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Manson = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Conta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SatirSil
        '
        Me.SatirSil.Image = My.Resources.Resource1.DeleteHS
        Me.SatirSil.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SatirSil.Name = "SatirSil"
        Me.SatirSil.Size = New System.Drawing.Size(37, 22)
        Me.SatirSil.Text = "Sil"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SatirEkle, Me.SatirSil, Me.UndoButton, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.frmThickness})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(655, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip2"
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
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(76, 22)
        Me.ToolStripLabel1.Text = "Büz Yüksekliği:"
        '
        'frmThickness
        '
        Me.frmThickness.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.frmThickness.Name = "frmThickness"
        Me.frmThickness.Size = New System.Drawing.Size(100, 25)
        Me.frmThickness.Text = CStr(0.5)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Grid1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 25)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(655, 351)
        Me.TableLayoutPanel2.TabIndex = 16
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(506, 295)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 53)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.OK_Button.Image = My.Resources.Resource1.TaskHS
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(5, 4)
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
        Me.Cancel_Button.Location = New System.Drawing.Point(78, 4)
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
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.AkarKot, Me.TemelKot, Me.BuzAdet, Me.AraMesafe, Me.Cap, Me.Manson, Me.Conta})
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.Location = New System.Drawing.Point(3, 3)
        Me.Grid1.MultiSelect = False
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(649, 286)
        Me.Grid1.TabIndex = 15
        '
        'No
        '
        Me.No.Frozen = True
        Me.No.HeaderText = "BuzNo"
        Me.No.Name = "No"
        Me.No.Width = 64
        '
        'AkarKot
        '
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = "0"
        Me.AkarKot.DefaultCellStyle = DataGridViewCellStyle19
        Me.AkarKot.HeaderText = "Akar Kotu"
        Me.AkarKot.Name = "AkarKot"
        Me.AkarKot.Width = 79
        '
        'TemelKot
        '
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = "0"
        Me.TemelKot.DefaultCellStyle = DataGridViewCellStyle20
        Me.TemelKot.HeaderText = "Temel Kotu"
        Me.TemelKot.Name = "TemelKot"
        Me.TemelKot.Width = 86
        '
        'BuzAdet
        '
        DataGridViewCellStyle21.Format = "N0"
        DataGridViewCellStyle21.NullValue = "0"
        Me.BuzAdet.DefaultCellStyle = DataGridViewCellStyle21
        Me.BuzAdet.HeaderText = "Büz Adedi"
        Me.BuzAdet.Name = "BuzAdet"
        Me.BuzAdet.Width = 80
        '
        'AraMesafe
        '
        DataGridViewCellStyle22.Format = "N2"
        DataGridViewCellStyle22.NullValue = "0"
        Me.AraMesafe.DefaultCellStyle = DataGridViewCellStyle22
        Me.AraMesafe.HeaderText = "Ara Mesafe"
        Me.AraMesafe.Name = "AraMesafe"
        Me.AraMesafe.Width = 86
        '
        'Cap
        '
        Me.Cap.HeaderText = "Boru Çapı"
        Me.Cap.Name = "Cap"
        Me.Cap.Width = 78
        '
        'Manson
        '
        DataGridViewCellStyle23.Format = "N0"
        DataGridViewCellStyle23.NullValue = "0"
        Me.Manson.DefaultCellStyle = DataGridViewCellStyle23
        Me.Manson.HeaderText = "Manşon"
        Me.Manson.Name = "Manson"
        Me.Manson.Width = 70
        '
        'Conta
        '
        DataGridViewCellStyle24.Format = "N0"
        DataGridViewCellStyle24.NullValue = "0"
        Me.Conta.DefaultCellStyle = DataGridViewCellStyle24
        Me.Conta.HeaderText = "Conta"
        Me.Conta.Name = "Conta"
        Me.Conta.Width = 60
        '
        'BuzBoruCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 376)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "BuzBoruCard"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BuzBoruCard"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SatirSil As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SatirEkle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AkarKot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TemelKot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuzAdet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AraMesafe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cap As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Manson As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Conta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents frmThickness As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents UndoButton As System.Windows.Forms.ToolStripButton
End Class
