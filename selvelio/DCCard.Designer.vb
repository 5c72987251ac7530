<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DCCard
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Reset_Button = New System.Windows.Forms.Button()
        Me.Grid1 = New System.Windows.Forms.DataGridView()
        Me.Katlar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Alan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cevre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Yukseklik = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlanMinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CevreMinha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CikmaTavanAlan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Reset_Button, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(343, 241)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(214, 63)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.OK_Button.Image = Global.selvelio.My.Resources.Resource1.TaskHS
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(4, 9)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(63, 44)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Tamam"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cancel_Button.Image = Global.selvelio.My.Resources.Resource1.DeleteHS
        Me.Cancel_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancel_Button.Location = New System.Drawing.Point(75, 9)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(63, 44)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Reset_Button
        '
        Me.Reset_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Reset_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Reset_Button.Image = Global.selvelio.My.Resources.Resource1.GoRtlHS
        Me.Reset_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Reset_Button.Location = New System.Drawing.Point(146, 9)
        Me.Reset_Button.Name = "Reset_Button"
        Me.Reset_Button.Size = New System.Drawing.Size(63, 44)
        Me.Reset_Button.TabIndex = 2
        Me.Reset_Button.Text = "Başa Al"
        Me.Reset_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Katlar, Me.Alan, Me.Cevre, Me.Yukseklik, Me.AlanMinha, Me.CevreMinha, Me.CikmaTavanAlan})
        Me.Grid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid1.Location = New System.Drawing.Point(3, 16)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.Size = New System.Drawing.Size(542, 203)
        Me.Grid1.TabIndex = 5
        '
        'Katlar
        '
        Me.Katlar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Katlar.Frozen = True
        Me.Katlar.HeaderText = "Kat"
        Me.Katlar.Name = "Katlar"
        Me.Katlar.ReadOnly = True
        Me.Katlar.Width = 48
        '
        'Alan
        '
        Me.Alan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Alan.HeaderText = "Alan"
        Me.Alan.Name = "Alan"
        Me.Alan.Width = 53
        '
        'Cevre
        '
        Me.Cevre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cevre.HeaderText = "Çevre"
        Me.Cevre.Name = "Cevre"
        Me.Cevre.Width = 60
        '
        'Yukseklik
        '
        Me.Yukseklik.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Yukseklik.HeaderText = "Yükseklik"
        Me.Yukseklik.Name = "Yukseklik"
        Me.Yukseklik.Width = 78
        '
        'AlanMinha
        '
        Me.AlanMinha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.AlanMinha.HeaderText = "AlanMinha"
        Me.AlanMinha.Name = "AlanMinha"
        Me.AlanMinha.Width = 82
        '
        'CevreMinha
        '
        Me.CevreMinha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CevreMinha.HeaderText = "Çevre Minha"
        Me.CevreMinha.Name = "CevreMinha"
        Me.CevreMinha.Width = 85
        '
        'CikmaTavanAlan
        '
        Me.CikmaTavanAlan.HeaderText = "Çıkma Tavan Alanı"
        Me.CikmaTavanAlan.Name = "CikmaTavanAlan"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Grid1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(548, 222)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'DCCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 316)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DCCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dış Cephe Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Grid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Reset_Button As System.Windows.Forms.Button
    Friend WithEvents Katlar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cevre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Yukseklik As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlanMinha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CevreMinha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CikmaTavanAlan As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
