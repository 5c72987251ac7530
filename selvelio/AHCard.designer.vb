<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AHCard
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
        Me.Calc_But4 = New System.Windows.Forms.Button()
        Me.Calc_But3 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.frmHS = New System.Windows.Forms.TextBox()
        Me.frmHA = New System.Windows.Forms.TextBox()
        Me.Calc_But2 = New System.Windows.Forms.Button()
        Me.Calc_But1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frmCevre = New System.Windows.Forms.TextBox()
        Me.frmAlan = New System.Windows.Forms.TextBox()
        Me.Calc_But5 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.frmHk = New System.Windows.Forms.TextBox()
        Me.Calc_But9 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.frmSK = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(124, 162)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel1.TabIndex = 11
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
        Me.OK_Button.TabIndex = 6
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
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Calc_But4
        '
        Me.Calc_But4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But4.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But4.Location = New System.Drawing.Point(224, 110)
        Me.Calc_But4.Name = "Calc_But4"
        Me.Calc_But4.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But4.TabIndex = 46
        Me.Calc_But4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But4.UseVisualStyleBackColor = True
        '
        'Calc_But3
        '
        Me.Calc_But3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But3.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But3.Location = New System.Drawing.Point(224, 58)
        Me.Calc_But3.Name = "Calc_But3"
        Me.Calc_But3.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But3.TabIndex = 45
        Me.Calc_But3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But3.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(249, 113)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(15, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "m"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(249, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "m"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(59, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Şap Yüksekliği"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(57, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Sıva Yüksekliği"
        '
        'frmHS
        '
        Me.frmHS.Location = New System.Drawing.Point(142, 110)
        Me.frmHS.Name = "frmHS"
        Me.frmHS.Size = New System.Drawing.Size(85, 20)
        Me.frmHS.TabIndex = 4
        '
        'frmHA
        '
        Me.frmHA.Location = New System.Drawing.Point(142, 58)
        Me.frmHA.Name = "frmHA"
        Me.frmHA.Size = New System.Drawing.Size(85, 20)
        Me.frmHA.TabIndex = 3
        '
        'Calc_But2
        '
        Me.Calc_But2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But2.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But2.Location = New System.Drawing.Point(224, 32)
        Me.Calc_But2.Name = "Calc_But2"
        Me.Calc_But2.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But2.TabIndex = 54
        Me.Calc_But2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But2.UseVisualStyleBackColor = True
        '
        'Calc_But1
        '
        Me.Calc_But1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But1.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But1.Location = New System.Drawing.Point(224, 5)
        Me.Calc_But1.Name = "Calc_But1"
        Me.Calc_But1.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But1.TabIndex = 53
        Me.Calc_But1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(249, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "m"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(249, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "m2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(98, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Çevre:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(105, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Alan:"
        '
        'frmCevre
        '
        Me.frmCevre.Location = New System.Drawing.Point(142, 32)
        Me.frmCevre.Name = "frmCevre"
        Me.frmCevre.Size = New System.Drawing.Size(85, 20)
        Me.frmCevre.TabIndex = 2
        '
        'frmAlan
        '
        Me.frmAlan.Location = New System.Drawing.Point(142, 6)
        Me.frmAlan.Name = "frmAlan"
        Me.frmAlan.Size = New System.Drawing.Size(85, 20)
        Me.frmAlan.TabIndex = 1
        '
        'Calc_But5
        '
        Me.Calc_But5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But5.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But5.Location = New System.Drawing.Point(224, 136)
        Me.Calc_But5.Name = "Calc_But5"
        Me.Calc_But5.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But5.TabIndex = 62
        Me.Calc_But5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(249, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(57, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Kapı Yüksekliği"
        '
        'frmHk
        '
        Me.frmHk.Location = New System.Drawing.Point(142, 136)
        Me.frmHk.Name = "frmHk"
        Me.frmHk.Size = New System.Drawing.Size(85, 20)
        Me.frmHk.TabIndex = 5
        '
        'Calc_But9
        '
        Me.Calc_But9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But9.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But9.Location = New System.Drawing.Point(224, 83)
        Me.Calc_But9.Name = "Calc_But9"
        Me.Calc_But9.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But9.TabIndex = 66
        Me.Calc_But9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But9.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(249, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.TabIndex = 65
        Me.Label18.Text = "m"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(67, 87)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Sıva Kalınlığı:"
        '
        'frmSK
        '
        Me.frmSK.Location = New System.Drawing.Point(142, 84)
        Me.frmSK.Name = "frmSK"
        Me.frmSK.Size = New System.Drawing.Size(85, 20)
        Me.frmSK.TabIndex = 63
        '
        'AHCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(276, 230)
        Me.Controls.Add(Me.Calc_But9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.frmSK)
        Me.Controls.Add(Me.Calc_But5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.frmHk)
        Me.Controls.Add(Me.Calc_But2)
        Me.Controls.Add(Me.Calc_But1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.frmCevre)
        Me.Controls.Add(Me.frmAlan)
        Me.Controls.Add(Me.Calc_But4)
        Me.Controls.Add(Me.Calc_But3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.frmHS)
        Me.Controls.Add(Me.frmHA)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AHCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apartman Holü Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Calc_But4 As System.Windows.Forms.Button
    Friend WithEvents Calc_But3 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frmHS As System.Windows.Forms.TextBox
    Friend WithEvents frmHA As System.Windows.Forms.TextBox
    Friend WithEvents Calc_But2 As System.Windows.Forms.Button
    Friend WithEvents Calc_But1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frmCevre As System.Windows.Forms.TextBox
    Friend WithEvents frmAlan As System.Windows.Forms.TextBox
    Friend WithEvents Calc_But5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frmHk As System.Windows.Forms.TextBox
    Friend WithEvents Calc_But9 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents frmSK As System.Windows.Forms.TextBox

End Class
