Partial Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KijelöltekIndításaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltekLeállításaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszesIndításaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszesLeállításaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MásolásVágólapraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TulajdonsáToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KijelöltekTörléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DataGetFőablakToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GraphZoneMutatásaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VágólapFigyeléseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszesIndításaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖsszesLeállításaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeállításokToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KilépésToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Ribbon1 As Divelements.SandRibbon.Ribbon
    Friend WithEvents RibbonTab1 As Divelements.SandRibbon.RibbonTab
    Friend WithEvents RibbonChunk1 As Divelements.SandRibbon.RibbonChunk
    Friend WithEvents Button10 As Divelements.SandRibbon.Button
    Friend WithEvents Button11 As Divelements.SandRibbon.Button
    Friend WithEvents ApplicationMenu1 As Divelements.SandRibbon.ApplicationMenu
    Friend WithEvents MainMenuItem1 As Divelements.SandRibbon.MainMenuItem
    Friend WithEvents RibbonChunk2 As Divelements.SandRibbon.RibbonChunk
    Friend WithEvents Button1 As Divelements.SandRibbon.Button
    Friend WithEvents Button2 As Divelements.SandRibbon.Button
    Friend WithEvents Button3 As Divelements.SandRibbon.Button
    Friend WithEvents Button4 As Divelements.SandRibbon.Button
    Friend WithEvents RibbonChunk3 As Divelements.SandRibbon.RibbonChunk
    Friend WithEvents Button5 As Divelements.SandRibbon.Button
    Friend WithEvents Button6 As Divelements.SandRibbon.Button
    Friend WithEvents Button7 As Divelements.SandRibbon.Button
    Friend WithEvents RibbonTab2 As Divelements.SandRibbon.RibbonTab
    Friend WithEvents RibbonChunk4 As Divelements.SandRibbon.RibbonChunk
    Friend WithEvents RibbonChunk5 As Divelements.SandRibbon.RibbonChunk
    Friend WithEvents Button8 As Divelements.SandRibbon.Button
    Friend WithEvents Button9 As Divelements.SandRibbon.Button
    Friend WithEvents Button12 As Divelements.SandRibbon.Button

End Class
