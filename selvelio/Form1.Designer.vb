Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView

    Friend WithEvents RM_Proje As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ProjectCardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlokEkleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_Blok As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BlokSilMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireEkleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlokRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_Daire As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaireSilMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatEkleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_Oda As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OdaSilMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsKalemEkleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_Kat As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KatSilMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatRenameMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddOdaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlokKesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlokKopyalaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaKarti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_IsKalemi As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents IsKalemiSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsKalemiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AltIsKalemiEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_AltIsKalem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AltIsKalemSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AltIsKalemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlokPasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DairePaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdaPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DaireIsKalemiEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KatIsKalemiEkle As System.Windows.Forms.ToolStripMenuItem
End Class
