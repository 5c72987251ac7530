Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.RM_Proje = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ProjectCardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BlokEkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlokPasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.KabeINSEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaInsPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Blok = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BlokKesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlokKopyalaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlokSilMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlokRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlokScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.DaireEkleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MerdivenSahalıkEkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisCepheEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.ApartmanHoluEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.TelefonEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.SuDeposuEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.OtoparkEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.YYSDEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.DogalgazEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.DmEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.SosyalTesisEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.DairePaste = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Daire = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DaireNakliyeEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.DaireCut = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireSilMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.KatEkleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KatPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.DaireTuglaEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireTuglaPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.DaireIsKalemiEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Oda = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OdaKarti = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaAllCalcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.OdaCut = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaSilMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.IsKalemEkleMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Kat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KatYeriMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.KatCut = New System.Windows.Forms.ToolStripMenuItem
        Me.KatCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.KatSilMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KatRenameMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KatScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AddOdaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BahceEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.OdaPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.KatIsKalemiEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_IsKalemi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.IsKalemiRename = New System.Windows.Forms.ToolStripMenuItem
        Me.IsKalemiSil = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.AltIsKalemiEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_AltIsKalem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AltIsKalemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.AltIsKalemSil = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Daire2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Daire2NakliyeEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.DKarti = New System.Windows.Forms.ToolStripMenuItem
        Me.Daire2AllCalcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Daire2ScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.DaireKes2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireKopyala2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DaireSil2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.Daire2TuglaEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.Daire2TuglaPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.DISKalEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_KabaIns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KabaEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.KabaInsKes = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaInsCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaInsSil = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaInsRename = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaInsScFcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.KabaIsEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_KabaInsIs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KabaIsNakliyeEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.KabaIsRename = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaIsSil = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.KabaIsKalemEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_KabaInsIsKalem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KabaIsKalemRename = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaIsKalemSil = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.KabaAltIsKalemEkle = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_KabaInsAltIsKalem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KabaAltIsKalemEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.KabaAltIsKalemDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_Tugla = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TuglaEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.TuglaCut = New System.Windows.Forms.ToolStripMenuItem
        Me.TuglaCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.TuglaSil = New System.Windows.Forms.ToolStripMenuItem
        Me.RM_BuzBoru = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BuzBoruEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.BuzBoruSil = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Undo_But1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.NavBack_But1 = New System.Windows.Forms.ToolStripButton
        Me.NavFor_But1 = New System.Windows.Forms.ToolStripButton
        Me.NavUp_But1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.Yenile_But = New System.Windows.Forms.ToolStripButton
        Me.RM_Proje.SuspendLayout()
        Me.RM_Blok.SuspendLayout()
        Me.RM_Daire.SuspendLayout()
        Me.RM_Oda.SuspendLayout()
        Me.RM_Kat.SuspendLayout()
        Me.RM_IsKalemi.SuspendLayout()
        Me.RM_AltIsKalem.SuspendLayout()
        Me.RM_Daire2.SuspendLayout()
        Me.RM_KabaIns.SuspendLayout()
        Me.RM_KabaInsIs.SuspendLayout()
        Me.RM_KabaInsIsKalem.SuspendLayout()
        Me.RM_KabaInsAltIsKalem.SuspendLayout()
        Me.RM_Tugla.SuspendLayout()
        Me.RM_BuzBoru.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.TreeView1, "TreeView1")
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        '
        'RM_Proje
        '
        Me.RM_Proje.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProjectCardToolStripMenuItem, Me.ToolStripSeparator3, Me.BlokEkleToolStripMenuItem, Me.BlokPasteToolStripMenuItem, Me.ToolStripSeparator17, Me.KabeINSEkle, Me.KabaInsPaste})
        Me.RM_Proje.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Proje, "RM_Proje")
        '
        'ProjectCardToolStripMenuItem
        '
        Me.ProjectCardToolStripMenuItem.Image = My.Resources.Resource1.EditInformationHS
        Me.ProjectCardToolStripMenuItem.Name = "ProjectCardToolStripMenuItem"
        resources.ApplyResources(Me.ProjectCardToolStripMenuItem, "ProjectCardToolStripMenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'BlokEkleToolStripMenuItem
        '
        Me.BlokEkleToolStripMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.BlokEkleToolStripMenuItem.Name = "BlokEkleToolStripMenuItem"
        resources.ApplyResources(Me.BlokEkleToolStripMenuItem, "BlokEkleToolStripMenuItem")
        '
        'BlokPasteToolStripMenuItem
        '
        Me.BlokPasteToolStripMenuItem.Image = My.Resources.Resource1.PasteHS
        Me.BlokPasteToolStripMenuItem.Name = "BlokPasteToolStripMenuItem"
        resources.ApplyResources(Me.BlokPasteToolStripMenuItem, "BlokPasteToolStripMenuItem")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'KabeINSEkle
        '
        Me.KabeINSEkle.Image = My.Resources.Resource1.AddTableHS
        Me.KabeINSEkle.Name = "KabeINSEkle"
        resources.ApplyResources(Me.KabeINSEkle, "KabeINSEkle")
        '
        'KabaInsPaste
        '
        Me.KabaInsPaste.Image = My.Resources.Resource1.PasteHS
        Me.KabaInsPaste.Name = "KabaInsPaste"
        resources.ApplyResources(Me.KabaInsPaste, "KabaInsPaste")
        '
        'RM_Blok
        '
        Me.RM_Blok.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlokKesToolStripMenuItem, Me.BlokKopyalaToolStripMenuItem, Me.BlokSilMenuItem, Me.BlokRenameMenuItem, Me.BlokScFcMenuItem, Me.ToolStripSeparator1, Me.DaireEkleMenuItem, Me.MerdivenSahalıkEkleToolStripMenuItem, Me.DisCepheEkle, Me.ApartmanHoluEkle, Me.TelefonEkle, Me.SuDeposuEkle, Me.OtoparkEkle, Me.YYSDEkle, Me.DogalgazEkle, Me.DmEkle, Me.SosyalTesisEkle, Me.DairePaste})
        Me.RM_Blok.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Blok, "RM_Blok")
        '
        'BlokKesToolStripMenuItem
        '
        Me.BlokKesToolStripMenuItem.Image = My.Resources.Resource1.CutHS
        Me.BlokKesToolStripMenuItem.Name = "BlokKesToolStripMenuItem"
        resources.ApplyResources(Me.BlokKesToolStripMenuItem, "BlokKesToolStripMenuItem")
        '
        'BlokKopyalaToolStripMenuItem
        '
        Me.BlokKopyalaToolStripMenuItem.Image = My.Resources.Resource1.CopyHS
        Me.BlokKopyalaToolStripMenuItem.Name = "BlokKopyalaToolStripMenuItem"
        resources.ApplyResources(Me.BlokKopyalaToolStripMenuItem, "BlokKopyalaToolStripMenuItem")
        '
        'BlokSilMenuItem
        '
        Me.BlokSilMenuItem.Image = My.Resources.Resource1.DeleteHS
        Me.BlokSilMenuItem.Name = "BlokSilMenuItem"
        resources.ApplyResources(Me.BlokSilMenuItem, "BlokSilMenuItem")
        '
        'BlokRenameMenuItem
        '
        Me.BlokRenameMenuItem.Image = My.Resources.Resource1.RenameFolderHS
        Me.BlokRenameMenuItem.Name = "BlokRenameMenuItem"
        resources.ApplyResources(Me.BlokRenameMenuItem, "BlokRenameMenuItem")
        '
        'BlokScFcMenuItem
        '
        Me.BlokScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.BlokScFcMenuItem.Name = "BlokScFcMenuItem"
        resources.ApplyResources(Me.BlokScFcMenuItem, "BlokScFcMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'DaireEkleMenuItem
        '
        Me.DaireEkleMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.DaireEkleMenuItem.Name = "DaireEkleMenuItem"
        resources.ApplyResources(Me.DaireEkleMenuItem, "DaireEkleMenuItem")
        '
        'MerdivenSahalıkEkleToolStripMenuItem
        '
        Me.MerdivenSahalıkEkleToolStripMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.MerdivenSahalıkEkleToolStripMenuItem.Name = "MerdivenSahalıkEkleToolStripMenuItem"
        resources.ApplyResources(Me.MerdivenSahalıkEkleToolStripMenuItem, "MerdivenSahalıkEkleToolStripMenuItem")
        '
        'DisCepheEkle
        '
        Me.DisCepheEkle.Image = My.Resources.Resource1.AddTableHS
        Me.DisCepheEkle.Name = "DisCepheEkle"
        resources.ApplyResources(Me.DisCepheEkle, "DisCepheEkle")
        '
        'ApartmanHoluEkle
        '
        Me.ApartmanHoluEkle.Image = My.Resources.Resource1.AddTableHS
        Me.ApartmanHoluEkle.Name = "ApartmanHoluEkle"
        resources.ApplyResources(Me.ApartmanHoluEkle, "ApartmanHoluEkle")
        '
        'TelefonEkle
        '
        resources.ApplyResources(Me.TelefonEkle, "TelefonEkle")
        Me.TelefonEkle.Name = "TelefonEkle"
        '
        'SuDeposuEkle
        '
        resources.ApplyResources(Me.SuDeposuEkle, "SuDeposuEkle")
        Me.SuDeposuEkle.Name = "SuDeposuEkle"
        '
        'OtoparkEkle
        '
        resources.ApplyResources(Me.OtoparkEkle, "OtoparkEkle")
        Me.OtoparkEkle.Name = "OtoparkEkle"
        '
        'YYSDEkle
        '
        resources.ApplyResources(Me.YYSDEkle, "YYSDEkle")
        Me.YYSDEkle.Name = "YYSDEkle"
        '
        'DogalgazEkle
        '
        resources.ApplyResources(Me.DogalgazEkle, "DogalgazEkle")
        Me.DogalgazEkle.Name = "DogalgazEkle"
        '
        'DmEkle
        '
        resources.ApplyResources(Me.DmEkle, "DmEkle")
        Me.DmEkle.Name = "DmEkle"
        '
        'SosyalTesisEkle
        '
        resources.ApplyResources(Me.SosyalTesisEkle, "SosyalTesisEkle")
        Me.SosyalTesisEkle.Name = "SosyalTesisEkle"
        '
        'DairePaste
        '
        Me.DairePaste.Image = My.Resources.Resource1.PasteHS
        Me.DairePaste.Name = "DairePaste"
        resources.ApplyResources(Me.DairePaste, "DairePaste")
        '
        'RM_Daire
        '
        Me.RM_Daire.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaireNakliyeEdit, Me.ToolStripSeparator16, Me.DaireCut, Me.DaireCopy, Me.DaireSilMenuItem, Me.DaireRenameMenuItem, Me.DaireScFcMenuItem, Me.ToolStripSeparator4, Me.KatEkleMenuItem, Me.KatPaste, Me.ToolStripSeparator5, Me.DaireTuglaEkle, Me.DaireTuglaPaste, Me.ToolStripSeparator19, Me.DaireIsKalemiEkle})
        Me.RM_Daire.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Daire, "RM_Daire")
        '
        'DaireNakliyeEdit
        '
        Me.DaireNakliyeEdit.Image = My.Resources.Resource1.HTMLSubmitHS
        Me.DaireNakliyeEdit.Name = "DaireNakliyeEdit"
        resources.ApplyResources(Me.DaireNakliyeEdit, "DaireNakliyeEdit")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'DaireCut
        '
        Me.DaireCut.Image = My.Resources.Resource1.CutHS
        Me.DaireCut.Name = "DaireCut"
        resources.ApplyResources(Me.DaireCut, "DaireCut")
        '
        'DaireCopy
        '
        Me.DaireCopy.Image = My.Resources.Resource1.CopyHS
        Me.DaireCopy.Name = "DaireCopy"
        resources.ApplyResources(Me.DaireCopy, "DaireCopy")
        '
        'DaireSilMenuItem
        '
        Me.DaireSilMenuItem.Image = My.Resources.Resource1.DeleteHS
        Me.DaireSilMenuItem.Name = "DaireSilMenuItem"
        resources.ApplyResources(Me.DaireSilMenuItem, "DaireSilMenuItem")
        '
        'DaireRenameMenuItem
        '
        Me.DaireRenameMenuItem.Image = My.Resources.Resource1.RenameFolderHS
        Me.DaireRenameMenuItem.Name = "DaireRenameMenuItem"
        resources.ApplyResources(Me.DaireRenameMenuItem, "DaireRenameMenuItem")
        '
        'DaireScFcMenuItem
        '
        Me.DaireScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.DaireScFcMenuItem.Name = "DaireScFcMenuItem"
        resources.ApplyResources(Me.DaireScFcMenuItem, "DaireScFcMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'KatEkleMenuItem
        '
        Me.KatEkleMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.KatEkleMenuItem.Name = "KatEkleMenuItem"
        resources.ApplyResources(Me.KatEkleMenuItem, "KatEkleMenuItem")
        '
        'KatPaste
        '
        Me.KatPaste.Image = My.Resources.Resource1.PasteHS
        Me.KatPaste.Name = "KatPaste"
        resources.ApplyResources(Me.KatPaste, "KatPaste")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'DaireTuglaEkle
        '
        Me.DaireTuglaEkle.Image = My.Resources.Resource1.AddTableHS
        Me.DaireTuglaEkle.Name = "DaireTuglaEkle"
        resources.ApplyResources(Me.DaireTuglaEkle, "DaireTuglaEkle")
        '
        'DaireTuglaPaste
        '
        Me.DaireTuglaPaste.Image = My.Resources.Resource1.PasteHS
        Me.DaireTuglaPaste.Name = "DaireTuglaPaste"
        resources.ApplyResources(Me.DaireTuglaPaste, "DaireTuglaPaste")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'DaireIsKalemiEkle
        '
        Me.DaireIsKalemiEkle.Image = My.Resources.Resource1.AddTableHS
        Me.DaireIsKalemiEkle.Name = "DaireIsKalemiEkle"
        resources.ApplyResources(Me.DaireIsKalemiEkle, "DaireIsKalemiEkle")
        '
        'RM_Oda
        '
        Me.RM_Oda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OdaKarti, Me.OdaAllCalcMenuItem, Me.ToolStripSeparator9, Me.OdaCut, Me.OdaCopy, Me.OdaSilMenuItem, Me.OdaRenameMenuItem, Me.OdaScFcMenuItem, Me.ToolStripSeparator8, Me.IsKalemEkleMenuItem})
        Me.RM_Oda.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Oda, "RM_Oda")
        '
        'OdaKarti
        '
        Me.OdaKarti.Image = My.Resources.Resource1.EditInformationHS
        Me.OdaKarti.Name = "OdaKarti"
        resources.ApplyResources(Me.OdaKarti, "OdaKarti")
        '
        'OdaAllCalcMenuItem
        '
        Me.OdaAllCalcMenuItem.Image = My.Resources.Resource1.SychronizeListHS
        Me.OdaAllCalcMenuItem.Name = "OdaAllCalcMenuItem"
        resources.ApplyResources(Me.OdaAllCalcMenuItem, "OdaAllCalcMenuItem")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'OdaCut
        '
        Me.OdaCut.Image = My.Resources.Resource1.CutHS
        Me.OdaCut.Name = "OdaCut"
        resources.ApplyResources(Me.OdaCut, "OdaCut")
        '
        'OdaCopy
        '
        Me.OdaCopy.Image = My.Resources.Resource1.CopyHS
        Me.OdaCopy.Name = "OdaCopy"
        resources.ApplyResources(Me.OdaCopy, "OdaCopy")
        '
        'OdaSilMenuItem
        '
        Me.OdaSilMenuItem.Image = My.Resources.Resource1.DeleteHS
        Me.OdaSilMenuItem.Name = "OdaSilMenuItem"
        resources.ApplyResources(Me.OdaSilMenuItem, "OdaSilMenuItem")
        '
        'OdaRenameMenuItem
        '
        Me.OdaRenameMenuItem.Image = My.Resources.Resource1.RenameFolderHS
        Me.OdaRenameMenuItem.Name = "OdaRenameMenuItem"
        resources.ApplyResources(Me.OdaRenameMenuItem, "OdaRenameMenuItem")
        '
        'OdaScFcMenuItem
        '
        Me.OdaScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.OdaScFcMenuItem.Name = "OdaScFcMenuItem"
        resources.ApplyResources(Me.OdaScFcMenuItem, "OdaScFcMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'IsKalemEkleMenuItem
        '
        Me.IsKalemEkleMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.IsKalemEkleMenuItem.Name = "IsKalemEkleMenuItem"
        resources.ApplyResources(Me.IsKalemEkleMenuItem, "IsKalemEkleMenuItem")
        '
        'RM_Kat
        '
        Me.RM_Kat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KatYeriMenuItem, Me.ToolStripSeparator13, Me.KatCut, Me.KatCopy, Me.KatSilMenuItem, Me.KatRenameMenuItem, Me.KatScFcMenuItem, Me.ToolStripSeparator6, Me.AddOdaMenuItem, Me.BahceEkle, Me.OdaPaste, Me.ToolStripSeparator7, Me.KatIsKalemiEkle})
        Me.RM_Kat.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Kat, "RM_Kat")
        '
        'KatYeriMenuItem
        '
        Me.KatYeriMenuItem.Image = My.Resources.Resource1.EditInformationHS
        Me.KatYeriMenuItem.Name = "KatYeriMenuItem"
        resources.ApplyResources(Me.KatYeriMenuItem, "KatYeriMenuItem")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'KatCut
        '
        Me.KatCut.Image = My.Resources.Resource1.CutHS
        Me.KatCut.Name = "KatCut"
        resources.ApplyResources(Me.KatCut, "KatCut")
        '
        'KatCopy
        '
        Me.KatCopy.Image = My.Resources.Resource1.CopyHS
        Me.KatCopy.Name = "KatCopy"
        resources.ApplyResources(Me.KatCopy, "KatCopy")
        '
        'KatSilMenuItem
        '
        Me.KatSilMenuItem.Image = My.Resources.Resource1.DeleteHS
        Me.KatSilMenuItem.Name = "KatSilMenuItem"
        resources.ApplyResources(Me.KatSilMenuItem, "KatSilMenuItem")
        '
        'KatRenameMenuItem
        '
        Me.KatRenameMenuItem.Image = My.Resources.Resource1.RenameFolderHS
        Me.KatRenameMenuItem.Name = "KatRenameMenuItem"
        resources.ApplyResources(Me.KatRenameMenuItem, "KatRenameMenuItem")
        '
        'KatScFcMenuItem
        '
        Me.KatScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.KatScFcMenuItem.Name = "KatScFcMenuItem"
        resources.ApplyResources(Me.KatScFcMenuItem, "KatScFcMenuItem")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'AddOdaMenuItem
        '
        Me.AddOdaMenuItem.Image = My.Resources.Resource1.AddTableHS
        Me.AddOdaMenuItem.Name = "AddOdaMenuItem"
        resources.ApplyResources(Me.AddOdaMenuItem, "AddOdaMenuItem")
        '
        'BahceEkle
        '
        Me.BahceEkle.Image = My.Resources.Resource1.AddTableHS
        Me.BahceEkle.Name = "BahceEkle"
        resources.ApplyResources(Me.BahceEkle, "BahceEkle")
        '
        'OdaPaste
        '
        Me.OdaPaste.Image = My.Resources.Resource1.PasteHS
        Me.OdaPaste.Name = "OdaPaste"
        resources.ApplyResources(Me.OdaPaste, "OdaPaste")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'KatIsKalemiEkle
        '
        Me.KatIsKalemiEkle.Image = My.Resources.Resource1.AddTableHS
        Me.KatIsKalemiEkle.Name = "KatIsKalemiEkle"
        resources.ApplyResources(Me.KatIsKalemiEkle, "KatIsKalemiEkle")
        '
        'RM_IsKalemi
        '
        Me.RM_IsKalemi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IsKalemiRename, Me.IsKalemiSil, Me.ToolStripSeparator10, Me.AltIsKalemiEkle})
        Me.RM_IsKalemi.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_IsKalemi, "RM_IsKalemi")
        '
        'IsKalemiRename
        '
        Me.IsKalemiRename.Image = My.Resources.Resource1.RenameFolderHS
        Me.IsKalemiRename.Name = "IsKalemiRename"
        resources.ApplyResources(Me.IsKalemiRename, "IsKalemiRename")
        '
        'IsKalemiSil
        '
        Me.IsKalemiSil.Image = My.Resources.Resource1.DeleteHS
        Me.IsKalemiSil.Name = "IsKalemiSil"
        resources.ApplyResources(Me.IsKalemiSil, "IsKalemiSil")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'AltIsKalemiEkle
        '
        Me.AltIsKalemiEkle.Image = My.Resources.Resource1.AddTableHS
        Me.AltIsKalemiEkle.Name = "AltIsKalemiEkle"
        resources.ApplyResources(Me.AltIsKalemiEkle, "AltIsKalemiEkle")
        '
        'RM_AltIsKalem
        '
        Me.RM_AltIsKalem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AltIsKalemEdit, Me.AltIsKalemSil})
        Me.RM_AltIsKalem.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_AltIsKalem, "RM_AltIsKalem")
        '
        'AltIsKalemEdit
        '
        Me.AltIsKalemEdit.Image = My.Resources.Resource1.EditInformationHS
        Me.AltIsKalemEdit.Name = "AltIsKalemEdit"
        resources.ApplyResources(Me.AltIsKalemEdit, "AltIsKalemEdit")
        '
        'AltIsKalemSil
        '
        Me.AltIsKalemSil.Image = My.Resources.Resource1.DeleteHS
        Me.AltIsKalemSil.Name = "AltIsKalemSil"
        resources.ApplyResources(Me.AltIsKalemSil, "AltIsKalemSil")
        '
        'RM_Daire2
        '
        Me.RM_Daire2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Daire2NakliyeEdit, Me.DKarti, Me.Daire2AllCalcMenuItem, Me.Daire2ScFcMenuItem, Me.ToolStripSeparator12, Me.DaireKes2, Me.DaireKopyala2, Me.DaireSil2, Me.ToolStripSeparator11, Me.Daire2TuglaEkle, Me.Daire2TuglaPaste, Me.ToolStripSeparator22, Me.DISKalEkle})
        Me.RM_Daire2.Name = "RM_Proje"
        resources.ApplyResources(Me.RM_Daire2, "RM_Daire2")
        '
        'Daire2NakliyeEdit
        '
        Me.Daire2NakliyeEdit.Image = My.Resources.Resource1.HTMLSubmitHS
        Me.Daire2NakliyeEdit.Name = "Daire2NakliyeEdit"
        resources.ApplyResources(Me.Daire2NakliyeEdit, "Daire2NakliyeEdit")
        '
        'DKarti
        '
        Me.DKarti.Image = My.Resources.Resource1.EditInformationHS
        Me.DKarti.Name = "DKarti"
        resources.ApplyResources(Me.DKarti, "DKarti")
        '
        'Daire2AllCalcMenuItem
        '
        Me.Daire2AllCalcMenuItem.Image = My.Resources.Resource1.SychronizeListHS
        Me.Daire2AllCalcMenuItem.Name = "Daire2AllCalcMenuItem"
        resources.ApplyResources(Me.Daire2AllCalcMenuItem, "Daire2AllCalcMenuItem")
        '
        'Daire2ScFcMenuItem
        '
        Me.Daire2ScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.Daire2ScFcMenuItem.Name = "Daire2ScFcMenuItem"
        resources.ApplyResources(Me.Daire2ScFcMenuItem, "Daire2ScFcMenuItem")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'DaireKes2
        '
        Me.DaireKes2.Image = My.Resources.Resource1.CutHS
        Me.DaireKes2.Name = "DaireKes2"
        resources.ApplyResources(Me.DaireKes2, "DaireKes2")
        '
        'DaireKopyala2
        '
        Me.DaireKopyala2.Image = My.Resources.Resource1.CopyHS
        Me.DaireKopyala2.Name = "DaireKopyala2"
        resources.ApplyResources(Me.DaireKopyala2, "DaireKopyala2")
        '
        'DaireSil2
        '
        Me.DaireSil2.Image = My.Resources.Resource1.DeleteHS
        Me.DaireSil2.Name = "DaireSil2"
        resources.ApplyResources(Me.DaireSil2, "DaireSil2")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'Daire2TuglaEkle
        '
        Me.Daire2TuglaEkle.Image = My.Resources.Resource1.AddTableHS
        Me.Daire2TuglaEkle.Name = "Daire2TuglaEkle"
        resources.ApplyResources(Me.Daire2TuglaEkle, "Daire2TuglaEkle")
        '
        'Daire2TuglaPaste
        '
        Me.Daire2TuglaPaste.Image = My.Resources.Resource1.PasteHS
        Me.Daire2TuglaPaste.Name = "Daire2TuglaPaste"
        resources.ApplyResources(Me.Daire2TuglaPaste, "Daire2TuglaPaste")
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        resources.ApplyResources(Me.ToolStripSeparator22, "ToolStripSeparator22")
        '
        'DISKalEkle
        '
        Me.DISKalEkle.Image = My.Resources.Resource1.AddTableHS
        Me.DISKalEkle.Name = "DISKalEkle"
        resources.ApplyResources(Me.DISKalEkle, "DISKalEkle")
        '
        'RM_KabaIns
        '
        Me.RM_KabaIns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KabaEdit, Me.ToolStripSeparator21, Me.KabaInsKes, Me.KabaInsCopy, Me.KabaInsSil, Me.KabaInsRename, Me.KabaInsScFcMenuItem, Me.ToolStripSeparator2, Me.KabaIsEkle})
        Me.RM_KabaIns.Name = "RM_KabaIns"
        resources.ApplyResources(Me.RM_KabaIns, "RM_KabaIns")
        '
        'KabaEdit
        '
        Me.KabaEdit.Image = My.Resources.Resource1.EditInformationHS
        Me.KabaEdit.Name = "KabaEdit"
        resources.ApplyResources(Me.KabaEdit, "KabaEdit")
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'KabaInsKes
        '
        Me.KabaInsKes.Image = My.Resources.Resource1.CutHS
        Me.KabaInsKes.Name = "KabaInsKes"
        resources.ApplyResources(Me.KabaInsKes, "KabaInsKes")
        '
        'KabaInsCopy
        '
        Me.KabaInsCopy.Image = My.Resources.Resource1.CopyHS
        Me.KabaInsCopy.Name = "KabaInsCopy"
        resources.ApplyResources(Me.KabaInsCopy, "KabaInsCopy")
        '
        'KabaInsSil
        '
        Me.KabaInsSil.Image = My.Resources.Resource1.DeleteHS
        Me.KabaInsSil.Name = "KabaInsSil"
        resources.ApplyResources(Me.KabaInsSil, "KabaInsSil")
        '
        'KabaInsRename
        '
        Me.KabaInsRename.Image = My.Resources.Resource1.RenameFolderHS
        Me.KabaInsRename.Name = "KabaInsRename"
        resources.ApplyResources(Me.KabaInsRename, "KabaInsRename")
        '
        'KabaInsScFcMenuItem
        '
        Me.KabaInsScFcMenuItem.Image = My.Resources.Resource1.compareversionsHS
        Me.KabaInsScFcMenuItem.Name = "KabaInsScFcMenuItem"
        resources.ApplyResources(Me.KabaInsScFcMenuItem, "KabaInsScFcMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'KabaIsEkle
        '
        Me.KabaIsEkle.Image = My.Resources.Resource1.AddTableHS
        Me.KabaIsEkle.Name = "KabaIsEkle"
        resources.ApplyResources(Me.KabaIsEkle, "KabaIsEkle")
        '
        'RM_KabaInsIs
        '
        Me.RM_KabaInsIs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KabaIsNakliyeEdit, Me.ToolStripSeparator18, Me.KabaIsRename, Me.KabaIsSil, Me.ToolStripSeparator14, Me.KabaIsKalemEkle})
        Me.RM_KabaInsIs.Name = "RM_KabaInsIs"
        resources.ApplyResources(Me.RM_KabaInsIs, "RM_KabaInsIs")
        '
        'KabaIsNakliyeEdit
        '
        Me.KabaIsNakliyeEdit.Image = My.Resources.Resource1.HTMLSubmitHS
        Me.KabaIsNakliyeEdit.Name = "KabaIsNakliyeEdit"
        resources.ApplyResources(Me.KabaIsNakliyeEdit, "KabaIsNakliyeEdit")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'KabaIsRename
        '
        Me.KabaIsRename.Image = My.Resources.Resource1.RenameFolderHS
        Me.KabaIsRename.Name = "KabaIsRename"
        resources.ApplyResources(Me.KabaIsRename, "KabaIsRename")
        '
        'KabaIsSil
        '
        Me.KabaIsSil.Image = My.Resources.Resource1.DeleteHS
        Me.KabaIsSil.Name = "KabaIsSil"
        resources.ApplyResources(Me.KabaIsSil, "KabaIsSil")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'KabaIsKalemEkle
        '
        Me.KabaIsKalemEkle.Image = My.Resources.Resource1.AddTableHS
        Me.KabaIsKalemEkle.Name = "KabaIsKalemEkle"
        resources.ApplyResources(Me.KabaIsKalemEkle, "KabaIsKalemEkle")
        '
        'RM_KabaInsIsKalem
        '
        Me.RM_KabaInsIsKalem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KabaIsKalemRename, Me.KabaIsKalemSil, Me.ToolStripSeparator15, Me.KabaAltIsKalemEkle})
        Me.RM_KabaInsIsKalem.Name = "RM_KabaInsIsKalem"
        resources.ApplyResources(Me.RM_KabaInsIsKalem, "RM_KabaInsIsKalem")
        '
        'KabaIsKalemRename
        '
        Me.KabaIsKalemRename.Image = My.Resources.Resource1.RenameFolderHS
        Me.KabaIsKalemRename.Name = "KabaIsKalemRename"
        resources.ApplyResources(Me.KabaIsKalemRename, "KabaIsKalemRename")
        '
        'KabaIsKalemSil
        '
        Me.KabaIsKalemSil.Image = My.Resources.Resource1.DeleteHS
        Me.KabaIsKalemSil.Name = "KabaIsKalemSil"
        resources.ApplyResources(Me.KabaIsKalemSil, "KabaIsKalemSil")
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'KabaAltIsKalemEkle
        '
        Me.KabaAltIsKalemEkle.Image = My.Resources.Resource1.AddTableHS
        Me.KabaAltIsKalemEkle.Name = "KabaAltIsKalemEkle"
        resources.ApplyResources(Me.KabaAltIsKalemEkle, "KabaAltIsKalemEkle")
        '
        'RM_KabaInsAltIsKalem
        '
        Me.RM_KabaInsAltIsKalem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KabaAltIsKalemEdit, Me.KabaAltIsKalemDelete})
        Me.RM_KabaInsAltIsKalem.Name = "RM_KabaInsAltIsKalem"
        resources.ApplyResources(Me.RM_KabaInsAltIsKalem, "RM_KabaInsAltIsKalem")
        '
        'KabaAltIsKalemEdit
        '
        Me.KabaAltIsKalemEdit.Image = My.Resources.Resource1.EditInformationHS
        Me.KabaAltIsKalemEdit.Name = "KabaAltIsKalemEdit"
        resources.ApplyResources(Me.KabaAltIsKalemEdit, "KabaAltIsKalemEdit")
        '
        'KabaAltIsKalemDelete
        '
        Me.KabaAltIsKalemDelete.Image = My.Resources.Resource1.DeleteHS
        Me.KabaAltIsKalemDelete.Name = "KabaAltIsKalemDelete"
        resources.ApplyResources(Me.KabaAltIsKalemDelete, "KabaAltIsKalemDelete")
        '
        'RM_Tugla
        '
        Me.RM_Tugla.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TuglaEdit, Me.ToolStripSeparator20, Me.TuglaCut, Me.TuglaCopy, Me.TuglaSil})
        Me.RM_Tugla.Name = "RM_Tugla"
        resources.ApplyResources(Me.RM_Tugla, "RM_Tugla")
        '
        'TuglaEdit
        '
        Me.TuglaEdit.Image = My.Resources.Resource1.EditInformationHS
        Me.TuglaEdit.Name = "TuglaEdit"
        resources.ApplyResources(Me.TuglaEdit, "TuglaEdit")
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'TuglaCut
        '
        Me.TuglaCut.Image = My.Resources.Resource1.CutHS
        Me.TuglaCut.Name = "TuglaCut"
        resources.ApplyResources(Me.TuglaCut, "TuglaCut")
        '
        'TuglaCopy
        '
        Me.TuglaCopy.Image = My.Resources.Resource1.CopyHS
        Me.TuglaCopy.Name = "TuglaCopy"
        resources.ApplyResources(Me.TuglaCopy, "TuglaCopy")
        '
        'TuglaSil
        '
        Me.TuglaSil.Image = My.Resources.Resource1.DeleteHS
        Me.TuglaSil.Name = "TuglaSil"
        resources.ApplyResources(Me.TuglaSil, "TuglaSil")
        '
        'RM_BuzBoru
        '
        Me.RM_BuzBoru.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuzBoruEdit, Me.BuzBoruSil})
        Me.RM_BuzBoru.Name = "RM_BuzBoru"
        resources.ApplyResources(Me.RM_BuzBoru, "RM_BuzBoru")
        '
        'BuzBoruEdit
        '
        Me.BuzBoruEdit.Image = My.Resources.Resource1.EditInformationHS
        Me.BuzBoruEdit.Name = "BuzBoruEdit"
        resources.ApplyResources(Me.BuzBoruEdit, "BuzBoruEdit")
        '
        'BuzBoruSil
        '
        Me.BuzBoruSil.Image = My.Resources.Resource1.DeleteHS
        Me.BuzBoruSil.Name = "BuzBoruSil"
        resources.ApplyResources(Me.BuzBoruSil, "BuzBoruSil")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Undo_But1, Me.ToolStripSeparator23, Me.NavBack_But1, Me.NavFor_But1, Me.NavUp_But1, Me.ToolStripSeparator24, Me.Yenile_But})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'Undo_But1
        '
        Me.Undo_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Undo_But1.Image = My.Resources.Resource1.Edit_UndoHS
        resources.ApplyResources(Me.Undo_But1, "Undo_But1")
        Me.Undo_But1.Name = "Undo_But1"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        resources.ApplyResources(Me.ToolStripSeparator23, "ToolStripSeparator23")
        '
        'NavBack_But1
        '
        Me.NavBack_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavBack_But1.Image = My.Resources.Resource1.NavBack
        resources.ApplyResources(Me.NavBack_But1, "NavBack_But1")
        Me.NavBack_But1.Name = "NavBack_But1"
        '
        'NavFor_But1
        '
        Me.NavFor_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavFor_But1.Image = My.Resources.Resource1.NavForward
        resources.ApplyResources(Me.NavFor_But1, "NavFor_But1")
        Me.NavFor_But1.Name = "NavFor_But1"
        '
        'NavUp_But1
        '
        Me.NavUp_But1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NavUp_But1.Image = My.Resources.Resource1.GoToParentFolderHS
        resources.ApplyResources(Me.NavUp_But1, "NavUp_But1")
        Me.NavUp_But1.Name = "NavUp_But1"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        resources.ApplyResources(Me.ToolStripSeparator24, "ToolStripSeparator24")
        '
        'Yenile_But
        '
        Me.Yenile_But.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Yenile_But.Image = My.Resources.Resource1.RefreshDocViewHS
        resources.ApplyResources(Me.Yenile_But, "Yenile_But")
        Me.Yenile_But.Name = "Yenile_But"
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Form1"
        Me.RM_Proje.ResumeLayout(False)
        Me.RM_Blok.ResumeLayout(False)
        Me.RM_Daire.ResumeLayout(False)
        Me.RM_Oda.ResumeLayout(False)
        Me.RM_Kat.ResumeLayout(False)
        Me.RM_IsKalemi.ResumeLayout(False)
        Me.RM_AltIsKalem.ResumeLayout(False)
        Me.RM_Daire2.ResumeLayout(False)
        Me.RM_KabaIns.ResumeLayout(False)
        Me.RM_KabaInsIs.ResumeLayout(False)
        Me.RM_KabaInsIsKalem.ResumeLayout(False)
        Me.RM_KabaInsAltIsKalem.ResumeLayout(False)
        Me.RM_Tugla.ResumeLayout(False)
        Me.RM_BuzBoru.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
