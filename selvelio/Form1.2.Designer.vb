Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MerdivenSahalıkEkleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisCepheEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_Daire2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DaireKes2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireKopyala2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireSil2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DISKalEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KatYeriMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApartmanHoluEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DKarti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BahceEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabeINSEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_KabaIns As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KabaIsEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaInsSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RM_KabaInsIs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KabaIsKalemEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KabaIsSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaIsRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_KabaInsIsKalem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KabaIsKalemRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaIsKalemSil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KabaAltIsKalemEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RM_KabaInsAltIsKalem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KabaAltIsKalemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaAltIsKalemDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireNakliyeEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Daire2NakliyeEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaIsNakliyeEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DaireTuglaEkle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaInsRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaInsKes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KabaInsCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KabaInsPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DaireTuglaPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RM_Tugla As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TuglaEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator

End Class
