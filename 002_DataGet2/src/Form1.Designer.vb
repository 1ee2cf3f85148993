Partial Class Form1
    Inherits Divelements.SandRibbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim StatusBarStrip1 As Divelements.SandRibbon.StatusBarStrip
        Dim RibbonRenderer1 As Divelements.SandRibbon.Rendering.RibbonRenderer = New Divelements.SandRibbon.Rendering.RibbonRenderer()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Letöltött linkek")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Törölt linkek")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("DataGet", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Me.Label1 = New Divelements.SandRibbon.Label()
        Me.Label2 = New Divelements.SandRibbon.Label()
        Me.Slider1 = New Divelements.SandRibbon.Slider()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DataGetFőablakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkHozzáadásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GraphZoneMutatásaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VágólapFigyeléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdőzítőToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÖsszesIndításaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖsszesLeállításaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.EszközökToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DekriptálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkellenörzőToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KarbantartásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeltöltésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RSSReaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeállításokToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KilépésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KijelöltekIndításaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KijelöltekLeállításaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖsszesIndításaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖsszesLeállításaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KijelöltekTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÁthelyezésListaElejéreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÁthelyezésListaVégéreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MásolásVágólapraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TulajdonsáToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ribbon1 = New Divelements.SandRibbon.Ribbon()
        Me.ApplicationMenu1 = New Divelements.SandRibbon.ApplicationMenu()
        Me.MainMenuItem2 = New Divelements.SandRibbon.MainMenuItem()
        Me.MainMenuItem1 = New Divelements.SandRibbon.MainMenuItem()
        Me.MainMenuItem3 = New Divelements.SandRibbon.MainMenuItem()
        Me.RibbonTab1 = New Divelements.SandRibbon.RibbonTab()
        Me.RibbonChunk1 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button10 = New Divelements.SandRibbon.Button()
        Me.Button11 = New Divelements.SandRibbon.Button()
        Me.RibbonChunk2 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button3 = New Divelements.SandRibbon.Button()
        Me.Button1 = New Divelements.SandRibbon.Button()
        Me.Button2 = New Divelements.SandRibbon.Button()
        Me.Button4 = New Divelements.SandRibbon.Button()
        Me.RibbonChunk3 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button5 = New Divelements.SandRibbon.Button()
        Me.Button6 = New Divelements.SandRibbon.Button()
        Me.Button22 = New Divelements.SandRibbon.Button()
        Me.Button23 = New Divelements.SandRibbon.Button()
        Me.Button7 = New Divelements.SandRibbon.Button()
        Me.RibbonManager1 = New Divelements.SandRibbon.RibbonManager(Me.components)
        Me.RibbonTab2 = New Divelements.SandRibbon.RibbonTab()
        Me.RibbonChunk4 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button8 = New Divelements.SandRibbon.Button()
        Me.Button9 = New Divelements.SandRibbon.Button()
        Me.Button12 = New Divelements.SandRibbon.Button()
        Me.Button21 = New Divelements.SandRibbon.Button()
        Me.Button24 = New Divelements.SandRibbon.Button()
        Me.Button25 = New Divelements.SandRibbon.Button()
        Me.Button20 = New Divelements.SandRibbon.Button()
        Me.RibbonChunk5 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button26 = New Divelements.SandRibbon.Button()
        Me.Button27 = New Divelements.SandRibbon.Button()
        Me.Button13 = New Divelements.SandRibbon.Button()
        Me.Button14 = New Divelements.SandRibbon.Button()
        Me.RibbonTab3 = New Divelements.SandRibbon.RibbonTab()
        Me.RibbonChunk6 = New Divelements.SandRibbon.RibbonChunk()
        Me.CheckBox1 = New Divelements.SandRibbon.CheckBox()
        Me.CheckBox2 = New Divelements.SandRibbon.CheckBox()
        Me.CheckBox3 = New Divelements.SandRibbon.CheckBox()
        Me.RibbonChunk7 = New Divelements.SandRibbon.RibbonChunk()
        Me.WindowsComboBox1 = New Divelements.SandRibbon.WindowsComboBox()
        Me.WindowsComboBox2 = New Divelements.SandRibbon.WindowsComboBox()
        Me.RibbonChunk8 = New Divelements.SandRibbon.RibbonChunk()
        Me.CheckBox4 = New Divelements.SandRibbon.CheckBox()
        Me.CheckBox5 = New Divelements.SandRibbon.CheckBox()
        Me.RibbonChunk9 = New Divelements.SandRibbon.RibbonChunk()
        Me.CheckBox6 = New Divelements.SandRibbon.CheckBox()
        Me.RibbonChunk10 = New Divelements.SandRibbon.RibbonChunk()
        Me.Button15 = New Divelements.SandRibbon.Button()
        Me.QuickAccessToolBar1 = New Divelements.SandRibbon.QuickAccessToolBar()
        Me.Button16 = New Divelements.SandRibbon.Button()
        Me.Button17 = New Divelements.SandRibbon.Button()
        Me.Button18 = New Divelements.SandRibbon.Button()
        Me.Button19 = New Divelements.SandRibbon.Button()
        Me.StatusBar1 = New Divelements.SandRibbon.StatusBar()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ListView1 = New DataGet2.Form1.ListViewDoubleBuffered()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        StatusBarStrip1 = New Divelements.SandRibbon.StatusBarStrip()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Ribbon1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBarStrip1
        '
        StatusBarStrip1.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Label1, Me.Label2, Me.Slider1})
        '
        'Label1
        '
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.Text = "Label2"
        '
        'Slider1
        '
        Me.Slider1.LabelAlignment = Divelements.SandRibbon.Alignment.Right
        Me.Slider1.Minimum = 1
        Me.Slider1.Text = "Sebességkorlát: "
        Me.Slider1.TextSpace = 10
        Me.Slider1.Value = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pause.png")
        Me.ImageList1.Images.SetKeyName(1, "Play.png")
        Me.ImageList1.Images.SetKeyName(2, "download.png")
        Me.ImageList1.Images.SetKeyName(3, "DataGet.png")
        Me.ImageList1.Images.SetKeyName(4, "checkminiwhite.png")
        Me.ImageList1.Images.SetKeyName(5, "deleteminiwhite.png")
        Me.ImageList1.Images.SetKeyName(6, "600px-Warning_icon.svg.png")
        Me.ImageList1.Images.SetKeyName(7, "button_ok.png")
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DataGet"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataGetFőablakToolStripMenuItem, Me.LinkHozzáadásaToolStripMenuItem, Me.ToolStripSeparator1, Me.GraphZoneMutatásaToolStripMenuItem, Me.VágólapFigyeléseToolStripMenuItem, Me.IdőzítőToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolStripSeparator2, Me.ÖsszesIndításaToolStripMenuItem1, Me.ÖsszesLeállításaToolStripMenuItem1, Me.ToolStripSeparator3, Me.EszközökToolStripMenuItem, Me.BeállításokToolStripMenuItem1, Me.KilépésToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.ShowCheckMargin = True
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.ShowItemToolTips = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(176, 264)
        '
        'DataGetFőablakToolStripMenuItem
        '
        Me.DataGetFőablakToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DataGetFőablakToolStripMenuItem.Name = "DataGetFőablakToolStripMenuItem"
        Me.DataGetFőablakToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.DataGetFőablakToolStripMenuItem.Text = "DataGet főablak"
        '
        'LinkHozzáadásaToolStripMenuItem
        '
        Me.LinkHozzáadásaToolStripMenuItem.Name = "LinkHozzáadásaToolStripMenuItem"
        Me.LinkHozzáadásaToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.LinkHozzáadásaToolStripMenuItem.Text = "Link hozzáadása"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'GraphZoneMutatásaToolStripMenuItem
        '
        Me.GraphZoneMutatásaToolStripMenuItem.CheckOnClick = True
        Me.GraphZoneMutatásaToolStripMenuItem.Name = "GraphZoneMutatásaToolStripMenuItem"
        Me.GraphZoneMutatásaToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.GraphZoneMutatásaToolStripMenuItem.Text = "GraphZone mutatása"
        '
        'VágólapFigyeléseToolStripMenuItem
        '
        Me.VágólapFigyeléseToolStripMenuItem.CheckOnClick = True
        Me.VágólapFigyeléseToolStripMenuItem.Name = "VágólapFigyeléseToolStripMenuItem"
        Me.VágólapFigyeléseToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.VágólapFigyeléseToolStripMenuItem.Text = "Vágólap figyelése"
        '
        'IdőzítőToolStripMenuItem
        '
        Me.IdőzítőToolStripMenuItem.CheckOnClick = True
        Me.IdőzítőToolStripMenuItem.Name = "IdőzítőToolStripMenuItem"
        Me.IdőzítőToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.IdőzítőToolStripMenuItem.Text = "Időzítő"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.CheckOnClick = True
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.ToolStripMenuItem1.Text = "Sebességkorlátozás"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'ÖsszesIndításaToolStripMenuItem1
        '
        Me.ÖsszesIndításaToolStripMenuItem1.Name = "ÖsszesIndításaToolStripMenuItem1"
        Me.ÖsszesIndításaToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.ÖsszesIndításaToolStripMenuItem1.Text = "Összes indítása"
        '
        'ÖsszesLeállításaToolStripMenuItem1
        '
        Me.ÖsszesLeállításaToolStripMenuItem1.Name = "ÖsszesLeállításaToolStripMenuItem1"
        Me.ÖsszesLeállításaToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.ÖsszesLeállításaToolStripMenuItem1.Text = "Összes leállítása"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(172, 6)
        '
        'EszközökToolStripMenuItem
        '
        Me.EszközökToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DekriptálásToolStripMenuItem, Me.LinkellenörzőToolStripMenuItem, Me.KarbantartásToolStripMenuItem, Me.FeltöltésToolStripMenuItem, Me.RSSReaderToolStripMenuItem})
        Me.EszközökToolStripMenuItem.Name = "EszközökToolStripMenuItem"
        Me.EszközökToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.EszközökToolStripMenuItem.Text = "Eszközök"
        '
        'DekriptálásToolStripMenuItem
        '
        Me.DekriptálásToolStripMenuItem.Name = "DekriptálásToolStripMenuItem"
        Me.DekriptálásToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.DekriptálásToolStripMenuItem.Text = "Dekriptálás"
        '
        'LinkellenörzőToolStripMenuItem
        '
        Me.LinkellenörzőToolStripMenuItem.Name = "LinkellenörzőToolStripMenuItem"
        Me.LinkellenörzőToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.LinkellenörzőToolStripMenuItem.Text = "Linkellenörző"
        '
        'KarbantartásToolStripMenuItem
        '
        Me.KarbantartásToolStripMenuItem.Name = "KarbantartásToolStripMenuItem"
        Me.KarbantartásToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.KarbantartásToolStripMenuItem.Text = "Karbantartás"
        '
        'FeltöltésToolStripMenuItem
        '
        Me.FeltöltésToolStripMenuItem.Name = "FeltöltésToolStripMenuItem"
        Me.FeltöltésToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.FeltöltésToolStripMenuItem.Text = "Feltöltés"
        '
        'RSSReaderToolStripMenuItem
        '
        Me.RSSReaderToolStripMenuItem.Name = "RSSReaderToolStripMenuItem"
        Me.RSSReaderToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.RSSReaderToolStripMenuItem.Text = "RSS Olvasó"
        '
        'BeállításokToolStripMenuItem1
        '
        Me.BeállításokToolStripMenuItem1.Name = "BeállításokToolStripMenuItem1"
        Me.BeállításokToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.BeállításokToolStripMenuItem1.Text = "Beállítások"
        '
        'KilépésToolStripMenuItem1
        '
        Me.KilépésToolStripMenuItem1.Name = "KilépésToolStripMenuItem1"
        Me.KilépésToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.KilépésToolStripMenuItem1.Text = "Kilépés"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "DataGet 2.xx *.lft fájlok|*.lft|DataGet 1.xx *.lft fájlok|*.lft|Text fájlok|*.txt"
        Me.OpenFileDialog1.Title = "Link lista importálása"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "DataGet 2.xx *.lft fájlok|*.lft|DataGet 1.xx *.lft fájlok|*.lft|Text fájlok|*.txt"
        Me.SaveFileDialog1.Title = "Link lista exportálása"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KijelöltekIndításaToolStripMenuItem, Me.KijelöltekLeállításaToolStripMenuItem, Me.ÖsszesIndításaToolStripMenuItem, Me.ÖsszesLeállításaToolStripMenuItem, Me.KijelöltekTörléseToolStripMenuItem, Me.ÁthelyezésListaElejéreToolStripMenuItem, Me.ÁthelyezésListaVégéreToolStripMenuItem, Me.MásolásVágólapraToolStripMenuItem, Me.TulajdonsáToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(187, 202)
        '
        'KijelöltekIndításaToolStripMenuItem
        '
        Me.KijelöltekIndításaToolStripMenuItem.Image = CType(resources.GetObject("KijelöltekIndításaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KijelöltekIndításaToolStripMenuItem.Name = "KijelöltekIndításaToolStripMenuItem"
        Me.KijelöltekIndításaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.KijelöltekIndításaToolStripMenuItem.Text = "Kijelöltek indítása"
        '
        'KijelöltekLeállításaToolStripMenuItem
        '
        Me.KijelöltekLeállításaToolStripMenuItem.Image = CType(resources.GetObject("KijelöltekLeállításaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KijelöltekLeállításaToolStripMenuItem.Name = "KijelöltekLeállításaToolStripMenuItem"
        Me.KijelöltekLeállításaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.KijelöltekLeállításaToolStripMenuItem.Text = "Kijelöltek leállítása"
        '
        'ÖsszesIndításaToolStripMenuItem
        '
        Me.ÖsszesIndításaToolStripMenuItem.Image = CType(resources.GetObject("ÖsszesIndításaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÖsszesIndításaToolStripMenuItem.Name = "ÖsszesIndításaToolStripMenuItem"
        Me.ÖsszesIndításaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ÖsszesIndításaToolStripMenuItem.Text = "Összes indítása"
        '
        'ÖsszesLeállításaToolStripMenuItem
        '
        Me.ÖsszesLeállításaToolStripMenuItem.Image = CType(resources.GetObject("ÖsszesLeállításaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÖsszesLeállításaToolStripMenuItem.Name = "ÖsszesLeállításaToolStripMenuItem"
        Me.ÖsszesLeállításaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ÖsszesLeállításaToolStripMenuItem.Text = "Összes leállítása"
        '
        'KijelöltekTörléseToolStripMenuItem
        '
        Me.KijelöltekTörléseToolStripMenuItem.Image = CType(resources.GetObject("KijelöltekTörléseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KijelöltekTörléseToolStripMenuItem.Name = "KijelöltekTörléseToolStripMenuItem"
        Me.KijelöltekTörléseToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.KijelöltekTörléseToolStripMenuItem.Text = "Kijelöltek törlése"
        '
        'ÁthelyezésListaElejéreToolStripMenuItem
        '
        Me.ÁthelyezésListaElejéreToolStripMenuItem.Image = CType(resources.GetObject("ÁthelyezésListaElejéreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÁthelyezésListaElejéreToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ÁthelyezésListaElejéreToolStripMenuItem.Name = "ÁthelyezésListaElejéreToolStripMenuItem"
        Me.ÁthelyezésListaElejéreToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ÁthelyezésListaElejéreToolStripMenuItem.Text = "Áthelyezés lista elejére"
        '
        'ÁthelyezésListaVégéreToolStripMenuItem
        '
        Me.ÁthelyezésListaVégéreToolStripMenuItem.Image = CType(resources.GetObject("ÁthelyezésListaVégéreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÁthelyezésListaVégéreToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ÁthelyezésListaVégéreToolStripMenuItem.Name = "ÁthelyezésListaVégéreToolStripMenuItem"
        Me.ÁthelyezésListaVégéreToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ÁthelyezésListaVégéreToolStripMenuItem.Text = "Áthelyezés lista végére"
        '
        'MásolásVágólapraToolStripMenuItem
        '
        Me.MásolásVágólapraToolStripMenuItem.Image = CType(resources.GetObject("MásolásVágólapraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MásolásVágólapraToolStripMenuItem.Name = "MásolásVágólapraToolStripMenuItem"
        Me.MásolásVágólapraToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.MásolásVágólapraToolStripMenuItem.Text = "Másolás vágólapra"
        '
        'TulajdonsáToolStripMenuItem
        '
        Me.TulajdonsáToolStripMenuItem.Image = CType(resources.GetObject("TulajdonsáToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TulajdonsáToolStripMenuItem.Name = "TulajdonsáToolStripMenuItem"
        Me.TulajdonsáToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.TulajdonsáToolStripMenuItem.Text = "Tulajdonságok"
        '
        'Ribbon1
        '
        Me.Ribbon1.AllowMinimize = False
        Me.Ribbon1.ApplicationImage = CType(resources.GetObject("Ribbon1.ApplicationImage"), System.Drawing.Image)
        Me.Ribbon1.ApplicationMenu = Me.ApplicationMenu1
        Me.Ribbon1.ApplicationToolTip = New Divelements.SandRibbon.SuperToolTip("File")
        Me.Ribbon1.AutoContextMenu = False
        Me.Ribbon1.ChunkAreaSize = 85
        Me.Ribbon1.Controls.Add(Me.RibbonTab1)
        Me.Ribbon1.Controls.Add(Me.RibbonTab2)
        Me.Ribbon1.Controls.Add(Me.RibbonTab3)
        Me.Ribbon1.HelpVisible = False
        Me.Ribbon1.Location = New System.Drawing.Point(3, 3)
        Me.Ribbon1.Manager = Me.RibbonManager1
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.Size = New System.Drawing.Size(793, 138)
        Me.Ribbon1.TabIndex = 7
        Me.Ribbon1.ToolBar = Me.QuickAccessToolBar1
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.DisplayAreaVisible = False
        Me.ApplicationMenu1.Enabled = False
        Me.ApplicationMenu1.ExitButtonImage = CType(resources.GetObject("ApplicationMenu1.ExitButtonImage"), System.Drawing.Image)
        Me.ApplicationMenu1.ExitButtonText = "Kilépés"
        Me.ApplicationMenu1.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.MainMenuItem2, Me.MainMenuItem1, Me.MainMenuItem3})
        Me.ApplicationMenu1.OptionsButtonImage = CType(resources.GetObject("ApplicationMenu1.OptionsButtonImage"), System.Drawing.Image)
        Me.ApplicationMenu1.OptionsButtonText = "Beállítások"
        Me.ApplicationMenu1.OptionsButtonVisible = False
        Me.ApplicationMenu1.RecentDocumentsHeading = ""
        '
        'MainMenuItem2
        '
        Me.MainMenuItem2.Image = CType(resources.GetObject("MainMenuItem2.Image"), System.Drawing.Image)
        Me.MainMenuItem2.Text = "Letöltéslista importálása"
        '
        'MainMenuItem1
        '
        Me.MainMenuItem1.Image = CType(resources.GetObject("MainMenuItem1.Image"), System.Drawing.Image)
        Me.MainMenuItem1.Text = "Letöltéslista exportálása"
        '
        'MainMenuItem3
        '
        Me.MainMenuItem3.Image = CType(resources.GetObject("MainMenuItem3.Image"), System.Drawing.Image)
        Me.MainMenuItem3.Text = "Hiba jelentése"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Chunks.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.RibbonChunk1, Me.RibbonChunk2, Me.RibbonChunk3})
        Me.RibbonTab1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonTab1.Location = New System.Drawing.Point(1, 50)
        Me.RibbonTab1.Manager = Me.RibbonManager1
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Size = New System.Drawing.Size(791, 85)
        Me.RibbonTab1.TabIndex = 0
        Me.RibbonTab1.Text = "Kezdőlap"
        '
        'RibbonChunk1
        '
        Me.RibbonChunk1.FurtherOptions = False
        Me.RibbonChunk1.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button10, Me.Button11})
        Me.RibbonChunk1.Text = "Letöltéslista"
        '
        'Button10
        '
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Text = "Importálás"
        Me.Button10.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button10.ToolTip = New Divelements.SandRibbon.SuperToolTip("Letöltéslista importálása", "Ezzel a funkcióval importálhatja a DataGet-be a " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- régebbi, 1.xx v" & _
        "erziós letöltéslistát (*.lft), " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- textfájlba mentett linkeket (*.txt)")
        '
        'Button11
        '
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Text = "Exportálás"
        Me.Button11.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button11.ToolTip = New Divelements.SandRibbon.SuperToolTip("Letöltéslista exportálása", "Ezzel a funkcióval mentheti el az aktuális letöltés listát " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
        "- DataGet 2.xx linklista fálj (*.lft)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- textfájl (*.txt)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "formátum" & _
        "ba.")
        '
        'RibbonChunk2
        '
        Me.RibbonChunk2.FurtherOptions = False
        Me.RibbonChunk2.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button3, Me.Button1, Me.Button2, Me.Button4})
        Me.RibbonChunk2.Text = "Letöltés"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.LabelAlignment = Divelements.SandRibbon.Alignment.Left
        Me.Button3.Text = "Új link"
        Me.Button3.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button3.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkek  hozzáadása", "Itt adhat új linkeket a letöltéslistához.")
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Text = "Start"
        Me.Button1.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button1.ToolTip = New Divelements.SandRibbon.SuperToolTip("Letöltés kezdése", "Ezzel a gombbal indul meg a kiválasztott fájlok letöltése.")
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Text = "Stop"
        Me.Button2.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button2.ToolTip = New Divelements.SandRibbon.SuperToolTip("Letöltés leállítása", "Ezzel a gombbal állíthatja le a folyamatban lévő letöltéseket." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Text = "Törlés"
        Me.Button4.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button4.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkek törlése", "Ezzel a gombbal kitörölheti a letöltéslistából a kiválasztott linkeket.")
        '
        'RibbonChunk3
        '
        Me.RibbonChunk3.FurtherOptions = False
        Me.RibbonChunk3.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button5, Me.Button6, Me.Button22, Me.Button23, Me.Button7})
        Me.RibbonChunk3.Text = "Linkek"
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Text = "Mozgatás fel"
        Me.Button5.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button5.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkek mozgatása fel", "Ezzel a gombbal mozgathatja a listában felfelé a kijelölt linkeket.")
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Text = "Mozgatás le"
        Me.Button6.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button6.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkek mozgatása lefelé", "Ezzel a gombbal mozgathatja a listában lefelé a kijelölt linkeket.")
        '
        'Button22
        '
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.Text = "Legfelülre"
        Me.Button22.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button22.ToolTip = New Divelements.SandRibbon.SuperToolTip("Mozgatás legfelülre", "A kiválasztott linkeket a lista elejére helyezi.")
        '
        'Button23
        '
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Text = "Legalulra"
        Me.Button23.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button23.ToolTip = New Divelements.SandRibbon.SuperToolTip("Mozgatás legalulra", "A kiválasztott linkeket a lista legaljára helyezi.")
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Text = "Vágólapra"
        Me.Button7.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button7.ToolTip = New Divelements.SandRibbon.SuperToolTip("Másolás vágólapra", "Ezzel a gombbal másolhatja vágólapra a kijelölt linkeket.")
        '
        'RibbonManager1
        '
        Me.RibbonManager1.OwnerForm = Me
        RibbonRenderer1.ColorScheme = Divelements.SandRibbon.Rendering.Office2007ColorScheme.Blue
        Me.RibbonManager1.Renderer = RibbonRenderer1
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Chunks.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.RibbonChunk4, Me.RibbonChunk5})
        Me.RibbonTab2.Location = New System.Drawing.Point(1, 50)
        Me.RibbonTab2.Manager = Me.RibbonManager1
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Size = New System.Drawing.Size(791, 85)
        Me.RibbonTab2.TabIndex = 1
        Me.RibbonTab2.Text = "Eszközök"
        '
        'RibbonChunk4
        '
        Me.RibbonChunk4.FurtherOptions = False
        Me.RibbonChunk4.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button8, Me.Button9, Me.Button12, Me.Button21, Me.Button24, Me.Button25, Me.Button20})
        Me.RibbonChunk4.Text = "Eszközök"
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Text = "Dekriptálás"
        Me.Button8.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button8.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkek dekriptálása", "Ezzel az eszközzel megkaphatja a fájlok tényleges letöltőlinkjét, így beillesztheti más letöltésvezérlőbe.")
        '
        'Button9
        '
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Text = "Linkellenőrző"
        Me.Button9.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button9.ToolTip = New Divelements.SandRibbon.SuperToolTip("Linkellenőrző", "Leellenőzítheti, hogy az ellenőrzőbe illesztett linkek élnek-e még.")
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Text = "Karbantartás"
        Me.Button12.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button12.ToolTip = New Divelements.SandRibbon.SuperToolTip("Karbantartó", "A beillesztett linkeket kb. 3 havonta letölti, hogy a data.hu ne törölje a feltö" & _
        "ltést.")
        '
        'Button21
        '
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Text = "RSS Olvasó"
        Me.Button21.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button21.ToolTip = New Divelements.SandRibbon.SuperToolTip("RSS Olvasó", "Segítségével elolvashatjuk az RSS Feed-eket, nyomonkövethetjük a tartalmak vál" & _
        "tozását.")
        '
        'Button24
        '
        Me.Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Me.Button24.Text = "Időzítő"
        Me.Button24.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button24.ToolTip = New Divelements.SandRibbon.SuperToolTip("Időzítő", "Segítségével időzítheti a letöltések kezdését, és leállítását.")
        '
        'Button25
        '
        Me.Button25.AutoToggle = Divelements.SandRibbon.AutoToggleType.Check
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.Text = "Sebességkorlát"
        Me.Button25.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button25.ToolTip = New Divelements.SandRibbon.SuperToolTip("Sebességkorlátozó", "Ha engedélyezve van, a sebességállító csúszka megjelenik az állapotjelző csík" & _
        "ban alul, és beállítható, hogy milyen sebességel töltsön a DataGet.")
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Text = "Feltöltés"
        Me.Button20.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button20.ToolTip = New Divelements.SandRibbon.SuperToolTip("DataGet Uploader", "A beillesztett fájlokat feltölti a data.hu-ra FTP-n keresztül. Egyelőre manuális" & _
        " szinkronizáció szükséges.")
        Me.Button20.Visible = False
        '
        'RibbonChunk5
        '
        Me.RibbonChunk5.FurtherOptions = False
        Me.RibbonChunk5.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button26, Me.Button27, Me.Button13, Me.Button14})
        Me.RibbonChunk5.Text = "Verzió"
        '
        'Button26
        '
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.Text = "Hiba jelentése"
        Me.Button26.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button26.ToolTip = New Divelements.SandRibbon.SuperToolTip("Hiba jelentése", "Az űrlap kitöltésével egyszerűbb a hibák bejelentése, valamint több informáci" & _
        "ó áll rendelkezésre a hiba javításához.")
        '
        'Button27
        '
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.Text = "Ötlet küldése"
        Me.Button27.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button27.ToolTip = New Divelements.SandRibbon.SuperToolTip("Ötlet küldése", "Segítségével egyszerűen küldheti el ötleteit a fórumba vagy PÜ-ben.")
        '
        'Button13
        '
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Text = "Frissítés"
        Me.Button13.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button13.ToolTip = New Divelements.SandRibbon.SuperToolTip("Verzió frissítése", "Új verzió után keres az interneten, majd felajánlja a letöltését, ha talált." & _
        "")
        '
        'Button14
        '
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Text = "Információk"
        Me.Button14.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        Me.Button14.ToolTip = New Divelements.SandRibbon.SuperToolTip("Verzió információ", "Kijelzi az aktuális verziószámot, valamint itt megtekinthető a Change Log.")
        '
        'RibbonTab3
        '
        Me.RibbonTab3.Chunks.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.RibbonChunk6, Me.RibbonChunk7, Me.RibbonChunk8, Me.RibbonChunk9, Me.RibbonChunk10})
        Me.RibbonTab3.Location = New System.Drawing.Point(1, 50)
        Me.RibbonTab3.Manager = Me.RibbonManager1
        Me.RibbonTab3.Name = "RibbonTab3"
        Me.RibbonTab3.Size = New System.Drawing.Size(791, 85)
        Me.RibbonTab3.TabIndex = 2
        Me.RibbonTab3.Text = "Beállítások"
        '
        'RibbonChunk6
        '
        Me.RibbonChunk6.CenterLayout = False
        Me.RibbonChunk6.ItemJustification = Divelements.SandRibbon.ItemJustification.Near
        Me.RibbonChunk6.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.CheckBox1, Me.CheckBox2, Me.CheckBox3})
        Me.RibbonChunk6.ItemSpacing = 0
        Me.RibbonChunk6.LayoutDirection = Divelements.SandRibbon.LayoutDirection.Vertical
        Me.RibbonChunk6.Text = "Általános"
        '
        'CheckBox1
        '
        Me.CheckBox1.Text = "Induláskor letöltések kezdése"
        '
        'CheckBox2
        '
        Me.CheckBox2.Text = "Állapot a fejlécben"
        '
        'CheckBox3
        '
        Me.CheckBox3.Text = "Vágólap figyelése"
        '
        'RibbonChunk7
        '
        Me.RibbonChunk7.ItemJustification = Divelements.SandRibbon.ItemJustification.Far
        Me.RibbonChunk7.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.WindowsComboBox1, Me.WindowsComboBox2})
        Me.RibbonChunk7.LayoutDirection = Divelements.SandRibbon.LayoutDirection.Vertical
        Me.RibbonChunk7.Text = "Letöltés"
        '
        'WindowsComboBox1
        '
        Me.WindowsComboBox1.ControlWidth = 121
        Me.WindowsComboBox1.Items.AddRange(New Object() {"1", "2", "3"})
        Me.WindowsComboBox1.Text = "Egyidejű letöltések száma:"
        '
        'WindowsComboBox2
        '
        Me.WindowsComboBox2.ControlWidth = 121
        Me.WindowsComboBox2.Items.AddRange(New Object() {"Ne csináljon semmit", "Kikapcsolás", "Hibernálás", "DataGet bezárása"})
        Me.WindowsComboBox2.Text = "Letöltések végeztével:     "
        '
        'RibbonChunk8
        '
        Me.RibbonChunk8.ItemJustification = Divelements.SandRibbon.ItemJustification.Near
        Me.RibbonChunk8.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.CheckBox4, Me.CheckBox5})
        Me.RibbonChunk8.ItemSpacing = 0
        Me.RibbonChunk8.LayoutDirection = Divelements.SandRibbon.LayoutDirection.Vertical
        Me.RibbonChunk8.Text = "Karbantartás"
        '
        'CheckBox4
        '
        Me.CheckBox4.Text = "Autom. karbantartás"
        '
        'CheckBox5
        '
        Me.CheckBox5.Text = "Értesítések"
        '
        'RibbonChunk9
        '
        Me.RibbonChunk9.ItemJustification = Divelements.SandRibbon.ItemJustification.Near
        Me.RibbonChunk9.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.CheckBox6})
        Me.RibbonChunk9.LayoutDirection = Divelements.SandRibbon.LayoutDirection.Vertical
        Me.RibbonChunk9.Text = "GraphZone"
        '
        'CheckBox6
        '
        Me.CheckBox6.LabelAlignment = Divelements.SandRibbon.Alignment.Left
        Me.CheckBox6.Text = "GraphZone mutatása"
        Me.CheckBox6.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        '
        'RibbonChunk10
        '
        Me.RibbonChunk10.FurtherOptions = False
        Me.RibbonChunk10.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button15})
        Me.RibbonChunk10.Text = "Haladó"
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Text = "További beállítások"
        Me.Button15.TextContentRelation = Divelements.SandRibbon.TextContentRelation.ImageAboveText
        '
        'QuickAccessToolBar1
        '
        Me.QuickAccessToolBar1.Items.AddRange(New Divelements.SandRibbon.WidgetBase() {Me.Button16, Me.Button17, Me.Button18, Me.Button19})
        '
        'Button16
        '
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ToolTip = New Divelements.SandRibbon.SuperToolTip("Új link hozzáadása")
        '
        'Button17
        '
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ToolTip = New Divelements.SandRibbon.SuperToolTip("Összes indítása")
        '
        'Button18
        '
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ToolTip = New Divelements.SandRibbon.SuperToolTip("Összes leállítása")
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ToolTip = New Divelements.SandRibbon.SuperToolTip("Beállítások")
        '
        'StatusBar1
        '
        Me.StatusBar1.ExtendedStrip = Nothing
        Me.StatusBar1.Location = New System.Drawing.Point(3, 493)
        Me.StatusBar1.MainStrip = StatusBarStrip1
        Me.StatusBar1.Manager = Me.RibbonManager1
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(793, 22)
        Me.StatusBar1.TabIndex = 10
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 141)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListView1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListView3)
        Me.SplitContainer2.Size = New System.Drawing.Size(793, 352)
        Me.SplitContainer2.SplitterDistance = 107
        Me.SplitContainer2.TabIndex = 12
        '
        'TreeView1
        '
        Me.TreeView1.AllowDrop = True
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Node1"
        TreeNode1.StateImageKey = "(none)"
        TreeNode1.Text = "Letöltött linkek"
        TreeNode2.Name = "Node2"
        TreeNode2.Text = "Törölt linkek"
        TreeNode3.Name = "Node0"
        TreeNode3.StateImageKey = "DataGet.png"
        TreeNode3.Text = "DataGet"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.TreeView1.ShowPlusMinus = False
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(107, 352)
        Me.TreeView1.StateImageList = Me.ImageList1
        Me.TreeView1.TabIndex = 4
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(0, 0)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(682, 352)
        Me.ListView2.SmallImageList = Me.ImageList1
        Me.ListView2.TabIndex = 2
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Link"
        Me.ColumnHeader1.Width = 298
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Méret"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Állapot"
        '
        'ListView3
        '
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.ListView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(0, 0)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(682, 352)
        Me.ListView3.SmallImageList = Me.ImageList1
        Me.ListView3.TabIndex = 3
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Link"
        Me.ColumnHeader4.Width = 298
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Link"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "%"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Állapot"
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Teljes méret"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Letöltött méret"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Sebesség"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Link"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "%"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Állapot"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Teljes méret"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Letöltött méret"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Sebesség"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 60000
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(682, 352)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Link"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "%"
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Állapot"
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Teljes méret"
        Me.ColumnHeader20.Width = 98
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Letöltött méret"
        Me.ColumnHeader21.Width = 94
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Sebesség"
        Me.ColumnHeader22.Width = 91
        '
        'Form1
        '
        Me.ApplicationText = "DataGet"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(799, 516)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Ribbon1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
