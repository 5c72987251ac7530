<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AltIsKalemCard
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.frmAdi = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.frmDeger = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.frmBirim = New System.Windows.Forms.ComboBox
        Me.frmMinhaAdi = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.frmMinhaDeger = New System.Windows.Forms.TextBox
        Me.frmComment = New System.Windows.Forms.TextBox
        Me.Help_Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Calc_But1 = New System.Windows.Forms.Button
        Me.AutoCalcBut = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(119, 221)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Enabled = False
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.OK_Button.Image = My.Resources.Resource1.TaskHS
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(5, 9)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(63, 44)
        Me.OK_Button.TabIndex = 7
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
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Adı:"
        '
        'frmAdi
        '
        Me.frmAdi.FormattingEnabled = True
        Me.frmAdi.Location = New System.Drawing.Point(61, 6)
        Me.frmAdi.Name = "frmAdi"
        Me.frmAdi.Size = New System.Drawing.Size(204, 21)
        Me.frmAdi.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Değer:"
        '
        'frmDeger
        '
        Me.frmDeger.Location = New System.Drawing.Point(61, 33)
        Me.frmDeger.Name = "frmDeger"
        Me.frmDeger.Size = New System.Drawing.Size(75, 20)
        Me.frmDeger.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Birim:"
        '
        'frmBirim
        '
        Me.frmBirim.FormattingEnabled = True
        Me.frmBirim.Location = New System.Drawing.Point(61, 59)
        Me.frmBirim.Name = "frmBirim"
        Me.frmBirim.Size = New System.Drawing.Size(75, 21)
        Me.frmBirim.TabIndex = 3
        '
        'frmMinhaAdi
        '
        Me.frmMinhaAdi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.frmMinhaAdi.FormattingEnabled = True
        Me.frmMinhaAdi.Location = New System.Drawing.Point(60, 87)
        Me.frmMinhaAdi.Name = "frmMinhaAdi"
        Me.frmMinhaAdi.Size = New System.Drawing.Size(76, 21)
        Me.frmMinhaAdi.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Minha:"
        '
        'frmMinhaDeger
        '
        Me.frmMinhaDeger.Location = New System.Drawing.Point(142, 87)
        Me.frmMinhaDeger.Name = "frmMinhaDeger"
        Me.frmMinhaDeger.Size = New System.Drawing.Size(64, 20)
        Me.frmMinhaDeger.TabIndex = 5
        '
        'frmComment
        '
        Me.frmComment.Location = New System.Drawing.Point(6, 19)
        Me.frmComment.Multiline = True
        Me.frmComment.Name = "frmComment"
        Me.frmComment.Size = New System.Drawing.Size(240, 72)
        Me.frmComment.TabIndex = 6
        '
        'Help_Button1
        '
        Me.Help_Button1.Image = My.Resources.Resource1.Help
        Me.Help_Button1.Location = New System.Drawing.Point(212, 87)
        Me.Help_Button1.Name = "Help_Button1"
        Me.Help_Button1.Size = New System.Drawing.Size(21, 21)
        Me.Help_Button1.TabIndex = 12
        Me.Help_Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.frmComment)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(253, 101)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Açıklama:"
        '
        'Calc_But1
        '
        Me.Calc_But1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But1.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But1.Location = New System.Drawing.Point(142, 32)
        Me.Calc_But1.Name = "Calc_But1"
        Me.Calc_But1.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But1.TabIndex = 33
        Me.Calc_But1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But1.UseVisualStyleBackColor = True
        '
        'AutoCalcBut
        '
        Me.AutoCalcBut.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AutoCalcBut.Image = My.Resources.Resource1.GotoShortcutsHS
        Me.AutoCalcBut.Location = New System.Drawing.Point(167, 32)
        Me.AutoCalcBut.Name = "AutoCalcBut"
        Me.AutoCalcBut.Size = New System.Drawing.Size(19, 20)
        Me.AutoCalcBut.TabIndex = 34
        Me.AutoCalcBut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AutoCalcBut.UseVisualStyleBackColor = True
        '
        'AltIsKalemCard
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(273, 290)
        Me.Controls.Add(Me.AutoCalcBut)
        Me.Controls.Add(Me.Calc_But1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Help_Button1)
        Me.Controls.Add(Me.frmMinhaDeger)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.frmMinhaAdi)
        Me.Controls.Add(Me.frmBirim)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.frmDeger)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.frmAdi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AltIsKalemCard"
        Me.Opacity = 0.5
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Alt İş Kalem Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frmAdi As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frmDeger As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmBirim As System.Windows.Forms.ComboBox
    Friend WithEvents frmMinhaAdi As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frmMinhaDeger As System.Windows.Forms.TextBox
    Friend WithEvents frmComment As System.Windows.Forms.TextBox
    Friend WithEvents Help_Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Calc_But1 As System.Windows.Forms.Button
    Friend WithEvents AutoCalcBut As System.Windows.Forms.Button

End Class
