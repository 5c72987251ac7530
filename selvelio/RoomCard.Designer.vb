<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RoomCard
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
        Me.Label0 = New System.Windows.Forms.Label
        Me.frmName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.frmAlan = New System.Windows.Forms.TextBox
        Me.Calc_Alan = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.frmCevre = New System.Windows.Forms.TextBox
        Me.Calc_Cevre = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.frmHa = New System.Windows.Forms.TextBox
        Me.Calc_Ha = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.frmHk = New System.Windows.Forms.TextBox
        Me.Calc_Hk = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.frmHd = New System.Windows.Forms.TextBox
        Me.Calc_Hd = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.frmHb = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.frmHs = New System.Windows.Forms.TextBox
        Me.Calc_Hs = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.frmHser = New System.Windows.Forms.TextBox
        Me.Calc_Hser = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.frmSK = New System.Windows.Forms.TextBox
        Me.Calc_SK = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(158, 271)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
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
        'Label0
        '
        Me.Label0.Location = New System.Drawing.Point(6, 6)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(150, 21)
        Me.Label0.Text = "Adı:"
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmName
        '
        Me.frmName.FormattingEnabled = True
        Me.frmName.Location = New System.Drawing.Point(160, 6)
        Me.frmName.Name = "frmName"
        Me.frmName.Size = New System.Drawing.Size(130, 21)
        Me.frmName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Alan:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAlan
        '
        Me.frmAlan.Location = New System.Drawing.Point(160, 33)
        Me.frmAlan.Name = "frmAlan"
        Me.frmAlan.Size = New System.Drawing.Size(85, 20)
        Me.frmAlan.TabIndex = 1
        '
        'Calc_Alan
        '
        Me.Calc_Alan.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Alan.Location = New System.Drawing.Point(248, 33)
        Me.Calc_Alan.Name = "Calc_Alan"
        Me.Calc_Alan.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Alan.TabStop = False
        Me.Calc_Alan.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.Text = "m2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Text = "Çevre:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCevre
        '
        Me.frmCevre.Location = New System.Drawing.Point(160, 59)
        Me.frmCevre.Name = "frmCevre"
        Me.frmCevre.Size = New System.Drawing.Size(85, 20)
        Me.frmCevre.TabIndex = 2
        '
        'Calc_Cevre
        '
        Me.Calc_Cevre.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Cevre.Location = New System.Drawing.Point(248, 59)
        Me.Calc_Cevre.Name = "Calc_Cevre"
        Me.Calc_Cevre.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Cevre.TabStop = False
        Me.Calc_Cevre.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.Text = "m"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Text = "Sıva Yüksekliği (ha):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHa
        '
        Me.frmHa.Location = New System.Drawing.Point(160, 85)
        Me.frmHa.Name = "frmHa"
        Me.frmHa.Size = New System.Drawing.Size(85, 20)
        Me.frmHa.TabIndex = 3
        '
        'Calc_Ha
        '
        Me.Calc_Ha.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Ha.Location = New System.Drawing.Point(248, 85)
        Me.Calc_Ha.Name = "Calc_Ha"
        Me.Calc_Ha.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Ha.TabStop = False
        Me.Calc_Ha.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(270, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.Text = "m"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Text = "Kapı Yüksekliği (hk):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHk
        '
        Me.frmHk.Location = New System.Drawing.Point(160, 111)
        Me.frmHk.Name = "frmHk"
        Me.frmHk.Size = New System.Drawing.Size(85, 20)
        Me.frmHk.TabIndex = 4
        '
        'Calc_Hk
        '
        Me.Calc_Hk.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hk.Location = New System.Drawing.Point(248, 111)
        Me.Calc_Hk.Name = "Calc_Hk"
        Me.Calc_Hk.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hk.TabStop = False
        Me.Calc_Hk.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(270, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.Text = "m"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "Döşeme Kalınlığı (hd):"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHd
        '
        Me.frmHd.Location = New System.Drawing.Point(160, 137)
        Me.frmHd.Name = "frmHd"
        Me.frmHd.Size = New System.Drawing.Size(85, 20)
        Me.frmHd.TabIndex = 5
        '
        'Calc_Hd
        '
        Me.Calc_Hd.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hd.Location = New System.Drawing.Point(248, 137)
        Me.Calc_Hd.Name = "Calc_Hd"
        Me.Calc_Hd.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hd.TabStop = False
        Me.Calc_Hd.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(270, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.Text = "m"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Text = "Net Kapı Yüksekliği (hb):"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHb
        '
        Me.frmHb.Location = New System.Drawing.Point(160, 163)
        Me.frmHb.Name = "frmHb"
        Me.frmHb.ReadOnly = True
        Me.frmHb.Size = New System.Drawing.Size(85, 20)
        Me.frmHb.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(270, 166)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.Text = "m"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 189)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Text = "Şap Yüksekliği (hş):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHs
        '
        Me.frmHs.Location = New System.Drawing.Point(160, 189)
        Me.frmHs.Name = "frmHs"
        Me.frmHs.Size = New System.Drawing.Size(85, 20)
        Me.frmHs.TabIndex = 7
        '
        'Calc_Hs
        '
        Me.Calc_Hs.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hs.Location = New System.Drawing.Point(248, 189)
        Me.Calc_Hs.Name = "Calc_Hs"
        Me.Calc_Hs.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hs.TabStop = False
        Me.Calc_Hs.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(270, 192)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.Text = "m"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Text = "Seramik Yüksekliği (hser):"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHser
        '
        Me.frmHser.Location = New System.Drawing.Point(160, 215)
        Me.frmHser.Name = "frmHser"
        Me.frmHser.Size = New System.Drawing.Size(85, 20)
        Me.frmHser.TabIndex = 8
        '
        'Calc_Hser
        '
        Me.Calc_Hser.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hser.Location = New System.Drawing.Point(248, 215)
        Me.Calc_Hser.Name = "Calc_Hser"
        Me.Calc_Hser.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hser.TabStop = False
        Me.Calc_Hser.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(270, 218)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.Text = "m"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 241)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 20)
        Me.Label17.Text = "Sıva Kalınlığı (sk):"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSK
        '
        Me.frmSK.Location = New System.Drawing.Point(160, 241)
        Me.frmSK.Name = "frmSK"
        Me.frmSK.Size = New System.Drawing.Size(85, 20)
        Me.frmSK.TabIndex = 9
        '
        'Calc_SK
        '
        Me.Calc_SK.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_SK.Location = New System.Drawing.Point(248, 241)
        Me.Calc_SK.Name = "Calc_SK"
        Me.Calc_SK.Size = New System.Drawing.Size(19, 20)
        Me.Calc_SK.TabStop = False
        Me.Calc_SK.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(270, 244)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.Text = "m"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RoomCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 338)
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.frmName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.frmAlan)
        Me.Controls.Add(Me.Calc_Alan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.frmCevre)
        Me.Controls.Add(Me.Calc_Cevre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.frmHa)
        Me.Controls.Add(Me.Calc_Ha)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.frmHk)
        Me.Controls.Add(Me.Calc_Hk)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.frmHd)
        Me.Controls.Add(Me.Calc_Hd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.frmHb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.frmHs)
        Me.Controls.Add(Me.Calc_Hs)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.frmHser)
        Me.Controls.Add(Me.Calc_Hser)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.frmSK)
        Me.Controls.Add(Me.Calc_SK)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RoomCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Oda Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents frmName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frmAlan As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Alan As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmCevre As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Cevre As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frmHa As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Ha As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents frmHk As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hk As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents frmHd As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hd As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents frmHb As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents frmHs As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hs As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents frmHser As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hser As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents frmSK As System.Windows.Forms.TextBox
    Friend WithEvents Calc_SK As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
