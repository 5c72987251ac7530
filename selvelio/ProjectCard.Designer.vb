<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProjectCard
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frmProjeAdi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frmSirketAdi = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.frmTarih = New System.Windows.Forms.DateTimePicker()
        Me.frmAdaParsel = New System.Windows.Forms.TextBox()
        Me.frmRuhsatNo = New System.Windows.Forms.TextBox()
        Me.frmMevkii = New System.Windows.Forms.TextBox()
        Me.frmDonum = New System.Windows.Forms.TextBox()
        Me.frmSantiyeSefi = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Proje Adı:"
        '
        'frmProjeAdi
        '
        Me.frmProjeAdi.Location = New System.Drawing.Point(81, 6)
        Me.frmProjeAdi.Name = "frmProjeAdi"
        Me.frmProjeAdi.Size = New System.Drawing.Size(277, 20)
        Me.frmProjeAdi.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Şirket Adı:"
        '
        'frmSirketAdi
        '
        Me.frmSirketAdi.FormattingEnabled = True
        Me.frmSirketAdi.Location = New System.Drawing.Point(81, 32)
        Me.frmSirketAdi.Name = "frmSirketAdi"
        Me.frmSirketAdi.Size = New System.Drawing.Size(277, 21)
        Me.frmSirketAdi.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Proje Tarihi:"
        '
        'frmTarih
        '
        Me.frmTarih.Location = New System.Drawing.Point(81, 59)
        Me.frmTarih.Name = "frmTarih"
        Me.frmTarih.Size = New System.Drawing.Size(277, 20)
        Me.frmTarih.TabIndex = 3
        '
        'frmAdaParsel
        '
        Me.frmAdaParsel.Location = New System.Drawing.Point(81, 85)
        Me.frmAdaParsel.Name = "frmAdaParsel"
        Me.frmAdaParsel.Size = New System.Drawing.Size(277, 20)
        Me.frmAdaParsel.TabIndex = 4
        '
        'frmRuhsatNo
        '
        Me.frmRuhsatNo.Location = New System.Drawing.Point(81, 111)
        Me.frmRuhsatNo.Name = "frmRuhsatNo"
        Me.frmRuhsatNo.Size = New System.Drawing.Size(277, 20)
        Me.frmRuhsatNo.TabIndex = 5
        '
        'frmMevkii
        '
        Me.frmMevkii.Location = New System.Drawing.Point(81, 137)
        Me.frmMevkii.Name = "frmMevkii"
        Me.frmMevkii.Size = New System.Drawing.Size(277, 20)
        Me.frmMevkii.TabIndex = 6
        '
        'frmDonum
        '
        Me.frmDonum.Location = New System.Drawing.Point(81, 163)
        Me.frmDonum.Name = "frmDonum"
        Me.frmDonum.Size = New System.Drawing.Size(277, 20)
        Me.frmDonum.TabIndex = 7
        '
        'frmSantiyeSefi
        '
        Me.frmSantiyeSefi.Location = New System.Drawing.Point(81, 189)
        Me.frmSantiyeSefi.Name = "frmSantiyeSefi"
        Me.frmSantiyeSefi.Size = New System.Drawing.Size(277, 20)
        Me.frmSantiyeSefi.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Ada Parsel:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Ruhsat No:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Mevkii:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Dönüm:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Şantiye Şefi:"
        '
        'ButClose
        '
        Me.ButClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButClose.Image = Global.selvelio.My.Resources.Resource1.RestartHS
        Me.ButClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButClose.Location = New System.Drawing.Point(295, 219)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(63, 44)
        Me.ButClose.TabIndex = 10
        Me.ButClose.Text = "Kapat"
        Me.ButClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'ButSave
        '
        Me.ButSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ButSave.Image = Global.selvelio.My.Resources.Resource1.saveHS
        Me.ButSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButSave.Location = New System.Drawing.Point(226, 219)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(63, 44)
        Me.ButSave.TabIndex = 9
        Me.ButSave.Text = "Kaydet"
        Me.ButSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'ProjectCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 271)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.frmSantiyeSefi)
        Me.Controls.Add(Me.frmDonum)
        Me.Controls.Add(Me.frmMevkii)
        Me.Controls.Add(Me.frmRuhsatNo)
        Me.Controls.Add(Me.frmAdaParsel)
        Me.Controls.Add(Me.frmTarih)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButClose)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.frmSirketAdi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.frmProjeAdi)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProjectCard"
        Me.Opacity = 0.5R
        Me.Text = "Proje Kartı"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frmProjeAdi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents frmSirketAdi As System.Windows.Forms.ComboBox
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmTarih As System.Windows.Forms.DateTimePicker
    Friend WithEvents frmAdaParsel As System.Windows.Forms.TextBox
    Friend WithEvents frmRuhsatNo As System.Windows.Forms.TextBox
    Friend WithEvents frmMevkii As System.Windows.Forms.TextBox
    Friend WithEvents frmDonum As System.Windows.Forms.TextBox
    Friend WithEvents frmSantiyeSefi As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
