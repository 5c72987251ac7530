<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KabaInsCard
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.frmTemelAlan = New System.Windows.Forms.TextBox()
        Me.frmTemelCevre = New System.Windows.Forms.TextBox()
        Me.frmTemelKalinlik = New System.Windows.Forms.TextBox()
        Me.frmBlokajKalinlik = New System.Windows.Forms.TextBox()
        Me.frmToprakAltiPerdeAlan = New System.Windows.Forms.TextBox()
        Me.Calc_But1 = New System.Windows.Forms.Button()
        Me.Calc_But2 = New System.Windows.Forms.Button()
        Me.Calc_But3 = New System.Windows.Forms.Button()
        Me.Calc_But4 = New System.Windows.Forms.Button()
        Me.Calc_But5 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(98, 145)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(146, 63)
        Me.TableLayoutPanel2.TabIndex = 1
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
        'frmTemelAlan
        '
        Me.frmTemelAlan.Location = New System.Drawing.Point(119, 5)
        Me.frmTemelAlan.Name = "frmTemelAlan"
        Me.frmTemelAlan.Size = New System.Drawing.Size(73, 20)
        Me.frmTemelAlan.TabIndex = 1
        '
        'frmTemelCevre
        '
        Me.frmTemelCevre.Location = New System.Drawing.Point(119, 31)
        Me.frmTemelCevre.Name = "frmTemelCevre"
        Me.frmTemelCevre.Size = New System.Drawing.Size(73, 20)
        Me.frmTemelCevre.TabIndex = 2
        '
        'frmTemelKalinlik
        '
        Me.frmTemelKalinlik.Location = New System.Drawing.Point(119, 57)
        Me.frmTemelKalinlik.Name = "frmTemelKalinlik"
        Me.frmTemelKalinlik.Size = New System.Drawing.Size(73, 20)
        Me.frmTemelKalinlik.TabIndex = 3
        '
        'frmBlokajKalinlik
        '
        Me.frmBlokajKalinlik.Location = New System.Drawing.Point(119, 83)
        Me.frmBlokajKalinlik.Name = "frmBlokajKalinlik"
        Me.frmBlokajKalinlik.Size = New System.Drawing.Size(73, 20)
        Me.frmBlokajKalinlik.TabIndex = 4
        '
        'frmToprakAltiPerdeAlan
        '
        Me.frmToprakAltiPerdeAlan.Location = New System.Drawing.Point(119, 109)
        Me.frmToprakAltiPerdeAlan.Name = "frmToprakAltiPerdeAlan"
        Me.frmToprakAltiPerdeAlan.Size = New System.Drawing.Size(73, 20)
        Me.frmToprakAltiPerdeAlan.TabIndex = 5
        '
        'Calc_But1
        '
        Me.Calc_But1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But1.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But1.Location = New System.Drawing.Point(225, 5)
        Me.Calc_But1.Name = "Calc_But1"
        Me.Calc_But1.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But1.TabIndex = 34
        Me.Calc_But1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But1.UseVisualStyleBackColor = True
        '
        'Calc_But2
        '
        Me.Calc_But2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But2.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But2.Location = New System.Drawing.Point(225, 31)
        Me.Calc_But2.Name = "Calc_But2"
        Me.Calc_But2.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But2.TabIndex = 35
        Me.Calc_But2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But2.UseVisualStyleBackColor = True
        '
        'Calc_But3
        '
        Me.Calc_But3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But3.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But3.Location = New System.Drawing.Point(225, 57)
        Me.Calc_But3.Name = "Calc_But3"
        Me.Calc_But3.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But3.TabIndex = 36
        Me.Calc_But3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But3.UseVisualStyleBackColor = True
        '
        'Calc_But4
        '
        Me.Calc_But4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But4.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But4.Location = New System.Drawing.Point(225, 83)
        Me.Calc_But4.Name = "Calc_But4"
        Me.Calc_But4.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But4.TabIndex = 37
        Me.Calc_But4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But4.UseVisualStyleBackColor = True
        '
        'Calc_But5
        '
        Me.Calc_But5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Calc_But5.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_But5.Location = New System.Drawing.Point(225, 109)
        Me.Calc_But5.Name = "Calc_But5"
        Me.Calc_But5.Size = New System.Drawing.Size(19, 20)
        Me.Calc_But5.TabIndex = 38
        Me.Calc_But5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Calc_But5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Temel Alanı"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Temel Çevresi"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Temel Kalınlığı"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Blokaj Kalınlığı"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 33)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Toprak Altında Kalan Perde Alanı:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(198, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "m2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(198, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "m2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(198, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "m"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(198, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(198, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "m"
        '
        'KabaInsCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(255, 212)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Calc_But5)
        Me.Controls.Add(Me.Calc_But4)
        Me.Controls.Add(Me.Calc_But3)
        Me.Controls.Add(Me.Calc_But2)
        Me.Controls.Add(Me.Calc_But1)
        Me.Controls.Add(Me.frmToprakAltiPerdeAlan)
        Me.Controls.Add(Me.frmBlokajKalinlik)
        Me.Controls.Add(Me.frmTemelKalinlik)
        Me.Controls.Add(Me.frmTemelCevre)
        Me.Controls.Add(Me.frmTemelAlan)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KabaInsCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "KabaInsCard"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents frmTemelAlan As System.Windows.Forms.TextBox
    Friend WithEvents frmTemelCevre As System.Windows.Forms.TextBox
    Friend WithEvents frmTemelKalinlik As System.Windows.Forms.TextBox
    Friend WithEvents frmBlokajKalinlik As System.Windows.Forms.TextBox
    Friend WithEvents frmToprakAltiPerdeAlan As System.Windows.Forms.TextBox
    Friend WithEvents Calc_But1 As System.Windows.Forms.Button
    Friend WithEvents Calc_But2 As System.Windows.Forms.Button
    Friend WithEvents Calc_But3 As System.Windows.Forms.Button
    Friend WithEvents Calc_But4 As System.Windows.Forms.Button
    Friend WithEvents Calc_But5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
