<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IsMakineCard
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frmName = New System.Windows.Forms.ComboBox()
        Me.frmDeger = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.frmOzelGider = New System.Windows.Forms.CheckBox()
        Me.frmTamiratBakim = New System.Windows.Forms.CheckBox()
        Me.frmAmortisman = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.frmMazot = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.frmComment = New System.Windows.Forms.TextBox()
        Me.frmBirim = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 228)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel1.TabIndex = 12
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Adı (Cinsi):"
        '
        'frmName
        '
        Me.frmName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.frmName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.frmName.FormattingEnabled = True
        Me.frmName.Location = New System.Drawing.Point(67, 6)
        Me.frmName.Name = "frmName"
        Me.frmName.Size = New System.Drawing.Size(136, 21)
        Me.frmName.TabIndex = 1
        '
        'frmDeger
        '
        Me.frmDeger.Location = New System.Drawing.Point(67, 33)
        Me.frmDeger.Name = "frmDeger"
        Me.frmDeger.Size = New System.Drawing.Size(70, 20)
        Me.frmDeger.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Değer:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Birim:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Mazot:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 97)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(195, 125)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.frmOzelGider)
        Me.TabPage1.Controls.Add(Me.frmTamiratBakim)
        Me.TabPage1.Controls.Add(Me.frmAmortisman)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.frmMazot)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(187, 99)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Giderler"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'frmOzelGider
        '
        Me.frmOzelGider.AutoSize = True
        Me.frmOzelGider.Location = New System.Drawing.Point(9, 78)
        Me.frmOzelGider.Name = "frmOzelGider"
        Me.frmOzelGider.Size = New System.Drawing.Size(86, 17)
        Me.frmOzelGider.TabIndex = 7
        Me.frmOzelGider.Text = "Özel Giderler"
        Me.frmOzelGider.UseVisualStyleBackColor = True
        '
        'frmTamiratBakim
        '
        Me.frmTamiratBakim.AutoSize = True
        Me.frmTamiratBakim.Location = New System.Drawing.Point(9, 55)
        Me.frmTamiratBakim.Name = "frmTamiratBakim"
        Me.frmTamiratBakim.Size = New System.Drawing.Size(102, 17)
        Me.frmTamiratBakim.TabIndex = 6
        Me.frmTamiratBakim.Text = "Tamirat + Bakım"
        Me.frmTamiratBakim.UseVisualStyleBackColor = True
        '
        'frmAmortisman
        '
        Me.frmAmortisman.AutoSize = True
        Me.frmAmortisman.Location = New System.Drawing.Point(9, 32)
        Me.frmAmortisman.Name = "frmAmortisman"
        Me.frmAmortisman.Size = New System.Drawing.Size(80, 17)
        Me.frmAmortisman.TabIndex = 5
        Me.frmAmortisman.Text = "Amortisman"
        Me.frmAmortisman.UseVisualStyleBackColor = True
        Me.frmAmortisman.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(133, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "lt"
        '
        'frmMazot
        '
        Me.frmMazot.Location = New System.Drawing.Point(51, 6)
        Me.frmMazot.Name = "frmMazot"
        Me.frmMazot.Size = New System.Drawing.Size(76, 20)
        Me.frmMazot.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.frmComment)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(187, 99)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Açıklama"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'frmComment
        '
        Me.frmComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmComment.Location = New System.Drawing.Point(3, 3)
        Me.frmComment.Multiline = True
        Me.frmComment.Name = "frmComment"
        Me.frmComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frmComment.Size = New System.Drawing.Size(181, 93)
        Me.frmComment.TabIndex = 8
        '
        'frmBirim
        '
        Me.frmBirim.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.frmBirim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.frmBirim.FormattingEnabled = True
        Me.frmBirim.Items.AddRange(New Object() {"gün", "saat"})
        Me.frmBirim.Location = New System.Drawing.Point(67, 59)
        Me.frmBirim.Name = "frmBirim"
        Me.frmBirim.Size = New System.Drawing.Size(70, 21)
        Me.frmBirim.TabIndex = 3
        '
        'IsMakineCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(212, 296)
        Me.Controls.Add(Me.frmBirim)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.frmDeger)
        Me.Controls.Add(Me.frmName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IsMakineCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "İş Makinesi Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frmName As System.Windows.Forms.ComboBox
    Friend WithEvents frmDeger As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents frmTamiratBakim As System.Windows.Forms.CheckBox
    Friend WithEvents frmAmortisman As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents frmMazot As System.Windows.Forms.TextBox
    Friend WithEvents frmComment As System.Windows.Forms.TextBox
    Friend WithEvents frmBirim As System.Windows.Forms.ComboBox
    Friend WithEvents frmOzelGider As System.Windows.Forms.CheckBox
End Class
