<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GardenCard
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
        Me.frmAlan = New System.Windows.Forms.TextBox
        Me.Calc_Alan = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.frmCevre = New System.Windows.Forms.TextBox
        Me.Calc_Cevre = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.frmCparapet = New System.Windows.Forms.TextBox
        Me.Calc_Cparapet = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.frmHParapet = New System.Windows.Forms.TextBox
        Me.Calc_HParapet = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.frmCkorkuluk = New System.Windows.Forms.TextBox
        Me.Calc_Ckorkuluk = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.frmHkorkuluk = New System.Windows.Forms.TextBox
        Me.Calc_Hkorkuluk = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.frmHtoprak = New System.Windows.Forms.TextBox
        Me.Calc_Htoprak = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.frmBHAToprak = New System.Windows.Forms.TextBox
        Me.Calc_BHAToprak = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.frmHcakil = New System.Windows.Forms.TextBox
        Me.Calc_Hcakil = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.frmBHACakil = New System.Windows.Forms.TextBox
        Me.Calc_BHACakil = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.frmHdolgu = New System.Windows.Forms.TextBox
        Me.Calc_Hdolgu = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.frmAdolgu = New System.Windows.Forms.TextBox
        Me.Calc_Adolgu = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(168, 322)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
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
        Me.OK_Button.TabIndex = 13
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
        Me.Cancel_Button.TabIndex = 14
        Me.Cancel_Button.Text = "İptal"
        Me.Cancel_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.Text = "Alan:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAlan
        '
        Me.frmAlan.Location = New System.Drawing.Point(170, 6)
        Me.frmAlan.Name = "frmAlan"
        Me.frmAlan.Size = New System.Drawing.Size(85, 20)
        Me.frmAlan.TabIndex = 1
        '
        'Calc_Alan
        '
        Me.Calc_Alan.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Alan.Location = New System.Drawing.Point(258, 6)
        Me.Calc_Alan.Name = "Calc_Alan"
        Me.Calc_Alan.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Alan.TabStop = False
        Me.Calc_Alan.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.Text = "m2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.Text = "Çevre:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCevre
        '
        Me.frmCevre.Location = New System.Drawing.Point(170, 32)
        Me.frmCevre.Name = "frmCevre"
        Me.frmCevre.Size = New System.Drawing.Size(85, 20)
        Me.frmCevre.TabIndex = 2
        '
        'Calc_Cevre
        '
        Me.Calc_Cevre.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Cevre.Location = New System.Drawing.Point(258, 32)
        Me.Calc_Cevre.Name = "Calc_Cevre"
        Me.Calc_Cevre.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Cevre.TabStop = False
        Me.Calc_Cevre.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(280, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.Text = "m"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.Text = "Parapet Uzunluğu:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCparapet
        '
        Me.frmCparapet.Location = New System.Drawing.Point(170, 58)
        Me.frmCparapet.Name = "frmCparapet"
        Me.frmCparapet.Size = New System.Drawing.Size(85, 20)
        Me.frmCparapet.TabIndex = 3
        '
        'Calc_Cparapet
        '
        Me.Calc_Cparapet.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Cparapet.Location = New System.Drawing.Point(258, 58)
        Me.Calc_Cparapet.Name = "Calc_Cparapet"
        Me.Calc_Cparapet.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Cparapet.TabStop = False
        Me.Calc_Cparapet.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(280, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.Text = "m"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.Text = "Parapet Yüksekliği:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHParapet
        '
        Me.frmHParapet.Location = New System.Drawing.Point(170, 84)
        Me.frmHParapet.Name = "frmHParapet"
        Me.frmHParapet.Size = New System.Drawing.Size(85, 20)
        Me.frmHParapet.TabIndex = 4
        '
        'Calc_HParapet
        '
        Me.Calc_HParapet.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_HParapet.Location = New System.Drawing.Point(258, 84)
        Me.Calc_HParapet.Name = "Calc_HParapet"
        Me.Calc_HParapet.Size = New System.Drawing.Size(19, 20)
        Me.Calc_HParapet.TabStop = False
        Me.Calc_HParapet.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(280, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.Text = "m"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 20)
        Me.Label9.Text = "Korkuluk Uzunluğu:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmCkorkuluk
        '
        Me.frmCkorkuluk.Location = New System.Drawing.Point(170, 110)
        Me.frmCkorkuluk.Name = "frmCkorkuluk"
        Me.frmCkorkuluk.Size = New System.Drawing.Size(85, 20)
        Me.frmCkorkuluk.TabIndex = 5
        '
        'Calc_Ckorkuluk
        '
        Me.Calc_Ckorkuluk.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Ckorkuluk.Location = New System.Drawing.Point(258, 110)
        Me.Calc_Ckorkuluk.Name = "Calc_Ckorkuluk"
        Me.Calc_Ckorkuluk.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Ckorkuluk.TabStop = False
        Me.Calc_Ckorkuluk.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(280, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.Text = "m"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 20)
        Me.Label11.Text = "Korkuluk Yüksekliği:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHkorkuluk
        '
        Me.frmHkorkuluk.Location = New System.Drawing.Point(170, 136)
        Me.frmHkorkuluk.Name = "frmHkorkuluk"
        Me.frmHkorkuluk.Size = New System.Drawing.Size(85, 20)
        Me.frmHkorkuluk.TabIndex = 6
        '
        'Calc_Hkorkuluk
        '
        Me.Calc_Hkorkuluk.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hkorkuluk.Location = New System.Drawing.Point(258, 136)
        Me.Calc_Hkorkuluk.Name = "Calc_Hkorkuluk"
        Me.Calc_Hkorkuluk.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hkorkuluk.TabStop = False
        Me.Calc_Hkorkuluk.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(280, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.Text = "m"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 162)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 20)
        Me.Label13.Text = "Toprak Yüksekliği:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHtoprak
        '
        Me.frmHtoprak.Location = New System.Drawing.Point(170, 162)
        Me.frmHtoprak.Name = "frmHtoprak"
        Me.frmHtoprak.Size = New System.Drawing.Size(85, 20)
        Me.frmHtoprak.TabIndex = 7
        '
        'Calc_Htoprak
        '
        Me.Calc_Htoprak.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Htoprak.Location = New System.Drawing.Point(258, 162)
        Me.Calc_Htoprak.Name = "Calc_Htoprak"
        Me.Calc_Htoprak.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Htoprak.TabStop = False
        Me.Calc_Htoprak.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(280, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.Text = "m"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 188)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(160, 20)
        Me.Label15.Text = "Toprak Birim Hacim Ağırlığı:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmBHAToprak
        '
        Me.frmBHAToprak.Location = New System.Drawing.Point(170, 188)
        Me.frmBHAToprak.Name = "frmBHAToprak"
        Me.frmBHAToprak.Size = New System.Drawing.Size(85, 20)
        Me.frmBHAToprak.TabIndex = 8
        '
        'Calc_BHAToprak
        '
        Me.Calc_BHAToprak.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_BHAToprak.Location = New System.Drawing.Point(258, 188)
        Me.Calc_BHAToprak.Name = "Calc_BHAToprak"
        Me.Calc_BHAToprak.Size = New System.Drawing.Size(19, 20)
        Me.Calc_BHAToprak.TabStop = False
        Me.Calc_BHAToprak.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(280, 191)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.Text = "t/m3"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 214)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(160, 20)
        Me.Label17.Text = "Çakıl Yüksekliği:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHcakil
        '
        Me.frmHcakil.Location = New System.Drawing.Point(170, 214)
        Me.frmHcakil.Name = "frmHcakil"
        Me.frmHcakil.Size = New System.Drawing.Size(85, 20)
        Me.frmHcakil.TabIndex = 9
        '
        'Calc_Hcakil
        '
        Me.Calc_Hcakil.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hcakil.Location = New System.Drawing.Point(258, 214)
        Me.Calc_Hcakil.Name = "Calc_Hcakil"
        Me.Calc_Hcakil.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hcakil.TabStop = False
        Me.Calc_Hcakil.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(280, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.Text = "m"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 240)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(160, 20)
        Me.Label19.Text = "Çakıl Birim Hacim Ağırlığı:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmBHACakil
        '
        Me.frmBHACakil.Location = New System.Drawing.Point(170, 240)
        Me.frmBHACakil.Name = "frmBHACakil"
        Me.frmBHACakil.Size = New System.Drawing.Size(85, 20)
        Me.frmBHACakil.TabIndex = 10
        '
        'Calc_BHACakil
        '
        Me.Calc_BHACakil.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_BHACakil.Location = New System.Drawing.Point(258, 240)
        Me.Calc_BHACakil.Name = "Calc_BHACakil"
        Me.Calc_BHACakil.Size = New System.Drawing.Size(19, 20)
        Me.Calc_BHACakil.TabStop = False
        Me.Calc_BHACakil.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(280, 243)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.Text = "t/m3"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 266)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 20)
        Me.Label21.Text = "Dolgu Yüksekliği:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHdolgu
        '
        Me.frmHdolgu.Location = New System.Drawing.Point(170, 266)
        Me.frmHdolgu.Name = "frmHdolgu"
        Me.frmHdolgu.Size = New System.Drawing.Size(85, 20)
        Me.frmHdolgu.TabIndex = 11
        '
        'Calc_Hdolgu
        '
        Me.Calc_Hdolgu.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Hdolgu.Location = New System.Drawing.Point(258, 266)
        Me.Calc_Hdolgu.Name = "Calc_Hdolgu"
        Me.Calc_Hdolgu.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Hdolgu.TabStop = False
        Me.Calc_Hdolgu.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(280, 269)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.Text = "m"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 292)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(160, 20)
        Me.Label23.Text = "Dolgu Alanı:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAdolgu
        '
        Me.frmAdolgu.Location = New System.Drawing.Point(170, 292)
        Me.frmAdolgu.Name = "frmAdolgu"
        Me.frmAdolgu.Size = New System.Drawing.Size(85, 20)
        Me.frmAdolgu.TabIndex = 12
        '
        'Calc_Adolgu
        '
        Me.Calc_Adolgu.Image = My.Resources.Resource1.CalculatorHS
        Me.Calc_Adolgu.Location = New System.Drawing.Point(258, 292)
        Me.Calc_Adolgu.Name = "Calc_Adolgu"
        Me.Calc_Adolgu.Size = New System.Drawing.Size(19, 20)
        Me.Calc_Adolgu.TabStop = False
        Me.Calc_Adolgu.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(280, 295)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 13)
        Me.Label24.Text = "m2"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GardenCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 389)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.frmAlan)
        Me.Controls.Add(Me.Calc_Alan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.frmCevre)
        Me.Controls.Add(Me.Calc_Cevre)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.frmCparapet)
        Me.Controls.Add(Me.Calc_Cparapet)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.frmHParapet)
        Me.Controls.Add(Me.Calc_HParapet)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.frmCkorkuluk)
        Me.Controls.Add(Me.Calc_Ckorkuluk)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.frmHkorkuluk)
        Me.Controls.Add(Me.Calc_Hkorkuluk)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.frmHtoprak)
        Me.Controls.Add(Me.Calc_Htoprak)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.frmBHAToprak)
        Me.Controls.Add(Me.Calc_BHAToprak)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.frmHcakil)
        Me.Controls.Add(Me.Calc_Hcakil)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.frmBHACakil)
        Me.Controls.Add(Me.Calc_BHACakil)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.frmHdolgu)
        Me.Controls.Add(Me.Calc_Hdolgu)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.frmAdolgu)
        Me.Controls.Add(Me.Calc_Adolgu)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GardenCard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bahçe Kartı"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frmAlan As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Alan As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmCevre As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Cevre As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frmCparapet As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Cparapet As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents frmHParapet As System.Windows.Forms.TextBox
    Friend WithEvents Calc_HParapet As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents frmCkorkuluk As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Ckorkuluk As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents frmHkorkuluk As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hkorkuluk As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents frmHtoprak As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Htoprak As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents frmBHAToprak As System.Windows.Forms.TextBox
    Friend WithEvents Calc_BHAToprak As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents frmHcakil As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hcakil As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents frmBHACakil As System.Windows.Forms.TextBox
    Friend WithEvents Calc_BHACakil As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents frmHdolgu As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Hdolgu As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents frmAdolgu As System.Windows.Forms.TextBox
    Friend WithEvents Calc_Adolgu As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
