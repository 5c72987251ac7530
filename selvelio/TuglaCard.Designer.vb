<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TuglaCard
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.frmCins = New System.Windows.Forms.ComboBox()
        Me.frmEn = New System.Windows.Forms.TextBox()
        Me.frmBoy = New System.Windows.Forms.TextBox()
        Me.frmYuk = New System.Windows.Forms.TextBox()
        Me.frmDuvarAlan = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.AutoCalcBut3 = New System.Windows.Forms.Button()
        Me.AutoCalcBut2 = New System.Windows.Forms.Button()
        Me.AutoCalcBut1 = New System.Windows.Forms.Button()
        Me.Calc_But8 = New System.Windows.Forms.Button()
        Me.Calc_But7 = New System.Windows.Forms.Button()
        Me.Calc_But6 = New System.Windows.Forms.Button()
        Me.Calc_But5 = New System.Windows.Forms.Button()
        Me.AutoCalcBut = New System.Windows.Forms.Button()
        Me.frmSu = New System.Windows.Forms.TextBox()
        Me.frmCimento = New System.Windows.Forms.TextBox()
        Me.frmKum = New System.Windows.Forms.TextBox()
        Me.frmAdet = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Calc_But1 = New System.Windows.Forms.Button()
        Me.Calc_But2 = New System.Windows.Forms.Button()
        Me.Calc_But3 = New System.Windows.Forms.Button()
        Me.Calc_But4 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(96, 253)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel1.TabIndex = 14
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
        Me.OK_Button.TabIndex = 10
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
        Me.Cancel_Button.TabIndex = 11
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Cins:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "En:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Boy:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Yükseklik:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Adet:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Duvar Alan:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Kum:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Çimento:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Su:"
        '
        'frmCins
        '
        Me.frmCins.FormattingEnabled = True
        Me.frmCins.Location = New System.Drawing.Point(78, 9)
        Me.frmCins.Name = "frmCins"
        Me.frmCins.Size = New System.Drawing.Size(164, 21)
        Me.frmCins.TabIndex = 1
        '
        'frmEn
        '
        Me.frmEn.Location = New System.Drawing.Point(78, 36)
        Me.frmEn.Name = "frmEn"
        Me.frmEn.Size = New System.Drawing.Size(72, 20)
        Me.frmEn.TabIndex = 2
        '
        'frmBoy
        '
        Me.frmBoy.Location = New System.Drawing.Point(78, 62)
        Me.frmBoy.Name = "frmBoy"
        Me.frmBoy.Size = New System.Drawing.Size(72, 20)
        Me.frmBoy.TabIndex = 3
        '
        'frmYuk
        '
        Me.frmYuk.Location = New System.Drawing.Point(78, 88)
        Me.frmYuk.Name = "frmYuk"
        Me.frmYuk.Size = New System.Drawing.Size(72, 20)
        Me.frmYuk.TabIndex = 4
        '
        'frmDuvarAlan
        '
        Me.frmDuvarAlan.Location = New System.Drawing.Point(78, 114)
        Me.frmDuvarAlan.Name = "frmDuvarAlan"
        Me.frmDuvarAlan.Size = New System.Drawing.Size(72, 20)
        Me.frmDuvarAlan.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.AutoCalcBut3)
        Me.Panel1.Controls.Add(Me.AutoCalcBut2)
        Me.Panel1.Controls.Add(Me.AutoCalcBut1)
        Me.Panel1.Controls.Add(Me.Calc_But8)
        Me.Panel1.Controls.Add(Me.Calc_But7)
        Me.Panel1.Controls.Add(Me.Calc_But6)
        Me.Panel1.Controls.Add(Me.Calc_But5)
        Me.Panel1.Controls.Add(Me.AutoCalcBut)
        Me.Panel1.Controls.Add(Me.frmSu)
        Me.Panel1.Controls.Add(Me.frmCimento)
        Me.Panel1.Controls.Add(Me.frmKum)
        Me.Panel1.Controls.Add(Me.frmAdet)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Location = New System.Drawing.Point(12, 140)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(230, 111)
        Me.Panel1.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(143, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 13)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "lt"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(143, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "kg"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(143, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "m3"
        '
        'AutoCalcBut3
        '
        Me.AutoCalcBut3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AutoCalcBut3.Image = My.Resources.Resource1.GotoShortcutsHS
        Me.AutoCalcBut3.Location = New System.Drawing.Point(196, 81)
        Me.AutoCalcBut3.Name = "AutoCalcBut3"
        Me.AutoCalcBut3.Size = New System.Drawing.Size(19, 20)
        Me.AutoCalcBut3.TabIndex = 42
        Me.AutoCalcBut3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AutoCalcBut3.UseVisualStyleBackColor = True
        '
        'AutoCalcBut2
        '
        Me.AutoCalcBut2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AutoCalcBut2.Image = My.Resources.Resource1.GotoShortcutsHS
        Me.AutoCalcBut2.Location = New System.Drawing.Point(195, 55)
        Me.AutoCalcBut2.Name = "AutoCalcBut2"
        Me.AutoCalcBut2.Size = New System.Drawing.Size(19, 20)
        Me.AutoCalcBut2.TabIndex = 41
        Me.AutoCalcBut2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AutoCalcBut2.UseVisualStyleBackColor = True
        '
        'AutoCalcBut1
        '
        Me.AutoCalcBut1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AutoCalcBut1.Image = My.Resources.Resource1.GotoShortcutsHS
        Me.AutoCalcBut1.Location = New System.Drawing.Point(195, 28)
        Me.AutoCalcBut1.Name = "AutoCalcBut1"
        Me.AutoCalcBut1.Size = New System.Drawing.Size(19, 20)
        Me.AutoCalcBut1.TabIndex = 40
        Me.AutoCalcBut1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AutoCalcBut1.UseVisualStyleBackColor = True
        '
        'Calc_But8
        '
        Me.Calc_But8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But8.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But8.Location = New System.Drawing.Point(171, 81)
        Me.Calc_But8.Name = "Calc_But8"
        Me.Calc_But8.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But8.TabIndex = 39
        Me.Calc_But8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But8.UseVisualStyleBackColor = True
        '
        'Calc_But7
        '
        Me.Calc_But7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But7.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But7.Location = New System.Drawing.Point(171, 55)
        Me.Calc_But7.Name = "Calc_But7"
        Me.Calc_But7.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But7.TabIndex = 38
        Me.Calc_But7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But7.UseVisualStyleBackColor = True
        '
        'Calc_But6
        '
        Me.Calc_But6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But6.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But6.Location = New System.Drawing.Point(170, 29)
        Me.Calc_But6.Name = "Calc_But6"
        Me.Calc_But6.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But6.TabIndex = 37
        Me.Calc_But6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But6.UseVisualStyleBackColor = True
        '
        'Calc_But5
        '
        Me.Calc_But5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But5.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But5.Location = New System.Drawing.Point(170, 3)
        Me.Calc_But5.Name = "Calc_But5"
        Me.Calc_But5.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But5.TabIndex = 36
        Me.Calc_But5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But5.UseVisualStyleBackColor = True
        '
        'AutoCalcBut
        '
        Me.AutoCalcBut.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AutoCalcBut.Image = My.Resources.Resource1.GotoShortcutsHS
        Me.AutoCalcBut.Location = New System.Drawing.Point(195, 3)
        Me.AutoCalcBut.Name = "AutoCalcBut"
        Me.AutoCalcBut.Size = New System.Drawing.Size(19, 20)
        Me.AutoCalcBut.TabIndex = 35
        Me.AutoCalcBut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AutoCalcBut.UseVisualStyleBackColor = True
        '
        'frmSu
        '
        Me.frmSu.Location = New System.Drawing.Point(65, 81)
        Me.frmSu.Name = "frmSu"
        Me.frmSu.Size = New System.Drawing.Size(72, 20)
        Me.frmSu.TabIndex = 9
        '
        'frmCimento
        '
        Me.frmCimento.Location = New System.Drawing.Point(65, 55)
        Me.frmCimento.Name = "frmCimento"
        Me.frmCimento.Size = New System.Drawing.Size(72, 20)
        Me.frmCimento.TabIndex = 8
        '
        'frmKum
        '
        Me.frmKum.Location = New System.Drawing.Point(65, 29)
        Me.frmKum.Name = "frmKum"
        Me.frmKum.Size = New System.Drawing.Size(72, 20)
        Me.frmKum.TabIndex = 7
        '
        'frmAdet
        '
        Me.frmAdet.Location = New System.Drawing.Point(65, 3)
        Me.frmAdet.Name = "frmAdet"
        Me.frmAdet.Size = New System.Drawing.Size(72, 20)
        Me.frmAdet.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(156, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "mt"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(156, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "mt"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(156, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "mt"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(156, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "m2"
        '
        'Calc_But1
        '
        Me.Calc_But1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But1.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But1.Location = New System.Drawing.Point(184, 36)
        Me.Calc_But1.Name = "Calc_But1"
        Me.Calc_But1.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But1.TabIndex = 37
        Me.Calc_But1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But1.UseVisualStyleBackColor = True
        '
        'Calc_But2
        '
        Me.Calc_But2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But2.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But2.Location = New System.Drawing.Point(184, 62)
        Me.Calc_But2.Name = "Calc_But2"
        Me.Calc_But2.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But2.TabIndex = 38
        Me.Calc_But2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But2.UseVisualStyleBackColor = True
        '
        'Calc_But3
        '
        Me.Calc_But3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But3.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But3.Location = New System.Drawing.Point(184, 88)
        Me.Calc_But3.Name = "Calc_But3"
        Me.Calc_But3.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But3.TabIndex = 39
        Me.Calc_But3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But3.UseVisualStyleBackColor = True
        '
        'Calc_But4
        '
        Me.Calc_But4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But4.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But4.Location = New System.Drawing.Point(184, 114)
        Me.Calc_But4.Name = "Calc_But4"
        Me.Calc_But4.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But4.TabIndex = 40
        Me.Calc_But4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But4.UseVisualStyleBackColor = True
        '
        'TuglaCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 328)
        Me.Controls.Add(Me.Calc_But4)
        Me.Controls.Add(Me.Calc_But3)
        Me.Controls.Add(Me.Calc_But2)
        Me.Controls.Add(Me.Calc_But1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.frmDuvarAlan)
        Me.Controls.Add(Me.frmYuk)
        Me.Controls.Add(Me.frmBoy)
        Me.Controls.Add(Me.frmEn)
        Me.Controls.Add(Me.frmCins)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TuglaCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tuğla Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents frmCins As System.Windows.Forms.ComboBox
    Friend WithEvents frmEn As System.Windows.Forms.TextBox
    Friend WithEvents frmBoy As System.Windows.Forms.TextBox
    Friend WithEvents frmYuk As System.Windows.Forms.TextBox
    Friend WithEvents frmDuvarAlan As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frmSu As System.Windows.Forms.TextBox
    Friend WithEvents frmCimento As System.Windows.Forms.TextBox
    Friend WithEvents frmKum As System.Windows.Forms.TextBox
    Friend WithEvents frmAdet As System.Windows.Forms.TextBox
    Friend WithEvents AutoCalcBut As System.Windows.Forms.Button
    Friend WithEvents AutoCalcBut3 As System.Windows.Forms.Button
    Friend WithEvents AutoCalcBut2 As System.Windows.Forms.Button
    Friend WithEvents AutoCalcBut1 As System.Windows.Forms.Button
    Friend WithEvents Calc_But8 As System.Windows.Forms.Button
    Friend WithEvents Calc_But7 As System.Windows.Forms.Button
    Friend WithEvents Calc_But6 As System.Windows.Forms.Button
    Friend WithEvents Calc_But5 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Calc_But1 As System.Windows.Forms.Button
    Friend WithEvents Calc_But2 As System.Windows.Forms.Button
    Friend WithEvents Calc_But3 As System.Windows.Forms.Button
    Friend WithEvents Calc_But4 As System.Windows.Forms.Button

End Class
