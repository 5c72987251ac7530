<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyCard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.frmName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.frmAdress = New System.Windows.Forms.TextBox
        Me.frmWeb = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.frmEmail = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButSortAZ = New System.Windows.Forms.Button
        Me.ButDelete = New System.Windows.Forms.Button
        Me.ButNew = New System.Windows.Forms.Button
        Me.ButSave = New System.Windows.Forms.Button
        Me.ButClose = New System.Windows.Forms.Button
        Me.frmTel = New System.Windows.Forms.MaskedTextBox
        Me.frmFax = New System.Windows.Forms.MaskedTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.frmVergiNo = New System.Windows.Forms.MaskedTextBox
        Me.SuspendLayout()
        '
        'frmName
        '
        Me.frmName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmName.FormattingEnabled = True
        Me.frmName.Location = New System.Drawing.Point(75, 12)
        Me.frmName.Name = "frmName"
        Me.frmName.Size = New System.Drawing.Size(293, 21)
        Me.frmName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Adı:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 32)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fatura Adresi:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Tel:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Faks:"
        '
        'frmAdress
        '
        Me.frmAdress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmAdress.Location = New System.Drawing.Point(75, 40)
        Me.frmAdress.Multiline = True
        Me.frmAdress.Name = "frmAdress"
        Me.frmAdress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frmAdress.Size = New System.Drawing.Size(324, 57)
        Me.frmAdress.TabIndex = 1
        '
        'frmWeb
        '
        Me.frmWeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmWeb.Location = New System.Drawing.Point(75, 181)
        Me.frmWeb.Name = "frmWeb"
        Me.frmWeb.Size = New System.Drawing.Size(324, 20)
        Me.frmWeb.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Web:"
        '
        'frmEmail
        '
        Me.frmEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmEmail.Location = New System.Drawing.Point(75, 207)
        Me.frmEmail.Name = "frmEmail"
        Me.frmEmail.Size = New System.Drawing.Size(324, 20)
        Me.frmEmail.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "EMail:"
        '
        'ButSortAZ
        '
        Me.ButSortAZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSortAZ.Image = My.Resources.Resource1.SortHS
        Me.ButSortAZ.Location = New System.Drawing.Point(374, 12)
        Me.ButSortAZ.Name = "ButSortAZ"
        Me.ButSortAZ.Size = New System.Drawing.Size(25, 21)
        Me.ButSortAZ.TabIndex = 16
        Me.ButSortAZ.UseVisualStyleBackColor = True
        '
        'ButDelete
        '
        Me.ButDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButDelete.Image = My.Resources.Resource1.DeleteHS
        Me.ButDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButDelete.Location = New System.Drawing.Point(267, 233)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(63, 44)
        Me.ButDelete.TabIndex = 9
        Me.ButDelete.Text = "Sil"
        Me.ButDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButDelete.UseVisualStyleBackColor = True
        '
        'ButNew
        '
        Me.ButNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButNew.Image = My.Resources.Resource1.NewDocumentHS
        Me.ButNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButNew.Location = New System.Drawing.Point(129, 233)
        Me.ButNew.Name = "ButNew"
        Me.ButNew.Size = New System.Drawing.Size(63, 44)
        Me.ButNew.TabIndex = 7
        Me.ButNew.Text = "Yeni"
        Me.ButNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButNew.UseVisualStyleBackColor = True
        '
        'ButSave
        '
        Me.ButSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButSave.Image = My.Resources.Resource1.saveHS
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButSave.Location = New System.Drawing.Point(198, 233)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(63, 44)
        Me.ButSave.TabIndex = 8
        Me.ButSave.Text = "Kaydet"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButClose.Image = My.Resources.Resource1.RestartHS
        Me.ButClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButClose.Location = New System.Drawing.Point(336, 233)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(63, 44)
        Me.ButClose.TabIndex = 10
        Me.ButClose.Text = "Kapat"
        Me.ButClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'frmTel
        '
        Me.frmTel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmTel.Location = New System.Drawing.Point(75, 129)
        Me.frmTel.Mask = "(999) 000-0000"
        Me.frmTel.Name = "frmTel"
        Me.frmTel.Size = New System.Drawing.Size(324, 20)
        Me.frmTel.TabIndex = 3
        '
        'frmFax
        '
        Me.frmFax.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmFax.Location = New System.Drawing.Point(75, 155)
        Me.frmFax.Mask = "(999) 000-0000"
        Me.frmFax.Name = "frmFax"
        Me.frmFax.Size = New System.Drawing.Size(324, 20)
        Me.frmFax.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Vergi No:"
        '
        'frmVergiNo
        '
        Me.frmVergiNo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmVergiNo.Location = New System.Drawing.Point(75, 103)
        Me.frmVergiNo.Mask = "00000000000000000000000000"
        Me.frmVergiNo.Name = "frmVergiNo"
        Me.frmVergiNo.Size = New System.Drawing.Size(324, 20)
        Me.frmVergiNo.TabIndex = 2
        '
        'CompanyCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 289)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmVergiNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.frmFax)
        Me.Controls.Add(Me.frmTel)
        Me.Controls.Add(Me.ButSortAZ)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.frmEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.frmWeb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButNew)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.frmAdress)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.frmName)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 400)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(366, 290)
        Me.Name = "CompanyCard"
        Me.Text = "Şirket Kartı"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents frmAdress As System.Windows.Forms.TextBox
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButNew As System.Windows.Forms.Button
    Friend WithEvents frmWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents frmEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButDelete As System.Windows.Forms.Button
    Friend WithEvents ButSortAZ As System.Windows.Forms.Button
    Friend WithEvents frmTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents frmFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents frmVergiNo As System.Windows.Forms.MaskedTextBox
End Class
